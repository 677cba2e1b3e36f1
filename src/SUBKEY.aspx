<%@ Page Title="Update Subscription Key"
         Language="VB"
         MasterPageFile="~/admin.Master"
         AutoEventWireup="false"
         CodeBehind="SUBKEY.aspx.vb"
         Inherits="CRMREPORT.SUBKEY" %>

<asp:Content ID="Content1" ContentPlaceHolderID="head" runat="server">
    <style>

        body {
            background: #f5f6fa;
            font-family: 'Segoe UI', sans-serif;
            color: #333;
        }

        .update-key-card {
            max-width: 480px;
            margin: 80px auto;
            background: #ffffff;
            padding: 40px 35px;
            border-radius: 16px;
            box-shadow: 0 6px 20px rgba(0,0,0,.06);
            border: 1px solid #dfe4ea;
        }

            .update-key-card h4 {
                text-align: center;
                font-size: 1.25rem;
                font-weight: 600;
                margin-bottom: 25px;
            }

        .form-label {
            font-size: .9rem;
            font-weight: 500;
        }

        .form-control {
            border-radius: 10px;
            padding: 12px 14px;
            border: 1px solid #ced4da;
            background: #f9f9f9;
        }

            .form-control:focus {
                background: #fff;
                border-color: #3b91dd;
                box-shadow: 0 0 0 2px rgba(59,145,221,.20);
            }

        /* ===== BUTTON ===== */
        .btn-update {
            width: 100%;
            background: linear-gradient(to right, #0984e3, #74b9ff);
            color: #fff;
            border: none;
            border-radius: 8px;
            padding: 12px;
            font-weight: 600;
            font-size: 1rem;
            transition: .2s;
        }

            .btn-update:hover {
                background: linear-gradient(to right, #74b9ff, #0984e3);
            }


        .message-label {
            display: block;
            margin-top: 10px;
            text-align: center;
            font-weight: 500;
            color: #e74c3c;
        }
    </style>
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <div class="update-key-card">
        <h4>🔑 Update Subscription Key</h4>
        <div class="mb-3">
            <label for="txtsubkey" class="form-label">Enter New Key</label>
            <asp:TextBox ID="txtsubkey" runat="server" CssClass="form-control" placeholder="Enter your new software key"></asp:TextBox>
        </div>

        <asp:Button ID="btnupdate" runat="server" Text="Update Key" CssClass="btn btn-update" OnClick="btnupdate_Click" />

        <asp:Label ID="lblMessage" runat="server" CssClass="message-label"></asp:Label>
    </div>
</asp:Content>
