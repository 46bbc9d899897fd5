Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' Each test runs in a fresh temp folder made the current folder, where Form1 keeps its files.
''' Dialogs are answered from a timer, since the job waits in ShowDialog until they close.
''' </summary>
Public Module Helpers
    Public Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        ChDir(dir)
        Return dir
    End Function

    Public Sub OnNextDialog(answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Visible AndAlso Not TypeOf f Is TorroRix.Form1 Then
                                       t.Stop()
                                       answer(f)
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Form1 as the program creates it, shown so that its Load runs, with the terms accepted.
    ''' </summary>
    Public Function Started() As TorroRix.Form1
        Dim form As New TorroRix.Form1()
        OnNextDialog(Sub(terms) terms.DialogResult = DialogResult.Yes)
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Types a path into Mono's file dialog and presses Open.
    ''' </summary>
    Public Sub ChooseFile(dialog As Form, file As String)
        dialog.Controls.OfType(Of ComboBox)().First(Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.Text = "").Text = file
        dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = "Open").PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the button's tab, as a user would, and clicks it.
    ''' </summary>
    Public Sub Press(button As Button)
        Dim page As Control = button.Parent
        Do Until TypeOf page Is TabPage
            page = page.Parent
        Loop
        CType(page.Parent, TabControl).SelectedTab = page
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On... method, for controls with no
    ''' PerformClick.
    ''' </summary>
    Public Sub Raise(control As Control, method As String, e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    Public Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>
    ''' The body of a stored message: an ASCII body is sent as it is.
    ''' </summary>
    Public Function Body(mail As String) As String
        Return mail.Substring(mail.IndexOf(vbLf & vbLf) + 2).TrimEnd()
    End Function
End Module

''' <summary>
''' A real SMTP server on 127.0.0.1: Debian's aiosmtpd, storing what it receives in a maildir.
''' </summary>
Public NotInheritable Class MailServer
    Implements IDisposable

    Public ReadOnly Port As Integer = FreePort()
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly server As Process

    Public Sub New()
        server = Process.Start("/usr/bin/python3", $"-m aiosmtpd -n -l 127.0.0.1:{Port} -c aiosmtpd.handlers.Mailbox {dir}")
        For i = 1 To 100
            Try
                Call New TcpClient("127.0.0.1", Port).Close()
                Return
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Function Messages() As String()
        Dim received As String = Path.Combine(dir, "new")
        Return If(Directory.Exists(received), Directory.GetFiles(received).Select(AddressOf File.ReadAllText).ToArray(), {})
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub
End Class

''' <summary>
''' Just enough of an SMTP server, offering AUTH LOGIN, to see whether a client logs in; it keeps
''' every line it is sent.
''' </summary>
Public NotInheritable Class AuthListener
    Implements IDisposable

    Public ReadOnly Lines As New List(Of String)
    Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)

    Public Sub New()
        listener.Start()
        Threading.Tasks.Task.Run(AddressOf Serve)
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        Do
            Using client = listener.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                writer.WriteLine("220 ready")
                Dim line As String = reader.ReadLine()
                Do Until line Is Nothing OrElse line = "QUIT"
                    SyncLock Lines
                        Lines.Add(line)
                    End SyncLock
                    If line.StartsWith("EHLO") Then
                        writer.WriteLine("250-localhost" & vbCrLf & "250 AUTH LOGIN")
                    ElseIf line.StartsWith("AUTH LOGIN") Then
                        writer.WriteLine("334 VXNlcm5hbWU6")
                        Lines.Add(reader.ReadLine())
                        writer.WriteLine("334 UGFzc3dvcmQ6")
                        Lines.Add(reader.ReadLine())
                        writer.WriteLine("235 ok")
                    ElseIf line = "DATA" Then
                        writer.WriteLine("354 go on")
                        Do Until reader.ReadLine() = "."
                        Loop
                        writer.WriteLine("250 queued")
                    Else
                        writer.WriteLine("250 ok")
                    End If
                    line = reader.ReadLine()
                Loop
                writer.WriteLine("221 bye")
            End Using
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
    End Sub
End Class
