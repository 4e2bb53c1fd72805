Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Net

Public Class frmmain

    Private humancount As Integer = 130
    Private mysearchthread As Thread
    Private searchengine As String
    Private searchlink As String
    Private maxnoresults As Integer
    Private maxwebsites As Integer
    Private globaltimeout As Integer
    Private proxyip As ArrayList = New ArrayList
    Private port As ArrayList = New ArrayList
    Private querylist As ArrayList = New ArrayList
    Private websites As ArrayList = New ArrayList

    Private stopsearch As Boolean
    Private mincheck As Integer
    Private maxcheck As Integer
    Private stopprcheck As Boolean
    Private minsearchtime As Integer
    Private maxsearchtime As Integer
    Private dorandomsearchtime As Boolean
    Private maxpage As Integer
    Private resultpages As Integer

    Private footprint As String


    Public Sub New()
        InitializeComponent()
    End Sub


    Delegate Sub AppendResult_Delegate(ByVal [string] As String)

    Private Sub AppendResult(ByVal [string] As String)
        If Me.txtscrapresults.InvokeRequired Then
            Dim d As New AppendResult_Delegate(AddressOf AppendResult)
            Me.Invoke(d, New Object() {[string]})
        Else
            Me.txtscrapresults.AppendText([string] & vbNewLine)

        End If
    End Sub

    Private Sub StepProgressBar()
        Control.CheckForIllegalCrossThreadCalls = False
        Me.ToolStripProgressBar1.PerformStep()
    End Sub

    Public Function GoogleSearchAdvanced(ByVal whattosearchfor As Object) As Object
        Dim html As String = Nothing
        Dim pathlink As String = Nothing
        Dim hostlink As String = Nothing
        whattosearchfor = whattosearchfor.Replace("+", " ")
        Dim numresults As String = "All"
        Dim searchresults As New ArrayList()
        Dim url As String = searchlink + "/search?q=" + whattosearchfor + "&hl=" + Regex.Match(searchengine, "hl=(\w+)").Groups(1).Value + "&num=" + numresults + "&btnG=Search"
        Dim found As Boolean = False
        Do
            Try
                Dim count As Integer = proxyip.Count
                If count <> 0 Then
                    Dim index As Integer = CInt(Math.Ceiling(Rnd() * count))
                    Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
                    Dim proxy As New WebProxy(proxyip(index - 1).ToString, Convert.ToInt32(port(index - 1)))
                    request.Timeout = globaltimeout
                    request.Proxy = proxy
                    Dim response As WebResponse = request.GetResponse()
                    Dim responsestream As Stream = response.GetResponseStream()
                    Dim reader As New StreamReader(responsestream)
                    html = reader.ReadToEnd()
                    hostlink = "http://" & response.ResponseUri.Host
                    pathlink = "http://" & response.ResponseUri.Host & "/"
                    reader.Close()
                    reader.Dispose()
                    responsestream.Close()
                    responsestream.Dispose()
                    response.Close()
                    request.Abort()
                Else
                    Dim request As WebRequest = WebRequest.Create(url)
                    Dim response As WebResponse = request.GetResponse()
                    Dim responsestream As Stream = response.GetResponseStream()
                    Dim reader As New StreamReader(responsestream)
                    html = reader.ReadToEnd()
                    hostlink = "http://" & response.ResponseUri.Host
                    pathlink = "http://" & response.ResponseUri.Host & "/"
                    reader.Close()
                    reader.Dispose()
                    responsestream.Close()
                    responsestream.Dispose()
                    response.Close()
                    request.Abort()
                End If
                found = True
            Catch ex As Exception
                If stopsearch Then
                    Dim emptylist As New ArrayList
                    emptylist.Add(String.Empty)
                    Return emptylist
                End If
            End Try
        Loop Until found

        Try
            Dim position As Integer = html.IndexOf("resultStats")
            Dim countstring As String = Strings.Right(html, html.Length - position)
            position = countstring.IndexOf(">")
            countstring = Strings.Right(countstring, countstring.Length - position - 1)
            position = countstring.IndexOf("<")
            countstring = Strings.Left(countstring, position)
            countstring = countstring.Replace(";", String.Empty)
            Dim numbers As String = Regex.Replace(countstring, "[^0-9]", String.Empty)
            resultpages = CInt(CInt(numbers) / 100)
        Catch ex As Exception
            resultpages = 0
        End Try

        Dim links As New ArrayList()
        html = html.Replace("<b>", String.Empty)
        Dim done As Boolean = html.IndexOf("a href=""") = -1
        While Not done
            Dim start As Integer = html.IndexOf("a href=""") + 8
            Dim link As String = html.Substring(start, html.Length - start)
            html = link
            Dim ending As Integer = link.IndexOf("""")
            link = link.Substring(0, ending)
            html = html.Substring(ending, html.Length - ending)
            If Strings.Left(link, 1) <> "#" Then
                If Strings.Left(link, 1) = "/" Then
                    link = hostlink & link
                ElseIf StrComp(Strings.Left(link, 7), "http://", CompareMethod.Text) <> 0 Then
                    If StrComp(Strings.Left(link, 3), "www", CompareMethod.Text) = 0 Then
                        link = "http://" & link
                    Else
                        link = pathlink & link
                    End If
                End If
                links.Add(link)
            End If
            If html.IndexOf("a href=""") = -1 Then
                done = True
            End If
        End While

        For index As Integer = 0 To links.Count - 1
            Dim link As String = links(index).ToString
            If link.IndexOf("google.") = -1 And link.IndexOf("webcache") = -1 And Not link.IndexOf("http") = -1 Then
                Dim cut As Integer = link.IndexOf("&amp;")
                If cut <> -1 Then
                    link = Strings.Left(link, cut)
                End If
                searchresults.Add(link)
            End If
        Next
        Return searchresults
    End Function

    Public Function YahooSearch(ByVal whattosearchfor As Object) As Object
        Dim html As String = Nothing
        Dim client As WebClient
        Dim done As Boolean
        Dim links As ArrayList
        Dim searchresults As New ArrayList()
        Dim url As String = "http://search.yahoo.com/search?p=" + whattosearchfor + "&n=100"
        client = New WebClient()
        Dim found As Boolean = False
        Do
            Try
                Dim count As Integer = proxyip.Count
                Dim index As Integer = CInt(Math.Ceiling(Rnd() * count))
                If count <> 0 Then
                    Dim proxy As New WebProxy(proxyip(index - 1).ToString, Convert.ToInt32(port(index - 1)))
                    client.Proxy = proxy
                    html = client.DownloadString(url)
                Else
                    html = client.DownloadString(url)
                End If
                found = True
            Catch ex As Exception
                If stopsearch Then
                    Dim emptylist As New ArrayList
                    emptylist.Add(String.Empty)
                    Return emptylist
                End If
            End Try
        Loop Until found

        links = New ArrayList()
        done = html.IndexOf("a href=""") = -1
        While Not done
            Dim start As Integer = html.IndexOf("href=""") + 6
            Dim link As String = html.Substring(start, html.Length - start)
            html = link
            Dim ending As Integer = link.IndexOf("""")
            link = link.Substring(0, ending)
            html = html.Substring(ending, html.Length - ending)
            If Strings.Left(link, 1) <> "#" Then
                If StrComp(Strings.Left(link, 7), "http://", CompareMethod.Text) <> 0 AndAlso StrComp(Strings.Left(link, 3), "www", CompareMethod.Text) = 0 Then
                    link = "http://" & link
                End If
                links.Add(link)
            End If
            If html.IndexOf("a href=""") = -1 Then
                done = True
            End If
        End While

        For index As Integer = 0 To links.Count - 1
            Dim link As String = links(index).ToString
            If link.IndexOf("yahoo.") = -1 And link.IndexOf("cache") = -1 And link.IndexOf("yimg.") = -1 And Not link.IndexOf("http") = -1 Then
                searchresults.Add(links(index).ToString)
            End If
        Next
        Return searchresults
    End Function

    Public Function BingSearch(ByVal whattosearchfor As Object) As Object
        Dim html As String = Nothing
        Dim pathlink As String = Nothing
        Dim hostlink As String = Nothing
        Dim done As Boolean
        Dim links As ArrayList
        Dim searchresults As New ArrayList()
        Dim url As String = "http://www.bing.com/search?q=" + whattosearchfor + "&n=100"
        Dim found As Boolean = False
        Do
            Try
                Dim count As Integer = proxyip.Count
                Dim index As Integer = CInt(Math.Ceiling(Rnd() * count))
                If count <> 0 Then
                    Dim reader As StreamReader
                    Dim request As WebRequest = WebRequest.Create(url)
                    Dim response As WebResponse
                    Dim responsestream As Stream
                    Dim proxy As New WebProxy(proxyip(index - 1).ToString, Convert.ToInt32(port(index - 1)))
                    request.Timeout = globaltimeout
                    request.Proxy = proxy
                    response = request.GetResponse()
                    responsestream = response.GetResponseStream()
                    reader = New StreamReader(responsestream)
                    html = reader.ReadToEnd()
                    hostlink = "http://" & response.ResponseUri.Host
                    pathlink = "http://" & response.ResponseUri.Host & "/"
                Else
                    Dim reader As StreamReader
                    Dim request As WebRequest = WebRequest.Create(url)
                    Dim response As WebResponse = request.GetResponse()
                    Dim responsestream As Stream = response.GetResponseStream()
                    reader = New StreamReader(responsestream)
                    html = reader.ReadToEnd()
                    hostlink = "http://" & response.ResponseUri.Host
                    pathlink = "http://" & response.ResponseUri.Host & "/"
                    reader.Close()
                    reader.Dispose()
                    responsestream.Close()
                    responsestream.Dispose()
                    response.Close()
                    request.Abort()
                End If
                found = True
            Catch ex As Exception
                If stopsearch Then
                    Dim emptylist As New ArrayList
                    emptylist.Add(String.Empty)
                    Return emptylist
                End If
            End Try
        Loop Until found

        links = New ArrayList()
        done = html.IndexOf("a href=""") = -1
        While Not done
            Dim start As Integer = html.IndexOf("a href=""") + 8
            Dim link As String = html.Substring(start, html.Length - start)
            html = link
            Dim ending As Integer = link.IndexOf("""")
            link = link.Substring(0, ending)
            html = html.Substring(ending, html.Length - ending)
            If Strings.Left(link, 1) <> "#" Then
                If Strings.Left(link, 1) = "/" Then
                    link = hostlink & link
                ElseIf StrComp(Strings.Left(link, 7), "http://", CompareMethod.Text) <> 0 Then
                    If StrComp(Strings.Left(link, 3), "www", CompareMethod.Text) = 0 Then
                        link = "http://" & link
                    Else
                        link = pathlink & link
                    End If
                End If
                links.Add(link)
            End If
            If html.IndexOf("a href=""") = -1 Then
                done = True
            End If
        End While

        For index As Integer = 0 To links.Count - 1
            Dim link As String = links(index).ToString
            If link.IndexOf("cache") = -1 And link.IndexOf("bing.") = -1 And link.IndexOf("msn.") = -1 And link.IndexOf("microsoft") = -1 And Not link.IndexOf("http") = -1 Then
                searchresults.Add(links(index).ToString)
            End If
        Next
        Return searchresults
    End Function

    Function StripTags(ByVal HTML As String) As String
        Return Regex.Replace(HTML, "<.*?>", "")
    End Function

    Public Function GetXOffSet(ByVal elem As HtmlElement) As Integer
        Dim parent As HtmlElement
        Dim done As Boolean
        Dim offset As Integer = elem.OffsetRectangle.Left
        parent = elem.OffsetParent
        done = False
        While Not done
            Try
                offset = offset + parent.OffsetRectangle.Left
                parent = parent.OffsetParent
            Catch ex As Exception
                done = True
            End Try
        End While
        Return offset
    End Function

    Public Function GetYOffSet(ByVal elem As HtmlElement) As Integer
        Dim parent As HtmlElement
        Dim done As Boolean
        Dim offset As Integer = elem.OffsetRectangle.Top
        parent = elem.OffsetParent
        done = False
        While Not done
            Try
                offset = offset + parent.OffsetRectangle.Top
                parent = parent.OffsetParent
            Catch ex As Exception
                done = True
            End Try
        End While
        Return offset
    End Function

    Public Function GetRandom(ByVal Min As Integer, ByVal Max As Integer) As Integer
        Dim generator As New Random()
        Return generator.Next(Min, Max)
    End Function

    Private Sub frmmain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        System.Net.ServicePointManager.DefaultConnectionLimit = Integer.MaxValue
        System.Net.ServicePointManager.MaxServicePointIdleTime = 500

        Me.opnfldlg.Filter = "Enkel txt filer (*.txt)|*.txt|All files (*.*)|*.*"
        Me.opnfldlg.FileName = String.Empty


        Me.svfldlg.Filter = "Enkel txt filer (*.txt)|*.txt|All files (*.*)|*.*"
        Me.svfldlg.FileName = String.Empty

        Me.svdlgcsv.Filter = "Enkel txt filer (*.txt)|*.csv|All files (*.*)|*.*"
        Me.svdlgcsv.FileName = String.Empty

        globaltimeout = 100000
        searchengine = "http://www.google.com/search?hl=en&q="
        searchlink = "http://www.google.com"

        Me.tmrupdate.Start()

    End Sub

    Private Sub tmrsearches_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrsearches.Tick
        Dim resultslist As New ArrayList()
        Me.ToolStripStatusLabel1.Text = "Searching for: " & querylist(0).ToString

        If searchlink = "Yahoo.com" Then
            resultslist = CType(YahooSearch(querylist.Item(0).ToString), ArrayList)
        ElseIf searchlink = "Bing.com" Then
            resultslist = CType(BingSearch(querylist.Item(0).ToString), ArrayList)
        Else
            resultslist = CType(GoogleSearchAdvanced(querylist.Item(0).ToString), ArrayList)

        End If
        querylist.RemoveAt(0)

        For i As Integer = 0 To resultslist.Count - 1
            Me.txtscrapresults.AppendText(resultslist(i).ToString() & vbCrLf)
        Next
        If dorandomsearchtime Then
            Me.tmrsearches.Interval = (GetRandom(minsearchtime, maxsearchtime))
        Else
            Me.tmrsearches.Interval = 200
        End If
        If (querylist.Count = 0) Or stopsearch Then
            Me.btnstartscrap.Text = "Start scraping"
            Me.tmrsearches.Stop()
        End If

    End Sub

    Private Sub btnimportkeywords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnimportkeywords.Click
        If Me.opnfldlg.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim filename As String = opnfldlg.FileName

        If File.Exists(filename) Then
            Dim line As String
            Dim objReader As TextReader = New StreamReader(filename)
            Do
                line = objReader.ReadLine()
                If Not line Is Nothing Then
                    If Me.txtkeywords.Lines.Length > 0 Then
                        Me.txtkeywords.AppendText(Environment.NewLine & line)
                    Else
                        Me.txtkeywords.AppendText(line)
                    End If
                End If
            Loop Until line Is Nothing
            objReader.Close()
            objReader = Nothing
        End If
    End Sub


    Private Sub btnstartscrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnstartscrap.Click
        If Me.btnstartscrap.Text = "Start scraping" Then

            Me.maxnoresults = txtkeywords.Lines.Length
            If maxnoresults > 0 Then

                Me.ToolStripProgressBar1.Value = 0
                Me.ToolStripProgressBar1.Maximum = maxnoresults


                proxyip.Clear()
                port.Clear()
                Dim textfile As String = Me.txtproxyfile.Text
                If (textfile <> String.Empty) Then
                    globaltimeout = Convert.ToInt32(Me.txttimeout.Text)
                    Dim objReader As TextReader = New StreamReader(textfile)
                    Dim line As String
                    Dim index1 As Integer

                    Do
                        line = objReader.ReadLine()
                        If Not line Is Nothing Then
                            index1 = line.IndexOf(":")
                            If index1 <> -1 Then
                                proxyip.Add(line.Substring(0, index1))
                                port.Add(line.Substring(index1 + 1, line.Length - (index1 + 1)))
                            End If
                        End If
                    Loop Until line Is Nothing

                    objReader.Close()
                    objReader = Nothing
                End If

                Dim local As String = String.Empty
                Select Case Me.cbtime.Text
                    Case "Default Language"
                        local = String.Empty
                    Case "USA"
                        local = "&meta=gl%3Dus"
                    Case "Canada"
                        local = "&meta=gl%3Dca"
                    Case "United Kingdom"
                        local = "&meta=cr%3DcountryGB"
                    Case "Australia"
                        local = "&meta=cr%3DcountryAU"
                    Case "Ireland"
                        local = "&meta=cr%3DcountryIE"
                    Case Else
                        local = String.Empty
                End Select

                If Me.chkfiltering.Checked Then
                    local = local & "&filter=0"
                End If

                querylist.Clear()
                If Me.txtfootprint.Text = String.Empty Then
                    If searchlink = "Yahoo.com" Or searchlink = "Bing.com" Or cbnoresults.Text = "All" Then
                        maxpage = 1
                    ElseIf Me.cbnoresults.Text = "1000" Then
                        maxpage = -1
                    Else
                        maxpage = CInt(Convert.ToInt32(Me.cbnoresults.Text) / 100)
                    End If
                    For i As Integer = 0 To Me.txtkeywords.Lines.Length - 1
                        querylist.Add(Me.txtkeywords.Lines(i) & local)
                    Next
                    maxnoresults = querylist.Count
                Else
                    If searchlink = "Yahoo.com" Or searchlink = "Bing.com" Or cbnoresults.Text = "All" Then
                        maxpage = 1
                    ElseIf Me.cbnoresults.Text = "1000" Then
                        maxpage = -1
                    Else
                        maxpage = CInt(Convert.ToInt32(Me.cbnoresults.Text) / 100)
                    End If
                    For i As Integer = 0 To Me.txtkeywords.Lines.Length - 1
                        querylist.Add(Me.txtkeywords.Lines(i) & " " & Me.txtfootprint.Text & local)
                    Next
                    maxnoresults = querylist.Count
                End If
                dorandomsearchtime = Me.chkhumanemulation.Checked
                Try
                    Me.minsearchtime = CInt(Me.txtminsearchtime.Text)
                Catch ex As Exception
                    Me.minsearchtime = 1
                End Try
                Try
                    Me.maxsearchtime = CInt(Me.txtmaxseachtime.Text)
                Catch ex As Exception
                    Me.maxsearchtime = 1
                End Try

                Me.stopsearch = False
                Me.btnstartscrap.Text = "Stop scraping"

                mysearchthread = New Thread(AddressOf Me.performsearches)
                mysearchthread.IsBackground = True
                mysearchthread.Start()
                Me.Timer1.Start()
            Else
                MsgBox("Please insert atleast 1 keyword!")
            End If
        Else
            stopsearch = True
            Me.btnstartscrap.Text = "Start scraping"
            Me.btnstartscrap.Enabled = False
        End If
    End Sub

    Private Sub btnloadproxyfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnloadproxyfile.Click
        Me.opnfldlg.ShowDialog()

        Dim filename As String = opnfldlg.FileName

        If File.Exists(filename) Then

            Me.txtproxyfile.Text = filename

        End If

    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        Try

            If Me.svfldlg.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim filename As String = svfldlg.FileName
            If File.Exists(filename) Then
                File.Delete(filename)
            End If

            Dim numbers As Integer
            Dim objWriter As New System.IO.StreamWriter(filename)

            For numbers = 0 To Me.txtscrapresults.Lines.Count - 1

                objWriter.WriteLine(Me.txtscrapresults.Lines(numbers))

            Next
            objWriter.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cblocal_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cblocal.KeyPress
        e.Handled = True
    End Sub

    Private Sub cblocal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cblocal.SelectedIndexChanged
        Me.cblanguage.Enabled = True
        Me.cbnoresults.Enabled = True
        Me.cbtime.Enabled = True
        Dim local As String = Me.cblocal.Text
        Select Case local
            Case "Yahoo.com"
                searchlink = "Yahoo.com"
                Me.cblanguage.Enabled = False
                Me.cbnoresults.Enabled = False
                Me.cbtime.Enabled = False

            Case "Bing.com"
                searchlink = "Bing.com"
                Me.cblanguage.Enabled = False
                Me.cbnoresults.Enabled = False
                Me.cbtime.Enabled = False

            Case Else
                searchlink = "http://www." & LCase(local.Replace(" ", "."))

        End Select
    End Sub

    Private Sub cblanguage_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cblanguage.KeyPress
        e.Handled = True
    End Sub

    Private Sub cblanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cblanguage.SelectedIndexChanged

        Dim local As String = cblanguage.Text

        Select Case local
            Case "Default Language"
                searchengine = "http://www.google.com/search?hl=en&q="
            Case "USA"
                searchengine = "http://www.google.us/search?hl=en&q="
            Case "Canada"
                searchengine = "http://www.google.ca/search?hl=en&q="
            Case "United Kingdom"
                searchengine = "http://www.google.co.uk/search?hl=en&q="
            Case "Spain"
                searchengine = "http://www.google.es/search?hl=es&q="
            Case "Italy"
                searchengine = "http://www.google.it/search?hl=it&q="
            Case "Germany"
                searchengine = "http://www.google.de/search?hl=de&q="
            Case "Sweden"
                searchengine = "http://www.google.se/search?hl=sv&q="
            Case "Norway"
                searchengine = "http://www.google.no/search?hl=no&q="
            Case "Finland"
                searchengine = "http://www.google.fi/search?hl=fi&q="
            Case "Denmark"
                searchengine = "http://www.google.dk/search?hl=da&q="
            Case "Netherlands"
                searchengine = "http://www.google.nl/search?hl=nl&q="
            Case "Poland"
                searchengine = "http://www.google.pl/search?hl=pl&q="
            Case "Portugal"
                searchengine = "http://www.google.pt/search?hl=pt&q="
            Case "France"
                searchengine = "http://www.google.fr/search?hl=fr&q="

        End Select

    End Sub

    Private Sub btnimportwebsites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnimportwebsites.Click

        If Me.opnfldlg.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim filename As String = opnfldlg.FileName

        If File.Exists(filename) Then
            Dim line As String
            Dim objReader As TextReader = New StreamReader(filename)
            Do
                line = objReader.ReadLine()
                If Not line Is Nothing Then
                    If Me.txtwebsites.Lines.Length > 0 Then
                        Me.txtwebsites.AppendText(Environment.NewLine & line)
                    Else
                        Me.txtwebsites.AppendText(line)
                    End If
                End If
            Loop Until line Is Nothing
            objReader.Close()
            objReader = Nothing

        End If
    End Sub

    Private Sub btnstartprcheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnstartprcheck.Click
        If Me.btnstartprcheck.Text = "Start Pagerank check" Then
            maxwebsites = Me.txtwebsites.Lines.Length
            If Me.maxwebsites > 0 Then
                Me.btnstartprcheck.Text = "Stop Pagerank Check"
                websites.Clear()
                For i As Integer = 0 To Me.maxwebsites - 1
                    websites.Add(Me.txtwebsites.Lines(i))
                Next


                proxyip.Clear()
                port.Clear()
                Dim textfile As String = Me.txtproxyfile.Text
                If (textfile <> String.Empty) Then
                    globaltimeout = Convert.ToInt32(Me.txttimeout.Text)
                    Dim objReader As TextReader = New StreamReader(textfile)
                    Dim line As String
                    Dim index1 As Integer

                    Do
                        line = objReader.ReadLine()
                        If Not line Is Nothing Then
                            index1 = line.IndexOf(":")
                            If index1 <> -1 Then
                                proxyip.Add(line.Substring(0, index1))
                                port.Add(line.Substring(index1 + 1, line.Length - (index1 + 1)))

                            End If
                        End If
                    Loop Until line Is Nothing

                    objReader.Close()
                    objReader = Nothing
                End If

                maxcheck = Convert.ToInt32(Me.txtmax.Text) * 1000
                mincheck = Convert.ToInt32(Me.txtmin.Text) * 1000

                Me.DataGridView1.Rows.Clear()
                Me.stopprcheck = False
                Me.tmrprcheck.Start()
            Else
                MsgBox("Plese insert atleast 1 website")
            End If
        Else
            Me.stopprcheck = True
            Me.btnstartprcheck.Text = "Start Pagerank check"
        End If
    End Sub

    Private Sub tmrprcheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrprcheck.Tick
        Dim newrow As Integer
        Dim pr As Integer

        If Me.proxyip.Count = 0 Then
            pr = PageRank.GooglePageRank.GetPageRank(Me.websites(0).ToString())
        Else
            Dim max As Integer = Me.proxyip.Count
            Dim myrandom As Integer = GetRandom(0, max)
            pr = PageRank.GooglePageRank.GetPageRankWithProxy(websites(0).ToString(), proxyip.Item(myrandom).ToString, Convert.ToInt32(port.Item(myrandom)))
        End If
        newrow = Me.DataGridView1.Rows.Add()
        Me.DataGridView1.Rows(newrow).Cells(0).Value = websites(0).ToString()
        Me.DataGridView1.Rows(newrow).Cells(1).Value = pr
        Me.websites.RemoveAt(0)
        Me.tmrprcheck.Interval = GetRandom(mincheck, maxcheck)
        If (Me.websites.Count = 0) Or stopprcheck Then
            Me.tmrprcheck.Stop()
            Me.btnstartprcheck.Text = "Start Pagerank check"
        End If
    End Sub

    Private Sub btnsavepr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsavepr.Click
        Try
            If Me.svdlgcsv.ShowDialog() <> DialogResult.OK Then Exit Sub

            Dim filename As String = svdlgcsv.FileName

            Dim delimiter As String
            delimiter = ";"

            Dim totalComboString As New StringBuilder()

            Dim rowCounter As Integer
            For rowCounter = 0 To Me.DataGridView1.Rows.Count - 1 Step 1
                ' handle headers
                Dim columnArray(Me.DataGridView1.Columns.Count - 1) As String

                If rowCounter.Equals(0) Then
                    Dim headerColumnCounter As Integer
                    For headerColumnCounter = 0 To Me.DataGridView1.Columns.Count - 1 Step 1
                        columnArray(headerColumnCounter) = Me.DataGridView1.Columns(headerColumnCounter).HeaderText
                    Next headerColumnCounter
                    totalComboString.AppendLine(String.Join(delimiter, columnArray))



                End If

                Dim rowColumnCounter As Integer
                For rowColumnCounter = 0 To Me.DataGridView1.Columns.Count - 1 Step 1

                    If Not Me.DataGridView1.Rows(rowCounter).IsNewRow Then
                        columnArray(rowColumnCounter) = Me.DataGridView1(rowColumnCounter, rowCounter).Value.ToString ' builds up an array of the row values

                    End If
                Next rowColumnCounter

                If Not Me.DataGridView1.Rows(rowCounter).IsNewRow Then
                    totalComboString.AppendLine(String.Join(delimiter, columnArray))
                End If

            Next rowCounter

            System.IO.File.WriteAllText(filename, totalComboString.ToString)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnremoveduplicates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnremoveduplicates.Click
        Try
            Dim line As Integer = Me.txtscrapresults.Lines.Count
            If line > 1 Then
                Dim list As New ArrayList
                Dim numbers As Integer
                For numbers = 0 To Me.txtscrapresults.Lines.Count - 1
                    list.Add(Me.txtscrapresults.Lines(numbers))

                Next
                list.Sort()
                line = list.Count
                If line > 1 Then
                    Dim lastinlist As String
                    lastinlist = list.Item(line - 1).ToString
                    Dim index As Integer
                    For index = line - 2 To 0 Step -1
                        If (list.Item(index).ToString = lastinlist) Then
                            list.RemoveAt(index)
                        Else
                            lastinlist = list.Item(index).ToString
                        End If
                    Next
                End If

                Me.txtscrapresults.Text = String.Empty

                line = list.Count - 1
                Dim index1 As Integer

                For index1 = 0 To line - 1
                    Me.txtscrapresults.AppendText(list.Item(index1).ToString & vbCrLf)
                Next
                Me.txtscrapresults.AppendText(list.Item(line).ToString)
            Else
                MsgBox("Need to add more than one line")

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not mysearchthread.IsAlive Then
            Me.Timer1.Stop()
            Me.btnstartscrap.Text = "Start scraping"
            Me.btnstartscrap.Enabled = True
        End If

    End Sub

    Private Sub performsearches()
        For index As Integer = 0 To querylist.Count - 1
            Dim resultslist As New ArrayList()
            Me.ToolStripStatusLabel1.Text = "Searching for: " & querylist(0).ToString

            If searchlink = "Yahoo.com" Then
                resultslist = CType(YahooSearch(querylist.Item(0).ToString), ArrayList)
            ElseIf searchlink = "Bing.com" Then
                resultslist = CType(BingSearch(querylist.Item(0).ToString), ArrayList)

            Else
                resultslist = CType(GoogleSearchAdvanced(querylist.Item(0).ToString), ArrayList)

            End If

            For i As Integer = 0 To resultslist.Count - 1
                AppendResult(resultslist(i).ToString)
            Next

            If (index <> (querylist.Count - 1)) Or maxpage > 1 Then

                Dim sleeptime As Integer = 200

                If dorandomsearchtime Then
                    sleeptime = GetRandom(minsearchtime, maxsearchtime) * 1000
                Else
                    sleeptime = 200
                End If

                System.Threading.Thread.Sleep(sleeptime)
            End If
            If stopsearch Then
                Me.ToolStripStatusLabel1.Text = "Stoppe ner sökningarna!"
                Exit Sub

            End If
            Dim checkpagecount As Integer = maxpage
            If maxpage = -1 Or resultpages < maxpage Then
                checkpagecount = resultpages
            End If

            Dim lastresult As String = String.Empty
            If resultslist.Count > 0 Then
                lastresult = CStr(resultslist(resultslist.Count - 1))
            End If
            If (checkpagecount > 1) And (Not (searchlink = "Yahoo.com")) And (Not (searchlink = "Bing.com")) Then
                For i As Integer = 1 To checkpagecount - 1
                    Dim newresultslist As New ArrayList()
                    Me.ToolStripStatusLabel1.Text = "Searching for: " & querylist(0).ToString & " page " & (i + 1).ToString

                    If searchlink = "Yahoo.com" Then
                        newresultslist = CType(YahooSearch(querylist.Item(0).ToString & " " & Convert.ToString(i * 100)), ArrayList)
                    ElseIf searchlink = "Bing.com" Then
                        newresultslist = CType(BingSearch(querylist.Item(0).ToString & " " & Convert.ToString(i * 100)), ArrayList)
                    Else
                        newresultslist = CType(GoogleSearchAdvanced(querylist.Item(0).ToString & "&start=" & Convert.ToString(i * 100)), ArrayList)

                    End If
                    If newresultslist.Count = 0 OrElse lastresult = newresultslist(newresultslist.Count - 1).ToString Then
                        Exit For
                    Else
                        lastresult = newresultslist(newresultslist.Count - 1).ToString
                        For j As Integer = 0 To newresultslist.Count - 1
                            AppendResult(newresultslist(j).ToString)
                        Next

                        If Not (i = (maxpage - 1)) Then
                            Dim sleeptime As Integer = 200

                            If dorandomsearchtime Then
                                sleeptime = GetRandom(minsearchtime, maxsearchtime) * 1000
                            Else
                                sleeptime = 200
                            End If
                            System.Threading.Thread.Sleep(sleeptime)
                        End If
                        If stopsearch Then
                            Me.ToolStripStatusLabel1.Text = "Stoppe ner sökningarna!"
                            Exit Sub
                        End If
                    End If
                Next
            End If
            Me.querylist.RemoveAt(0)
            StepProgressBar()
        Next
        Me.ToolStripStatusLabel1.Text = "Finished!"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim searchresults As ArrayList = CType(GoogleSearchAdvanced("zoek"), ArrayList)
        Me.Text = searchresults(0).ToString

    End Sub

    Private Sub tmrupdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrupdate.Tick
        'Stops the timer from ticking
        Me.tmrupdate.Stop()
        Try
            Dim strReply As String
            Dim url As String = "http://updates.example/files/humancount.txt"
            Dim request As HttpWebRequest = DirectCast(HttpWebRequest.Create(url), HttpWebRequest)
            Dim resp As System.Net.WebResponse = request.GetResponse()
            Dim s As System.IO.Stream = resp.GetResponseStream()
            Dim sr As StreamReader = New StreamReader(s)
            strReply = sr.ReadToEnd()
            sr.Close()
            resp.Close()
            Dim webcount As Integer = CInt(strReply)

            If (webcount > Me.humancount) Then
                Dim areyoustilhuman As MsgBoxResult = MsgBox("We need to do some new checks from time to time on your system to make sure that you're a human and not a bot, would you like to update this file now?", MsgBoxStyle.YesNo, "Update time?")
                If (areyoustilhuman = MsgBoxResult.Yes) Then
                    Dim updaterpath As String = Path.Combine(My.Application.Info.DirectoryPath, "SearchEngineScraper.exe")
                    If Not (System.IO.File.Exists(updaterpath)) Then
                        MsgBox("Could not find the application on your system, please make sure that the executable SearchEngineScraper.exe is located on the same folder as this .dll")
                    Else
                        System.Diagnostics.Process.Start(updaterpath, "update")
                        Me.Close()
                    End If

                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbnoresults_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbnoresults.KeyPress
        e.Handled = True
    End Sub

    Private Sub cbtime_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbtime.KeyPress
        e.Handled = True
    End Sub
End Class
