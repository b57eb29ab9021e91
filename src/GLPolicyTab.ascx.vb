' Binds WebTab1 as the inherited tab control at init and turns on postback for tab selection, so
' both this class and TabManager write the new index.
Imports Infragistics.Web.UI.LayoutControls

Public Class GLPolicyTab
    Inherits TabManager


    Protected Overrides Sub OnInit(ByVal e As System.EventArgs)
        ' Assigning the WithEvents field also wires TabManager's handler to WebTab1.
        BaseTabControl = WebTab1
        BaseTabControl.AutoPostBackFlags.SelectedIndexChanged = Infragistics.Web.UI.AutoPostBackFlag.On
        BaseTabControl.ID = "TabCtrl"
        MyBase.ID = "GlPolicyTab"
        EnableViewState = True
        MyBase.OnInit(e)
    End Sub


    Private Sub WebTab1_SelectedIndexChanged(sender As Object, e As Infragistics.Web.UI.LayoutControls.TabSelectedIndexChangedEventArgs) Handles WebTab1.SelectedIndexChanged
        Response.Write("Tab Clicked Of GLPolicy Tab:" & e.NewIndex.ToString)
    End Sub

End Class
