Imports System.IO

''' <summary>
''' Each test starts its own server with a folder whose humancount.txt holds the count, then opens
''' the window or the program, which asks about an update only above 130.
''' </summary>
Public Class UpdateTests

    ' A folder of update files whose humancount.txt holds the count.
    Private Shared Function Updates(ByVal count As String) As String
        ' A fresh folder for each call, so the tests share no files. The server serves its files
        ' by name under /files/.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "humancount.txt"), count)
        Return folder
    End Function

    ' Opens the window and waits for the update check a second later; returns what it asked, answered with the button.
    Private Shared Function UpdateCheck(ByVal form As frmmain, ByVal button As String) As String
        ' Reply's act only pumps messages for up to 5 seconds until tmrupdate stops; meanwhile
        ' Reply's timer answers any modal box with the button. It returns Nothing when no box
        ' appeared.
        Return Reply(Sub() WaitFor(Function() Not form.tmrupdate.Enabled, 5), button)
    End Function

    <Fact>
    Public Sub AtMost130NothingIsAsked()
        Using New StandIn(Updates("130"))
            Dim form As frmmain = Window.Open()
            ' 130 is not above the limit, so no box appears and Reply returns Nothing.
            Assert.Null(UpdateCheck(form, "No"))
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Above130NoLeavesTheWindowOpen()
        Using New StandIn(Updates("131"))
            Dim form As frmmain = Window.Open()
            Assert.StartsWith("We need to do some new checks", UpdateCheck(form, "No"))
            Assert.True(form.Visible)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Above130YesStartsTheProgramWithUpdateAndClosesTheWindow()
        Using server As New StandIn(Updates("131"))
            ' Runs the program as its own process, so its exit and the process it starts can be
            ' watched from here.
            Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SearchEngineScraper.exe") & """") With {.UseShellExecute = False}
            ' Only this variable sends the separate process's requests to the server.
            start.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & server.Port
            Dim program As Process = Process.Start(start)
            ' As a user answers the question with Return: its first button, Yes.
            Dim user As Process = Process.Start("xdotool", "search --sync --name ""^Update time\?$"" windowfocus --sync key Return")
            If Not user.WaitForExit(15000) Then user.Kill()
            ' Answering Yes must close the program within 10 seconds.
            Dim closed As Boolean = program.WaitForExit(10000)
            If Not closed Then program.Kill()
            Assert.True(closed)
            ' /proc/<pid>/cmdline separates the arguments with NUL, so this finds a process
            ' started as SearchEngineScraper.exe with the argument update.
            Dim update As String = Directory.GetDirectories("/proc").FirstOrDefault(Function(p) File.Exists(p & "/cmdline") AndAlso File.ReadAllText(p & "/cmdline").Contains("SearchEngineScraper.exe" & vbNullChar & "update"))
            Assert.NotNull(update)
            ' The update process would outlive the test, so it is killed here.
            Process.GetProcessById(CInt(Path.GetFileName(update))).Kill()
        End Using
    End Sub

End Class
