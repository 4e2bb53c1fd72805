Imports System.IO
Imports System.Net
Imports SearchEngineScraper.PageRank

''' <summary>
''' xUnit makes a new instance for each test, so each test gets its own server and window, and
''' Dispose closes both.
''' </summary>
Public Class PageRankTests
    Implements IDisposable

    ''' <summary>
    ''' The StandIn constructor also points WebRequest.DefaultWebProxy at this server, which routes
    ''' the program's requests to it.
    ''' </summary>
    Private ReadOnly server As New StandIn()
    Private ReadOnly form As frmmain = Window.Open()

    Public Sub New()
        form.TabControl1.SelectedTab = form.TabPage3
        form.txtmin.Text = "1"
        form.txtmax.Text = "1"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        server.Dispose()
    End Sub

    Private Function Rows() As String()
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value & ";" & r.Cells(1).Value)).ToArray()
    End Function

    ' Checks the websites and waits until the button turns back.
    Private Function Check(ByVal ParamArray websites As String()) As String()
        form.txtwebsites.Lines = websites
        form.btnstartprcheck.PerformClick()
        ' The caption changes at once on the click, so the check runs while the test goes on, and
        ' the next line pumps messages for up to 20 seconds until it changes back.
        Assert.Equal("Stop Pagerank Check", form.btnstartprcheck.Text)
        Assert.True(WaitFor(Function() form.btnstartprcheck.Text = "Start Pagerank check"))
        Return Rows()
    End Function

    <Fact>
    Public Sub ImportWebsitesAppendsTheFileLineByLine()
        form.txtwebsites.Text = "www.bakery.example"
        PickFile(AddressOf form.btnimportwebsites.PerformClick, TextFile("www.citybikes.example", "www.seedshop.example"))
        Assert.Equal({"www.bakery.example", "www.citybikes.example", "www.seedshop.example"}, form.txtwebsites.Lines)
        Answer(AddressOf form.btnimportwebsites.PerformClick, Sub(dialog) dialog.Close())
        Assert.Equal({"www.bakery.example", "www.citybikes.example", "www.seedshop.example"}, form.txtwebsites.Lines)
    End Sub

    <Fact>
    Public Sub PageRankCheckAddsARowPerWebsite()
        ' The ranks come from the server's site list, matched by host. A host not in the list gets
        ' 0, and each row keeps the website as it was typed.
        Assert.Equal({"www.citybikes.example;5", "http://www.rosegarden.example/;6", "www.unknown.example;0"},
                     Check("www.citybikes.example", "http://www.rosegarden.example/", "www.unknown.example"))
    End Sub

    <Fact>
    Public Sub StopPagerankCheckStopsTheRun()
        form.txtwebsites.Lines = {"www.citybikes.example", "www.seedshop.example", "www.bakery.example", "www.rosegarden.example"}
        form.btnstartprcheck.PerformClick()
        Assert.True(WaitFor(Function() Rows().Length = 1))
        form.btnstartprcheck.PerformClick()
        Assert.Equal("Start Pagerank check", form.btnstartprcheck.Text)
        ' The condition is always false, so this only pumps messages for 3 seconds, letting a
        ' request already under way finish.
        WaitFor(Function() False, 3)
        Assert.False(form.tmrprcheck.Enabled)
        ' A request already in flight may still add one row, so 1 or 2 rows count as stopped.
        Assert.InRange(Rows().Length, 1, 2)
    End Sub

    <Fact>
    Public Sub PageRankCheckGoesThroughTheProxiesOfTheProxyFile()
        form.txtproxyfile.Text = TextFile("127.0.0.1:" & server.Port)
        ' Nothing listens on the default proxy's port, so ranks can only come back through the
        ' proxy file's entry.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", StandIn.FreePort())
        Assert.Equal({"www.trailriders.example;3", "www.bakery.example;1"}, Check("www.trailriders.example", "www.bakery.example"))
    End Sub

    <Fact>
    Public Sub SaveResultsWritesTheHeaderAndARowPerWebsite()
        form.DataGridView1.Rows.Add("www.citybikes.example", 5)
        form.DataGridView1.Rows.Add("www.unknown.example", 0)
        Dim saved As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        PickFile(AddressOf form.btnsavepr.PerformClick, saved)
        ' The file has a header line and uses semicolons between the columns.
        Assert.Equal({"Website;PR", "www.citybikes.example;5", "www.unknown.example;0"}, File.ReadAllLines(saved))
    End Sub

    <Fact>
    Public Sub NoWebsitesIsToldToTheUser()
        ' Reply clicks OK on the message box and returns its text.
        Assert.Equal("Plese insert atleast 1 website", Reply(AddressOf form.btnstartprcheck.PerformClick))
        Assert.Equal("Start Pagerank check", form.btnstartprcheck.Text)
    End Sub

    <Fact>
    Public Sub GooglePageRankReadsTheRankElseMinusOne()
        ' AnswerAlways returns the port of a server that gives the same body to every request, and
        ' that port is used as the proxy here: "Rank_1:1:10" gives 10, while a page without Rank_1
        ' gives -1.
        Assert.Equal(10, GooglePageRank.GetPageRankWithProxy("www.a.example", "127.0.0.1", AnswerAlways("Rank_1:1:10" & vbLf)))
        Assert.Equal(-1, GooglePageRank.GetPageRankWithProxy("www.a.example", "127.0.0.1", AnswerAlways("<html>Sorry</html>")))
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", StandIn.FreePort())
        ' The default proxy has no listener, so the request throws and the result is -1.
        Assert.Equal(-1, GooglePageRank.GetPageRank("www.citybikes.example"))
    End Sub

End Class
