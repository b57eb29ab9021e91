<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="GLPolicyTab.ascx.vb" Inherits="TabDemo.GLPolicyTab" %>
<%@ Register Assembly="Infragistics.Web.UI" Namespace="Infragistics.Web.UI.LayoutControls" TagPrefix="ig" %>
<ig:WebTab ID="WebTab1" runat="server">
    <Tabs>
        <ig:ContentTabItem Text="Policy" />
        <ig:ContentTabItem Text="Accounts" />
        <ig:ContentTabItem Text="Journal" />
    </Tabs>
</ig:WebTab>
