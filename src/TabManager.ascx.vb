' Base user control that posts back when the selected tab changes and writes the new tab index to
' the response. Subclasses must assign BaseTabControl before Load.
Imports Infragistics.Web.UI.LayoutControls

Public Class TabManager
    Inherits System.Web.UI.UserControl

    Public WithEvents BaseTabControl As WebTab

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This fails if no subclass has set BaseTabControl.
        BaseTabControl.AutoPostBackFlags.SelectedIndexChanged = Infragistics.Web.UI.AutoPostBackFlag.On
    End Sub

    Private Sub BaseTabControl_SelectedIndexChanged(sender As Object, e As Infragistics.Web.UI.LayoutControls.TabSelectedIndexChangedEventArgs) Handles BaseTabControl.SelectedIndexChanged
        Response.Write("Tab Clicked Of BaseTabControl:" & e.NewIndex.ToString)
    End Sub

End Class
