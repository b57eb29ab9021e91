Public Class MainPage
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Loaded on every request, postbacks included, so the tab's events can fire.
        Dim tempControl As UserControl = Me.LoadControl("GLPolicyTab.ascx")
        form1.Controls.Add(tempControl)

    End Sub

End Class
