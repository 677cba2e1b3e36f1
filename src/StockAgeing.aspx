<%@ Page Language='VB' AutoEventWireup="true" MasterPageFile='~/SiteMasterPage.Master' CodeBehind='StockAgeing.aspx.vb' Inherits='CRMREPORT.StockAgeing' title='ZENRORO MITRA-Stock Ageing' EnableEventValidation="false" %>

<asp:Content ContentPlaceHolderID="head" runat="server">
    <style>
        #ctl00_head { display: none; }
    </style>
</asp:Content>

<asp:content contentplaceholderid="ContentPlaceHolder1" runat="server">
    <div class="rp-toolbar">
        <div class="rp-field">
            As On
            <asp:TextBox runat="server" ID="txtAsOn" TextMode="Date" CssClass="rp-input"></asp:TextBox>
        </div>
        <div class="rp-field">
            Sales History (months)
            <asp:TextBox runat="server" ID="txtMonths" Text="3" CssClass="rp-input small"></asp:TextBox>
        </div>
        <div class="rp-field">
            Cover (days)
            <asp:TextBox runat="server" ID="txtCoverDays" Text="30" CssClass="rp-input small"></asp:TextBox>
        </div>
        <div class="rp-field">
            Status
            <asp:DropDownList runat="server" ID="drpStatus" CssClass="rp-input" AutoPostBack="True" OnSelectedIndexChanged="Filter_Changed">
                <asp:ListItem Value="ALL" Text="All"></asp:ListItem>
                <asp:ListItem Value="Reorder" Text="Reorder"></asp:ListItem>
                <asp:ListItem Value="Dead" Text="Dead stock"></asp:ListItem>
                <asp:ListItem Value="Overstock" Text="Overstock"></asp:ListItem>
                <asp:ListItem Value="OK" Text="OK"></asp:ListItem>
            </asp:DropDownList>
        </div>
        <asp:Button runat="server" ID="btnShow" Text="Show" OnClick="btnShow_Click" CssClass="rp-btn"/>
        <asp:Button runat="server" ID="btnRefresh" Text="" OnClick="Filter_Changed" Style="display: none" />
        <asp:Button runat="server" ID="btnExcel" Text="Excel" OnClick="btnExcel_Click" CssClass="rp-btn green"/>

        <div class="mf-drop">
            <button type="button" onclick="return mfDropClick(this);">Product group</button>
            <div class="mf-drop-body">
                <div class="mf-drop-inner">
                    <asp:CheckBoxList runat="server" ID="chkPGroup" RepeatLayout="UnorderedList"></asp:CheckBoxList>
                </div>
                <div class="mf-drop-foot">
                    <asp:Button runat="server" Text="Ok" OnClick="Filter_Changed" />
                </div>
            </div>
        </div>
        <div class="mf-drop">
            <button type="button" onclick="return mfDropClick(this);">Product category</button>
            <div class="mf-drop-body">
                <div class="mf-drop-inner">
                    <asp:CheckBoxList runat="server" ID="chkPCategory" RepeatLayout="UnorderedList"></asp:CheckBoxList>
                </div>
                <div class="mf-drop-foot">
                    <asp:Button runat="server" Text="Ok" OnClick="Filter_Changed" />
                    <button type="button" class="grey" onclick="return mfCancel(this);">Cancel</button>
                </div>
            </div>
        </div>
        <asp:LinkButton runat="server" ID="btnClearProduct" CssClass="mf-clear" OnClick="btnClearProduct_Click">Clear filters</asp:LinkButton>
    </div>

    <div class="rp-scroll">
        <div id="rpReport">
            <asp:Literal runat="server" ID="ltReport" Mode="PassThrough" />
        </div>
    </div>
</asp:content>
