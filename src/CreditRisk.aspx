<%@ Page Title="UGHARANI MITRA-Credit Risk" Language="VB" MasterPageFile="~/SiteMasterPage.Master" EnableEventValidation="false" AutoEventWireup="true" Inherits="CRMREPORT.CreditRisk" CodeBehind="CreditRisk.aspx.vb" %>
<%@ Register Src="~/PartyFilter.ascx" TagPrefix="uc" TagName="partyfilter" %>
<asp:Content ID="c1" ContentPlaceHolderID="head" runat="server">
    <link href="Res/rp-style.css?v=3.0" rel="stylesheet" type="text/css" />
    <script type="text/javascript" src="Res/report-common.js?v=3.0"></script>
    <script type="text/javascript" src="Res/date-formatter.js?v=4.0"></script>
    <style>
        #datepicker table { min-width: 8px; text-align: center; font-size: 13px; margin-top: 8px; }
    </style>
    <script type="text/javascript" src="Res/ajaxcalendar.js"></script>
    <script type="text/javascript">

        if (document.addEventListener) document.addEventListener('DOMContentLoaded', wireDateOnEnter, false); else if (window.attachEvent) window.attachEvent('onload', wireDateOnEnter);
    </script>
</asp:Content>
<asp:Content ID="c2" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <div class="rp-toolbar">
        <div class="rp-field">
            As On
            <asp:TextBox ID="txtAsOn" runat="server" CssClass="rp-input" TextMode="Date" />
        </div>
        <div class="rp-field">
            Credit Limit (Rs)
            <asp:TextBox ID="txtLimit" runat="server" CssClass="rp-input" Text="100000" />
        </div>
        <div class="rp-field">
            Overdue After (days)
            <asp:TextBox ID="txtOverdueDays" runat="server" CssClass="rp-input small" Text="60" />
        </div>
        <div class="rp-field">
            Still Buying (last days)
            <asp:TextBox ID="txtBuyingDays" runat="server" CssClass="rp-input small" Text="30" />
        </div>
        <div class="rp-field">
            Show
            <asp:DropDownList ID="drpRisk" runat="server" CssClass="rp-input" AutoPostBack="true" OnSelectedIndexChanged="Filter_Changed">
                <asp:ListItem Text="High + Medium risk" Value="RISK" />
                <asp:ListItem Text="High risk only" Value="HIGH" />
                <asp:ListItem Text="All parties with outstanding" Value="ALL" />
            </asp:DropDownList>
        </div>
        <asp:Button ID="btnShow" runat="server" Text="Show" CssClass="rp-btn" OnClick="btnShow_Click" />
        <asp:Button ID="btnRefresh" runat="server" Text="Refresh Data" CssClass="rp-btn orange" OnClick="btnShow_Click" />
        <asp:Button ID="btnExcel" runat="server" Text="Excel" CssClass="rp-btn green" OnClick="btnExcel_Click" />
        <button type="button" class="rp-btn grey" onclick="return rpPrint('Credit Risk Alert');">Print</button>
        <asp:Button ID="btnsendwhatsapp" runat="server" Text="Send WhatsApp" CssClass="rp-btn green"
            Enabled="false" OnClientClick="return waOpen();" />
        <div class="rp-field">
            Search
            <input type="text" class="rp-input" placeholder="Party / city..." onkeyup="rpSearch(this);" />
        </div>
    </div>
    <uc:partyfilter id="pf" runat="server" OnChanged="Filter_Changed" />

    <div class="rp-scroll">
        <div id="rpReport">
            <asp:Literal ID="ltReport" runat="server" Mode="PassThrough" />
        </div>
    </div>

    <%-- WhatsApp dialog --%>
    <div id="waOverlay" class="wa-overlay"></div>
    <%-- "Sending..." spinner shown while a message is sent --%>
    <div id="waSending" class="wa-sending">
        <div class="wa-sending-box"><div class="wa-spinner"></div><div id="waSendingText"></div></div>
    </div>

    <asp:UpdatePanel ID="updWhatsApp" runat="server" UpdateMode="Conditional">
        <ContentTemplate>
            <div class="wa-dialog">
                <div class="wa-dialog-head">Send WhatsApp Message</div>
                <div class="wa-dialog-body">
                    <asp:DropDownList ID="drpselectformate" runat="server" CssClass="wa-select">
                    </asp:DropDownList>
                    <asp:DropDownList ID="drpmobile" runat="server" CssClass="wa-select" ClientIDMode="Static">
                        <asp:ListItem Text="Select Mobile Option" Value="" />
                        <asp:ListItem Text="Mobile No1" Value="1" />
                        <asp:ListItem Text="Mobile No2" Value="2" />
                        <asp:ListItem Text="Both" Value="3" />
                    </asp:DropDownList>
                    <asp:Button ID="btnPreview" runat="server" Text="Preview Message" CssClass="wa-preview-btn"
                        Enabled="false" OnClientClick="return waPreviewCheck();" OnClick="btnPreview_Click" />
                    <asp:Button ID="btnwhatsapp" runat="server" Text="Send WhatsApp" CssClass="wa-send-btn"
                        Enabled="false" OnClientClick="return waSendCheck();" OnClick="btnwhatsapp_Click" />
                    <asp:HiddenField ID="hdnSelectedIds" runat="server" ClientIDMode="Static" />

                    <asp:Literal ID="ltrPreview" runat="server" />
                </div>
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
