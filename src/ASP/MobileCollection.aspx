<%@ Page Title="UGHARANI MITRA-Collection" Language="vb" MasterPageFile="~/SiteMasterPage.Master" AutoEventWireup="false" Inherits="CRMREPORT.MobileCollection" Codebehind="MobileCollection.aspx.vb" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <script src="js/appjs.js?v=7" type="text/javascript"></script>
     <script>
         function setupDropdown(textboxId, dropdownId, checkId, selectAllId) {
             let clicked = false;

             const textbox = document.getElementById(textboxId);
             const dropdown = document.getElementById(dropdownId);
             const checkboxList = document.getElementById(checkId);
             const selectAll = document.getElementById(selectAllId);

             function updateTextboxPreview() {
                 if (selectAll && selectAll.checked) {
                     textbox.value = 'All';
                 } else if (clicked) {
                     const checked = Array.from(checkboxList.querySelectorAll('input[type="checkbox"]:checked'));
                     textbox.value = checked.map(cb => cb.parentNode.innerText).join(', ');
                 }
             }

             textbox.addEventListener('click', function (event) {
                 event.stopPropagation();
                 dropdown.style.display = 'block';
             });

             document.addEventListener('click', function (event) {
                 const isClickOutside = !dropdown.contains(event.target);
                 if (isClickOutside) {
                     dropdown.style.display = 'none';
                 }
             });

             dropdown.addEventListener('click', function (event) {
                 clicked = true;
                 event.stopPropagation();
             });

             checkboxList.addEventListener('change', function () {
                 clicked = true;
                 updateTextboxPreview();
             });

             if (selectAll) {
                 selectAll.addEventListener('change', function () {
                     clicked = true;
                     updateTextboxPreview();
                 });
             }
         }

         // Initialize for each dropdown
         document.addEventListener("DOMContentLoaded", function () {
            setupDropdown("<%= txtrefparty.ClientID %>", "chkDropdownrefparty", "<%= chkrefparty.ClientID %>", "<%= selectallrefparty.ClientID %>");
            setupDropdown("<%= txtsalesman.ClientID %>", "chkDropdownsalesman", "<%= chksalesman.ClientID %>", "<%= selectallsalesman.ClientID %>");
            setupDropdown("<%= TXTPARTY.ClientID %>", "chkdropparty", "<%= chkparty.ClientID %>", "<%= selectallparty.ClientID %>");
            setupDropdown("<%= txtcity.ClientID %>", "chkdropcity", "<%= chkcity.ClientID %>", "<%= chkallcity.ClientID %>");
            setupDropdown("<%= txtarea.ClientID %>", "chkdroparea", "<%= chkarea.ClientID %>", "<%= chkallarea.ClientID %>");
            setupDropdown("<%= txtstate.ClientID %>", "chkdropstate", "<%= chkstate.ClientID %>", "<%= chkallstate.ClientID %>");
            setupDropdown("<%= txtcol.ClientID %>", "chkdropcol", "<%= chkcol.ClientID %>", "<%= chkallcol.ClientID %>");
            setupDropdown("<%= txtgroup.ClientID %>", "chkdrpgroup", "<%= chkgroup.ClientID %>", "<%= chkallgroup.ClientID %>");
            setupDropdown("<%= txtremarks.ClientID %>", "drpremarks", "<%= rptArea.ClientID %>", "");
         });

         function filterremarks(event) {
             const input = document.getElementById("<%= txtremarks.ClientID %>");
             const filter = input.value.toLowerCase();
             const rows = document.querySelectorAll("#drpremarks tr");
             let found = false;
             for (let i = 0; i < rows.length; i++) {
                 const match = rows[i].innerText.toLowerCase().includes(filter);
                 rows[i].style.display = match ? "" : "none";
                 if (match) {
                     found = true;
                 }
             }
             document.getElementById("drpremarks").style.display = 'block';
             document.getElementById("<%= btnadd.ClientID %>").style.display = found ? "none" : "";
         }

         function selectItem(id) {
             const row = window.event ? window.event.currentTarget : null;
             const textbox = document.getElementById("<%= txtremarks.ClientID %>");
             if (row) {
                 textbox.value = row.innerText.trim();
             }
             document.getElementById("drpremarks").style.display = 'none';
         }

         function filterItems(list, filter) {
             for (let i = 0; i < list.length; i++) {
                 list[i].style.display = list[i].innerText.toLowerCase().includes(filter) ? "" : "none";
             }
         }

         function filterParty() {
            const input = document.getElementById("<%= TXTPARTY.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chkparty.ClientID %> td");
            filterItems(list, filter);
         }

         function filtersal() {
            const input = document.getElementById("<%= txtsalesman.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chksalesman.ClientID %> td");
            filterItems(list, filter);
         }

         function filterref() {
            const input = document.getElementById("<%= txtrefparty.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chkrefparty.ClientID %> td");
            filterItems(list, filter);
         }

         function filterarea() {
            const input = document.getElementById("<%= txtarea.ClientID %>");
            const filter = input.value.toLowerCase();

            const list = document.querySelectorAll("#<%= chkarea.ClientID %> td");
            filterItems(list, filter);
         }

         function filtergroup() {
    const input = document.getElementById("<%= txtgroup.ClientID %>");
    const filter = input.value.toLowerCase();

    const list = document.querySelectorAll("#<%= chkgroup.ClientID %> td");
    filterItems(list, filter);
         }

         function filtercity() {
            const input = document.getElementById("<%= txtcity.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chkcity.ClientID %> td");
            filterItems(list, filter);
         }

         function filterstate() {
            const input = document.getElementById("<%= txtstate.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chkstate.ClientID %> td");
            filterItems(list, filter);
         }
    </script>
    <style>
        .cell-button {
            background-color: #4CAF50; /* Green */
            color: white;
            border: none;
            padding: 10px 15px;
            margin-top:10px;
            text-align: center;
            text-decoration: none;
            font-size: 15px;
            cursor: pointer;
            border-radius: 8px;
        }

     .custom-toolbar {
    display: flex;
    align-items: center;
    background: #edf6fb;
    padding: 10px 15px;
    gap: 25px;
    border-bottom: 1px solid #dbe7f5;
    overflow-x: auto;
    white-space: nowrap;
    scrollbar-width: thin;
}

.custom-toolbar::-webkit-scrollbar {
    height: 6px;
}

.custom-toolbar::-webkit-scrollbar-thumb {
    background: #bcd4ea;
    border-radius: 4px;
}

/* GROUP */
.toolbar-group {
    position: relative;
    display: inline-block;
}

/* LABEL */
.toolbar-group label {
    font-size: 11px;
    font-weight: bold;
    margin-bottom: 3px;
    display: block;
    text-align: center;
    color: #2f5d8c;
    white-space: nowrap;
}

/* MAIN INPUT FIELD */
.toolbar-group input {
    padding: 6px 8px;
    min-width: 150px;
    border: 1px solid #9bb8d6;
    border-radius: 4px;
    background: white;
    font-size: 13px;
}

/* DROPDOWN BUTTON (FIXED POSITION) */
.dropdown-arrow {
    position: absolute;
    top: 28px; /* aligned with input */
    right: 10px;
    cursor: pointer;
    font-size: 14px;
    color: #555;
    background: #f1f1f1;
    width: 24px;
    height: 24px;
    text-align: center;
    line-height: 24px;
    border: 1px solid #ccc;
    border-radius: 3px;
}

/* BUTTON GROUP */
.toolbar-buttons {
    display: flex;
    align-items: center;
    gap: 12px;
}

/* MOBILE SCROLL IMPROVEMENT */
@media (max-width: 768px) {
    .custom-toolbar {
        gap: 40px;
        padding: 12px;
    }
}


        /* Dropdown Container inside the textbox */
        .dropdown-textbox{
    width: 100%;
    padding: 10px 12px;
    font-size: 14px;
    border: 1px solid #ccc;
    border-radius: 6px;
    background-color: #fff;
    outline: none;
    transition: 0.3s;

        }

       

        /* Dropdown List - Default Display is Hidden */
        .dropdown-contentparty {
            display: none; /* Hide the dropdown initially */
            position: absolute;
            top: 100%;
            left: 0;
            background-color: #edf6fb;
            min-width: 400px;
            max-height: 250px;
            overflow-y: auto;
            z-index: 1;
            box-shadow: 0px 8px 16px rgba(0,0,0,0.2);
            border-radius: 4px;
            padding: 10px;
        }


        /* Individual Dropdown Item */
.dropdown-itemparty {
    display: flex;
    align-items: center; /* Aligns checkbox and label horizontally */
    padding: 8px 12px;
    font-size: 14px;
    color: #333;
}

    .dropdown-itemparty input[type="checkbox"] {
        margin: 0;
        margin-right: 10px; /* Add some space between checkbox and label */
    }

        .dropdown-itemparty label {
            margin: 0;
        }

            /* Dropdown Item on Hover */
            .dropdown-contentparty .dropdown-itemparty:hover {
                background-color: #d4e2f5;
            }

        

        /* Dropdown arrow for visual cue */
        .dropdown-arrow {
            position: absolute;
            right: 12px;
            top: 50%;
            transform: translateY(-50%);
            cursor: pointer;
            color: #555;
            font-size: 16px;
        }
        .dropdown-contentparty .btn {
            margin: 5px;
        }

        .chart-container {
            display: inline-block;
            width: 150px;
            margin: 10px;
            float: left;
        }

        /* Chart Canvas */
        canvas {
            width: 100% !important;
            height: 150px !important;
        }
    </style>
</asp:Content>

<asp:Content ID="Content4" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <div class="toolbar custom-toolbar">

    <!-- Customer Type -->
    <div class="toolbar-group">
        <label>Customer Type</label>
        <asp:DropDownList ID="drprecformatename" AutoPostBack="true" CssClass="input" 
            runat="server" onselectedindexchanged="drprecformatename_SelectedIndexChanged">
            <asp:ListItem Value="onlypending" Selected="true">Receivable</asp:ListItem>
        </asp:DropDownList>
                        </div>
                        <!-- Date -->
                        <div class="toolbar-group">
                            <label>Date</label>
                            <asp:TextBox ID="txtDate" CssClass="input" AutoPostBack="true" 
            runat="server" ontextchanged="txtDate_TextChanged" ></asp:TextBox>
                            <ajaxToolkit:CalendarExtender ID="cal1" runat="server" TargetControlID="txtDate" Format="dd/MM/yyyy" ></ajaxToolkit:CalendarExtender>
                        </div>
                        <div class="toolbar-buttons">
                            <asp:CheckBox ID="chkfreight" AutoPostBack="True" Checked="True" Text="Freight" runat="server" oncheckedchanged="chkfreight_CheckedChanged" />
                            <asp:CheckBox ID="chkbill" AutoPostBack="True" Checked="True" Text="Bill" runat="server" oncheckedchanged="chkbill_CheckedChanged" />
                            <asp:CheckBox ID="chkoverdue" AutoPostBack="True" Checked="True" Text="Over Due" runat="server" oncheckedchanged="chkoverdue_CheckedChanged" />
                        </div>
                        <!-- Buttons -->
                        <div class="toolbar-buttons">
                            <asp:Button ID="btnrefresh" CssClass="btn btn-primary" runat="server" Text="Refresh" onclick="btnrefresh_Click" />
                            <asp:Button ID="btnexcel" CssClass="btn btn-success" runat="server" Text="Excel" onclick="btnexcel_Click" />
                            <asp:Button ID="btnpdf" CssClass="btn btn-warning" runat="server" Text="PDF" onclick="btnpdf_Click" />
                            <asp:Button ID="btnPrintLedger" CssClass="btn btn-danger" runat="server" Text="Print" OnClientClick="printLedger(); return false;" />
    </div>

    <!-- REF PARTY DROPDOWN -->
    <div class="toolbar-group">
        <label>Ref.Party</label>

        <asp:TextBox ID="txtrefparty" CssClass="dropdown-textbox" Placeholder="Select Ref. Party" onkeyup="filterref()" runat="server"></asp:TextBox>
                        <span class="dropdown-arrow">&#9662;</span>
                        <div id="chkDropdownrefparty" class="dropdown-contentparty">
                            <asp:CheckBox ID="selectallrefparty" Text="--Select All--" runat="server" />
                            <div style="height: 180px; overflow: auto;">
                                <asp:CheckBoxList ID="chkrefparty" runat="server"></asp:CheckBoxList>
                            </div>
                            <center>
                                <asp:Button ID="btnrefpokk" runat="server" Text="Ok" Width="100px" 
                    onclick="btnrefpokk_Click" />
                                <asp:Button ID="btnrefpcancel" runat="server" Text="Cancel" Width="100px" />
            </center>
        </div>
    </div>

    <!-- SALESMAN DROPDOWN -->
    <div class="toolbar-group">
        <label>Sales Man</label>

        <asp:TextBox ID="txtsalesman" CssClass="dropdown-textbox" Placeholder="Select SalesMan" onkeyup="filtersal()" runat="server"></asp:TextBox>
                        <span class="dropdown-arrow">&#9662;</span>
                        <div id="chkDropdownsalesman" class="dropdown-contentparty">
                            <asp:CheckBox ID="selectallsalesman" Text="--Select All--" runat="server" />
                            <div style="height: 180px; overflow: auto;">
                                <asp:CheckBoxList ID="chksalesman" runat="server"></asp:CheckBoxList>
                            </div>
                            <center>
                                <asp:Button ID="btnsalok" runat="server" Text="Ok" Width="100px" 
                    onclick="btnsalok_Click" />
                                <asp:Button ID="btnsalcancel" runat="server" Text="Cancel" Width="100px" />
            </center>
        </div>
    </div>

    <!-- PARTY DROPDOWN -->
    <div class="toolbar-group">
        <label>Party</label>

        <asp:TextBox ID="TXTPARTY" CssClass="dropdown-textbox" Placeholder="Select Party" onkeyup="filterParty()" runat="server"></asp:TextBox>
                        <span class="dropdown-arrow">&#9662;</span>
                        <div id="chkdropparty" class="dropdown-contentparty">
                            <asp:CheckBox ID="selectallparty" Text="--Select All--" runat="server" />
                            <div style="height: 180px; overflow: auto;">
                                <asp:CheckBoxList ID="chkparty" runat="server"></asp:CheckBoxList>
                            </div>
                            <center>
                                <asp:Button ID="btnpartyok" runat="server" Text="Ok" Width="100px" 
                    onclick="btnpartyok_Click" />
                                <asp:Button ID="btnpartycancel" runat="server" Text="Cancel" Width="100px" />
            </center>
        </div>
    </div>

    <!-- City -->
    <div class="toolbar-group">
        <label>City</label>

        <asp:TextBox ID="txtcity" CssClass="dropdown-textbox" Placeholder="Select city" onkeyup="filtercity()" runat="server"></asp:TextBox>
                        <span class="dropdown-arrow">&#9662;</span>
                        <div id="chkdropcity" class="dropdown-contentparty">
                            <asp:CheckBox ID="chkallcity" Text="--Select All--" runat="server" />
                            <div style="height: 180px; overflow: auto;">
                                <asp:CheckBoxList ID="chkcity" runat="server"></asp:CheckBoxList>
                            </div>
                            <center>
                                <asp:Button ID="btnokcity" runat="server" Text="Ok" Width="70px" 
                    onclick="btnokcity_Click" />
                                <asp:Button ID="btncanclecity" runat="server" Text="Cancel" Width="70px" />
            </center>
        </div>
    </div>

    <!-- Area -->
    <div class="toolbar-group">
        <label>Area</label>

        <asp:TextBox ID="txtarea" CssClass="dropdown-textbox" Placeholder="Select area" onkeyup="filterarea()" runat="server"></asp:TextBox>
                        <span class="dropdown-arrow">&#9662;</span>
                        <div id="chkdroparea" class="dropdown-contentparty">
                            <asp:CheckBox ID="chkallarea" Text="--Select All--" runat="server" />
                            <div style="height: 180px; overflow: auto;">
                                <asp:CheckBoxList ID="chkarea" runat="server"></asp:CheckBoxList>
                            </div>
                            <center>
                                <asp:Button ID="Btnokarea" runat="server" Text="Ok" Width="70px" 
                    onclick="Btnokarea_Click" />
                                <asp:Button ID="Btncancelarea" runat="server" Text="Cancel" Width="70px" />
            </center>
        </div>
    </div>

    <!-- State -->
    <div class="toolbar-group">
        <label>State</label>

        <asp:TextBox ID="txtstate" CssClass="dropdown-textbox" Placeholder="Select State" onkeyup="filterstate()" runat="server"></asp:TextBox>
                        <span class="dropdown-arrow">&#9662;</span>
                        <div id="chkdropstate" class="dropdown-contentparty">
                            <asp:CheckBox ID="chkallstate" Text="--Select All--" runat="server" />
                            <div style="height: 180px; overflow: auto;">
                                <asp:CheckBoxList ID="chkstate" runat="server"></asp:CheckBoxList>
                            </div>
                            <center>
                                <asp:Button ID="btnokstate" runat="server" Text="Ok" Width="90px" 
                    onclick="btnokstate_Click" />
                                <asp:Button ID="Btncanclestate" runat="server" Text="Cancel" Width="90px" />
            </center>
        </div>
    </div>

    <!-- Column -->
    <div class="toolbar-group">
        <label>Column</label>

        <asp:TextBox ID="txtcol" CssClass="dropdown-textbox" Placeholder="Select Column" onkeyup="var f = this.value.toLowerCase(); document.querySelectorAll('#chkdropcol td').forEach(function (td) { td.style.display = td.textContent.toLowerCase().indexOf(f) > -1 ? '' : 'none'; });" runat="server"></asp:TextBox>
                                        <span class="dropdown-arrow">&#9662;</span>
                                        <div id="chkdropcol" class="dropdown-contentparty">
                                            <asp:CheckBox ID="chkallcol" Text="--Select All--" runat="server" />
                                            <div style="height: 180px; overflow: auto;">
                                                <asp:CheckBoxList ID="chkcol" runat="server">
                    <asp:ListItem Text="CityName"></asp:ListItem>
                    <asp:ListItem Text="AreaName"></asp:ListItem>
                    <asp:ListItem Text="MobileNumber"></asp:ListItem>
                    <asp:ListItem Text="MobileNumber2"></asp:ListItem>
                </asp:CheckBoxList>
                                            </div>
                                            <center>
                                                <asp:Button ID="btnokcol" runat="server" Text="Ok" Width="90px" 
                    onclick="btnokcol_Click" />
                                                <asp:Button ID="btncanclecol" runat="server" Text="Cancel" Width="90px" />
            </center>
        </div>
    </div>

    <!-- GROUP -->
    <div class="toolbar-group">
        <label>GROUP</label>

        <asp:TextBox ID="txtgroup" CssClass="dropdown-textbox" Placeholder="Select GROUP" onkeyup="filtergroup()" runat="server"></asp:TextBox>
                                        <span class="dropdown-arrow">&#9662;</span>
                                        <div id="chkdrpgroup" class="dropdown-contentparty">
                                            <asp:CheckBox ID="chkallgroup" Text="--Select All--" runat="server" />
                                            <div style="height: 180px; overflow: auto;">
                                                <asp:CheckBoxList ID="chkgroup" runat="server"></asp:CheckBoxList>
                                            </div>
                                            <center>
                                                <asp:Button ID="btnokgroup" runat="server" Text="Ok" Width="100px" onclick="btnokgroup_Click" />
                                                <asp:Button ID="Button2" runat="server" Text="Cancel" Width="100px" />
            </center>
        </div>
    </div>

</div>
                <div style="max-height: 180px; overflow-y: auto; border: 1px solid #dbe7f5; border-top: none; border-radius: 0 0 10px 10px; background: white;">

                    <asp:Literal ID="LTRGRDRECEIVABLE" runat="server" Mode="Transform" />
                    <asp:Button 
    ID="btnshowhistory"
    runat="server"
    Text="📜 More History"
    style="background:#1e88e5;
               color:white;
               border:none;
               padding:6px 14px;
               border-radius:6px;
               cursor:pointer;
               font-size:13px;"
    OnClick="btnshowhistory_Click"
/>

</div>
                <div style="max-height: 180px; overflow-y: auto; border: 1px solid #dbe7f5; border-top: none; border-radius: 0 0 10px 10px; background: white;">

                    <asp:GridView ID="grdcall" runat="server" AutoGenerateColumns="false" 
                        Width="100%" GridLines="None" 
                        ShowHeader="False" BorderStyle="None">
                        <EmptyDataTemplate>

                            <div style="padding: 25px; text-align: center; color: #999; font-size: 15px;">
                                No Call History Found

               
                            </div>

                        </EmptyDataTemplate>
<Columns>

<asp:TemplateField>
<ItemTemplate>

                                    <div style="padding: 12px 15px; border-bottom: 1px solid #eef2f7; transition: 0.3s; font-family: Arial;">

                                        <!-- TOP ROW -->
                                        <div style="display: flex; justify-content: space-between; align-items: center; margin-bottom: 6px;">

                                            <span style="color: #1e88e5; font-weight: bold; font-size: 14px;">Call Date 📅 <%# Convert.ToDateTime(Eval("CALLDATE")).ToString("dd-MM-yyyy") %>

                                </span>
                                          
                                            <span style="color: #1e88e5; font-weight: bold; font-size: 14px;">Reminder :
                                   
                                               📅 <%# Convert.ToDateTime(Eval("REMINDERDATE")).ToString("dd-MM-yyyy") %>

                                </span>
                                       
                                        </div>

                                        <!-- REMARK -->
                                        <div style="color: #333; font-size: 15px; font-weight: 600; margin-bottom: 5px;text-align:center">
                                            
                                            <%#: Eval("REMARKS") %>
                                        </div>

                                        <!-- EXTRA REMARK -->
                                        <div style="color: #666; font-size: 13px; line-height: 1.4;">

                                            <%#: Eval("EXTRA_REMARKS") %>
                                        </div>

                                    </div>

                                </ItemTemplate>
</asp:TemplateField>

</Columns>
</asp:GridView>
                </div>
<table border="0" cellpadding="6" cellspacing="0" style="border-collapse:collapse; width:100%; font-size:13px;">

        <tr>
            <td style="width:35%;">
                <asp:Label ID="lblName" runat="server"></asp:Label>
            </td>

            <td style="width:25%;">
              <asp:Label ID="lblmobile" Width="90px" runat="server"></asp:Label>
                            <asp:HyperLink
        ID="lblmobileLink"
        runat="server"
        style="color: #0f766e; text-decoration: none; display: inline-flex; 
                                                align-items: center; gap: 6px;">
        <span style="font-size:16px;"></span> Chat
    </asp:HyperLink>
            </td>

            <td style="width:15%;">
                <asp:Label ID="lblbillamount" runat="server"></asp:Label>
                        </td>
                    </tr>
                    <tr id="freighttr" runat="server" style="background: #f7f7f7;">

            <td style="padding: 8px; font-weight: bold; color: #444;">Freight Amount
                        </td>

            <td style="padding: 8px; color: #d35400; font-weight: bold;">₹
                            <asp:Label ID="lblfamounr" runat="server"></asp:Label>
                        </td>

        </tr>

    </table>
    <table style="width:100%; border-collapse:collapse;">

       
        <tr>

            <td style="padding:10px; font-weight:bold; color:#444;">
                Reminder Date
            </td>

            <td style="padding:10px;">
                <asp:TextBox ID="txtreminderdate" 
                    placeholder="Enter Days" Style="width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; outline: none; box-sizing: border-box; background: #fff; outline: none; transition: 0.3s;"
                    CssClass="input" 
                    runat="server" 
                    onkeypress="return onlyNumbers(event)">
                </asp:TextBox>
            </td>

        </tr>

        <tr>

            <td style="padding:10px; font-weight:bold; color:#444;">
                Promise Bill Amt
            </td>

            <td style="padding:10px;">
                <asp:TextBox ID="txtPromiseBill"
                    runat="server"
                    TextMode="Number"
                    step="0.01"
                    min="0"
                    placeholder="Bill amount promised"
                    autocomplete="off"
                    Style="width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; box-sizing: border-box;">
                </asp:TextBox>
                        </td>
                    </tr>
                    <tr id="promisefreighttr" runat="server">

            <td style="padding: 10px; font-weight: bold; color: #444;">Promise Freight Amt</td>

            <td style="padding: 10px;">
                            <asp:TextBox ID="txtPromiseFreight"
                    runat="server"
                    TextMode="Number"
                    step="0.01"
                    min="0"
                    placeholder="Freight amount promised"
                    autocomplete="off"
                    Style="width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; box-sizing: border-box;">
                </asp:TextBox>
                        </td>

        </tr>

        <tr>
            <td colspan="2" style="padding:10px;">
    <asp:UpdatePanel ID="updateremarks" runat="server">

<ContentTemplate>
                                    <div style="position: relative; display: inline-block; width: 220px;">
                                        <asp:TextBox ID="txtremarks" 
        CssClass="dropdown-textbox" 
        Placeholder="Select Remarks" 
        onkeyup="filterremarks(event)" 
        runat="server" 
        onclick="this.select();">
    </asp:TextBox>
                                        <div id="drpremarks" class="dropdown-contentparty">
                                            <div style="height: 180px; overflow: auto;">
                                                <table>

                                            <asp:Repeater ID="rptArea" runat="server">
                                                <ItemTemplate>
                                                            <tr onclick="selectItem('<%# HttpUtility.HtmlAttributeEncode(HttpUtility.JavaScriptStringEncode(Convert.ToString(Eval("sqlremid")))) %>')">
                                                                <td style="width: 220px;">
                                                                    <%#: Convert.ToString(Eval("REMARKS")) %>
                                                                </td>
                                                            </tr>
                                                        </ItemTemplate>
                                            </asp:Repeater>

                                                </table>

            <asp:Button ID="btnadd" runat="server" Text="Add Remarks" 
                onclick="btnaddremrks_Click" />


                                            </div>
                                        </div>

                                    </div>

                                </ContentTemplate>

                            </asp:UpdatePanel>
                        </td>
                    </tr>
                </table>
                <!-- REMARKS -->
                
                <!-- OTHER REMARK -->
                <div style="margin-top: 15px;">
                    <asp:TextBox 
                        ID="txtOtherRemark" 
                        runat="server"  
                        TextMode="MultiLine"
                        Rows="1"
                        placeholder="Enter Other Remark..."
                        Style="width: 100%; padding: 10px; border-radius: 6px; border: 1px solid #ccc; resize: none;">
                    </asp:TextBox>

                    <asp:Button 
                        ID="btnSaveCall" 
                        runat="server" 
                        Text="Save" 
                        Style="background: #28a745; color: white; border: none; padding: 10px 18px; border-radius: 6px; cursor: pointer; margin-left: 10px; font-size: 14px;"
                        OnClick="btnSaveCall_Click" />
                </div>
   </center>
   
   <asp:Literal ID="ltproduct" runat="server" Mode="Transform"></asp:Literal>

<asp:HiddenField ID="hdnAccountId" runat="server" />
    <asp:HiddenField ID="hdnName" runat="server" />
    <asp:HiddenField ID="hdnBillAmount" runat="server" />
    <asp:HiddenField ID="hdnFAmount" runat="server" />
    <asp:HiddenField ID="hdnMobile" runat="server" />
    <asp:HiddenField ID="HDNBILLPENDING" runat="server" />
    <asp:HiddenField ID="HDNFREIGHTPENDING" runat="server" />
</asp:Content>
