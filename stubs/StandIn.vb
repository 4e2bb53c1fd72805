' Stand-in for the servers SearchEngineScraper talks to and that can't be reached here: the result pages of
' Google, Yahoo and Bing, Google's toolbar PageRank service and the update server (updates.example).
' It listens on 127.0.0.1 as an HTTP proxy and computes every answer from the request, from the site list
' sites.txt beside it (URL, PageRank, words) and from a folder of update files.
' Usage: StandIn.exe <port> [folder of update files, default: files beside it] [site list, default: sites.txt beside it]
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module StandIn

    Private sites As New List(Of String())
    Private filesfolder As String

    Sub Main(ByVal args As String())
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        For Each line As String In File.ReadAllLines(If(args.Length > 2, args(2), Path.Combine(here, "sites.txt")))
            If line.Trim() <> String.Empty Then sites.Add(line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))
        Next
        filesfolder = If(args.Length > 1, args(1), Path.Combine(here, "files"))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Do
            ThreadPool.QueueUserWorkItem(AddressOf Answer, listener.AcceptTcpClient())
        Loop
    End Sub

    Private Sub Answer(ByVal state As Object)
        Using client As TcpClient = CType(state, TcpClient)
            Try
                Dim stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim requestline As String = reader.ReadLine()
                Do While reader.ReadLine() <> String.Empty
                Loop
                Dim body As String = Nothing
                Try
                    body = Page(New Uri(requestline.Split(" "c)(1)))
                Catch ex As Exception
                End Try
                Dim content As Byte() = Encoding.UTF8.GetBytes(If(body, "Not found"))
                Dim head As String = "HTTP/1.1 " & If(body Is Nothing, "404 Not Found", "200 OK") & vbCrLf &
                    "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Length: " & content.Length & vbCrLf &
                    "Connection: close" & vbCrLf & vbCrLf
                stream.Write(Encoding.ASCII.GetBytes(head), 0, head.Length)
                stream.Write(content, 0, content.Length)
            Catch ex As Exception
                ' The client went away: nothing to answer.
            End Try
        End Using
    End Sub

    Private Function Page(ByVal url As Uri) As String
        Dim host As String = url.Host
        If host.StartsWith("www.google.") AndAlso url.AbsolutePath = "/search" Then
            Return ResultsPage(Query(url, "q"), "<a href=""/preferences"">Settings</a> <a href=""http://webcache.googleusercontent.com/search?q=cache:1"">Cached</a>", CInt(Val(Query(url, "start"))))
        ElseIf host = "search.yahoo.com" AndAlso url.AbsolutePath = "/search" Then
            Return ResultsPage(Query(url, "p"), "<a href=""http://help.yahoo.com/"">Help</a> <a href=""http://l.yimg.com/logo.png"">Yahoo</a>")
        ElseIf host = "www.bing.com" AndAlso url.AbsolutePath = "/search" Then
            Return ResultsPage(Query(url, "q"), "<a href=""/account"">Account</a> <a href=""http://go.microsoft.com/privacy"">Privacy</a> <a href=""http://www.msn.com/"">MSN</a>")
        ElseIf host = "toolbarqueries.google.com" AndAlso url.AbsolutePath = "/tbr" Then
            Dim target As String = Query(url, "q").Substring("info:".Length)
            If target.IndexOf("://") = -1 Then target = "http://" & target
            Dim rank As String = "0"
            For Each site As String() In sites
                If String.Compare(New Uri(site(0)).Host, New Uri(target).Host, True) = 0 Then rank = site(1)
            Next
            Return "Rank_1:1:" & rank
        ElseIf host = "updates.example" AndAlso url.AbsolutePath.StartsWith("/files/") Then
            Dim name As String = Path.Combine(filesfolder, Path.GetFileName(url.AbsolutePath))
            If File.Exists(name) Then Return File.ReadAllText(name)
        End If
        Return Nothing
    End Function

    ' The first value of the parameter name in the query, decoded.
    Private Function Query(ByVal url As Uri, ByVal name As String) As String
        For Each part As String In url.Query.TrimStart("?"c).Split("&"c)
            If part.StartsWith(name & "=") Then Return Uri.UnescapeDataString(part.Substring(name.Length + 1).Replace("+", " "))
        Next
        Return String.Empty
    End Function

    ' A results page: the count, a link for each site that has every word of the query (at most 100, after
    ' skipping the first ones), then the engine's own links.
    Private Function ResultsPage(ByVal words As String, ByVal ownlinks As String, Optional ByVal first As Integer = 0) As String
        Dim wanted As String() = words.ToLower().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim links As New StringBuilder()
        Dim count As Integer = 0
        For Each site As String() In sites
            If wanted.All(Function(word) site.Skip(2).Contains(word, StringComparer.OrdinalIgnoreCase)) Then
                If count >= first AndAlso count < first + 100 Then links.AppendLine("<div class=""result""><a href=""" & site(0) & """>" & site(0) & "</a></div>")
                count += 1
            End If
        Next
        Return "<html><body>" & ownlinks & vbCrLf & "<div id=""resultStats"">About " & count & " results</div>" & vbCrLf &
            links.ToString() & ownlinks & "</body></html>"
    End Function

End Module
