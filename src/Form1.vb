' Runs the main tray window of a power-saving tool: it restores saved choices at load, arms idle
' and scheduled actions, and writes the choices back. Form1_Load rebuilds the controls by
' searching the hidden text file Daldeto.dll in My Documents for marker phrases, and buttons
' rewrites that file from the controls, so the phrases written and the phrases searched must stay
' in step. Timer1 handles idle lock, monitor-off and screen-saver work on each tick and keeps
' Timer2 armed, and Timer2 raises the scheduled warning form. Hotkey, auto-lock and screen options
' are kept in My.Settings instead and saved as soon as they change. Many handlers trigger one
' another through CheckedChanged events, so setting a checkbox in code can also write files or
' settings.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each tick turns the monitor off and then disables the timer, so enabling it gives exactly
    ''' one delayed monitor-off.
    ''' </summary>
    Friend WithEvents screen_immediately As System.Windows.Forms.Timer
    Friend WithEvents Label90 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the screen option that ComboBox11_SelectedIndexChanged saves to
    ''' My.Settings.Screen_Option; TurnToolStripMenuItem_Click treats "0" as turning the screen off
    ''' at once.
    ''' </summary>
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Long, ByVal hWnd2 As Long, ByVal lpsz1 As String, ByVal lpsz2 As String) As Long
    Private Declare Function ShowWindow Lib "user32" (ByVal hwnd As Long, ByVal nCmdShow As Long) As Long
    ''' <summary>
    ''' Hotkey id 1 is the only id this form registers and unregisters, and WndProc reacts only to
    ''' that id.
    ''' </summary>
    Private Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Boolean
    Private Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean
    Private Declare Function LockWorkStation Lib "user32" () As Boolean
    ''' <summary>
    ''' Called with System.IO.FileAttributes values, which match the Win32 attribute flags, so
    ''' Hidden + System and Normal can be passed directly.
    ''' </summary>
    Public Declare Function SetFileAttributes Lib "kernel32" Alias "SetFileAttributesA" (ByVal lpFileName As String, ByVal dwFileAttributes As Integer) As Integer
    ''' <summary>
    ''' Looks for a top-level window with class "ThunderRT6FormDC" and the given title, starting at
    ''' the desktop with no child to skip. Show command 1 restores the window if one is found.
    ''' </summary>
    Public Sub CheckIfAppIsAlreadyRunning(ByVal sInput As String)
        Dim lHwd As Long
        lHwd = FindWindowEx(0, 0, "ThunderRT6FormDC", sInput)
        ' FindWindowEx returns zero when no window matches, so the window is restored only when
        ' one is found.
        If lHwd > 0 Then
            ShowWindow(lHwd, 1)
        End If
    End Sub

    Private Sub Startup_with_Windows_Chk_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Startup_with_Windows_Chk.CheckedChanged
        ' Both the checkbox and StartWithWindowsToolStripMenuItem end up here, because the menu
        ' handler only toggles the checkbox.
        StartupYes_No()
    End Sub

    ''' <summary>
    ''' Adds or removes the shortcut MPS.lnk in the user's Startup folder to match
    ''' Startup_with_Windows_Chk, and keeps the menu item's check state in line with it.
    ''' </summary>
    Public Sub StartupYes_No()
        Dim objBox As Object, strStPath As String, objShortCut As Object
        If Startup_with_Windows_Chk.Checked = True Then
            StartWithWindowsToolStripMenuItem.CheckState = CheckState.Checked
            objBox = CreateObject("WScript.Shell")
            strStPath = objBox.SpecialFolders("Startup")
            objShortCut = objBox.CreateShortcut(strStPath & "\MPS.lnk")
            ' The target is built as the application folder plus ProductName and ".exe", so the
            ' shortcut points at the running executable only while the file name equals the
            ' product name.
            objShortCut.TargetPath = My.Application.Info.DirectoryPath & "\" & Application.ProductName & ".exe"
            objShortCut.WorkingDirectory = My.Application.Info.DirectoryPath
            objShortCut.Save()
        Else
            StartWithWindowsToolStripMenuItem.CheckState = CheckState.Unchecked
            ' The shortcut is deleted from the Startup folder path that Environment reports. When
            ' checked, the path comes from WScript.Shell instead; both name the same per-user
            ' folder.
            Kill(Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\MPS.lnk")
        End If
    End Sub

    Private Sub Screen_Saver_Chk_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Screen_Saver_Chk.CheckedChanged
        ' Label21's text is the exact phrase that buttons writes to the settings file and that
        ' Form1_Load searches for, so changing either wording breaks the restore.
        If Screen_Saver_Chk.Checked = True Then
            Label21.Text = "Turn off the monitor on ScreenSaver"
            TurnOfWithScreenSaverToolStripMenuItem.CheckState = CheckState.Checked
        Else
            Label21.Text = "Dont Turn off the monitor on ScreenSaver"
            TurnOfWithScreenSaverToolStripMenuItem.CheckState = CheckState.Unchecked
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Clearing ComboBox1 and Label42 makes buttons write no "Inactive" entry, so the monitor
        ' timeout is not restored on the next start.
        If CheckBox2.Checked = False Then
            ComboBox1.Text = ""
            Label42.Text = ""
            ComboBox1.Enabled = False
        Else
            ComboBox1.Text = "15"
            ComboBox1.Enabled = True
            ' Turning on the monitor timeout turns auto-lock off; CheckBox4's handler does the
            ' reverse, so at most one of the two stays checked.
            CheckBox4.Checked = False
        End If
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Restores the hotkey before anything else. In the disabled branch, id 1 is unregistered
        ' in case it is still held.
        If My.Settings.Enable_HotKey_Y_N = "Y" Then
            CheckBox20.Checked = True
            ComboBox9.Text = My.Settings.Hotkey_ComboBox9
            ComboBox10.Text = My.Settings.Hotkey_ComboBox10
            Label87.Text = My.Settings.Hotkey_Lable87
            Label84.ForeColor = Color.Lime
            HotKey_Assign()
        Else
            Label84.ForeColor = Color.Khaki
            ComboBox9.Text = My.Settings.Hotkey_ComboBox9
            ComboBox10.Text = My.Settings.Hotkey_ComboBox10
            UnregisterHotKey(Handle, 1)
        End If
        ' A stored value of "10Secs" is shown as "10"; any other stored value is shown as it
        ' stands.
        If My.Settings.Screen_Option = "10Secs" Then
            ComboBox11.Text = "10"
        Else
            ComboBox11.Text = My.Settings.Screen_Option
        End If
        If ComboBox11.Text = "" Then ComboBox11.Text = "10"
        Label52.Text = "Unlocked"
        ' The weekly cancel reminder setting is cleared and saved each time the form loads.
        My.Settings.WklyEventCancelReminder = ""
        My.Settings.Save()

        If WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
        Button1.Visible = True
        Button2.Visible = False
        Dim ParentPath As String, startuppath As String
        'PROCESS CHECK
        Dim ProcessName As String = Application.ProductName
        ' Counts running processes with this product's name. Exactly one means only this copy is
        ' running. Any other count ends this copy before the rest of the load runs.
        Dim Processes() As Process = Process.GetProcessesByName(ProcessName)
        Select Case Processes.Length
            Case 1
                CheckIfAppIsAlreadyRunning("Daldeto")
            Case Else
                Application.ExitThread()
                Exit Sub
        End Select
        Call CheckIfAppIsAlreadyRunning("Daldeto")
        NotifyIcon1.BalloonTipText = "Daldeto"
        NotifyIcon1.ShowBalloonTip(20000, "Daldeto", "Save Power Save Energy Save The Earth", ToolTipIcon.Info)
        Dim ObjBox As Object, myDocumentsPath As String, ReadFile As String
        Dim startingPosition As Integer
        ObjBox = CreateObject("Wscript.Shell")
        ParentPath = ObjBox.SpecialFolders("MyDocuments")
        myDocumentsPath = ParentPath + "\Daldeto.dll"
        ' Dir is given the Hidden and System flags so it finds the file after it has been hidden.
        ' An empty file is created the first time, and the reads below then find no markers, so
        ' every option starts off.
        If Dir(myDocumentsPath, FileAttribute.System + FileAttribute.Hidden) = "" Then
            File.Create(myDocumentsPath).Dispose()
            SetFileAttributes(myDocumentsPath, FileAttributes.Hidden + FileAttributes.System)
        End If
        ' The mere presence of MPSexp.dll next to the settings file decides whether Form6 is
        ' shown.
        If Dir(ParentPath + "\MPSexp.dll", FileAttribute.System + FileAttribute.Hidden) <> "" Then
            Form6.Show()
        End If
        'SCREEN SAVER
        ReadFile = File.ReadAllText(myDocumentsPath) 'READ FILE
        startingPosition = ReadFile.IndexOf("Turn off the monitor on ScreenSaver")
        ' Every entry that buttons writes follows a leading space, so a found phrase has an index
        ' of at least 1, and > 0 still detects it.
        If startingPosition > 0 Then
            Screen_Saver_Chk.Checked = True
            TurnOfWithScreenSaverToolStripMenuItem.CheckState = CheckState.Checked
        Else
            Screen_Saver_Chk.Checked = False
            TurnOfWithScreenSaverToolStripMenuItem.CheckState = CheckState.Unchecked
        End If
        'MONITOR
        Dim tryIndex As Integer
        tryIndex = ReadFile.IndexOf("Inactive")
        If tryIndex > 0 Then
            CheckBox2.Checked = True
            ' Mid is 1-based, so tryIndex + 9 is the first character after the 8 letters of
            ' "Inactive". For " Inactive15 Sun", the 3 characters are "15 ", which trim to "15".
            ComboBox1.Text = Trim(Mid(ReadFile, tryIndex + 9, 3))
        Else
            CheckBox2.Checked = False
            ComboBox1.Text = ""
        End If
        'DAYS
        Dim ThuIndex As Integer, FriIndex As Integer
        Dim SatIndex As Integer, SunIndex As Integer, MonIndex As Integer
        Dim TueIndex As Integer, WedsIndex As Integer
        ' Each day is restored when its three-letter text appears anywhere in the file, not only
        ' in a day entry.
        SunIndex = ReadFile.IndexOf("Sun")
        If SunIndex >= 0 Then
            Sun.Checked = True
        Else
            Sun.Checked = False
        End If
        MonIndex = ReadFile.IndexOf("Mon")
        If MonIndex >= 0 Then
            Mon.Checked = True
        Else
            Mon.Checked = False
        End If
        TueIndex = ReadFile.IndexOf("Tue")
        If TueIndex >= 0 Then
            Tue.Checked = True
        Else
            Tue.Checked = False
        End If
        WedsIndex = ReadFile.IndexOf("Wed")
        If WedsIndex >= 0 Then
            Wed.Checked = True
        Else
            Wed.Checked = False
        End If
        ThuIndex = ReadFile.IndexOf("Thu")
        If ThuIndex >= 0 Then
            Thu.Checked = True
        Else
            Thu.Checked = False
        End If
        FriIndex = ReadFile.IndexOf("Fri")
        If FriIndex >= 0 Then
            Fri.Checked = True
        Else
            Fri.Checked = False
        End If
        SatIndex = ReadFile.IndexOf("Sat")
        If SatIndex >= 0 Then
            Sat.Checked = True
        Else
            Sat.Checked = False
        End If
        'MODE
        Dim ShutdownIndex As Integer, SuspendIndex As Integer, RestartIndex As Integer
        Dim ScheduleIndex As Integer
        ShutdownIndex = ReadFile.IndexOf("ShutDown")
        ' Shutdown picks RadioButton2, and otherwise RadioButton1 is the default. The Stand By and
        ' Restart checks run after this one, so their buttons are checked last when they are
        ' found.
        If ShutdownIndex >= 0 Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If
        SuspendIndex = ReadFile.IndexOf("Stand By")
        If SuspendIndex >= 0 Then
            RadioButton3.Checked = True
        End If
        RestartIndex = ReadFile.IndexOf("Restart")
        If RestartIndex >= 0 Then
            RadioButton4.Checked = True
        End If
        ScheduleIndex = ReadFile.IndexOf("Sleep computer on selected days")
        If ScheduleIndex >= 0 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        'TIME
        Dim StartTimeSch As Integer
        Dim AMIndex As Integer, PMIndex As Integer
        StartTimeSch = ReadFile.IndexOf("Time")
        AMIndex = ReadFile.IndexOf("AM")
        PMIndex = ReadFile.IndexOf("PM")
        ' From here to the end of the sub, a failing statement is skipped and the next one runs,
        ' so a bad time string or control value does not stop the load.
        On Error Resume Next
        ' And binds tighter than Or, so this reads as (Time and AM found) or PM found.
        If StartTimeSch >= 0 And AMIndex >= 0 Or PMIndex >= 0 Then
            ' buttons writes the time last in the 11-character form "hh:mm:ss tt", e.g. "09:30:00
            ' PM", so the last 11 characters are that time.
            DateTimePicker1.Text = Microsoft.VisualBasic.Right(ReadFile, 11)
        Else
            DateTimePicker1.Text = "12:00:00 AM"
            ' With no time stored, the schedule is disarmed, and Cancel_Button rewrites the
            ' settings file through buttons.
            Cancel_Button()
        End If
        'START
        Dim StartWklyTim As Integer, StartTime As Integer
        StartWklyTim = ReadFile.IndexOf("WeekAuto")
        If StartWklyTim >= 0 Then
            Label38.Text = "WeekAuto"
        Else
            Label38.Text = ""
        End If
        StartTime = ReadFile.IndexOf("Start")
        ' The schedule is re-armed only when both the WeekAuto marker and the Start marker were
        ' read. Arming locks GroupBox2 and GroupBox3 and swaps Button1 for Button2, as
        ' Button1_Click does.
        If StartTime >= 0 And Label38.Text <> "" Then
            CheckBox3.Checked = True 'CHECK IF THERE IS ANY APPOINTMENTS ARE SET.
            Timer2.Enabled = True
            Button1.Visible = False
            Button2.Visible = True
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
        Else
            CheckBox3.Checked = False
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
        End If
        ' Rebuilds the status line only for weekly schedules. A one-off schedule keeps Label8
        ' empty after a restart because the file holds no date.
        If CheckBox1.Checked And RadioButton1.Checked = True Then
            Label8.Text = "Automatically Sleep on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
        End If
        If CheckBox1.Checked And RadioButton3.Checked = True Then
            Label8.Text = "Automatically Stand By on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
        End If
        If CheckBox1.Checked And RadioButton4.Checked = True Then
            Label8.Text = "Automatically Restart on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
        End If
        If CheckBox1.Checked And RadioButton2.Checked = True Then
            Label8.Text = "Automatically Shut down on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
        End If
        ObjBox = CreateObject("Wscript.Shell")
        Dim shortcut As String
        shortcut = "MPS.lnk"
        startuppath = ObjBox.SpecialFolders("Startup")
        ' Dir without attribute flags finds the visible shortcut. Checking the box when it was
        ' unchecked raises its CheckedChanged, which writes the shortcut again through
        ' StartupYes_No.
        If Dir(startuppath & "\" & shortcut) <> "" Then
            Startup_with_Windows_Chk.Checked = True
            StartWithWindowsToolStripMenuItem.Checked = True
        Else
            Startup_with_Windows_Chk.Checked = False
            StartWithWindowsToolStripMenuItem.Checked = False
        End If
        ObjBox = Nothing
        If My.Settings.AutoLock_Y_N = "Y" Then
            ' Checking CheckBox4 runs its handler, which refills ComboBox2 from the settings and
            ' unchecks CheckBox2. Because this runs after the monitor restore, auto-lock wins when
            ' both were stored.
            CheckBox4.Checked = True
            ComboBox2.Text = My.Settings.AutoLock_Time
        Else
            CheckBox4.Checked = False
            ComboBox2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the settings file that Form1_Load reads back: every entry follows a space, and the
    ''' time comes last, so the file ends with it in the form "09:30:00 PM".
    ''' </summary>
    Public Sub buttons()
        Dim Entries As String = ""
        ' Label21 and Label42 hold the exact phrases Form1_Load searches for, e.g. "Turn off the
        ' monitor on ScreenSaver" and "Inactive15".
        If Screen_Saver_Chk.Checked = True Then Entries &= " " & Label21.Text
        If CheckBox2.Checked = True Then Entries &= " " & Label42.Text
        ' Day.Text of each checked day is written, and Form1_Load restores a day by finding "Sun",
        ' "Mon" and so on in the file.
        For Each Day As CheckBox In {Sun, Mon, Tue, Wed, Thu, Fri, Sat}
            If Day.Checked = True Then Entries &= " " & Day.Text
        Next
        ' Only one mode is written. Form1_Load restores RadioButton1 when "ShutDown" is missing,
        ' so RadioButton1's text itself is not searched for.
        If RadioButton2.Checked = True Then
            Entries &= " ShutDown"
        ElseIf RadioButton3.Checked = True Then
            Entries &= " Stand By"
        ElseIf RadioButton4.Checked = True Then
            Entries &= " Restart"
        ElseIf RadioButton1.Checked = True Then
            Entries &= " " & RadioButton1.Text
        End If
        If CheckBox1.Checked = True Then Entries &= " " & CheckBox1.Text
        If Label38.Text = "WeekAuto" Then Entries &= " WeekAuto"
        If CheckBox3.Checked = True Then Entries &= " " & CheckBox3.Text
        Entries &= " Time " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
        Dim FilePath As String = CreateObject("WScript.Shell").SpecialFolders("MyDocuments") & "\Daldeto.dll"
        ' A hidden file can't be overwritten on Windows, so it is made normal while it is written.
        SetFileAttributes(FilePath, FileAttributes.Normal)
        File.WriteAllText(FilePath, Entries)
        SetFileAttributes(FilePath, FileAttributes.Hidden + FileAttributes.System)
    End Sub

    Public Sub Cancel_Button()
        ' Disarms any schedule. Because CheckBox3 and Label38 are cleared before buttons runs, the
        ' rewritten file has neither the WeekAuto nor the Start marker, so nothing is re-armed at
        ' the next start.
        Timer2.Enabled = False
        CheckBox3.Checked = False
        Label38.Text = ""
        Label8.Text = ""
        Button1.Visible = True
        Button2.Visible = False
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        Call buttons()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Cancel_Button()
    End Sub

    ''' <summary>
    ''' Shows the warning at the armed second, on a checked day for a weekly schedule or on
    ''' DateTimePicker2's date for a one-off one, which is disarmed once it fires.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        ' The formatted text comparison matches to the second and ignores the date. The warning
        ' therefore fires only on a tick that falls within that second.
        If Format(Now, "hh:mm:ss tt") <> Format(DateTimePicker1.Value, "hh:mm:ss tt") Then Exit Sub
        If CheckBox1.Checked = True Then
            ' Now.DayOfWeek runs from Sunday = 0 to Saturday = 6, matching the array order, so a
            ' Wednesday picks index 3, the Wed checkbox.
            If {Sun, Mon, Tue, Wed, Thu, Fri, Sat}(Now.DayOfWeek).Checked = False Then Exit Sub
        ElseIf DateTimePicker2.Value.Date <> Now.Date Then
            Exit Sub
        Else
            ' A one-off schedule is disarmed before Form8 opens, while a weekly one stays armed
            ' for its next matching day.
            Cancel_Button()
        End If
        Form8.Show()
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = False Then
            ComboBox2.Text = ""
            ComboBox2.Enabled = False
            ' The choice is saved at once through My.Settings rather than in the settings file
            ' that buttons writes.
            My.Settings.AutoLock_Y_N = "N"
        Else
            ' The stored minutes come back, so Form1_Load's restore is not overwritten with a default.
            ComboBox2.Text = If(My.Settings.AutoLock_Time = "", "15", My.Settings.AutoLock_Time)
            ComboBox2.Enabled = True
            ' Only one of the two idle actions is active at a time.
            CheckBox2.Checked = False
            My.Settings.AutoLock_Y_N = "Y"
        End If
        My.Settings.Save()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If CheckBox4.Checked = True Then
            ' Minutes are saved only while auto-lock is on, so clearing ComboBox2 when it is
            ' turned off keeps the last stored value.
            My.Settings.AutoLock_Time = ComboBox2.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        ' Saves the chosen screen option on each selection, e.g. "0" makes the tray command turn
        ' the screen off at once.
        My.Settings.Screen_Option = ComboBox11.Text
        My.Settings.Save()
    End Sub

    Private Sub screen_immediately_Tick(sender As System.Object, e As System.EventArgs) Handles screen_immediately.Tick
        Monitor_OFF.OFF()
        screen_immediately.Enabled = False
    End Sub

    ''' <summary>
    ''' Registers hotkey id 1 with the modifier in ComboBox9 and the key in ComboBox10.
    ''' </summary>
    Public Sub HotKey_Assign()
        Dim Modifier As Integer, Key As Keys
        Select Case ComboBox9.Text
            ' These are the RegisterHotKey modifier flags for Alt, Ctrl and Shift. Any other text
            ' leaves Modifier at 0, meaning no modifier.
            Case "Alt" : Modifier = 1
            Case "Ctrl" : Modifier = 2
            Case "Shift" : Modifier = 4
        End Select
        ' On a failed parse, TryParse sets Key to Keys.None (0). The return value of
        ' RegisterHotKey is not checked either.
        [Enum].TryParse(ComboBox10.Text, Key)
        RegisterHotKey(Handle, 1, Modifier, Key)
        ' Label87 is rebuilt as, e.g., "Ctrl + F9", and the CheckBox20 handler saves it.
        Label87.Text = ComboBox9.Text & " + " & ComboBox10.Text
    End Sub

    Private Sub CheckBox20_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If CheckBox20.Checked = True Then
            ' Form1_Load ticks the box before it restores the key, which it assigns itself.
            If ComboBox10.Text = "" Then Exit Sub
            ' Registers the key before the settings are saved, so the saved Hotkey_Lable87 is the
            ' label text HotKey_Assign just wrote.
            HotKey_Assign()
            Label84.ForeColor = Color.Lime
            My.Settings.Enable_HotKey_Y_N = "Y"
            My.Settings.Hotkey_ComboBox9 = ComboBox9.Text
            My.Settings.Hotkey_ComboBox10 = ComboBox10.Text
            My.Settings.Hotkey_Lable87 = Label87.Text
        Else
            ' Unregistering id 1 matches the single id that HotKey_Assign registers.
            UnregisterHotKey(Handle, 1)
            Label84.ForeColor = Color.Khaki
            My.Settings.Enable_HotKey_Y_N = "N"
        End If
        My.Settings.Save()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' WM_HOTKEY for id 1 turns the screen off as the tray item does.
        If m.Msg = &H312 And m.WParam.ToInt32() = 1 Then TurnToolStripMenuItem_Click(Me, EventArgs.Empty)
        ' The base handler runs for every message, including the hotkey message, so normal form
        ' processing continues.
        MyBase.WndProc(m)
    End Sub

    Private Sub RestoreToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RestoreToolStripMenuItem.Click
        Me.Show()
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Id 1 is released before the application exits.
        UnregisterHotKey(Handle, 1)
        Application.Exit()
    End Sub

    Private Sub TurnToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TurnToolStripMenuItem.Click 'TO OPEN SCREEN SAVER
        ' "0" starts the one-shot screen_immediately timer, which turns the monitor off on its
        ' first tick. Any other option opens Form10.
        If My.Settings.Screen_Option = "0" Then
            screen_immediately.Enabled = True
        Else
            Form10.Show()
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.Show()
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Form7.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Form5.Show()
    End Sub

    Private Sub Label11_Click(sender As System.Object, e As System.EventArgs) Handles Label11.Click
        ' The two labels open the same Form2 and differ only in the text put into Label15 first.
        Label15.Text = "Update"
        Form2.Show()
    End Sub

    Private Sub Label12_Click(sender As System.Object, e As System.EventArgs) Handles Label12.Click
        Label15.Text = "Message"
        Form2.Show()
    End Sub

    Private Sub Label10_Click(sender As System.Object, e As System.EventArgs) Handles Label10.Click
        Form5.Show()
    End Sub

    Private Sub Label9_Click(sender As System.Object, e As System.EventArgs) Handles Label9.Click
        Form7.Show()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Values 1 and 5 get a trailing space so that Form1_Load's three-character read stops
        ' before the next entry. For example, " Inactive1  Sun" reads "1  ", which trims to "1",
        ' whereas without the space it would read "1 S".
        If ComboBox1.Text = 1 Or ComboBox1.Text = 5 Then
            Label42.Text = "Inactive" & ComboBox1.Text & " "
        Else
            Label42.Text = "Inactive" & ComboBox1.Text
        End If
    End Sub

    Private Sub TurnOfWithScreenSaverToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TurnOfWithScreenSaverToolStripMenuItem.Click
        ' Toggles by setting Screen_Saver_Chk, whose CheckedChanged handler also updates Label21
        ' and the item's CheckState.
        If TurnOfWithScreenSaverToolStripMenuItem.Checked = False Then
            Screen_Saver_Chk.Checked = True
            TurnOfWithScreenSaverToolStripMenuItem.Checked = True
        Else
            TurnOfWithScreenSaverToolStripMenuItem.Checked = True
            Screen_Saver_Chk.Checked = False
            TurnOfWithScreenSaverToolStripMenuItem.Checked = False
        End If
    End Sub

    Private Sub StartWithWindowsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StartWithWindowsToolStripMenuItem.Click
        ' The menu item mirrors Startup_with_Windows_Chk, whose CheckedChanged handler writes or
        ' removes the shortcut.
        If StartWithWindowsToolStripMenuItem.Checked = False Then
            Startup_with_Windows_Chk.Checked = True
            StartWithWindowsToolStripMenuItem.Checked = True
        Else
            StartWithWindowsToolStripMenuItem.Checked = True
            Startup_with_Windows_Chk.Checked = False
            StartWithWindowsToolStripMenuItem.Checked = False
        End If
    End Sub

    Private Sub Automatic_Update_Tick(sender As System.Object, e As System.EventArgs) Handles Automatic_Update.Tick
        ' Runs the server checks once and then disables itself. Message_Info is skipped while
        ' Dont_Show_This_Msg holds any text.
        Call Server.MPS_Info()
        If My.Settings.Dont_Show_This_Msg = "" Then
            Call Server.Message_Info()
        End If
        Call Server.Expired_Info()
        Automatic_Update.Enabled = False
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Alternating Label8 between yellow and gray on each tick makes the schedule status line
        ' blink.
        If Label8.ForeColor = Color.Yellow Then
            Label8.ForeColor = Color.Gray
        Else
            Label8.ForeColor = Color.Yellow
        End If
        Call SystemLockstatus.Lockstatus()
        If CheckBox4.Checked = True Then
            ' Label16's text is compared with the minutes times 60, e.g. 15 minutes gives 900. The
            ' workstation is locked only while Label52 says "Unlocked"; once it is locked, only
            ' the monitor is turned off.
            If Label16.Text >= CDbl(ComboBox2.Text) * 60 And Label52.Text = "Unlocked" Then
                LockWorkStation()
                Monitor_OFF.OFF()
            ElseIf Label16.Text >= CDbl(ComboBox2.Text) * 60 Then
                Monitor_OFF.OFF()
            End If
        End If
        If CheckBox2.Checked = True Then
            ' Uses the same scale for the monitor timeout, e.g. ComboBox1 = 5 turns the monitor
            ' off once Label16 reaches 300.
            If Label16.Text >= CDbl(ComboBox1.Text) * 60 Then 'POWER SAVER MONITOR OFF.
                Monitor_OFF.OFF()
            End If
        End If
        If Screen_Saver_Chk.Checked = True Then
            Call SystemLockstatus.SSRunning()
        End If
        ' Keeps Timer2 in step with the armed state on every tick, so clearing CheckBox3 or
        ' Label38 stops the schedule at the next tick.
        If CheckBox3.Checked = True And Label38.Text = "WeekAuto" Then
            Timer2.Enabled = True
        Else
            Timer2.Enabled = False
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            CheckBox3.ForeColor = Color.Lime
        Else
            CheckBox3.ForeColor = Color.Red
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' A weekly schedule needs at least one day. Without any, Label38 is cleared and nothing is
        ' written or armed.
        If CheckBox1.Checked = True And Sun.Checked = False And Mon.Checked = False And Tue.Checked = False And Wed.Checked = False And Thu.Checked = False And Fri.Checked = False And Sat.Checked = False Then
            MsgBox("Please select days", 0, "Select Days")
            Label38.Text = ""
            Exit Sub
        Else
            Label38.Text = "WeekAuto" 'CHECK IF THERE IS ANY APPOINTMENTS ARE SET.
        End If
        ' The settings file is written here, before the Start, date and confirmation checks below.
        ' It already holds the WeekAuto marker and the current choices when one of those checks
        ' exits.
        Call buttons()
        If CheckBox3.Checked = False Then
            MsgBox("Please Select Start Checkbox", 0, "Select CheckBox")
            Exit Sub
        End If
        ' A one-off date earlier than today is refused; today's date is accepted even if the time
        ' has passed.
        If CheckBox1.Checked = False And DateTimePicker2.Value.Date < Now().Date Then
            MsgBox("Incorrect Date is selected", 0, "Check Date")
            Exit Sub
        End If
        If RadioButton1.Checked = True Then
            If CheckBox1.Checked = True Then 'CHECK SCHEDULE
                MsgBox("Your system will automatically Sleep on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt"))
                Label8.Text = "Automatically Sleep on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
            Else
                MsgBox("Your system will automatically Sleep at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & " " & Format(DateTimePicker2.Value, "MM/dd/yyyy"))
                Label8.Text = "Automatically Sleep at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & " " & Format(DateTimePicker2.Value, "MM/dd/yyyy")
            End If
            ' Arming locks GroupBox2 and GroupBox3 and swaps Button1 for Button2 until
            ' Cancel_Button undoes it.
            Timer2.Enabled = True
            TabControl1.SelectedTab = TabPage1
            Button1.Visible = False
            Button2.Visible = True
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
        ElseIf RadioButton3.Checked = True Then
            If CheckBox1.Checked = True Then 'CHECK SCHEDULE
                MsgBox("Your system will automatically Stand By on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt"))
                Label8.Text = "Automatically Stand By on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
            Else
                MsgBox("Your system will automatically Stand By at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & " " & Format(DateTimePicker2.Value, "MM/dd/yyyy"))
                Label8.Text = "Automatically Stand By at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & " " & Format(DateTimePicker2.Value, "MM/dd/yyyy")
            End If
            Timer2.Enabled = True
            TabControl1.SelectedTab = TabPage1
            Button1.Visible = False
            Button2.Visible = True
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
        ElseIf RadioButton4.Checked = True Then
            If CheckBox1.Checked = False Then 'CHECK SCHEDULE
                ' Restart asks for confirmation with No as the default button. Answering No clears
                ' CheckBox3, so the schedule is not armed.
                If MsgBox("Your system will automatically Restart at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & " " & Format(DateTimePicker2.Value, "MM/dd/yyyy") & vbNewLine & vbNewLine & "                                          Warning!" & vbNewLine & "          It will close all your Opened Documents/Files without save" & vbNewLine & vbNewLine & "                                        Are you sure ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Confirm") = MsgBoxResult.No Then
                    CheckBox3.Checked = False
                    Exit Sub
                End If
            ElseIf MsgBox("Your system will Automatically Restart on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & vbNewLine & vbNewLine & "                                          Warning!" & vbNewLine & "          It will close all your Opened Documents/Files without save" & vbNewLine & vbNewLine & "                                        Are you sure ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Confirm") = MsgBoxResult.No Then
                CheckBox3.Checked = False
                Exit Sub
            End If

            If CheckBox1.Checked = True And RadioButton4.Checked = True Then
                Label8.Text = "Automatically Restart on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
                Timer2.Enabled = True
                TabControl1.SelectedTab = TabPage1
                Button1.Visible = False
                Button2.Visible = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
            ElseIf CheckBox1.Checked = False And RadioButton4.Checked = True Then
                Label8.Text = "Automatically Restart at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & " " & Format(DateTimePicker2.Value, "MM/dd/yyyy")
                Timer2.Enabled = True
                TabControl1.SelectedTab = TabPage1
                Button1.Visible = False
                Button2.Visible = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
            End If
        Else
            ' Shut down is the remaining case, chosen when none of RadioButton1, RadioButton3 or
            ' RadioButton4 is checked. It asks for the same No-default confirmation as Restart.
            If CheckBox1.Checked = False Then 'CHECK SCHEDULE
                If MsgBox("Your system will automatically Shut down at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & " " & Format(DateTimePicker2.Value, "MM/dd/yyyy") & vbNewLine & vbNewLine & "                                          Warning!" & vbNewLine & "          It will close all your Opened Documents/Files without save" & vbNewLine & vbNewLine & "                                        Are you sure ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Confirm") = MsgBoxResult.No Then
                    CheckBox3.Checked = False
                    Exit Sub
                End If
            ElseIf MsgBox("Your system will Automatically Shut down on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & vbNewLine & vbNewLine & "                                          Warning!" & vbNewLine & "          It will close all your Opened Documents/Files without save" & vbNewLine & vbNewLine & "                                        Are you sure ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Confirm") = MsgBoxResult.No Then
                CheckBox3.Checked = False
                Exit Sub
            End If

            If CheckBox1.Checked = True Then
                Label8.Text = "Automatically Shut down on selected days at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt")
                Timer2.Enabled = True
                TabControl1.SelectedTab = TabPage1
                Button1.Visible = False
                Button2.Visible = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
            Else
                ' The one-off status line adds the date from DateTimePicker2 in MM/dd/yyyy form,
                ' e.g. "Automatically Shut down at: 09:30:00 PM 05/14/2024".
                Label8.Text = "Automatically Shut down at: " & Format(DateTimePicker1.Value, "hh:mm:ss tt") & " " & Format(DateTimePicker2.Value, "MM/dd/yyyy")
                Timer2.Enabled = True
                TabControl1.SelectedTab = TabPage1
                Button1.Visible = False
                Button2.Visible = True
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
            End If
        End If
    End Sub
End Class
