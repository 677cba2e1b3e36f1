<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="WebForm1.aspx.vb" Inherits="CRMREPORT.WebForm1" %>
<%@ Import Namespace="System.IO" %>


<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>UGHARANI MITRA-Login</title>
    <!-- Bootstrap CSS -->
    <link href="bootstrap.min.css" rel="stylesheet" />
    <style>
        body {
            background: linear-gradient(to right, #4facfe, #00f2fe);
            back
            font-family: Arial, sans-serif;
            display: flex;
            justify-content: center;
            align-items: center;
            min-height: 100vh;
            margin: 0;
            flex-direction: column;
        }

        .login-card {
            background: white;
            padding: 40px;
            border-radius: 15px;
            box-shadow: 0 8px 20px rgba(0, 0, 0, 0.2);
            width: 100%;
            max-width: 400px;
            text-align: center;
        }

        .login-card h3 {
            margin-bottom: 30px;
            font-weight: bold;
            color: #2575fc;
        }

        .form-label {
            font-weight: bold;
            color: #007bff;
            margin-bottom: 5px;
            display: block;
            text-align: left;
        }

        .form-control {
            border-radius: 8px;
            border: 2px solid #120605;
            padding: 10px;
            font-size: 14px;
            box-shadow: 0 4px 10px rgba(0, 123, 255, 0.3);
            transition: all 0.3s ease;
            width: 100%;
        }

            .form-control:focus {
                border-color: #0056b3;
                box-shadow: 0 6px 14px rgba(164, 186, 212, 0.4);
                outline: none;
            }

        .btn-login {
            background: #007bff;
            color: white;
            border: none;
            padding: 10px 20px;
            border-radius: 10px;
            font-weight: bold;
            cursor: pointer;
            transition: all 0.3s ease;
            box-shadow: 0 4px 10px rgba(0, 123, 255, 0.3);
            justify-content: center;
        }

            .btn-login:hover {
                background: #0056b3;
                transform: translateY(-2px);
                box-shadow: 0 6px 14px rgba(0, 86, 179, 0.4);
            }

        .mb-3 {
            margin-bottom: 1.5rem;
        }

        .d-grid {
            margin-top: 20px;
        }
    </style>
    <meta name="viewport" content="width=device-width, initial-scale=1" />
    <link href="mobile.css?v=5" rel="stylesheet" />
</head>
<body>
<form id="form1" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server"></asp:ScriptManager>
    <div class="login-card">
        <h3>Login</h3>
        <div class="mb-3">
            <asp:Label ID="lblUser" runat="server" Text="Username" CssClass="form-label"></asp:Label>
            <asp:TextBox ID="txtUser" CssClass="form-control" runat="server" placeholder="Enter username"></asp:TextBox>
        </div>
        <div class="mb-3">
            <asp:Label ID="lblPass" runat="server" Text="Password" CssClass="form-label"></asp:Label>
            <asp:TextBox ID="txtPass" CssClass="form-control" runat="server" TextMode="Password" placeholder="Enter password"></asp:TextBox>
        </div>
        <div class="d-grid">
            <asp:Button ID="btnLogin" runat="server" Text="Login" CssClass="btn btn-login btn-block" OnClick="btnLogin_Click" OnClientClick="return termsCheckBeforeLogin();" />
            <asp:HiddenField ID="hdnTermsAgree" runat="server" Value="" />
        </div>
            <div><asp:LinkButton ID="lnknewregister" runat="server" Text="New Register" PostBackUrl="~/NEWUSER.aspx"></asp:LinkButton> 
                
            </div>
    </div>

    <div id="errormsg" runat="server" style="display:none;
     position:fixed; top:0; left:0; width:100%; height:100%;
     background:rgba(0,0,0,0.6);justify-content:center; align-items:center; z-index:9999;">
        <div style="background:white; padding:25px; border-radius:10px; text-align:center; width:300px;">
            <asp:Label ID="lblerrormsg" runat="server" Text="" Style="font-weight:bold; display:block; margin-bottom:15px;"></asp:Label>
            <asp:Button ID="btnerrormsg" runat="server" Text="OK" CssClass="btn btn-primary" OnClick="btnerrormsg_Click" />
        </div>
    </div>
    <script>
        if (typeof termsOk === "undefined") { var termsOk = false; }

        function termsCheckBeforeLogin() {
            if (termsOk) {
                termsOk = false;
                return true;
            }

            document.getElementById('termsOverlay').style.display = 'flex';
            return false;
        }

        function termsAgree() {
            document.getElementById('<%= hdnTermsAgree.ClientID %>').value = '1';
            document.getElementById('termsOverlay').style.display = 'none';
            termsOk = true;
            document.getElementById('<%= btnLogin.ClientID %>').click();
        }

        function termsDisagree() {
            document.getElementById('<%= hdnTermsAgree.ClientID %>').value = '0';
        }
    </script>
</form>

</body>
</html>
