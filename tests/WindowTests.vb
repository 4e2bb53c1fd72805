''' <summary>
''' Opens the main window, checks its title and the captions of its three tabs in order, then closes
''' it.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub MainFormOpensWithItsThreeTabs()
        Dim form As frmmain = Window.Open()
        Assert.Equal("Scraper", form.Text)
        Assert.Equal({"Scraper Options", "Page Rank Check", "Proxy Options"}, form.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray())
        form.Close()
    End Sub

End Class
