<%@ Page Language="vb" AutoEventWireup="false" MasterPageFile="~/SiteMasterPage.Master" Inherits="CRMREPORT.USER" title="ZENRORO MITRA-USer" Codebehind="USER.aspx.vb" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
<script type="text/javascript">
   
    document.addEventListener('DOMContentLoaded', function () {
        hamburgerdata();
    });



    function hamburgerdata() {
            // Transfer from desktop to hamburger hidden controls
            document.getElementById("<%= txtUserName1.ClientID %>").value = username;
            document.getElementById("<%= txtPassword1.ClientID %>").value = password;
            document.getElementById("<%= hdloginid.ClientID %>").value = userId;
            // Check permissions
            CheckPermissions(permissions, '<%= chkRights.ClientID %>');
            wireSelectAll('chkAllRoll', '<%= chkroll.ClientID %>');
        });
</script>


</asp:Content>
<asp:Content ID="Content2" runat="server" ContentPlaceHolderID="ContentPlaceHolder1">
    <div class="main-container" style="overflow-y: auto; height: 58vh;">

        <!-- TOP BUTTONS -->

        <div class="button-area">

            <asp:Button ID="BTNCREATROLL" runat="server" Text="CREATE ROLL" CssClass="btn-BTNCREATROLL" OnClientClick="showRoll(); return false;" />

            <asp:Button ID="BTNCREATuser" runat="server" Text="CREATE USER" CssClass="btn-BTNCREATuser" OnClientClick="showUser(); return false;" />

            <asp:Button ID="btnchangeroll" runat="server" Text="EDIT USER" CssClass="btn-btnchangeroll" OnClientClick="edituser(); return false;" />
            <asp:Button ID="btneditroll" runat="server" Text="EDIT ROLL RIGHTS" CssClass="btn-btneditroll" OnClientClick="editroll(); return false;" />
        </div>


        <!-- CREATE ROLL -->
        <div id="divRoll" runat="server" class="box" style="display: none;">

            <h3>Create Roll</h3>

            <asp:TextBox ID="TXTROLL" runat="server" CssClass="form-control" placeholder="Enter Roll Name"></asp:TextBox>

            <div class="rights-container">

                <div class="select-all-row">
                    <label>
                        <input type="checkbox" id="chkAllRights"
                            onclick="toggleAllRights(this, '<%= chkRights.ClientID %>');" />
                        Select All
                    </label>
                </div>

                <asp:CheckBoxList ID="chkRights" runat="server" RepeatColumns="3" RepeatDirection="Vertical"></asp:CheckBoxList>

            </div>

            <asp:Button ID="BTNSAVE" runat="server" Text="Save Roll" CssClass="btn btn-primary" />

        </div>


        <!-- CREATE USER -->

        <div id="divUser" runat="server" class="box" style="display: none;">

            <h3>Create User</h3>

            <asp:TextBox ID="txtusername" runat="server" CssClass="form-control" placeholder="Enter User Name"></asp:TextBox>
            <asp:TextBox ID="TXTPASSWORD" runat="server" CssClass="form-control" placeholder="Enter User Password"></asp:TextBox>

            <asp:DropDownList ID="drproll" runat="server" CssClass="form-control"></asp:DropDownList>

            <asp:Button ID="Btnsaveuser" runat="server" Text="Save User" CssClass="btn btn-success" />

        </div>


        <div id="diveditUser" runat="server" class="box1" style="display: none;">

            <h3>User List</h3>

            <asp:Literal ID="ltuser" runat="server"></asp:Literal>

            <div class="form-group">
                <label>User Name</label>
                <asp:TextBox ID="txtUserName1" runat="server" CssClass="form-control"></asp:TextBox>
            </div>

            <div class="form-group">
                <label>Password</label>
                <asp:TextBox ID="txtPassword1" runat="server" CssClass="form-control"></asp:TextBox>
            </div>

            <div class="form-group">
                <label>Role</label>
                <asp:DropDownList ID="drproll1" runat="server" CssClass="form-control"></asp:DropDownList>
            </div>
            <asp:HiddenField ID="hdloginid" runat="server" />
            <div class="popup-footer">
                <asp:Button ID="btnupdate" runat="server" Text="Save" CssClass="btn-save" />

                <asp:Button ID="btnClose" runat="server" Text="Close" CssClass="btn-close1" OnClientClick="closePopup(); return false;" />
            </div>

        </div>

        <div id="divRollrights" runat="server" class="box" style="display: none;">

            <h3>Edit Roll Rights</h3>

            <div class="form-group">

                <asp:DropDownList ID="drproll2" runat="server" CssClass="form-control" AutoPostBack="True"></asp:DropDownList>

                <div class="rights-container">

                    <div class="select-all-row">
                        <label>
                            <input type="checkbox" id="chkAllRoll"
                                onclick="toggleAllRights(this, '<%= chkroll.ClientID %>');" />
                        Select All
                    </label>
                </div>

                <asp:CheckBoxList ID="chkroll" runat="server" RepeatColumns="2" RepeatDirection="Vertical"></asp:CheckBoxList>

            </div>

            <asp:Button ID="BTNUPDATERIGHTS" runat="server" Text="Save Roll" CssClass="btn btn-primary" />

        </div>

    </div>
</asp:Content>
