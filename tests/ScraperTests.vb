Imports System.IO
Imports System.Net

''' <summary>
''' xUnit makes a new instance for each test, so every test starts with a fresh server, a fresh
''' window and empty results.
''' </summary>
Public Class ScraperTests
    Implements IDisposable

    Private ReadOnly server As New StandIn()
    Private ReadOnly form As frmmain = Window.Open()

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        server.Dispose()
    End Sub

    ' Types the keywords, leaves human emulation off, starts scraping and waits for the end.
    Private Function Scrape(ByVal ParamArray keywords As String()) As String()
        form.txtkeywords.Lines = keywords
        ' Clears earlier results, so the returned lines come only from this run.
        form.txtscrapresults.Text = String.Empty
        form.chkhumanemulation.Checked = False
        form.btnstartscrap.PerformClick()
        ' Done only when the status says Finished! and the button caption is back, which takes
        ' both the end of the search and the reset of the UI.
        Assert.True(WaitFor(Function() form.ToolStripStatusLabel1.Text = "Finished!" AndAlso form.btnstartscrap.Text = "Start scraping"))
        Return form.txtscrapresults.Lines.Where(Function(l) l <> String.Empty).ToArray()
    End Function

    <Fact>
    Public Sub ImportKeywordsAppendsTheFileLineByLine()
        form.txtkeywords.Text = "roses"
        PickFile(AddressOf form.btnimportkeywords.PerformClick, TextFile("garden", "bikes"))
        Assert.Equal({"roses", "garden", "bikes"}, form.txtkeywords.Lines)
        ' Cancelling the dialog imports nothing, not the file picked before.
        Answer(AddressOf form.btnimportkeywords.PerformClick, Sub(dialog) dialog.Close())
        Assert.Equal({"roses", "garden", "bikes"}, form.txtkeywords.Lines)
    End Sub

    <Fact>
    Public Sub ScrapesGoogleByDefaultWithoutGooglesOwnLinks()
        ' The search thread must hand each result line to the window's thread.
        Dim windowThread As Threading.Thread = Threading.Thread.CurrentThread
        Dim fromWindowThread As Boolean = True
        ' Any change that comes from another thread makes the flag false, and it stays false.
        AddHandler form.txtscrapresults.TextChanged, Sub() fromWindowThread = fromWindowThread AndAlso Threading.Thread.CurrentThread Is windowThread
        ' Results come in keyword order: garden's sites, then bikes', each in site-list order. The
        ' Google page's own Settings and Cached links are not among them.
        Assert.Equal({"http://www.rosegarden.example/", "http://www.seedshop.example/", "http://www.citybikes.example/", "http://www.trailriders.example/"},
                     Scrape("garden", "bikes"))
        ' A finished run leaves the progress bar full.
        Assert.Equal(form.ToolStripProgressBar1.Maximum, form.ToolStripProgressBar1.Value)
        Assert.True(fromWindowThread)
    End Sub

    <Fact>
    Public Sub ScrapesAChosenGoogleWithItsOptionsAndTheFootprint()
        form.cblocal.SelectedItem = "Google.co UK"
        form.cblanguage.SelectedItem = "Germany"
        form.cbnoresults.SelectedItem = "1000"
        form.cbtime.SelectedItem = "USA"
        form.txtfootprint.Text = "roses"
        ' With the footprint roses, garden gives one site and flowers gives two.
        Assert.Equal({"http://www.rosegarden.example/", "http://www.rosegarden.example/", "http://www.flowerpost.example/"}, Scrape("garden", "flowers"))
    End Sub

    <Fact>
    Public Sub ScrapesYahooWithoutYahoosOwnLinks()
        form.cblocal.SelectedItem = "Yahoo.com"
        ' Choosing Yahoo disables the options that only Google uses.
        Assert.False(form.cblanguage.Enabled OrElse form.cbnoresults.Enabled OrElse form.cbtime.Enabled)
        Assert.Equal({"http://www.rosegarden.example/", "http://www.flowerpost.example/"}, Scrape("roses"))
    End Sub

    <Fact>
    Public Sub ScrapesBingWithoutBingsOwnLinks()
        form.cblocal.SelectedItem = "Bing.com"
        Assert.False(form.cblanguage.Enabled OrElse form.cbnoresults.Enabled OrElse form.cbtime.Enabled)
        ' "city bikes" is one keyword, and the server lists only sites that have both words.
        Assert.Equal({"http://www.citybikes.example/"}, Scrape("city bikes"))
    End Sub

    <Fact>
    Public Sub StopScrapingWhileWaitingEndsTheSearches()
        form.txtkeywords.Lines = {"garden", "bikes"}
        form.txtminsearchtime.Text = "2"
        form.txtmaxseachtime.Text = "3"
        form.btnstartscrap.PerformClick()
        Assert.True(WaitFor(Function() form.txtscrapresults.Text <> String.Empty))
        form.btnstartscrap.PerformClick()
        Assert.Equal("Start scraping", form.btnstartscrap.Text)
        ' The button lets the user start again only once the stopped search has ended.
        Assert.True(WaitFor(Function() form.btnstartscrap.Enabled))
        ' The status text shows that the stopped run ended instead of finishing.
        Assert.Equal("Stoppe ner sökningarna!", form.ToolStripStatusLabel1.Text)
        ' Only garden was searched; bikes never was, and the text ends with an empty line.
        Assert.Equal({"http://www.rosegarden.example/", "http://www.seedshop.example/", ""}, form.txtscrapresults.Lines)
        ' Starting again searches only the new keywords, not the stopped ones.
        Assert.Equal({"http://www.rosegarden.example/", "http://www.seedshop.example/", "http://www.trailriders.example/"}, Scrape("garden", "mountain"))
        Assert.Equal(form.ToolStripProgressBar1.Maximum, form.ToolStripProgressBar1.Value)
    End Sub

    <Fact>
    Public Sub ScrapesTheNextGooglePagesForMoreHits()
        ' All 150 sites have the word shop, and the server returns at most 100 links per page
        ' after skipping start, so the second 50 need a request with start=100.
        Dim sites As String = TextFile(Enumerable.Range(1, 150).Select(Function(n) "http://www.shop" & n & ".example/ 0 shop").ToArray())
        ' This server's constructor points the default proxy at itself, taking over from the
        ' class's server; the temp folder stands for its update files.
        Using New StandIn(Path.GetTempPath(), sites)
            form.cbnoresults.SelectedItem = "200"
            ' The 200-results option lets the run go on to the second page, and the results keep
            ' the site-list order.
            Assert.Equal(Enumerable.Range(1, 150).Select(Function(n) "http://www.shop" & n & ".example/"), Scrape("shop"))
        End Using
    End Sub

    <Fact>
    Public Sub APageWithoutLinksGivesNoResults()
        ' Every engine gets a page with no result links, so the own-link filtering leaves nothing.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", AnswerAlways("<html><body>No results</body></html>"))
        For Each engine As String In {"Google.com", "Yahoo.com", "Bing.com"}
            form.cblocal.SelectedItem = engine
            Assert.Empty(Scrape("garden"))
        Next
    End Sub

    <Fact>
    Public Sub ScrapesThroughTheProxiesOfTheProxyFile()
        Dim proxyfile As String = TextFile("127.0.0.1:" & server.Port)
        ' Nothing listens on the default proxy's port, so results can only come through the loaded
        ' proxy file.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", StandIn.FreePort())
        form.TabControl1.SelectedTab = form.TabPage2
        PickFile(AddressOf form.btnloadproxyfile.PerformClick, proxyfile)
        ' Picking the file in the dialog puts its path in the text box.
        Assert.Equal(proxyfile, form.txtproxyfile.Text)
        form.TabControl1.SelectedTab = form.TabPage1
        form.cblocal.SelectedItem = "Yahoo.com"
        Assert.Equal({"http://www.seedshop.example/", "http://www.flowerpost.example/", "http://www.bakery.example/"}, Scrape("shop"))
        form.cblocal.SelectedItem = "Google.com"
        Assert.Equal({"http://www.trailriders.example/"}, Scrape("trails"))
    End Sub

    <Fact>
    Public Sub SaveResultsWritesTheResultLines()
        form.txtscrapresults.Lines = {"http://www.bakery.example/", "http://www.seedshop.example/"}
        Dim saved As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        PickFile(AddressOf form.btnsave.PerformClick, saved)
        Assert.Equal(form.txtscrapresults.Lines, File.ReadAllLines(saved))
    End Sub

    <Fact>
    Public Sub RemoveDuplicatesLeavesTheSortedLinesOnce()
        form.txtscrapresults.Lines = {"http://b.example/", "http://a.example/", "http://b.example/", "http://c.example/", "http://a.example/"}
        form.btnremoveduplicates.PerformClick()
        ' Sorted in ordinal order, and each line kept once.
        Assert.Equal({"http://a.example/", "http://b.example/", "http://c.example/"}, form.txtscrapresults.Lines)
    End Sub

    <Fact>
    Public Sub MistakesAreToldToTheUser()
        Assert.Equal("Please insert atleast 1 keyword!", Reply(AddressOf form.btnstartscrap.PerformClick))
        Assert.Equal("Start scraping", form.btnstartscrap.Text)
        form.txtscrapresults.Text = "http://a.example/"
        ' A single line is refused with a message instead of being left as it is.
        Assert.Equal("Need to add more than one line", Reply(AddressOf form.btnremoveduplicates.PerformClick))
    End Sub

End Class
