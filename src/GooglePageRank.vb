Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

Namespace PageRank

    ''' <summary>
    ''' Reads a site's rank from the toolbar PageRank service, which answers in plain text rather
    ''' than HTML.
    ''' </summary>
    Public Class GooglePageRank

        ''' <summary>
        ''' Passes no proxy ip, so the request keeps WebRequest's default proxy; the tests point
        ''' that default at a local server.
        ''' </summary>
        Public Shared Function GetPageRank(ByVal url As String) As Integer
            Return GetPageRankWithProxy(url, Nothing, 0)
        End Function

        ''' <summary>
        ''' Returns the rank, or -1 when there is no Rank_1 match or anything in the Try throws,
        ''' since the empty Catch falls through to the last line.
        ''' </summary>
        Public Shared Function GetPageRankWithProxy(ByVal url As String, ByVal ip As String, ByVal port As Integer) As Integer
            Try
                Dim request As WebRequest = WebRequest.Create("http://toolbarqueries.google.com/tbr?client=navclient-auto&features=Rank&q=info:" & url)
                If ip IsNot Nothing Then
                    ' The port is read only when ip is given.
                    request.Proxy = New WebProxy(ip, port)
                End If
                Dim response As WebResponse = request.GetResponse()
                Dim reader As New StreamReader(response.GetResponseStream())
                Dim answer As String = reader.ReadToEnd()
                reader.Close()
                response.Close()
                ' The second number is the rank: Rank_1:1:10 gives group 1 = "10", so 10.
                Dim rank As Match = Regex.Match(answer, "Rank_1:\d+:(\d+)")
                If rank.Success Then
                    ' A digit run too big for Integer makes CInt throw, and the Catch turns that
                    ' into -1.
                    Return CInt(rank.Groups(1).Value)
                End If
            Catch ex As Exception
            End Try
            Return -1
        End Function

    End Class

End Namespace
