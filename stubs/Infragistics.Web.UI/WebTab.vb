' Stand-in for Infragistics' ASP.NET controls (Infragistics.Web.UI), which no registry here serves:
' only the members TabDemo calls, written from its callers.
Imports System.Web
Imports System.Web.UI

Namespace Infragistics.Web.UI

    Public Enum AutoPostBackFlag
        Off
        [On]
    End Enum

    ''' <summary>A server control the page holds; nothing of it is called.</summary>
    Public Class WebScriptManager
        Inherits Control
    End Class

End Namespace

Namespace Infragistics.Web.UI.LayoutControls

    Public Class TabSelectedIndexChangedEventArgs
        Inherits EventArgs
        Public Property NewIndex As Integer
    End Class

    Public Class TabAutoPostBackFlags
        Public Property SelectedIndexChanged As AutoPostBackFlag
    End Class

    Public Class ContentTabItem
        Public Property Text As String
    End Class

    ''' <summary>
    ''' Renders its tabs, the selected one marked. Where AutoPostBackFlags.SelectedIndexChanged is On,
    ''' a click on a tab posts back with the tab's index, which moves the selection (kept in view state)
    ''' and raises SelectedIndexChanged when the index changes.
    ''' </summary>
    <ParseChildren(True)>
    Public Class WebTab
        Inherits Control
        Implements IPostBackEventHandler

        Public Event SelectedIndexChanged(sender As Object, e As TabSelectedIndexChangedEventArgs)

        Public ReadOnly Property AutoPostBackFlags As New TabAutoPostBackFlags

        <PersistenceMode(PersistenceMode.InnerProperty)>
        Public ReadOnly Property Tabs As New List(Of ContentTabItem)

        Private Property SelectedIndex As Integer
            Get
                Return If(ViewState("SelectedIndex"), 0)
            End Get
            Set(value As Integer)
                ViewState("SelectedIndex") = value
            End Set
        End Property

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<div id=""{0}"">", ClientID)
            For i = 0 To Tabs.Count - 1
                Dim click = If(AutoPostBackFlags.SelectedIndexChanged = AutoPostBackFlag.On,
                               HttpUtility.HtmlAttributeEncode(Page.ClientScript.GetPostBackEventReference(Me, i.ToString())), "")
                writer.Write("<span onclick=""{0}""{1}>{2}</span>", click,
                             If(i = SelectedIndex, " class=""selected""", ""), HttpUtility.HtmlEncode(Tabs(i).Text))
            Next
            writer.Write("</div>")
        End Sub

        Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
            Dim oldIndex = SelectedIndex
            Dim newIndex = Integer.Parse(eventArgument)
            If newIndex = oldIndex Then Return
            SelectedIndex = newIndex
            RaiseEvent SelectedIndexChanged(Me, New TabSelectedIndexChangedEventArgs With {.NewIndex = newIndex})
        End Sub

    End Class

End Namespace
