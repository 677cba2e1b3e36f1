<%@ Page Title="UGHARANI MITRA-Cross Sell" Language="vb" MasterPageFile="~/SiteMasterPage.Master" AutoEventWireup="false" CodeBehind="CrossSell.aspx.vb" Inherits="CRMREPORT.CrossSell" EnableEventValidation="false" %>
<%@ Register Src="~/PartyFilter.ascx" TagPrefix="CRM" TagName="PartyFilter" %>

<asp:Content ContentPlaceHolderID="head" runat="server">
    <style>
        .cs-head { font-size:10px;font-weight:bold;background:#1a3c6e;color:#fff;padding:5px 6px;text-align:center;position:sticky;top:0;z-index:1;white-space:nowrap; }
        .cs-head:first-child { text-align:left; }
        .cs-cell { padding:5px 8px;font-size:11px;border-right:1px solid #f1f5f9; }
        .evt-row:hover { background:#f0f9ff!important; }
        .cs-cell:last-child { border-right:none; }
        .cs-total { font-weight:bold;background:#eff6ff;border-top:2px solid #3b82f6; }
    </style>
</asp:Content>
<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <div class="rp-toolbar">
        <div class="rp-field">
            As On
            <asp:TextBox runat="server" ID="txtAsOn" TextMode="Date" CssClass="rp-input" />
        </div>
        <div class="rp-field">
            Look Back (months)
            <asp:TextBox runat="server" ID="txtMonths" Text="12" CssClass="rp-input small" />
        </div>
        <div class="rp-field">
            Lapsed After (days)
            <asp:TextBox runat="server" ID="txtRecentDays" Text="90" CssClass="rp-input small" />
        </div>
        <div class="rp-field">
            Peers
            <asp:DropDownList runat="server" ID="drpPeer" CssClass="rp-input" AutoPostBack="true"
                OnSelectedIndexChanged="Filter_Changed" />
        </div>
        <div class="rp-field">
            Min Peers Buying %
            <asp:TextBox runat="server" ID="txtMinPeer" Text="20" CssClass="rp-input small" />
        </div>
        <div class="rp-field">
            Show
            <asp:DropDownList runat="server" ID="drpShow" CssClass="rp-input" AutoPostBack="true"
                OnSelectedIndexChanged="Filter_Changed">
                <asp:ListItem Value="MISSING">Parties with missing products</asp:ListItem>
                <asp:ListItem Value="LAPSED">Parties with lapsed products</asp:ListItem>
                <asp:ListItem Value="ANY">Either</asp:ListItem>
                <asp:ListItem Value="ALL">All buying parties</asp:ListItem>
            </asp:DropDownList>
        </div>
        <asp:Button runat="server" ID="btnShow" Text="Show" CssClass="rp-btn" OnClick="btnShow_Click" />
        <asp:Button runat="server" ID="btnRefresh" Text="Refresh" CssClass="rp-btn secondary" OnClick="btnShow_Click" />
        <asp:Button runat="server" ID="btnExcel" Text="Excel" CssClass="rp-btn green" OnClick="btnExcel_Click" />
        <span class="rp-note">missing = bought by peers only • lapsed = bought before, quiet now</span>
        <CRM:PartyFilter runat="server" ID="pf" OnChanged="Filter_Changed" />

    <div class="rp-scroll">
        <div id="rpReport">
            <asp:Literal runat="server" ID="ltReport" Mode="PassThrough" />
        </div>
    </div>
</asp:Content>
