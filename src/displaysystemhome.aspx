<%@ Page AutoEventWireup="false" CodeBehind="displaysystemhome.aspx.vb" Inherits="DS_DisplaySystemHome" %>
<!DOCTYPE html>
<html>
<head>
    <title>Display System</title>
</head>
<body>
    <form id="frmHome" runat="server">
        <div id="divShow" runat="server" style="display:none">Show Screens</div>
        <div id="divQms" runat="server" style="display:none">Query Management</div>
        <div id="divOPReg" runat="server" style="display:none">OP Self Registration</div>
        <div id="divPharmacyDispensing" runat="server" style="display:none">Pharmacy Dispensing</div>
        <div id="divSettings" runat="server" style="display:none">Settings</div>
        <div id="divOpTokenCalls" runat="server" style="display:none">OP Token Calls</div>
        <div id="divPharmBill" runat="server" style="display:none">Pharmacy Token</div>
        <asp:DropDownList ID="DdlOutLet" runat="server" />
    </form>
</body>
</html>
