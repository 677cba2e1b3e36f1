<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="AccountAnalysis.aspx.vb" Inherits="CRMREPORT.AccountAnalysis" Title="ZENRORO MITRA-Integrity" MasterPageFile="~/SiteMasterPage.Master" %>


<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <style>
        /* ------------ SAME BUTTON THEME (Bootstrap / Secondary / Success / Danger / Light) ------------ */

        body {
            background: #f7f7f7;
            color: #1d2a4d;
            font-size: 15px;
        }

        .shadow-box {
            box-shadow: 1px 1px 8px #8e8e8e;
            margin: 10px auto;
            width: min(1000px,94%);
            padding: 15px;
            border-radius: 5px;
            background-color: #fff;
            padding-bottom: 15px;
        }

        .ledgerbtn {
            background-color: transparent;
            background-repeat: no-repeat;
            border: none;
            border-radius: 5px;
            text-align: center;
            cursor: pointer;
            outline: inherit;
        }

        .cellnormal {
            font-size: 15px;
            font-weight: bold;
            color: red;
        }

        .classcss {
            font-size: 0.80rem;
            font-weight: bold;
            color: #f7ad17;
        }

        .Hover {
            background-color: #18a5ff;
            background: #18a5ff;
        }

        #example_filter {
            display: none;
        }

        /* POPUP OVERRIDE ONLY (to avoid theme clash) */
        /* !!! LEAVE NOTHING HERE unless you need it */

        /* ensure buttons align & spacing */
        .btn-toolbar {
            margin-bottom: 12px;
        }

            .btn-toolbar .btn {
                margin-right: 6px;
            }
        /* PAGE-WIDE CSS — Compact, Professional, Keeps All Features */

        body {
            background: #f6f8fb !important;
            font-size: 15px !important;
            color: #2b2f3a !important;
            font-family: "Segoe UI", Arial, sans-serif !important;
        }

        table {
            width: 100% !important;
            border-collapse: collapse !important;
            margin: 0;
            box-shadow: 0 2px 8px rgba(0,0,0,0.05);
        }

            table thead th {
                background: #e0f0ff !important;
                color: #0b3959 !important;
                padding: 8px 10px !important;
                border-bottom: 2px solid #7fb8e5 !important;
                font-size: 14px !important;
                font-weight: 700 !important;
                text-align: left !important;
            }

            table tbody td {
                padding: 7px 10px !important;
                border-bottom: 1px solid #eee !important;
                font-size: 14px !important;
            }

                table tbody td img {
                    height: 18px !important;
                    width: 18px !important;
                }

                    table tbody td img + img {
                        margin-left: 6px !important;
                    }

        #bodydiv {
            max-height: 82vh !important;
            overflow-y: auto !important;
            border: 1px solid #e4e9f2 !important;
            background: #fff !important;
        }

        .shadow-box {
            box-shadow: none !important;
        }

        #Form1 {
            width: 98% !important;
            margin: 0 auto !important;
            padding-top: 6px !important;
        }

        table {
            margin-bottom: 12px !important;
        }

        a {
            color: #1d7ac6 !important;
        }

        .Hover td, .hover td {
            background-color: #1da7e0 !important;
            color: #fff !important;
        }

        .form-control {
            height: 84% !important;
            width: 93% !important;
        }

        /* scope modal styles ONLY inside .ledgerbody to avoid touching global Bootstrap */
        .ledgerbody .popupbody {
            width: 50% !important;
        }

        .ledgerbody .main-body {
            width: 70% !important;
        }

        .ledgerbody .leftbody {
            width: 20% !important;
            padding-right: 10px !important;
            padding-left: 10px !important;
            padding-bottom: 10px !important;
            background-color: #bbbbbb !important;
            border-radius: 5px !important;
        }

        .ledgerbody .bodydiv {
            width: 70% !important;
            padding-right: 10px !important;
            padding-left: 10px !important;
            padding-bottom: 10px !important;
            background-color: #bbbbbb !important;
            border-radius: 5px !important;
        }

        .ledgerbody {
            position: relative !important;
            matgin: 1% auto !important;
            font-size: 0.85rem !important;
            /* ≈14.5px */
        }

        .css_class {
            margin-bottom: 1% !important;
        }

        .category-row {
            display: flex;
            align-items: center;
            gap: 10px;
            padding: 10px 12px;
            background: #f9fcfe;
            border: 1px solid #dfeef5;
            border-radius: 8px;
            flex-wrap: wrap;
        }

        .category-label {
            font-size: 0.95rem !important;
            font-weight: 700;
            color: #0b3959 !important;
        }

        .category-dropdown {
            display: flex;
            align-items: center;
            gap: 8px;
        }
        /* base select sizing for the dropdown so it looks like other fields */
        #ddlcc {
            min-height: 40px;
            border-radius: 6px;
            padding: 8px 10px;
        }

        /* search input sits next to select, should match height */
        .category-dropdown input[type="text"],
        .category-dropdown input.form-control,
        .category-dropdown input#ctl00_ContentPlaceHolder1_txtsearch {
            min-height: 40px;
            margin-left: 8px;
            width: 230px;
            padding: 8px 10px;
            border-radius: 6px;
        }

        /* ensure the entire grouping aligns vertically on narrow screens */
        @media (max-width: 720px) {
            .category-row {
                gap: 8px;
                align-items: flex-start;
            }

            .category-dropdown {
                width: 100%;
            }

                .category-dropdown input[type="text"] {
                    width: 60%;
                }
        }
    </style>

</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">

      <div class="toolbar-buttons">
      
      <asp:Button ID="btnrefresh" runat="server" OnClick="btnrefresh_Click" Text="Refresh" CssClass="btn btn-primary btn-icon-text btn-md" CausesValidation="false" />

      <asp:Button ID="btnexcel" runat="server" OnClick="btnexcel_Click" Text="Excel" CssClass="btn btn-success btn-icon-text mt-0 mt-md-3 mt-lg-0 btn-md" />

      <asp:Button ID="btnpdf" OnClick="btnpdf_Click" runat="server" Text="PDF" CssClass="btn btn-warning btn-icon-text mt-0 mt-md-3 mt-lg-0 btn-md" />

      <asp:Button ID="btnPrintLedger" runat="server" Text="Print" CssClass="btn btn-danger" OnClientClick="printLedger(); return false;" />
  </div>
     <div id="ledgerlist" style="overflow-y: auto;height: 60vh;">
<asp:Literal ID="ltproduct" runat="server" Mode="Transform"></asp:Literal>
</div>
</asp:Content>
