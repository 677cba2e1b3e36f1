<%@ Reference VirtualPath="~/SiteMasterPage.Master" %>
<%@ Page Title="" Language="vb"   MasterPageFile="~/SiteMasterPage.Master" AutoEventWireup="true" CodeBehind="PriceList.aspx.vb" Inherits="CRMREPORT.PriceList" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">

     <div style="overflow-y:auto;height: 83vh;">
    <iframe src="https://crm.example/pricelist.php" 
            width="100%" height="90%"
            frameborder="0"></iframe>
         </div>
    
</asp:Content>
