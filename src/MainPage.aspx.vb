''' <summary>
''' Adds a GLPolicyTab user control to the form on every load.
''' </summary>
Public Class MainPage
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        form1.Controls.Add(Me.LoadControl("GLPolicyTab.ascx"))

    End Sub

End Class
