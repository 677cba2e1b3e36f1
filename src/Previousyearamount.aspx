<%@ Page Title="UGHARANI MITRA-Integrity" Language="VB" MasterPageFile="~/SiteMasterPage.Master"
AutoEventWireup="true" CodeBehind="Previousyearamount.aspx.vb" Inherits="CRMREPORT.Previousyearamount" %>

<asp:Content ID="Content1" runat="server" ContentPlaceHolderID="head">
</asp:Content>
<asp:Content ID="Content2" runat="server" ContentPlaceHolderID="ContentPlaceHolder1">
    <div class="integritygrid">
        <h2> Previous Year Amount For Analisys</h2>
       
        <asp:GridView ID="grdmaster" runat="server" AutoGenerateColumns="False" 
            CssClass="custom-grid" HeaderStyle-CssClass="grid-header" 
            RowStyle-CssClass="grid-row" AlternatingRowStyle-CssClass="grid-alt-row">
         
          <Columns>
          <asp:TemplateField HeaderText="No." HeaderStyle-Width="50px">
          <ItemTemplate>
                        <%# Container.DataItemIndex + 1 %>
                    </ItemTemplate>
          </asp:TemplateField>
          <asp:BoundField DataField="AccountName" HeaderText="Party Name" HeaderStyle-Width="150px" />
                <asp:BoundField DataField="ppgroup" HeaderText="Group Name" HeaderStyle-Width="150px" />
                <asp:TemplateField HeaderText="Enter Amount" HeaderStyle-Width="110px">
                    <ItemTemplate>
                        <asp:TextBox ID="TXTBILLAMT" CssClass="billamt" onfocus='this.select();' onkeydown="allowOnlyNumbers(event, true, true)"
                            runat="server" Text='<%# Eval("Amount") %>' ></asp:TextBox>
                    </ItemTemplate>
                </asp:TemplateField>
                </Columns>
        </asp:GridView>
    </div>
   <asp:Button ID="btnsaveall" runat="server" Text="Save/Update Amount" /> 
</asp:Content>
