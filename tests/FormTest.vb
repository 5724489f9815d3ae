Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Each test starts with no stored licence in a temporary profile, the licence server stand-in on the configured port, and no open form.
Public MustInherit Class FormTest
    Implements IDisposable

    ''' <summary>
    ''' Path of the stored licence inside the per-process temporary profile.
    ''' </summary>
    Protected Shared ReadOnly LicenceFile As String
    Private Shared ReadOnly configuredServer As String

    Shared Sub New()
        ' This must run before ApplicationData is read. Where that folder follows XDG_CONFIG_HOME,
        ' as on Unix-like systems, each test process gets its own profile.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Path.GetTempPath(), "BotMaster.Tests." & Process.GetCurrentProcess().Id))
        LicenceFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Licensing\bws108.dat")
        ' The address is saved before any test changes it, so Dispose can restore it.
        configuredServer = Licensing.license_server
        ' The local server takes the configured port, so the program's licence requests reach it.
        Dim listener = LicenseServer.Start(New Uri(configuredServer).Port)
        ' Serve blocks on each request, so it runs on a background thread that does not keep the
        ' test process alive.
        Dim thread As New Thread(Sub() LicenseServer.Serve(listener)) With {.IsBackground = True}
        thread.Start()
    End Sub

    Public Sub New()
        ' Cleaning up on construction as well gives each test the same start even after an earlier
        ' run left files or forms behind.
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Licensing is a module, so its fields keep their values between tests unless reset here.
        Licensing.lic_status = 0
        Licensing.license_server = configuredServer
        For Each openForm In Application.OpenForms.Cast(Of Form)().ToList()
            ' Close runs on the thread that owns each form.
            openForm.Invoke(Sub() openForm.Close())
        Next
        File.Delete(LicenceFile)
    End Sub

    Protected Shared Sub StoreLicence(status As Integer, key As String, expiry As Date)
        Dim answer As New DataSet
        Dim info = answer.Tables.Add("activationInfo")
        info.Columns.Add("as_status")
        info.Columns.Add("license_key")
        info.Columns.Add("license_expiry")
        info.Rows.Add(status.ToString, key, expiry.ToString)
        ' The file uses the table, columns and key that checkLicense expects, with no IV given, so
        ' the IV is derived from the salt.
        Licensing.EncryptDecryptStreamToFile(Licensing.createRegInfoStream(answer), "<ENCRYPTION_KEY>", LicenceFile, Licensing.CryptoAction.ActionEncrypt, Nothing)
    End Sub

    Protected Shared Sub PointServerAtClosedPort()
        Dim probe As New TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        ' Port 0 lets the system choose a free port. Stopping the probe leaves that port closed,
        ' so requests to it fail.
        Licensing.license_server = "http://127.0.0.1:" & CType(probe.LocalEndpoint, Net.IPEndPoint).Port & "/check_license.xml"
        probe.Stop()
    End Sub

    ''' <summary>
    ''' Pumps messages while waiting, so timers, form events and BackgroundWorker completions run.
    ''' Gives up after 20 seconds and returns the condition's final value.
    ''' </summary>
    Protected Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do Until condition() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    'Runs the action and answers the message box that it opens, on any thread: Yes where asked, else closes it. True when a box opened.
    Protected Shared Function AnswerMessageBox(action As Action, Optional yes As Boolean = False) As Boolean
        Dim seen As Boolean = False
        ' A Windows Forms timer ticks on this thread whenever messages are pumped, including
        ' inside a modal box's own loop while the action is blocked.
        Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    ' Boxes are found by the type name MessageBoxForm, so this works only where
                    ' message boxes are ordinary forms listed in OpenForms.
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        seen = True
                        box.Invoke(Sub() If yes Then box.Controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Yes")).PerformClick() Else box.Close())
                    Next
                End Sub
            timer.Start()
            action()
            ' A box opened later, for example by a worker's completion, is still caught here. If
            ' no box opens, this waits the full 20 seconds.
            WaitFor(Function() seen)
        End Using
        Return seen
    End Function

    Protected Shared Sub Raise(control As Control, eventMethod As String, e As EventArgs)
        ' Calls Control's protected On method with that name, such as OnClick, OnKeyPress or
        ' OnValidating, to raise the event as user input would.
        GetType(Control).GetMethod(eventMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    Protected Shared Function OpenSplashWindows() As Integer
        Return Application.OpenForms.OfType(Of FrmSplash)().Count()
    End Function
End Class
