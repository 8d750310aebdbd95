Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: one UI thread that runs every form, the stand-in browser and its log,
''' and the stand-in mail server. tests/run.sh gives the run its own HOME and machine registry.
''' </summary>
Module TestEnvironment
    ''' <summary>
    ''' Four levels above the test output folder is where the stubs directory with the browser and
    ''' the mail-server script sits.
    ''' </summary>
    Public ReadOnly StubsDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
    ''' <summary>
    ''' One fixed path in the temp folder, which UseStandInBrowser deletes before each use.
    ''' </summary>
    Public ReadOnly BrowserLog As String = Path.Combine(Path.GetTempPath(), "dornenia-tests-browser.log")

    ''' <summary>
    ''' A control created on the UI thread, so Invoke and BeginInvoke on it run work there.
    ''' </summary>
    Private UiControl As Control

    Private Sub StartUiThread()
        ' Later calls reuse the running thread, so all forms of the run share one message loop.
        If UiControl IsNot Nothing Then Exit Sub
        Dim Ready As New ManualResetEvent(False)
        Dim UiThread As New Thread(Sub()
                                       UiControl = New Control
                                       UiControl.CreateControl()
                                       ' This is signalled only after the control's handle exists,
                                       ' because Invoke needs a handle.
                                       Ready.Set()
                                       ' Application.Run without a form keeps the message loop
                                       ' going for the rest of the process.
                                       Application.Run()
                                   End Sub)
        ' Windows Forms needs a single-threaded apartment, and a background thread does not keep
        ' the process alive once the tests end.
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Ready.WaitOne()
    End Sub

    Public Function OnUi(Of T)(ByVal Work As Func(Of T)) As T
        StartUiThread()
        ' Invoke waits for the work and passes its exceptions back, so a failed assertion inside
        ' fails the test.
        Return CType(UiControl.Invoke(Work), T)
    End Function

    Public Sub OnUi(ByVal Work As Action)
        StartUiThread()
        UiControl.Invoke(Work)
    End Sub

    ''' <summary>
    ''' Starts work on the UI thread without waiting for it, for work that opens a modal dialog.
    ''' </summary>
    Public Sub PostToUi(ByVal Work As Action)
        StartUiThread()
        ' BeginInvoke returns at once. ShowDialog then runs its own loop on the UI thread, which
        ' still serves later OnUi calls.
        UiControl.BeginInvoke(Work)
    End Sub

    Public Sub WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal TimeoutMs As Integer = 15000)
        Dim Deadline As Date = Now.AddMilliseconds(TimeoutMs)
        ' The condition is read on the UI thread every 50 ms, and with the default of 15000 a
        ' false condition throws after about 15 seconds.
        Do Until OnUi(Condition)
            If Now > Deadline Then Throw New TimeoutException("The condition was not met in time.")
            Thread.Sleep(50)
        Loop
    End Sub

    Public Function OpenForms(Of T As Form)() As List(Of T)
        Return OnUi(Function() Application.OpenForms.OfType(Of T).ToList())
    End Function

    Public Function WaitForForm(Of T As Form)() As T
        WaitFor(Function() Application.OpenForms.OfType(Of T).Any())
        Return OpenForms(Of T)().First()
    End Function

    Public Sub CloseAll(Of T As Form)()
        OnUi(Sub()
                 ' A copy is iterated because closing a form removes it from OpenForms.
                 For Each f As T In Application.OpenForms.OfType(Of T).ToList()
                     f.Close()
                 Next
             End Sub)
    End Sub

    ''' <summary>
    ''' Registers the stand-in browser as an installed one and chooses it, as Options would.
    ''' </summary>
    Public Sub UseStandInBrowser()
        ' Set in this process so that programs it starts inherit it.
        Environment.SetEnvironmentVariable("BROWSER_LOG", BrowserLog)
        Const Key As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Clients\StartMenuInternet\StandIn"
        My.Computer.Registry.SetValue(Key, "", "Stand-in browser")
        ' The open command points at the browser program in StubsDir.
        My.Computer.Registry.SetValue(Key & "\shell\open\command", "", Path.Combine(StubsDir, "browser"))
        My.Computer.Registry.SetValue(APP_REGISTRY_KEY, "Browser", "StandIn")
        ' Clears earlier URLs so that BrowserUrls counts from zero.
        File.Delete(BrowserLog)
    End Sub

    ''' <summary>
    ''' Waits until the stand-in browser has logged Count URLs, and returns them.
    ''' </summary>
    Public Function BrowserUrls(ByVal Count As Integer) As String()
        ' Counts are cumulative, so after two launches BrowserUrls(2) returns both lines in log
        ' order.
        Dim Deadline As Date = Now.AddSeconds(15)
        Do
            If File.Exists(BrowserLog) Then
                Dim Lines As String() = File.ReadAllLines(BrowserLog)
                If Lines.Length >= Count Then Return Lines
            End If
            If Now > Deadline Then Throw New TimeoutException("The browser was not started.")
            Thread.Sleep(50)
        Loop
    End Function

    ''' <summary>
    ''' Saves an account for the login dialog to return without a window.
    ''' </summary>
    Public Sub SaveAccount(ByVal Name As String, ByVal Password As String)
        ' Confirm(True) writes the name and the encrypted password in the same form the dialog
        ' would.
        Dim Dialog As New SecureCredentialsLibrary.CredentialsDialog("")
        Dialog.Target = "mail.google.com"
        Dialog.Name = Name
        Dialog.Password = Password
        Dialog.Confirm(True)
    End Sub
End Module

''' <summary>
''' stubs/mail-server.py on a free port of this machine, made the default proxy.
''' </summary>
Public Class MailServer
    Implements IDisposable

    Public Const USER As String = "someone@example.com"
    Public Const PASSWORD As String = "secret"
    Public ReadOnly MailboxFile As String = Path.GetTempFileName()
    Private ReadOnly Server As Process

    Public Sub New(Optional ByVal CurrentVersion As String = "1.0.0.0")
        ' Port 0 lets the system choose a free port, and the listener is stopped at once so the
        ' server can bind that port.
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Listener.Stop()
        ' The mailbox holds one unread and one read message before the server starts.
        WriteMailbox(PASSWORD, Message("1", "Lunch on Friday?", True), Message("2", "Old news", False))
        ' The arguments are the script path, the port, the mailbox file and CurrentVersion.
        Dim Info As New ProcessStartInfo("python3", String.Format("""{0}"" {1} ""{2}"" {3}", Path.Combine(StubsDir, "mail-server.py"), Port, MailboxFile, CurrentVersion))
        Info.UseShellExecute = False
        Server = Process.Start(Info)
        ' Retries the connection every 50 ms until the server listens, and rethrows the socket
        ' error after 10 seconds.
        Dim Deadline As Date = Now.AddSeconds(10)
        Do
            Try
                Using Client As New TcpClient("127.0.0.1", Port)
                End Using
                Exit Do
            Catch ex As SocketException
                If Now > Deadline Then Throw
                Thread.Sleep(50)
            End Try
        Loop
        ' Web requests in this process now go through the local server, including GetFeed's
        ' request for the feed address.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", Port)
    End Sub

    Public Shared Function Message(ByVal Id As String, ByVal Subject As String, ByVal Unread As Boolean) As String
        ' The braces are doubled because String.Format reads single braces as placeholders.
        Return String.Format("{{""id"": ""{0}"", ""from_name"": ""Kari Nordby"", ""from_email"": ""kari@example.com"", ""subject"": ""{1}"", ""summary"": ""About {1}"", ""received"": ""2026-12-15T09:30:00Z"", ""unread"": {2}}}", Id, Subject, If(Unread, "true", "false"))
    End Function

    Public Sub WriteMailbox(ByVal Password As String, ByVal ParamArray Messages As String())
        ' Rewrites the whole file, so the previous messages are replaced.
        File.WriteAllText(MailboxFile, String.Format("{{""user"": ""{0}"", ""password"": ""{1}"", ""messages"": [{2}]}}", USER, Password, String.Join(", ", Messages)))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the server and waits for it to exit before deleting the mailbox file it was given.
        Server.Kill()
        Server.WaitForExit()
        File.Delete(MailboxFile)
    End Sub
End Class
