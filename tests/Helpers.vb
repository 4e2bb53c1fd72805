Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the tests share: the stand-in on a free loopback port, the program's window, and answers to its dialogs.
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Port As Integer = FreePort()
    Private ReadOnly server As Process

    ' Starts stubs' StandIn.exe; updates holds the update files it serves, else its own; sites its site list, else its own.
    Public Sub New(Optional ByVal updates As String = Nothing, Optional ByVal sites As String = Nothing)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StandIn.exe")
        server = Process.Start("mono", """" & exe & """ " & Port & If(updates Is Nothing, "", " """ & updates & """") & If(sites Is Nothing, "", " """ & sites & """"))
        Do Until Listening(Port)
            Thread.Sleep(50)
        Loop
        ' As http_proxy does for the program's direct requests.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", Port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
    End Sub

    Public Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Private Shared Function Listening(ByVal port As Integer) As Boolean
        Try
            Using client As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

End Class

Public Module Window

    ' The program's main window, shown.
    Public Function Open() As frmmain
        Dim form As New frmmain()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' Pumps the window's messages until condition holds or the time is up; returns the condition.
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ' Runs act, which opens a dialog of the program, and lets answer deal with the dialog once it shows.
    Public Sub Answer(ByVal act As Action, ByVal answer As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If dialog IsNot Nothing Then
                                       timer.Stop()
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
        act()
        timer.Stop()
    End Sub

    ' Answers a file dialog with the file name, as a user types it and clicks Open or Save.
    Public Sub PickFile(ByVal act As Action, ByVal filename As String)
        Answer(act, Sub(dialog)
                        Controls(dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = filename
                        Controls(dialog).OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                    End Sub)
    End Sub

    ' Answers a message box with the button, and returns what it said.
    Public Function Reply(ByVal act As Action, Optional ByVal button As String = "OK") As String
        Dim message As String = Nothing
        Answer(act, Sub(box)
                        message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                        Controls(box).OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
                    End Sub)
        Return message
    End Function

    Private Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ' A server on a free port that answers every request, whatever it asks, with the body.
    Public Function AnswerAlways(ByVal body As String) As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim serve As New Thread(Sub()
                                    Do
                                        Using client As TcpClient = listener.AcceptTcpClient()
                                            Dim reader As New StreamReader(client.GetStream())
                                            Do While reader.ReadLine() <> String.Empty
                                            Loop
                                            Dim answer As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body)
                                            client.GetStream().Write(answer, 0, answer.Length)
                                        End Using
                                    Loop
                                End Sub) With {.IsBackground = True}
        serve.Start()
        Return CType(listener.LocalEndpoint, IPEndPoint).Port
    End Function

    ' A text file holding the lines.
    Public Function TextFile(ByVal ParamArray lines As String()) As String
        Dim name As String = Path.GetTempFileName()
        File.WriteAllLines(name, lines)
        Return name
    End Function

End Module
