<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="LinkWhatsApp.aspx.vb" Inherits="CRMREPORT.LinkWhatsApp" Title="ZENRORO MITRA-Link WhatsApp" MasterPageFile="~/SiteMasterPage.Master" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <style>

        .wa-box {
            max-width: 750px;
            margin: 30px auto;
            background: #ffffff;
            padding: 20px;
            border-radius: 12px;
            box-shadow: 0 5px 18px rgba(0,0,0,.08);
            font-size: 15px;
        }

        .wa-title {
            font-size: 1.45rem;
            font-weight: 700;
            color: #117a3e;
            text-align: center;
            margin-bottom: 15px;
        }

        .wa-help {
            font-size: .95rem;
            text-align: center;
            padding: 12px;
            margin-bottom: 18px;
            background: #eaf6e9;
            border-left: 4px solid #25D366;
        }

            .wa-help b {
                color: #128C7E;
            }


    </style>
</asp:Content>


<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <div class="wa-box">
        <div class="wa-title">Link WhatsApp</div>
        <div class="wa-help"><asp:Label ID="lblwalogin" runat="server" Font-bold="true" />
        
    
        </div>

        
    </div>

</asp:Content>
