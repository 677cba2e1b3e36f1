<%@ Page Title="UGHARANI MITRA-Follow Up Today" Language="vb" MasterPageFile="~/SiteMasterPage.Master" AutoEventWireup="true" CodeBehind="FollowUpToday.aspx.vb" Inherits="CRMREPORT.FollowUpToday" EnableEventValidation="false" %>
<%@ Register Src="~/PartyFilter.ascx" TagPrefix="uc" TagName="PartyFilter" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <style type="text/css">           
        .fu-quick { display:flex; flex-wrap:wrap; gap:0; border:1px solid #dfe2e8; border-radius:6px; overflow:hidden; background:#fff; margin:0 10px 8px; box-shadow:0 1px 3px rgba(0,0,0,0.06); }
        .fu-quick a { padding:9px 16px; border-right:1px solid #eef0f3; color:#1a3a5c; text-decoration:none; font-size:12.5px; white-space:nowrap; font-weight:600; background:#fff; }
        .fu-quick a:last-child { border-right:none; }
        .fu-quick a:hover { background:#f2f8ff; color:#1976d2; }
        .fu-quick a.fu-s-promise  { background:#fff8ee; color:#e65100; }
        .fu-quick a.fu-s-reminder { background:#f1f8ee; color:#2e7d32; }
        .fu-quick a.fu-s-overdue  { background:#fff1f0; color:#c62828; }
        .fu-quick a.fu-s-inactive { background:#f0f3f7; color:#546e7a; }
        .fu-quick a.fu-s-tasks    { background:#eef4fe; color:#1565c0; }
        .fu-quick a.fu-s-promise:hover  { background:#ffe7c2; }
        .fu-quick a.fu-s-reminder:hover { background:#e0f3dd; }
        .fu-quick a.fu-s-overdue:hover  { background:#fbe0de; }
        .fu-quick a.fu-s-inactive:hover { background:#e2e7ee; }
        .fu-quick a.fu-s-tasks:hover    { background:#dfeafd; }
        .fu-reasons .rp-field-lbl { padding-top:3px; }
        #rpReport .title h1 { color:#c62828; font-weight:700; font-size:18px; }

        .fu-reasons ul { margin:0; padding:0; list-style:none; display:flex; flex-wrap:wrap; gap:8px 16px; }
        .fu-reasons ul li { white-space:nowrap; }
        .fu-reasons label { margin:0; padding-left:4px; cursor:pointer; font-weight:500; }
        #rpReport { padding-bottom:30px; }
        
        .wa-sending{display:none;position:fixed;top:0;left:0;width:100%;height:100%;z-index:100003;background:rgba(0,0,0,.45);align-items:center;justify-content:center;}
        .wa-sending-box{background:#fff;padding:18px 30px;border-radius:8px;box-shadow:0 4px 18px rgba(0,0,0,.3);display:flex;align-items:center;gap:14px;font-family:Arial,sans-serif;}
        .wa-spinner{width:22px;height:22px;border:3px solid #cfe3f8;border-top-color:#1976d2;border-radius:50%;animation:waSpin 1s linear infinite;}
        @keyframes waSpin{to{transform:rotate(360deg);}}
        .wa-preview-btn{background:#6c5ae0;}.wa-preview-btn:hover{background:#5b4ac7;}
        .wa-send-btn{background:#25D366;}.wa-send-btn:hover{background:#1ebe5d;}

        .wa-overlay{display:none;position:fixed;top:0;left:0;width:100%;height:100%;z-index:100000;background:rgba(0,0,0,.45);}
        .wa-resume-link{background:#fff8e6;border:1px solid #ffe0a0;color:#8a6100;padding:9px 16px;border-right:1px solid #eef0f3;font-size:12.5px;white-space:nowrap;font-weight:600;cursor:pointer;}
        .wa-resume-link:hover{background:#ffeecc;}
    </style>
    <script type="text/javascript">
        function waOpen() {
            var modal = document.getElementById('waPopupModal');
            if (modal) { modal.style.display = 'flex'; document.body.style.overflow = 'hidden'; }
            return false;
        }
        function waPreviewCheck() {
            var sel = document.getElementById('drpmobile');
            if (!sel || sel.value === '') {
                alert('Please select the Mobile Option (No1 / No2 / Both) before Preview Message.');
                return false;
            }
            return true;
        }
        function waSendCheck() {
            var sel = document.getElementById('drpmobile');
            if (!sel || sel.value === '') {
                alert('Please select the Mobile Option (No1 / No2 / Both) before Send WhatsApp.');
                return false;
            }
            var h = document.getElementById('hdnSelectedIds');
            var c = h && h.value ? h.value.split(',') : [];
            if (c.length < 1) {
                alert('Please select at least one report item.');
                return false;
            }
            if (!window.confirm('Are you sure to send WhatsApp message to all ' + c.length + ' selected parties?')) {
                return false;
            }
            function dtStr() {
                var n = new Date(), p = function (v) { return v < 10 ? '0' + v : '' + v; };
                return n.getFullYear() + p(n.getMonth() + 1) + p(n.getDate()) + '_' + p(n.getHours()) + p(n.getMinutes()) + p(n.getSeconds());
            }
            if (window.waStart) { window.waStart(c.length, dtStr()); }
            return true;
        }
    </script>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <div class="rp-toolbar">
        <div class="rp-field">
            As On
            <asp:TextBox ID="txtAsOn" runat="server" TextMode="Date" CssClass="rp-input"></asp:TextBox>
        </div>
        <div class="rp-field">
            Overdue After (days)
            <asp:TextBox ID="txtOverdueDays" runat="server" Text="60" CssClass="rp-input small"></asp:TextBox>
        </div>
        <div class="rp-field">
            Inactive After (days)
            <asp:TextBox ID="txtInactiveDays" runat="server" Text="60" CssClass="rp-input small"></asp:TextBox>
        </div>
        <div class="rp-field fu-reasons">
            Reasons
            <asp:CheckBoxList ID="chkReasons" runat="server" RepeatLayout="UnorderedList" AutoPostBack="true" OnSelectedIndexChanged="Filter_Changed">
                <asp:ListItem Value="Promise" Text="Promise due / broken"></asp:ListItem>
                <asp:ListItem Value="Reminder" Text="Call reminder"></asp:ListItem>
                <asp:ListItem Value="Overdue" Text="Overdue bills"></asp:ListItem>
                <asp:ListItem Value="Inactive" Text="Inactive"></asp:ListItem>
            </asp:CheckBoxList>
        </div>
        <asp:Button ID="btnShow" runat="server" Text="Show" CssClass="rp-btn" OnClick="btnShow_Click" />
        <asp:Button ID="btnRefresh" runat="server" Text="Refresh" CssClass="rp-btn green" />
        <asp:Button ID="btnExcel" runat="server" Text="Excel" CssClass="rp-btn green" OnClick="btnExcel_Click" />
        <button type="button" class="rp-btn grey" onclick="return rpPrint('Follow Up Due Today');">Print</button>
        <asp:Button ID="btnsendwhatsapp" runat="server" Text="Send WhatsApp" CssClass="rp-btn green" Enabled="false" OnClientClick="return waOpen();"  />
        <div class="rp-field">
            Search
            <input type="text" class="rp-input" placeholder="Party / city..." onkeyup="rpSearch(this);" />
        </div>
    </div>
    <uc:PartyFilter ID="pf" runat="server" OnChanged="Filter_Changed" />

    <div class="rp-scroll">
        <div id="rpReport">
            <asp:Literal ID="ltReport" runat="server" Mode="PassThrough"></asp:Literal>
        </div>
    </div>

    
    <div id="waOverlay" class="wa-overlay"></div>
    
    <div id="waSending" class="wa-sending">
        <div class="wa-sending-box"><div class="wa-spinner"></div><div id="waSendingText"></div></div>
    </div>

    <asp:UpdatePanel ID="updWhatsApp" runat="server" UpdateMode="Conditional">
        <ContentTemplate>
            <div id="waPopupModal" style="display: none; flex-direction:column; gap:15px; padding:20px; box-sizing:border-box; position:fixed; top:0; left:0; width:100%; height:100%; z-index:100001; background:#fff; font-family:Arial,sans-serif;">
                <div style="display:flex; justify-content:space-between; align-items:center; border-bottom:1px solid #ccc; padding-bottom:10px;">
                    <h2 style="margin:0;">WhatsApp Message</h2>
                    <button type="button" onclick="document.getElementById('waPopupModal').style.display='none'; document.body.style.overflow='auto';" style="background:red; color:#fff; border:none; padding:8px 16px; cursor:pointer; border-radius:4px;">Close</button>
                </div>
                <div style="display:flex; gap:15px; align-items:flex-end; flex-wrap:wrap;">
                    <asp:DropDownList ID="drpselectformate" runat="server" CssClass="wa-select"></asp:DropDownList>
                    <asp:DropDownList ID="drpmobile" runat="server" CssClass="wa-select" ClientIDMode="Static">
                        <asp:ListItem Value="" Text="Select Mobile Option"></asp:ListItem>
                        <asp:ListItem Value="1" Text="Mobile No1"></asp:ListItem>
                        <asp:ListItem Value="2" Text="Mobile No2"></asp:ListItem>
                        <asp:ListItem Value="3" Text="Both"></asp:ListItem>
                    </asp:DropDownList>
                    <asp:Button ID="btnPreview" runat="server" Text="Preview Message" Enabled="false" OnClientClick="return waPreviewCheck();" OnClick="btnPreview_Click" CssClass="wa-preview-btn" />
                    <asp:Button ID="btnwhatsapp" runat="server" Text="Send WhatsApp" Enabled="false" OnClientClick="return waSendCheck();" OnClick="btnwhatsapp_Click" CssClass="wa-send-btn" />
                    <asp:HiddenField ID="hdnSelectedIds" runat="server" ClientIDMode="Static" />
                </div>
                <div style="border:1px solid #dfe2e8; padding:8px 14px; border-radius:4px; background:#f9f9f9; min-width:320px; max-width:450px;">
                    <asp:Literal ID="ltrPreview" runat="server"></asp:Literal>
                </div>
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
