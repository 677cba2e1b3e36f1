<%@ Page Title="UGHARANI MITRA-Reminder" Language="vb" AutoEventWireup="false" MasterPageFile="~/SiteMasterPage.Master"
    CodeBehind="Reminder.aspx.vb" Inherits="CRMREPORT.Reminder" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <style>
        .custom-textbox {
            font-size: 12px !important;
            padding: 4px 8px !important;
            height: 30px;
        }

        .dropdown-contentparty {
            display: none;
            position: absolute;
            z-index: 1000;
            background: white;
            width: 200px;
            border: 1px solid #ccc;
            box-shadow: 0 8px 16px rgba(0,0,0,0.2);
            padding: 5px;
        }

        .dropdown-textbox {
            width: 200px;
            padding: 6px 10px;
            font-size: 14px;
            cursor: pointer;
        }

        .dropdown-arrow {
            position: absolute;
            right: 15px;
            top: 15px;
            cursor: pointer;
        }

        .top-header {
            position: sticky;
            top: 0;
            z-index: 100;
            width: 105%;
            height: 50px;
            background: white;
            display: flex;
            align-items: center;
            justify-content: space-between;
            padding: 0 10px;
            border-bottom: 1px solid #ddd;
        }

            /* Right fix: scroll feel nahi hoga */
            .top-header .fixed-right {
                position: sticky;
                right: 86px;
                z-index: 2000;
                width: 100%;
                background: transparent;
                display: flex;
                justify-content: flex-end;
                margin-left: 34px;
            }
    </style>
    <script>
        function setupDropdown(txtId, chkDropdowndropparty, chkId, selectallId) {
            const input = document.getElementById(txtId);
            const dropdown = document.getElementById(chkDropdowndropparty);
            const checkboxList = document.getElementById(chkId);
            const selectall = document.getElementById(selectallId);

            // ✅ DRAG SUPPORT - SPAN HEADER PE HI
            let isDragging = false;
            let startX, startY, initialX, initialY;
            let dragHeader = null;

            // Header span create karo (agar nahi hai toh)
            if (!dropdown.querySelector('.dropdown-header')) {
                const header = document.createElement('div');
                header.className = 'dropdown-header';
                header.style.cssText = `
                background: linear-gradient(135deg, #667eea 0%, #764ba2 100%);
                color: white;
                padding: 10px 14px 10px 14px;
                cursor: grab;
                user-select: none;
                font-size: 14px;
                font-weight: 500;
                display: flex;
                align-items: center;
                justify-content: space-between;
                border-radius: 8px 8px 0 0;
                box-shadow: 0 2px 8px rgba(0,0,0,0.15);
                margin-bottom: 5px;
                position: sticky;
                top: 0;
                z-index: 10000;
                width: 100%;
            `;
                header.innerHTML = '<span>📋 Select Items</span>';
                dropdown.insertBefore(header, dropdown.firstChild);
                dragHeader = header;
            } else {
                dragHeader = dropdown.querySelector('.dropdown-header');
            }

            // Drag functionality SIRF header spanmn pe
            dragHeader.addEventListener('mousedown', (e) => {
                isDragging = true;
                startX = e.clientX;
                startY = e.clientY;
                initialX = parseInt(dropdown.style.left) || dropdown.offsetLeft;
                initialY = parseInt(dropdown.style.top) || dropdown.offsetTop;
                dragHeader.style.cursor = 'grabbing';
                document.body.style.userSelect = 'none';
                e.preventDefault();
            });

            document.addEventListener('mousemove', (e) => {
                if (!isDragging) return;
                const deltaX = e.clientX - startX;
                const deltaY = e.clientY - startY;

                // Boundaries check - viewport ke default boundaries
                const maxX = window.innerWidth - dropdown.offsetWidth - 20;
                const maxY = window.innerHeight - dropdown.offsetHeight - 20;

                dropdown.style.left = Math.max(20, Math.min(maxX, initialX + deltaX)) + 'px';
                dropdown.style.top = Math.max(60, Math.min(maxY, initialY + deltaY)) + 'px';
            });

            document.addEventListener('mouseup', () => {
                if (isDragging && dragHeader) {
                    isDragging = false;
                    dragHeader.style.cursor = 'grab';
                    document.body.style.userSelect = '';
                }
            });
            input.addEventListener('click', function () {
                const rect = input.getBoundingClientRect();
                // ✅ Dynamic position - hanger jagah mat do
                const minTop = 100;  // Minimum distance from top (toolbar ke neeche)
                const maxLeft = 10;  // Left boundary
                dropdown.style.top = Math.max(minTop, rect.bottom + 5) + 'px';
                dropdown.style.left = Math.min(maxLeft, rect.left) + 'px';
                dropdown.style.display = 'block';

                // Arrow rotate
                const arrow = dropdown.previousElementSibling.querySelector('.arrow');
                if (arrow) {
                    arrow.style.transform = 'rotate(180deg)';
                }
            });

            document.addEventListener('click', function (event) {
                if (!input.contains(event.target) && !dropdown.contains(event.target)) {
                    dropdown.style.display = 'none';
                }
            });
            // Select All functionality
            selectall.addEventListener("change", function () {
                const checkboxes = checkboxList.querySelectorAll("input[type='checkbox']");
                checkboxes.forEach(cb => cb.checked = selectall.checked);
            });
        }
        function filterParty() {
            const input = document.getElementById("<%= TXTPARTY.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chkparty.ClientID %> label");

            list.forEach(function (item) {
                if (item.textContent.toLowerCase().includes(filter)) {
                    item.parentElement.style.display = "";
                } else {
                    item.parentElement.style.display = "none";
                }
            });
        }
        function filtersal() {
            const input = document.getElementById("<%= txtsalesman.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chksalesman.ClientID %> label");

            list.forEach(function (item) {
                if (item.textContent.toLowerCase().includes(filter)) {
                    item.parentElement.style.display = "";
                } else {
                    item.parentElement.style.display = "none";
                }
            });
        }
        function filterref() {
            const input = document.getElementById("<%= txtrefparty.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chkrefparty.ClientID %> label");

            list.forEach(function (item) {
                if (item.textContent.toLowerCase().includes(filter)) {
                    item.parentElement.style.display = "";
                } else {
                    item.parentElement.style.display = "none";
                }
            });
        }
        function filtergroup() {
            const input = document.getElementById("<%= txtgroup.ClientID %>");
               const filter = input.value.toLowerCase();

               const list = document.querySelectorAll("#<%= chkgroup.ClientID %> label");

               list.forEach(function (item) {
                   if (item.textContent.toLowerCase().includes(filter)) {
                       item.parentElement.style.display = "";
                   } else {
                       item.parentElement.style.display = "none";
                   }
               });
           
        }
        function filterarea() {
            const input = document.getElementById("<%= txtarea.ClientID %>");
           const filter = input.value.toLowerCase();
           
           const list = document.querySelectorAll("#<%= chkarea.ClientID %> label");
           
           list.forEach(function (item) {
               if (item.textContent.toLowerCase().includes(filter)) {
                   item.parentElement.style.display = "";
               } else {
                   item.parentElement.style.display = "none";
               }
           });
       
        }
        function filtercity() {
            const input = document.getElementById("<%= txtcity.ClientID %>");
            const filter = input.value.toLowerCase();
            const list = document.querySelectorAll("#<%= chkcity.ClientID %> label");

            list.forEach(function (item) {
                if (item.textContent.toLowerCase().includes(filter)) {
                    item.parentElement.style.display = "";
                } else {
                    item.parentElement.style.display = "none";
                }
            });

        }
        function filterstate() {
            const input = document.getElementById("<%= txtstate.ClientID %>");
          const filter = input.value.toLowerCase();
          const list = document.querySelectorAll("#<%= chkstate.ClientID %> label");

          list.forEach(function (item) {
              if (item.textContent.toLowerCase().includes(filter)) {
                  item.parentElement.style.display = "";
              } else {
                  item.parentElement.style.display = "none";
              }
          });
        }
        function onlyNumbers(event) {
            let charCode = event.which ? event.which : event.keyCode
            if (charCode > 31 && (charCode < 48 || charCode > 57))
                return false;
            return true;
        }
    </script>

</asp:Content>
<asp:Content ID="Content2" runat="server" ContentPlaceHolderID="ContentPlaceHolder1">


    <div class="top-header shadow-sm">

        <!-- LEFT SIDE -->

        <div class="d-flex align-items-center gap-1 flex-wrap">
            <div class="fixed-right">

                <asp:DropDownList ID="drprecformatename" CssClass="input"
                    AutoPostBack="true" OnSelectedIndexChanged="drprecformatename_SelectedIndexChanged" runat="server">
                    <asp:ListItem Value="onlypending" Selected="True">Receivable</asp:ListItem>

                </asp:DropDownList>
            </div>
            <!-- Date -->
            <div class="toolbar-group">
                <label>Date</label>
                <asp:TextBox ID="txtDate" CssClass="input" AutoPostBack="true" runat="server"
                    OnTextChanged="txtDate_TextChanged"></asp:TextBox>
                <ajaxtoolkit:CalendarExtender ID="cal1" TargetControlID="txtDate" Format="dd/MM/yyyy"
                    runat="server" />
            </div>

            <div class="toolbar-buttons">
                <asp:CheckBox ID="chkfreight" runat="server" Checked="true" AutoPostBack="true" OnCheckedChanged="chkfreight_CheckedChanged" Text="Freight" />
                <asp:CheckBox ID="chkbill" runat="server" Checked="true" AutoPostBack="true" OnCheckedChanged="chkbill_CheckedChanged" Text="Bill" />
                <asp:CheckBox ID="chkoverdue" runat="server" Checked="true" AutoPostBack="true" OnCheckedChanged="chkoverdue_CheckedChanged" Text="Over Due" />
            </div>

            <!-- Buttons -->
            <div class="toolbar-buttons">

                <asp:Button ID="btnrefresh" OnClick="btnrefresh_Click" Text="Refresh" CssClass="btn btn-primary" runat="server" />
                <asp:Button ID="btnexcel" OnClick="btnexcel_Click" Text="Excel" CssClass="btn btn-success" runat="server" />
                <asp:Button ID="btnpdf" OnClick="btnpdf_Click" Text="PDF" CssClass="btn btn-warning" runat="server" />

                <asp:Button ID="btnPrintLedger" CssClass="btn btn-danger" Text="Print" runat="server" OnClientClick="printLedger(); return false;" />

            </div>

            <!-- Refparty Dropdown -->
            <div style="position:relative; display:inline-block;">
                <asp:TextBox ID="txtrefparty" CssClass="dropdown-textbox" Placeholder="Select Ref. Party" onkeyup="filterref()" runat="server"></asp:TextBox>
                <span class="dropdown-arrow">&#9662;</span>
                <div id="chkDropdownrefparty" class="dropdown-contentparty">
                    <asp:CheckBox ID="selectallrefparty" Text="--Select All--" runat="server" />
                    <div style="height:180px; overflow:auto;">
                        <asp:CheckBoxList ID="chkrefparty" runat="server"></asp:CheckBoxList>
                    </div>
                    <center>
            <asp:Button Text="Ok" ID="btnrefpokk" Width="100px" OnClick="btnrefpokk_Click" runat="server" />
            <asp:Button Text="Cancel" ID="btnrefpcancel" Width="100px" runat="server" />
        </center>
                </div>
            </div>

            <!-- Salesman Dropdown -->
            <div style="position:relative; display:inline-block;">
                <asp:TextBox ID="txtsalesman" CssClass="dropdown-textbox" Placeholder="Select SalesMan" onkeyup="filtersal()" runat="server"></asp:TextBox>
                <span class="dropdown-arrow">&#9662;</span>
                <div id="chkDropdownsalesman" class="dropdown-contentparty">
                    <asp:CheckBox ID="selectallsalesman" Text="--Select All--" runat="server" />
                    <div style="height:180px; overflow:auto;">
                        <asp:CheckBoxList ID="chksalesman" runat="server"></asp:CheckBoxList>
                    </div>
                    <center>
            <asp:Button Text="Ok" ID="btnsalok" Width="100px" OnClick="btnsalok_Click" runat="server" />
            <asp:Button Text="Cancel" ID="btnsalcancel" Width="100px" runat="server" />
        </center>
                </div>
            </div>

            <!-- Party Dropdown -->
            <div style="position:relative; display:inline-block;">
                <asp:TextBox ID="TXTPARTY" CssClass="dropdown-textbox" Placeholder="Select Party" onkeyup="filterParty()" runat="server"></asp:TextBox>
                <span class="dropdown-arrow">&#9662;</span>
                <div id="chkdropparty" class="dropdown-contentparty">
                    <asp:CheckBox ID="selectallparty" Text="--Select All--" runat="server" />
                    <div style="height:180px; overflow:auto;">
                        <asp:CheckBoxList ID="chkparty" runat="server"></asp:CheckBoxList>
                    </div>
                    <center>
                <asp:Button Text="Ok" ID="btnpartyok" Width="100px" OnClick="btnpartyok_Click" runat="server" />
                <asp:Button Text="Cancel" ID="btnpartycancel" Width="100px" runat="server" />
            </center>
                </div>
            </div>

            <!-- City Dropdown -->
            <div style="position:relative; display:inline-block;">
                <asp:TextBox ID="txtcity" CssClass="dropdown-textbox" Placeholder="Select city" onkeyup="filtercity()" runat="server"></asp:TextBox>
                <span class="dropdown-arrow">&#9662;</span>
                <div id="chkdropcity" class="dropdown-contentparty">
                    <asp:CheckBox ID="chkallcity" Text="--Select All--" runat="server" />
                    <div style="height:180px; overflow:auto;">
                        <asp:CheckBoxList ID="chkcity" runat="server"></asp:CheckBoxList>
                    </div>
                    <center>
            <asp:Button Text="Ok" ID="btnokcity" Width="70px" OnClick="btnokcity_Click" runat="server" />
            <asp:Button Text="Cancel" ID="btncanclecity" Width="70px" runat="server" />
        </center>
                </div>
            </div>

            <!-- Area Dropdown -->
            <div style="position:relative; display:inline-block;">
                <asp:TextBox ID="txtarea" CssClass="dropdown-textbox" Placeholder="Select area" onkeyup="filterarea()" runat="server"></asp:TextBox>
                <span class="dropdown-arrow">&#9662;</span>
                <div id="chkdroparea" class="dropdown-contentparty">
                    <asp:CheckBox ID="chkallarea" Text="--Select All--" runat="server" />
                    <div style="height:180px; overflow:auto;">
                        <asp:CheckBoxList ID="chkarea" runat="server"></asp:CheckBoxList>
                    </div>
                    <center>
           <asp:Button Text="Ok" ID="Btnokarea" Width="70px" OnClick="Btnokarea_Click" runat="server" />
           <asp:Button Text="Cancel" ID="Btncancelarea" Width="70px" runat="server" />
       </center>
                </div>
            </div>

            <!-- State Dropdown -->
            <div style="position:relative; display:inline-block;">
                <asp:TextBox ID="txtstate" CssClass="dropdown-textbox" Placeholder="Select State" onkeyup="filterstate()" runat="server"></asp:TextBox>
                <span class="dropdown-arrow">&#9662;</span>
                <div id="chkdropstate" class="dropdown-contentparty">
                    <asp:CheckBox ID="chkallstate" Text="--Select All--" runat="server" />
                    <div style="height:180px; overflow:auto;">
                        <asp:CheckBoxList ID="chkstate" runat="server"></asp:CheckBoxList>
                    </div>
                    <center>
                        <asp:Button Text="Ok" ID="btnokstate" Width="90px" OnClick="btnokstate_Click" runat="server" />
                        <asp:Button Text="Cancel" ID="Btncanclestate" Width="90px" runat="server" />
                    </center>
                </div>
            </div>
            <div style="position:relative; display:inline-block;">

                <asp:TextBox ID="txtcol" CssClass="dropdown-textbox" Placeholder="Select Column" onkeyup="var f=this.value.toLowerCase();document.querySelectorAll('#chkdropcol table label').forEach(function(l){l.parentElement.style.display=l.textContent.toLowerCase().indexOf(f)>-1?'':'none';});" runat="server"></asp:TextBox>
                <span class="dropdown-arrow">&#9662;</span>

                <div id="chkdropcol" class="dropdown-contentparty">

                    <asp:CheckBox ID="chkallcol" runat="server" Text="--Select All--" />

                    <div style="height:180px; overflow:auto;">
                        <asp:CheckBoxList ID="chkcol" runat="server">
                            <asp:ListItem Text="CityName"></asp:ListItem>
                            <asp:ListItem Text="AreaName"></asp:ListItem>
                            <asp:ListItem Text="MobileNumber"></asp:ListItem>
                            <asp:ListItem Text="MobileNumber2"></asp:ListItem>

                        </asp:CheckBoxList>
                    </div>

                    <center>
                                            <asp:Button ID="btnokcol" runat="server" Text="Ok" Width="90px" OnClick="btnokcol_Click" />
                                            <asp:Button ID="btncanclecol" runat="server" Text="Cancel" Width="90px" />
                                        </center>
                </div>

            </div>
            <div style="position:relative; display:inline-block;">

                <asp:TextBox ID="txtgroup" CssClass="dropdown-textbox" Placeholder="Select GROUP" onkeyup="filtergroup()" runat="server"></asp:TextBox>
                <span class="dropdown-arrow">&#9662;</span>

                <div id="chkdrpgroup" class="dropdown-contentparty">

                    <asp:CheckBox ID="chkallgroup" runat="server" Text="--Select All--" />

                    <div style="height:180px; overflow:auto;">
                        <asp:CheckBoxList ID="chkgroup" runat="server">
                        </asp:CheckBoxList>
                    </div>

                    <center>
                                     <asp:Button ID="btnokgroup" runat="server" Text="Ok" Width="100px" OnClick="btnokgroup_Click" />
                                            <asp:Button ID="Button2" runat="server" Text="Cancel" Width="100px" />
                                        </center>
                </div>

            </div>
            <!-- Templates -->
            <div class="d-flex align-items-center gap-2 flex-nowrap">

                <asp:DropDownList ID="drpselectformate" runat="server"></asp:DropDownList>

            </div>


        </div>
    </div>

    <td colspan="3">

        <asp:HiddenField ID="hdnSelectedRows" runat="server" />

        <asp:Literal ID="LTRGRDRECEIVABLE" runat="server" Mode="Transform" />

        <!-- SHOW HISTORY BUTTON -->
        <asp:Button ID="btnshowhistory"
            runat="server"
            Text="📜 More History"
            OnClick="btnshowhistory_Click"
            style="background:#1e88e5;
               color:white;
               border:none;
               padding:6px 14px;
               border-radius:6px;
               cursor:pointer;
               font-size:13px;">
        </asp:Button>

    </td>

    </div>
                <div style="max-height: 180px; overflow-y: auto; border: 1px solid #dbe7f5; border-top: none; border-radius: 0 0 10px 10px; background: white;">

                    <asp:GridView ID="grdcall" runat="server" AutoGenerateColumns="false" Width="100%" GridLines="None" ShowHeader="false"
                        BorderStyle="None">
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
        </td>
        </tr>
        <tr>
            <td colspan="2" style="padding-top: 12px;">

                <asp:Label ID="lblName" runat="server"></asp:Label>

            </td>
        </tr>
        <tr>
            <td colspan="2" style="padding-top: 12px;">

                <asp:Label ID="lblmobile" runat="server"></asp:Label>

            </td>
        </tr>
        <tr>
            <td colspan="2" style="padding-top: 12px;">

                <asp:Label ID="lblbillamount" runat="server"></asp:Label>

            </td>
        </tr>
        </tr>

        </tr>
        <tr id="freighttr" runat="server" style="background: #f7f7f7;">
            <td style="padding: 8px; font-weight: bold; color: #444;">Freight Amount
                        </td>
            <td style="padding: 8px; color: #d35400; font-weight: bold;">₹
                            <asp:Label ID="lblfamounr" runat="server"></asp:Label>
            </td>
        </tr>
        <tr>
            <td colspan="2" style="padding-top: 20px;">

                <label style="font-weight: bold; color: #2c3e50; font-size: 14px;">Reminder Date</label>

                <asp:TextBox ID="txtreminderdate"
                    runat="server"
                    placeholder="Enter Days"
                    Style="width: 100%; padding: 10px 12px; border: 1px solid #ccc; border-radius: 6px; font-size: 14px; outline: none; box-sizing: border-box; background: #fff; outline: none; transition: 0.3s;"
                    CssClass="input"
                    onkeypress="return onlyNumbers(event)">
                </asp:TextBox>


            </td>
            <td colspan="2" style="padding-top: 20px;">

                <label style="font-weight: bold; color: #2c3e50; font-size: 14px;">Promise date</label>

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
                    <asp:TextBox 
                        ID="txtPromiseFreight" 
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
            <td colspan="2">

                <asp:UpdatePanel ID="updateremarks" runat="server">

                    <ContentTemplate>

                        <!-- LEFT + RIGHT IN ONE LINE -->
                        <div style="position: relative; display: inline-block; width: 220px;">
                            <asp:TextBox ID="txtremarks" runat="server" Placeholder="Select Remarks" onkeyup="filterremarks(event)" onclick="this.select();" CssClass="dropdown-textbox"></asp:TextBox>
                            <span class="dropdown-arrow">▼</span>

                            <div id="chkDropdownparty" class="dropdown-content" style="position: absolute; top: 100%; left: 0; z-index: 2000; display: none; min-width: 200px;
    background: white; border: 1px solid #ccc; padding: 8px; box-shadow: 0 -4px 20px rgba(0,0,0,0.1); border-radius: 8px;">

                                <asp:Repeater ID="rptArea" runat="server">
                                    <ItemTemplate>
                                        <tr onclick="selectItem('<%# Eval("sqlremid") %>')">
                                            <td style="width: 220px;">
                                                <%#: Eval("REMARKS") %>
                                            </td>
                                        </tr>
                                    </ItemTemplate>

                                </asp:Repeater>


                                <asp:Button ID="btnadd" runat="server" Text="Add Remarks" OnClick="btnaddremrks_Click" />


                            </div>
                        </div>

                    </ContentTemplate>

                </asp:UpdatePanel>
            </td>
           </tr>
        </Table>
        <!-- REMARKS -->
                
        <!-- OTHER REMARK -->
        <div style="margin-top: 15px;">
            <asp:TextBox ID="txtOtherRemark" 
                runat="server" 
                TextMode="MultiLine" 
                Rows="1"
                placeholder="Enter Other Remark..."
                Style="width: 100%; padding: 10px; border-radius: 6px; border: 1px solid #ccc; resize: none;">
            </asp:TextBox>
        </div>
        <!-- SAVE BUTTON -->
        <asp:Button ID="btnSaveCall" runat="server" 
                    Text="Save" 
                    Style="background: #28a745; color: white; border: none; padding: 10px 18px; border-radius: 6px; cursor: pointer; margin-left: 10px; font-size: 14px;" 
                    OnClick="btnSaveCall_Click" />
    </div>
    <asp:Literal ID="ltproduct" runat="server" Mode="Transform"></asp:Literal>
    <asp:HiddenField ID="hdnAccountId" runat="server" />
    <asp:HiddenField ID="hdnName" runat="server" />
    <asp:HiddenField ID="hdnBillAmount" runat="server" />
    <asp:HiddenField ID="hdnFAmount" runat="server" />
    <asp:HiddenField ID="hdnMobile" runat="server" />
</asp:Content>
