Imports System.IO
Imports System.Reflection
Imports System.Threading

' The tests share one UI thread, the program's default forms and its config: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The one STA thread, with its own message loop, on which the tests drive the program's forms.
''' The program's default form instances (FrmMain, FrmHome, …) belong to this thread.
''' </summary>
Public NotInheritable Class Ui
    Private Shared ReadOnly marshal As Control = StartThread()

    ''' <summary>
    ''' Seen once under Xvfb: the thread never signalled. It gets three tries before the tests fail.
    ''' </summary>
    Private Shared Function StartThread() As Control
        Dim failure As Exception = Nothing
        For attempt = 1 To 3
            Dim ready As New ManualResetEvent(False)
            Dim created As Control = Nothing
            Dim t As New Thread(Sub()
                                    Try
                                        created = New Control()
                                        created.CreateControl()
                                    Catch ex As Exception
                                        failure = ex
                                    Finally
                                        ready.Set()
                                    End Try
                                    If created IsNot Nothing AndAlso created.IsHandleCreated Then Application.Run()
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            If ready.WaitOne(30000) AndAlso created IsNot Nothing AndAlso created.IsHandleCreated Then Return created
        Next
        Throw New InvalidOperationException("The UI thread did not start.", failure)
    End Function

    Public Shared Function Run(Of T)(f As Func(Of T)) As T
        Return DirectCast(marshal.Invoke(f), T)
    End Function

    Public Shared Sub Run(a As Action)
        marshal.Invoke(a)
    End Sub

    ''' <summary>
    ''' Queues an action that opens a modal window (a MessageBox, a dialog), so that the test can
    ''' go on and answer it.
    ''' </summary>
    Public Shared Sub Post(a As Action)
        marshal.BeginInvoke(a)
    End Sub

    ''' <summary>
    ''' Calls a control's protected method (a key's, a click's way in), as the message loop would.
    ''' Run it on the UI thread.
    ''' </summary>
    Public Shared Sub Raise(target As Control, method As String, arg As Object)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {arg})
    End Sub

    ''' <summary>
    ''' Checks the condition on the UI thread until it holds; the message loop runs meanwhile, so
    ''' the program's awaits and Invokes complete.
    ''' </summary>
    Public Shared Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 15)
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        Do Until Run(condition)
            If DateTime.Now > deadline Then Throw New TimeoutException("The condition did not come true in time.")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Waits for an open form of type T (a dialog that the program showed) and returns it.
    ''' </summary>
    Public Shared Function WaitForForm(Of T As Form)() As T
        Dim found As T = Nothing
        WaitFor(Function()
                    found = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                    Return found IsNot Nothing
                End Function)
        Return found
    End Function

    ''' <summary>
    ''' Waits for the MessageBox that the program opened, answers it and returns its text. It takes
    ''' the newest box: one beneath it would not close before it.
    ''' </summary>
    Public Shared Function AnswerMessageBox(Optional answer As DialogResult = DialogResult.OK) As String
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
                    Return box IsNot Nothing
                End Function)
        Dim text = Run(Function()
                           Dim shown = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                           box.DialogResult = answer
                           Return shown
                       End Function)
        ' Until it has closed, the box still counts as open and would be answered twice.
        WaitFor(Function() Not box.Visible)
        Return text
    End Function

    ''' <summary>
    ''' True while a MessageBox is open.
    ''' </summary>
    Public Shared Function MessageBoxOpen() As Boolean
        Return Run(Function() Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible))
    End Function

    ''' <summary>
    ''' Waits until the screens shown in the test have loaded, so that no load fails once the
    ''' stand-in is gone, then closes every open form, message boxes too, so the next test starts
    ''' from new default instances.
    ''' </summary>
    Public Shared Sub CloseAll()
        Try
            WaitFor(AddressOf Session.Loaded)
        Finally
            Run(Sub()
                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                        f.Dispose()
                    Next
                    Session.Screens.Clear()
                End Sub)
        End Try
    End Sub
End Class

''' <summary>
''' The API stand-in (stubs/ApiStub) started for one test on a free loopback port, seeded with the
''' given JSON (stubs/seed.json when none is given). The program's config points at it.
''' </summary>
Public NotInheritable Class StubServer
    Implements IDisposable

    Public Const Key As String = "test-key"
    Public Shared ReadOnly RepoRoot As String = FindRepoRoot()
    Private ReadOnly process As Process
    Public ReadOnly BaseURL As String

    Public Sub New(Optional seedJson As String = Nothing)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Dim seedFile = Path.GetTempFileName()
        File.WriteAllText(seedFile, If(seedJson, File.ReadAllText(Path.Combine(RepoRoot, "stubs", "seed.json"))))

        Dim configuration = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory).Parent.Name
        Dim exe = Path.Combine(RepoRoot, "stubs", "ApiStub", "bin", configuration, "net48", "ApiStub.exe")
        Dim onMono = Type.GetType("Mono.Runtime") IsNot Nothing
        Dim info As New ProcessStartInfo(If(onMono, "mono", exe), $"{If(onMono, """" & exe & """ ", "")}{port} {Key} ""{seedFile}""") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .CreateNoWindow = True}
        process = Process.Start(info)
        If Not process.StandardOutput.ReadLine().StartsWith("Listening") Then Throw New InvalidOperationException("The API stand-in did not start.")
        BaseURL = $"http://127.0.0.1:{port}/"
        SyvoNia.config.BaseURL = BaseURL
        SyvoNia.config.APIKey = Key
    End Sub

    ''' <summary>
    ''' Pays what is due now on a customer page (Invoice.aspx or PaymentRequest.aspx), as the
    ''' customer's Pay button does.
    ''' </summary>
    Public Function Pay(pageAddress As String) As String
        Using client As New Net.Http.HttpClient()
            Return client.PostAsync(pageAddress, New Net.Http.StringContent("")).Result.Content.ReadAsStringAsync().Result
        End Using
    End Function

    Private Shared Function FindRepoRoot() As String
        Dim dir = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(dir.FullName, "SyvoNia.slnx"))
            dir = dir.Parent
        Loop
        Return dir.FullName
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        process.Kill()
        process.Dispose()
    End Sub
End Class

''' <summary>
''' Starts the program as its start does (FrmLogin, the main form) and signs in with the seed
''' account, leaving FrmMain open with the dashboard loaded.
''' </summary>
Friend Module Session
    ''' <summary>
    ''' The program's default form instances; read them on the UI thread only (they are per thread).
    ''' </summary>
    Public ReadOnly Property Forms As SyvoNia.My.MyProject.MyForms
        Get
            Return SyvoNia.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' The screens that FrmMain has shown since the test began.
    ''' </summary>
    Friend ReadOnly Screens As New List(Of Form)

    Private Sub Track(sender As Object, e As ControlEventArgs)
        Screens.Add(DirectCast(e.Control, Form))
    End Sub

    ''' <summary>
    ''' True once each screen shown has drawn what its load brought: the dashboard its figures and
    ''' recent activity, Invoices and Payment Requests their count. A closed dashboard has let go of
    ''' its rows, so only its figures tell. Run it on the UI thread.
    ''' </summary>
    Public Function Loaded() As Boolean
        Return Screens.All(Function(screen)
                               Select Case True
                                   Case TypeOf screen Is SyvoNia.FrmHome
                                       Dim home = DirectCast(screen, SyvoNia.FrmHome)
                                       Return home.LblTotalInvoicesValue.Text <> "..." AndAlso
                                           home.FlowRecentActivity.Controls.OfType(Of SyvoNia.UChomeItem)().All(Function(i) i.LblTitle.Text <> "Loading...")
                                   Case TypeOf screen Is SyvoNia.FrmInvoices
                                       Return DirectCast(screen, SyvoNia.FrmInvoices).LblTotalRecords.Text <> "Loading..."
                                   Case TypeOf screen Is SyvoNia.FrmPaymentRequests
                                       Return DirectCast(screen, SyvoNia.FrmPaymentRequests).LblTotalRecords.Text <> "Loading..."
                               End Select
                               Return True
                           End Function)
    End Function

    Public Sub SignIn(Optional userName As String = "admin", Optional password As String = "admin123")
        Ui.Run(Sub()
                   RemoveHandler Forms.FrmMain.PnlForms.ControlAdded, AddressOf Track
                   AddHandler Forms.FrmMain.PnlForms.ControlAdded, AddressOf Track
                   Forms.FrmLogin.Show()
                   Forms.FrmLogin.TxtUserName.Text = userName
                   Forms.FrmLogin.TxtPassword.Text = password
                   Forms.FrmLogin.BtnSignIn.PerformClick()
               End Sub)
        Ui.WaitFor(Function() Forms.FrmMain.Visible AndAlso Loaded())
    End Sub

    ''' <summary>
    ''' A seed with the seed account and the given invoices and payment requests (JSON arrays).
    ''' </summary>
    Public Function Seed(Optional invoicesJson As String = "[]", Optional requestsJson As String = "[]") As String
        Return "{""Accounts"":[{""UserSequence"":1,""Name"":""Admin"",""Username"":""admin"",""Password"":""admin123""}]," &
               $"""Invoices"":{invoicesJson},""PaymentRequests"":{requestsJson}}}"
    End Function
End Module

''' <summary>
''' Gives each test an address book of its own: the application-data folder (XDG_CONFIG_HOME under
''' Mono) points at a new temporary folder, and the contacts file is written there unless
''' contactsJson is Nothing. Returns the file's path.
''' </summary>
Friend Module AddressBook
    Public Function Use(Optional contactsJson As String = Nothing) As String
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        Dim contactsFile = SyvoNia.FrmContactPicker.ContactsFile()
        If contactsJson IsNot Nothing Then
            Directory.CreateDirectory(Path.GetDirectoryName(contactsFile))
            File.WriteAllText(contactsFile, contactsJson)
        End If
        Return contactsFile
    End Function
End Module
