<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="CompanyList.aspx.vb" Inherits="CRMREPORT.CompanyList" %>

<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>UGHARANI MITRA - Company List </title>
    <link href="bootstrap.min.css" rel="stylesheet" />
    <style>
        body {
            background: linear-gradient(to right, #4facfe, #00f2fe);
            background-attachment: fixed;
            font-family: Arial, sans-serif;
            display: flex;
            justify-content: center;
            align-items: center;
            min-height: 100vh;
            margin: 0;
            flex-direction: column;
        }

        .container {
            width: 90%;
            max-width: 800px;
            min-height: 500px;
            background: #ffffff;
            padding: 40px;
            border-radius: 15px;
            box-shadow: 0 8px 20px rgba(0, 0, 0, 0.2);
            text-align: center;
        }

        h2 {
            color: #0056b3;
            margin-bottom: 20px;
        }

        .gridview {
            width: 100%;
            border-collapse: collapse;
            margin-top: 20px;
        }

            .gridview th, .gridview td {
                padding: 12px 15px;
                border-bottom: 1px solid #ddd;
            }

            .gridview th {
                background: #0056b3;
                color: white;
            }

        .select {
            background: #007bff;
            color: white;
            border: none;
            padding: 6px 14px;
            border-radius: 8px;
            cursor: pointer;
            transition: all 0.3s ease;
            font-size: 14px;
            text-decoration: none;
            font-weight: 500;
            box-shadow: 0 4px 10px rgba(0, 123, 255, 0.3);
            display: inline-block;
        }

            .select:hover {
                background: #0056b3;
                color: white;
                transform: translateY(-2px);
                text-decoration: none;
                box-shadow: 0 6px 14px rgba(0, 86, 179, 0.4);
            }

        .select:active {
            background: #00408a;
            transform: translateY(0);
            box-shadow: 0 3px 6px rgba(0, 64, 138, 0.4);
        }
        @media screen and (min-width:320px) and (max-width:568px){
            .container{
                width:100%;
                min-height:300px;
            }
        }
    </style>
    <meta name="viewport" content="width=device-width, initial-scale=1" />
    <link href="mobile.css?v=5" rel="stylesheet" />
</head>
<body>
<form id="form1" runat="server">

    <div class="container">
        <div class="company-card">
            <h2>Company List</h2>
            <asp:Label ID="lblpath" runat="server" Text="" CssClass="displaynone"></asp:Label>
            <asp:GridView ID="gvCompanies" runat="server" AutoGenerateColumns="False"
                CssClass="table table-bordered table-hover gridview"
                OnRowDataBound="gvCompanies_RowDataBound"
                OnRowCommand="gvCompanies_RowCommand">
                <Columns>
                    <asp:BoundField DataField="Field01" HeaderText="CompanyNo" />
                    <asp:BoundField DataField="Field02" HeaderText="Company Name" />
                    <asp:TemplateField HeaderText="Action">
                        <ItemTemplate>
                            <asp:LinkButton ID="btnSelect" runat="server" CssClass="select"
                                CommandName="SelectCompany" Text="Login"
                                CommandArgument="<%# Container.DataItemIndex %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
        </div>

        <asp:HiddenField ID="hdSelectedCompany" runat="server" />

        <!-- Hidden path section -->
        <div id="SetPath">
            <h5>Set Folder Path</h5>
            <div class="mb-3">
                <asp:TextBox ID="txtpath" CssClass="form-control" runat="server" placeholder="Enter folder path"></asp:TextBox>
            </div>
            <asp:Button ID="btnsavepath" runat="server" Text="Save Path" CssClass="btn btn-success" OnClick="btnsavepath_Click" />
        </div>
    </div>
</form>
</body>
</html>
