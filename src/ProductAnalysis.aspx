<%@ Page Title="" Language="vb" AutoEventWireup="false" MasterPageFile="~/SiteMasterPage.Master" CodeBehind="ProductAnalysis.aspx.vb" Inherits="CRMREPORT.productanalysis" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <script>
        function filterref() {
            const input = document.getElementById("<%=txtgroup.ClientID %>");
             const filter = input.value.toLowerCase();

             const list = document.querySelectorAll("#<%=chkpgroup.ClientID %> li");
            list.forEach((item) => {
                if (item.innerText.toLowerCase().includes(filter)) {
                    item.style.display = "";
                } else {
                    item.style.display = "none";
                }
            });
        }
    </script>

     <script>
         function filtercategory() {
             const input = document.getElementById("<%=txtcategory.ClientID %>");
             const filter = input.value.toLowerCase();

             const list = document.querySelectorAll("#<%=chkcategory.ClientID %> li");
             list.forEach((item) => {
                 if (item.innerText.toLowerCase().includes(filter)) {
                     item.style.display = "";
                 } else {
                     item.style.display = "none";
                 }
             });
         }
    </script>

    <script type="text/javascript">
        document.addEventListener("DOMContentLoaded", function () {
            setupDropdown("<%=txtgroup.ClientID %>", "drpchkpgroup", "<%=chkpgroup.ClientID %>", "<%=selectallgroup.ClientID %>");
            setupDropdown("<%=txtcategory.ClientID %>", "drpchkcategory", "<%=chkcategory.ClientID %>", "<%=selectallcategory.ClientID %>");
        });
    </script>

    <script type="text/javascript">
        var pageTabId = "<%= tabId %>";

        function getTabId() {
            return "<%= tabId %>";
        }

        sessionStorage.setItem("tabId", "<%= tabId %>");
    </script>

    <script type="text/javascript">

        function setupDropdown(inputId, contentId, checkboxListId, selectAllId) {
            var input = document.getElementById(inputId);
            var dropdownContent = document.getElementById(contentId);
            var checkboxList = document.getElementById(checkboxListId);
            var listItems = checkboxList.getElementsByTagName("li");
            var selectAllCheckbox = document.getElementById(selectAllId);
            var selectAllItems = dropdownContent.querySelectorAll(".select-all-item");

            // Add "active" class to the parent div when the input is focused
            input.addEventListener("focus", function () {
                this.closest("div").classList.add('active');
            });

            // Remove "active" class from the parent div when the input is blurred
            input.addEventListener("blur", function () {
                this.closest("div").classList.remove('active');
            });


            // Toggle dropdown visibility when input is clicked or focused
            input.addEventListener("click", function () {
                dropdownContent.style.display = "block";
            });

            input.addEventListener("focus", function () {
                dropdownContent.style.display = "block";
            });

            // Hide dropdown if clicked outside
            document.addEventListener("click", function (event) {
                if (!input.contains(event.target) && !dropdownContent.contains(event.target)) {
                    dropdownContent.style.display = "none";
                }
            });

            // Keyboard navigation setup
            var currentIndex = -1; // No item is selected initially
            var selectAllIndex = -1; // Start with no focus on "Select All"

            document.addEventListener('keydown', function (e) {
                var allItems = [...selectAllItems, ...listItems];

                if (dropdownContent.style.display === "block") {
                    if (e.key === 'ArrowDown') {
                        if (selectAllIndex === -1) {
                            selectAllIndex = 0; // Focus on "Select All" first
                            highlightSelectAll(selectAllIndex);
                        } else if (selectAllIndex < selectAllItems.length - 1) {
                            unhighlightSelectAll(selectAllIndex);
                            selectAllIndex++;
                            highlightSelectAll(selectAllIndex);
                        } else {
                            unhighlightSelectAll(selectAllIndex);
                            selectAllIndex = -1;
                            currentIndex = 0; // Move to the checkbox list items
                            highlight(currentIndex);
                        }
                        e.preventDefault();
                    } else if (e.key === 'ArrowUp') {
                        if (currentIndex > 0) {
                            unhighlight(currentIndex);
                            currentIndex--;
                            highlight(currentIndex);
                        } else if (currentIndex === 0) {
                            unhighlight(currentIndex);
                            selectAllIndex = selectAllItems.length - 1;
                            currentIndex = -1;
                            highlightSelectAll(selectAllIndex);
                        } else if (selectAllIndex === 0) {
                            unhighlightSelectAll(selectAllIndex);
                            selectAllIndex = -1;
                        }
                        e.preventDefault();
                    } else if (e.key === ' ') { // Spacebar key
                        if (selectAllIndex !== -1) {
                            var checkbox = selectAllItems[selectAllIndex].querySelector("input");
                            checkbox.checked = !checkbox.checked;
                            checkboxList.querySelectorAll("input").forEach(input => input.checked = checkbox.checked);
                            showAllCheckbox();
                        } else if (currentIndex !== -1) {
                            var checkbox = listItems[currentIndex].querySelector("input");
                            checkbox.checked = !checkbox.checked;
                        }
                        e.preventDefault();
                    } else if (e.key === 'Enter') {
                        var currentItem = selectAllIndex === -1 ? listItems[currentIndex] : selectAllItems[selectAllIndex];
                        var checkbox = currentItem.querySelector("input");
                        checkbox.checked = !checkbox.checked;

                        if (selectAllIndex !== -1) {
                            checkboxList.querySelectorAll("input").forEach(input => input.checked = checkbox.checked);
                            showAllCheckbox();
                        }

                        updateInputValue();
                        dropdownContent.style.display = "none";
                        e.preventDefault();
                    }
                }
            });

            // Handle "Select All" checkbox click event
            selectAllCheckbox.addEventListener("change", function () {
                var isChecked = selectAllCheckbox.checked;
                var checkboxes = checkboxList.querySelectorAll("input[type='checkbox']");
                checkboxes.forEach(function (checkbox) {
                    checkbox.checked = isChecked;
                });
                updateInputValue();
            });

            // Update input value when individual checkboxes change
            checkboxList.querySelectorAll("input[type='checkbox']").forEach(function (checkbox) {
                checkbox.addEventListener("change", function () {
                    updateInputValue();
                    var allChecked = Array.from(checkboxList.querySelectorAll("input[type='checkbox']")).every(input => input.checked);
                    selectAllCheckbox.checked = allChecked;
                    selectAllCheckbox.indeterminate = !allChecked && Array.from(checkboxList.querySelectorAll("input[type='checkbox']")).some(input => input.checked);
                });
            });

            // Handle click events for list items
            Array.from(listItems).forEach(function (item, index) {
                item.addEventListener("click", function () {
                    var checkbox = item.querySelector("input");
                    checkbox.checked = !checkbox.checked;
                    updateInputValue();
                    selectAllCheckbox.checked = false; // Ensure "Select All" checkbox is unchecked if individual checkbox is clicked
                    selectAllCheckbox.indeterminate = Array.from(checkboxList.querySelectorAll("input[type='checkbox']")).some(input => input.checked);
                });
            });

            var clearButton = document.getElementById("btnmobilemodel_" + inputId.replace(/\D/g, ''));
            if (clearButton) {
                clearButton.addEventListener("click", function () {
                    document.getElementById(inputId).value = ""; // Clear input value

                    var selectAllCheckbox = document.getElementById(selectAllId);
                    selectAllCheckbox.checked = false; // Uncheck "Select All" checkbox

                    var checkboxGroups = document.querySelectorAll("#" + checkboxListId + " input[type='checkbox']");
                    checkboxGroups.forEach(function (checkbox) {
                        checkbox.checked = false; // Uncheck all checkboxes
                    });
                });
            }


            function showAllCheckbox() {
                var checkboxGroups = document.querySelectorAll("#" + checkboxListId + " input[type='checkbox']");
                var isChecked = false;
                for (var i = 0; i < checkboxGroups.length; i++) {
                    if (checkboxGroups[i].checked) {
                        isChecked = true;
                        break;
                    }
                }
                if (isChecked) {
                    selectAllCheckbox.checked = true;
                }

            }
            // Update single checkbox change event
            selectAllCheckbox.addEventListener("change", function () {
                var checkboxGroups = document.querySelectorAll("#" + checkboxListId + " input[type='checkbox']");
                var isChecked = selectAllCheckbox.checked;
                checkboxGroups.forEach(function (checkbox) {
                    checkbox.checked = isChecked;
                });
            });

            // Update single checkbox change event
            checkboxList.addEventListener("change", function () {
                var checkboxGroups = document.querySelectorAll("#" + checkboxListId + " input[type='checkbox']");
                var isChecked = false;
                for (var i = 0; i < checkboxGroups.length; i++) {
                    if (checkboxGroups[i].checked) {
                        isChecked = true;
                        break;
                    }
                }
                selectAllCheckbox.checked = isChecked;
            });

            function highlight(index) {
                listItems[index].classList.add('highlighted');
            }

            function unhighlight(index) {
                listItems[index].classList.remove('highlighted');
            }

            function highlightSelectAll(index) {
                selectAllItems[index].classList.add('highlighted');
            }

            function unhighlightSelectAll(index) {
                selectAllItems[index].classList.remove('highlighted');
            }

            // Function to update input value with selected checkboxes
            function updateInputValue() {
                var selectedGroups = Array.from(checkboxList.querySelectorAll("input[type='checkbox']:checked"))
                    .map(input => input.parentNode.textContent.trim());
                input.value = selectedGroups.join(", ");

            }

        }

    </script>

    <style>
        #ctl00_ContentPlaceHolder1_ltstock table th,
        #ctl00_ContentPlaceHolder1_ltstock table td {
            background-color: black !important;
            color: white !important;
            font-weight: bold;
        }
    </style>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">

    <!-- ===== TOOLBAR ===== -->
    <div class="toolbar">
        <div class="toolbar-group">
            <label>From</label>
            <asp:TextBox ID="txtfromdate" CssClass="input" runat="server" AutoPostBack="true"></asp:TextBox>
            <ajaxToolkit:CalendarExtender ID="cal1" TargetControlID="txtfromdate" Format="dd/MM/yyyy" runat="server" />
        </div>
        <div class="toolbar-group">
            <label>To</label>
            <asp:TextBox ID="txttodate" CssClass="input" runat="server" AutoPostBack="true"></asp:TextBox>
            <ajaxToolkit:CalendarExtender ID="CalendarExtender1" TargetControlID="txttodate" Format="dd/MM/yyyy" runat="server" />
        </div>
        <div style="display: flex; gap: 5px; margin-left: auto;">
            <asp:Button ID="btnrefresh" CssClass="btn btn-primary" Text="Refresh" runat="server"></asp:Button>
            <asp:Button ID="btnexcel" CssClass="btn btn-success" Text="Excel" runat="server"></asp:Button>
            <asp:Button ID="btnpdf" CssClass="btn btn-warning" Text="PDF" runat="server"></asp:Button>
            <asp:Button ID="btnprint" CssClass="btn btn-danger" Text="Print" runat="server" OnClientClick="printAnalysis(); return false;"></asp:Button>
        </div>
    </div>

    <!-- ===== VIEW BUTTONS ===== -->
    <div class="view-buttons">
        <asp:Button ID="btnStateView" CssClass="view-btn" Text="🗺️ State-wise" runat="server"></asp:Button>
        <asp:Button ID="btnCityView" CssClass="view-btn" Text="🏙️ City-wise" runat="server"></asp:Button>
        <asp:Button ID="btnPartyView" CssClass="view-btn" Text="🏢 Party-wise" runat="server"></asp:Button>
        <asp:Button ID="btnSalesmanView" CssClass="view-btn" Text="👤 Salesman-wise" runat="server"></asp:Button>
        <asp:Button ID="btnRefPartyView" CssClass="view-btn" Text="👥 Ref Party-wise" runat="server"></asp:Button>
        <asp:Button ID="btnAreaView" CssClass="view-btn" Text="📍 Area-wise" runat="server"></asp:Button>
    </div>

    <!-- ===== FILTERS ===== -->
    <div class="filter-row">

      
        <div style="position: relative; display: inline-block; width: 220px;">
            <asp:TextBox ID="txtgroup" CssClass="dropdown-textbox" Placeholder="Select Group" onkeyup="filterref()" runat="server"></asp:TextBox>

            <span class="dropdown-arrow">&#9662;</span>

            <div id="drpchkpgroup" class="dropdown-contentparty">
                <asp:CheckBox Text="--Select All--" ID="selectallgroup" runat="server" />

                <div style="height: 180px; overflow: auto;">
                    <asp:CheckBoxList ID="chkpgroup" runat="server"></asp:CheckBoxList>
                    <asp:Label ID="lblrefparty" runat="server" ForeColor="Red" Text="" CssClass="selectedRefParty" Visible="false"></asp:Label>
                </div>

                <center>
                    <asp:Button ID="btngroupok" Width="100" Text="Ok" runat="server" />
                    <asp:Button ID="btnGroupCancel" Width="100" Text="Cancel" runat="server" />
                </center>
            </div>
        </div>
         <div style="position: relative; display: inline-block; width: 220px;">
     <asp:TextBox ID="txtcategory" CssClass="dropdown-textbox" Placeholder="Select category" onkeyup="filtercategory()" runat="server"></asp:TextBox>

     <span class="dropdown-arrow">&#9662;</span>

     <div id="drpchkcategory" class="dropdown-contentparty">
         <asp:CheckBox Text="--Select All--" ID="selectallcategory" runat="server" />

         <div style="height: 180px; overflow: auto;">
             <asp:CheckBoxList ID="chkcategory" runat="server"></asp:CheckBoxList>
             <asp:Label ID="Label1" runat="server" ForeColor="Red" Text="" CssClass="selectedRefParty" Visible="false"></asp:Label>
         </div>

         <center>
             <asp:Button ID="Button1" Width="100" Text="Ok" runat="server" OnClick="btngroupok_Click"/>
             <asp:Button ID="Button2" Width="100" Text="Cancel" runat="server" />
         </center>
     </div>
 </div>
    </div>

            <div>

        <asp:Literal ID="ltstock" runat="server" Mode="PassThrough"></asp:Literal>
    </div>
</asp:Content>
