<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="MainPage.aspx.vb" Inherits="TabDemo.MainPage" %>
<%@ Register Assembly="Infragistics.Web.UI" Namespace="Infragistics.Web.UI" TagPrefix="ig" %>
<!DOCTYPE html>
<html>
<body>
    <form id="form1" runat="server">
        <ig:WebScriptManager ID="WebScriptManager1" runat="server" />
    </form>
</body>
</html>
