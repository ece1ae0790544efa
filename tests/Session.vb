' Each Run resets the app's files and settings, starts the requested number of Daldeto processes,
' points descriptor 2 at ErrorLog and runs Form1 with the test on one STA thread; afterwards it
' restores standard error, kills every process it started and rethrows any failure on the caller's
' thread. Pump, Click, Opened and Reload are meant for use inside the test, on that thread.
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs a test as Daldeto runs: Form1 loaded on a UI thread of its own, beside one process named
''' Daldeto (a copy of sleep), with standard error caught in a file so that what the stand-ins
''' print can be read, and every message box answered Yes.
''' </summary>
Friend Module Session
    ''' <summary>
    ''' Used to move descriptor 2, so whatever the process writes to standard error lands in
    ''' ErrorLog.
    ''' </summary>
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function open Lib "libc" (ByVal path As String, ByVal flags As Integer, ByVal mode As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    Friend ReadOnly Documents As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    Friend ReadOnly Captions As New List(Of String)
    Private ReadOnly Scratch As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "daldeto-tests")).FullName
    Private ReadOnly ErrorLog As String = Path.Combine(Scratch, "stderr")
    Private ReadOnly Pages As String = Directory.CreateDirectory(Path.Combine(Scratch, "pages")).FullName
    ''' <summary>
    ''' Started by the first Serve of a Run and killed at its end; Nothing means not running.
    ''' </summary>
    Private Server As Process

    ''' <summary>
    ''' Runs once before the module is first used: the copied sleep gives processes named Daldeto,
    ''' and http_proxy sends XMLHTTP's WebClient requests to port 8766, where Serve's server listens
    ''' once started.
    ''' </summary>
    Sub New()
        File.Copy("/bin/sleep", Path.Combine(Scratch, "Daldeto"), True)
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:8766")
    End Sub

    Friend ReadOnly Property Forms As Global.Daldeto.My.MyProject.MyForms
        Get
            Return Global.Daldeto.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' The default instance the app's own code reaches as Form1, so forms such as Form8 read the
    ''' controls the test sets.
    ''' </summary>
    Friend ReadOnly Property Form1 As Global.Daldeto.Form1
        Get
            Return Forms.Form1
        End Get
    End Property

    Friend ReadOnly Property Settings As Global.Daldeto.My.MySettings
        Get
            Return Global.Daldeto.My.MySettings.Default
        End Get
    End Property

    Sub Run(ByVal Test As Action, Optional ByVal Daldetos As Integer = 1)
        Dim Failure As Exception = Nothing
        ' Every Run starts with no marker files, no pages and all settings saved at their
        ' defaults, so no test sees another's state.
        File.Delete(Path.Combine(Documents, "Daldeto.dll"))
        File.Delete(Path.Combine(Documents, "MPSexp.dll"))
        For Each Page In Directory.GetFiles(Pages) : File.Delete(Page) : Next
        For Each Setting As Configuration.SettingsProperty In Settings.Properties
            Settings(Setting.Name) = Setting.DefaultValue
        Next
        Settings.Save()
        Captions.Clear()
        ' Each process sleeps 600 seconds, longer than a test, and is killed afterwards.
        Dim Fakes = Enumerable.Range(0, Daldetos).Select(Function(I) Process.Start(Path.Combine(Scratch, "Daldeto"), "600")).ToList()
        ' The old descriptor 2 is kept to be restored; once dup2 has copied Log onto 2, the extra
        ' descriptor is closed.
        Dim Saved = dup(2), Log = open(ErrorLog, &H641, &O644)
        dup2(Log, 2) : close(Log)
        Dim UI As New Thread(
            Sub()
                ' A Forms timer on the UI thread still ticks inside a message box's modal loop, so
                ' open boxes are answered every 100 ms.
                Dim Answer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                AddHandler Answer.Tick, Sub() AnswerMessageBoxes()
                ' Exceptions from event handlers are recorded, not lost; a later one replaces an
                ' earlier one.
                AddHandler Application.ThreadException, Sub(Sender, E) Failure = E.Exception
                Try
                    Form1.Show()
                    Test()
                Catch Ex As Exception
                    Failure = Ex
                Finally
                    Answer.Dispose()
                    ' ToList copies first, as disposing changes OpenForms; with all disposed, the
                    ' next Form1 use makes a fresh instance.
                    For Each Window In Application.OpenForms.Cast(Of Form).ToList() : Window.Dispose() : Next
                End Try
            End Sub)
        UI.SetApartmentState(ApartmentState.STA)
        UI.Start()
        UI.Join()
        dup2(Saved, 2) : close(Saved)
        For Each Running In Fakes.Concat({Server}).Where(Function(P) P IsNot Nothing)
            Running.Kill() : Running.WaitForExit()
        Next
        Server = Nothing
        ' Rethrown with its original stack trace, so the test runner reports it.
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    Private Sub AnswerMessageBoxes()
        For Each Box In Application.OpenForms.Cast(Of Form).Where(Function(F) F.GetType().Name = "MessageBoxForm").ToList()
            Captions.Add(Box.Text)
            Box.DialogResult = DialogResult.Yes
        Next
    End Sub

    ''' <summary>Loads Form1 anew, with the settings read back from their file, as a restart does.</summary>
    Sub Reload()
        Form1.Dispose()
        Settings.Reload()
        Form1.Show()
    End Sub

    ''' <summary>Lets the UI thread run until Condition holds or Seconds have passed.</summary>
    Function Pump(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Double = 5) As Boolean
        Dim Deadline = Now.AddSeconds(Seconds)
        Do Until Condition() OrElse Now > Deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        ' Checked once more after the loop, so the result is the condition at the deadline.
        Return Condition()
    End Function

    Function Printed() As String
        Return File.ReadAllText(ErrorLog)
    End Function

    Sub ClearPrinted()
        File.WriteAllText(ErrorLog, "")
    End Sub

    Sub Click(ByVal Target As Object)
        ' Calling the protected OnClick raises Click as a real click does, for controls and tool
        ' strip items alike.
        Target.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Target, {EventArgs.Empty})
    End Sub

    Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>Puts a page on the update server stand-in, started on 127.0.0.1:8766 when it is not.</summary>
    Sub Serve(ByVal Page As String, ByVal Text As String)
        File.WriteAllText(Path.Combine(Pages, Page), Text)
        If Server IsNot Nothing Then Exit Sub
        Dim Script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/update_server.py")
        Server = Process.Start(New ProcessStartInfo("python3", $"{Script} {Pages} 8766") With {.UseShellExecute = False})
        ' Up to 50 connection tries 100 ms apart, about 5 seconds; after that it returns without
        ' error.
        For Attempt = 1 To 50
            Try
                Using Connection As New Net.Sockets.TcpClient("127.0.0.1", 8766) : End Using
                Exit Sub
            Catch Refused As Net.Sockets.SocketException
                Thread.Sleep(100)
            End Try
        Next
    End Sub
End Module
