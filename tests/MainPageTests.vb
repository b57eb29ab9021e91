' Drives the page that ./test serves at TABDEMO_URL, posting back as the browser does.
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Checks the tab page over HTTP. Each test fetches the page, then imitates a tab click by posting
''' the page's hidden fields back with the event target and argument the postback script would set.
''' The last test chains clicks so that each response's view state carries the selection into the
''' next post.
''' </summary>
Public Class MainPageTests

    Private ReadOnly Client As New HttpClient
    Private ReadOnly PageUrl As String = Environment.GetEnvironmentVariable("TABDEMO_URL") & "/MainPage.aspx"

    Private Function OpenPage() As String
        Return Client.GetStringAsync(PageUrl).Result
    End Function

    Private Function ClickTab(page As String, index As Integer) As String
        ' Copies every hidden input from the page, HTML-decoded, so the server treats the post as
        ' a postback of that page; ToDictionary throws on a repeated name.
        Dim fields = Regex.Matches(page, "<input type=""hidden"" name=""(\w+)"" id=""\w+"" value=""([^""]*)""").
            ToDictionary(Function(m) m.Groups(1).Value, Function(m) WebUtility.HtmlDecode(m.Groups(2).Value))
        fields("__EVENTTARGET") = "GlPolicyTab$TabCtrl"
        fields("__EVENTARGUMENT") = index.ToString()
        Return Client.PostAsync(PageUrl, New FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result
    End Function

    Private Shared Function SelectedTab(page As String) As String
        ' Yields an empty string when no tab is marked selected.
        Return Regex.Match(page, "class=""selected"">(\w+)<").Groups(1).Value
    End Function

    <Fact>
    Public Sub OpeningThePageShowsTheTabsWithTheFirstSelected()
        Dim page = OpenPage()
        Assert.Contains("<div id=""GlPolicyTab_TabCtrl"">", page)
        Assert.Contains("__doPostBack(&#39;GlPolicyTab$TabCtrl&#39;,&#39;2&#39;)", page)
        Assert.Equal("Policy", SelectedTab(page))
    End Sub

    <Fact>
    Public Sub ClickingATabWritesItsIndexFromBothHandlersAheadOfThePageAndSelectsIt()
        Dim page = ClickTab(OpenPage(), 1)
        Assert.StartsWith("Tab Clicked Of GLPolicy Tab:1Tab Clicked Of BaseTabControl:1<", page)
        Assert.Equal("Accounts", SelectedTab(page))
    End Sub

    <Fact>
    Public Sub ClickingTheSelectedTabWritesNothingAndAnotherTabIsStillReported()
        ' The repeated click on 1 matches the selection kept in view state, so no event is raised.
        Dim page = ClickTab(ClickTab(OpenPage(), 1), 1)
        Assert.DoesNotContain("Tab Clicked", page)
        Assert.StartsWith("Tab Clicked Of GLPolicy Tab:2Tab Clicked Of BaseTabControl:2<", ClickTab(page, 2))
    End Sub

End Class
