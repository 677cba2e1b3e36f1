<%@ Control Language="VB" EnableTheming="true" AutoEventWireup="false" CodeFile="PartyFilter.ascx.vb" Inherits="CRMREPORT.PartyFilter" %>

<div class="mf-filters">

    <div class="mf-border">
        <h3 class="mf-h">Group</h3>
        <div class="mf-drop">
            <div class="mf-drop-in">
                <asp:CheckBoxList ID="chkGroup" runat="server" RepeatLayout="UnorderedList" /></div>
            <div class="mf-drop-foot">
                <asp:Button runat="server" Text="Ok" OnClick="Filter_Changed" />
                <button type="button" class="grey" onclick="return mfCancel(this);">Cancel</button>
            </div>
        </div>
    </div>
      <div class="mf-border">
        <h3 class="mf-h">City</h3>
        <div class="mf-drop">
            <div class="mf-drop-in">
                <asp:CheckBoxList ID="chkCity" runat="server" RepeatLayout="UnorderedList" /></div>
            <div class="mf-drop-foot">
                <asp:Button runat="server" Text="Ok" OnClick="Filter_Changed" />
                <button type="button" class="grey" onclick="return mfCancel(this);">Cancel</button>
            </div>
        </div>
    </div>
      <div class="mf-border">
        <h3 class="mf-h">Area</h3>
        <div class="mf-drop">
            <div class="mf-drop-in">
                <asp:CheckBoxList ID="chkArea" runat="server" RepeatLayout="UnorderedList" /></div>
            <div class="mf-drop-foot">
                <asp:Button runat="server" Text="Ok" OnClick="Filter_Changed" />
                <button type="button" class="grey" onclick="return mfCancel(this);">Cancel</button>
            </div>
        </div>
    </div>
    <div class="mf-border">
        <h3 class="mf-h">State</h3>
        <div class="mf-drop">
            <div class="mf-drop-in">
                <asp:CheckBoxList ID="chkState" runat="server" RepeatLayout="UnorderedList" /></div>
            <div class="mf-drop-foot">
                <asp:Button runat="server" Text="Ok" OnClick="Filter_Changed" />
                <button type="button" class="grey" onclick="return mfCancel(this);">Cancel</button>
            </div>
        </div>
    </div>
    <asp:Panel CssClass="mf-multi" runat="server" ID="pnlRefParty">
        <h3>Referred by</h3>
        <div class="mf-drop-multi">
            <div class="mf-drop-in">
                <asp:CheckBoxList ID="chkRefParty" runat="server" RepeatLayout="UnorderedList" /></div>
            <div class="mf-drop-foot">
                <asp:Button runat="server" Text="Ok" OnClick="Filter_Changed" />
                <button type="button" class="grey" onclick="return mfCancel(this);">Cancel</button>
            </div>
        </div>
    </asp:Panel>
    <asp:Panel CssClass="mf-multi" runat="server" ID="pnlSalesman">
        <h3>Salesman</h3>
        <div class="mf-drop-multi">
            <div class="mf-drop-in">
                <asp:CheckBoxList ID="chkSalesman" runat="server" RepeatLayout="UnorderedList" /></div>
            <div class="mf-drop-foot">
                <asp:Button runat="server" Text="Ok" OnClick="Filter_Changed" />
                <button type="button" class="grey" onclick="return mfCancel(this);">Cancel</button>
            </div>
        </div>
    </asp:Panel>
    <asp:LinkButton CssClass="mf-clear" ID="btnClearFilters" OnClick="btnClearFilters_Click" runat="server">Clear filters</asp:LinkButton>
</div>
