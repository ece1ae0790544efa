' xUnit facts drive the Daldeto main form and its helper forms through the shared Run, Click,
' Pump, Reload and Serve helpers, setting controls as a user would and then asserting on control
' state, files in Documents, the Captions list and the lines gathered by Printed. Each fact runs
' its body inside Run, and Reload between steps lets a fact check what the next start reads back
' from saved settings and from files left behind. Timed behaviour is checked by Pump polling a
' condition, so schedules and idle times are set only a second or two ahead.
Imports System.Reflection
Imports Daldeto

''' <summary>A start goes on only while it is the one Daldeto running.</summary>
Public Class StartTests
    ''' <summary>
    ''' The first run must show the tray balloon text and create Daldeto.dll in Documents; the
    ''' second run, given Daldetos:=2, must not create that file.
    ''' </summary>
    <Fact>
    Sub OnlyTheFirstStartSetsUp()
        Run(Sub()
                Assert.Equal("Daldeto", Form1.NotifyIcon1.BalloonTipText)
                Assert.True(File.Exists(Path.Combine(Documents, "Daldeto.dll")))
            End Sub)
        Run(Sub() Assert.False(File.Exists(Path.Combine(Documents, "Daldeto.dll"))), Daldetos:=2)
    End Sub
End Class

''' <summary>Schedule, stop and resume.</summary>
Public Class ScheduleTests
    ''' <summary>
    ''' Indexes follow DayOfWeek, with Sunday at 0 through Saturday at 6, so Days()(Now.DayOfWeek)
    ''' is today's box.
    ''' </summary>
    Private Shared Function Days() As CheckBox()
        Return {Form1.Sun, Form1.Mon, Form1.Tue, Form1.Wed, Form1.Thu, Form1.Fri, Form1.Sat}
    End Function

    <Fact>
    Sub WeeklyScheduleIsArmedAgainAtTheNextStart()
        Run(Sub()
                Form1.RadioButton4.Checked = True
                Form1.CheckBox1.Checked = True
                Form1.Mon.Checked = True
                Form1.Fri.Checked = True
                ' 21.5 hours plus 15 seconds is 21:30:15, which Label8 must show in 12-hour form
                ' as 09:30:15 PM after the reload.
                Form1.DateTimePicker1.Value = Today.AddHours(21.5).AddSeconds(15)
                Form1.CheckBox3.Checked = True
                Click(Form1.Button1)
                Assert.Contains("Confirm", Captions)
                Reload()
                ' Mon and Fri sit at indexes 1 and 5, which gives this True pattern.
                Assert.Equal({False, True, False, False, False, True, False}, Days().Select(Function(Day) Day.Checked).ToArray())
                ' Timer2 being enabled after Reload means the saved schedule is armed again at
                ' start, and GroupBox2 stays disabled while it is armed.
                Assert.True(Form1.RadioButton4.Checked And Form1.CheckBox1.Checked And Form1.CheckBox3.Checked And Form1.Timer2.Enabled)
                Assert.False(Form1.GroupBox2.Enabled)
                Assert.Equal("Automatically Restart on selected days at: 09:30:15 PM", Form1.Label8.Text)
            End Sub)
    End Sub

    <Fact>
    Sub StopDisarmsAndTheNextStartLeavesItStopped()
        Run(Sub()
                Form1.CheckBox1.Checked = True
                Form1.Sun.Checked = True
                Form1.CheckBox3.Checked = True
                Click(Form1.Button1)
                Assert.True(Form1.Timer2.Enabled)
                ' Button2 must turn Timer2 off, clear CheckBox3 and empty Label8, and the
                ' following Reload must not arm the schedule again.
                Click(Form1.Button2)
                Assert.False(Form1.Timer2.Enabled Or Form1.CheckBox3.Checked)
                Assert.Equal("", Form1.Label8.Text)
                Reload()
                Assert.False(Form1.Timer2.Enabled Or Form1.CheckBox3.Checked)
                Assert.True(Form1.GroupBox2.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub MonitorOptionsAreReadBackFromTheSettingsFile()
        Run(Sub()
                Form1.Screen_Saver_Chk.Checked = True
                Form1.CheckBox2.Checked = True
                Form1.ComboBox1.SelectedItem = "1"
                ' The fact relies on the option changes and the Button2 click leaving settings
                ' that Reload reads back; the combo value returns as its text.
                Click(Form1.Button2)
                Reload()
                Assert.True(Form1.Screen_Saver_Chk.Checked And Form1.CheckBox2.Checked)
                Assert.Equal("1", Form1.ComboBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Sub WeeklyScheduleWithNoDayArmsNothing()
        Run(Sub()
                Form1.CheckBox1.Checked = True
                Form1.CheckBox3.Checked = True
                Click(Form1.Button1)
                ' With the weekly box on but no day ticked, Button1 must raise Select Days, leave
                ' Label38 empty and keep Timer2 off.
                Assert.Contains("Select Days", Captions)
                Assert.Equal("", Form1.Label38.Text)
                Assert.False(Form1.Timer2.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub WarningShowsAtTheTimeOnACheckedDayOrTheDate()
        Run(Sub()
                Form1.CheckBox1.Checked = True
                ' Today's box is ticked and the time is set 2 seconds ahead, so Form8 opens while
                ' Pump waits; clicking its Button1 must leave the weekly schedule armed.
                Days()(Now.DayOfWeek).Checked = True
                Form1.DateTimePicker1.Value = Now.AddSeconds(2)
                Form1.CheckBox3.Checked = True
                Click(Form1.Button1)
                Assert.True(Pump(Function() Opened(Of Form8)() IsNot Nothing))
                Click(Opened(Of Form8).Button1)
                Assert.True(Form1.Timer2.Enabled)

                Days()(Now.DayOfWeek).Checked = False
                ' Mod 7 wraps Saturday (6) to Sunday (0), so only tomorrow's box is ticked, and
                ' Form8 must not open when today's time passes.
                Days()((Now.DayOfWeek + 1) Mod 7).Checked = True
                Form1.DateTimePicker1.Value = Now.AddSeconds(2)
                Assert.False(Pump(Function() Opened(Of Form8)() IsNot Nothing, 4))

                ' A one-off schedule fires on its date and is disarmed.
                Click(Form1.Button2)
                ' With CheckBox1 off the schedule uses the date in DateTimePicker2, here today;
                ' once it fires, Timer2 and CheckBox3 must both be off.
                Form1.CheckBox1.Checked = False
                Form1.DateTimePicker2.Value = Today
                Form1.DateTimePicker1.Value = Now.AddSeconds(2)
                Form1.CheckBox3.Checked = True
                Click(Form1.Button1)
                Assert.True(Pump(Function() Opened(Of Form8)() IsNot Nothing))
                Assert.False(Form1.Timer2.Enabled Or Form1.CheckBox3.Checked)
                Click(Opened(Of Form8).Button1)
            End Sub)
    End Sub

    <Fact>
    Sub WarningRunsTheChosenActionAtZero()
        Run(Sub()
                Form1.RadioButton4.Checked = True
                ' Setting Label2 to 1 shortens the countdown; at zero the restart choice must
                ' print the -r -t 00 arguments and close Form8.
                Forms.Form8.Show()
                Assert.Equal("Your computer will Restart in (seconds):", Forms.Form8.Label1.Text)
                Forms.Form8.Label2.Text = "1"
                Assert.True(Pump(Function() Printed().Contains("-r -t 00")))
                Assert.Null(Opened(Of Form8))

                ' RadioButton2 must print both the -s -f -t 0 arguments and the SHExitWindowsEx
                ' call.
                Form1.RadioButton2.Checked = True
                Forms.Form8.Show()
                Forms.Form8.Label2.Text = "1"
                Assert.True(Pump(Function() Printed().Contains("-s -f -t 0") And Printed().Contains("SHELL32.DLL,SHExitWindowsEx 1")))
            End Sub)
    End Sub
End Class

''' <summary>Monitor off and lock.</summary>
Public Class MonitorTests
    <Fact>
    Sub IdleMinutesTurnTheMonitorOff()
        Run(Sub()
                Form1.CheckBox2.Checked = True
                ' 0.02 minutes is 1.2 seconds of idle time, short enough for Pump to see the
                ' monitor-off line.
                Form1.ComboBox1.Text = "0.02"
                Assert.True(Pump(Function() Printed().Contains("monitor off")))
            End Sub)
    End Sub

    <Fact>
    Sub AutoLockLocksOnlyWhileUnlocked()
        Run(Sub()
                Form1.CheckBox4.Checked = True
                Form1.ComboBox2.Text = "0.02"
                Assert.True(Pump(Function() Printed().Contains("workstation locked")))
                ' Once Label52 reads Locked, the same idle timer must only turn the monitor off
                ' and not lock again; ClearPrinted drops earlier lines so the check sees only new
                ' output.
                Form1.Label52.Text = "Locked"
                ClearPrinted()
                Assert.True(Pump(Function() Printed().Contains("monitor off")))
                Assert.DoesNotContain("workstation locked", Printed())
            End Sub)
    End Sub

    <Fact>
    Sub AutoLockChoiceSurvivesARestart()
        Run(Sub()
                Form1.CheckBox2.Checked = True
                Form1.CheckBox4.Checked = True
                ' Checking CheckBox4 clears CheckBox2, so the two idle actions exclude each other.
                Assert.False(Form1.CheckBox2.Checked)
                Form1.ComboBox2.SelectedItem = "5"
                Reload()
                Assert.True(Form1.CheckBox4.Checked)
                Assert.Equal("5", Form1.ComboBox2.Text)
            End Sub)
    End Sub

    <Fact>
    Sub TurnOffNowWaitsTheChosenSeconds()
        Run(Sub()
                ' The default Screen_Option is 10; choosing 0 in ComboBox11 turns the screen off
                ' with no Form10 countdown, while 5 shows Form10 counting from 5 and closes it
                ' when done.
                Assert.Equal("10", Settings.Screen_Option)
                Form1.ComboBox11.SelectedItem = "0"
                Click(Form1.TurnToolStripMenuItem)
                Assert.True(Pump(Function() Printed().Contains("monitor off"), 2))
                Assert.Null(Opened(Of Form10))
                ClearPrinted()
                Form1.ComboBox11.SelectedItem = "5"
                Click(Form1.TurnToolStripMenuItem)
                Assert.Equal("5", Opened(Of Form10).Label2.Text)
                Assert.True(Pump(Function() Printed().Contains("monitor off"), 8))
                Assert.Null(Opened(Of Form10))
                ' A saved value with a unit suffix, 5Secs, must still come back as a 5-second
                ' countdown after Reload.
                Settings.Screen_Option = "5Secs"
                Settings.Save()
                Reload()
                Click(Form1.TurnToolStripMenuItem)
                Assert.Equal("5", Opened(Of Form10).Label2.Text)
            End Sub)
    End Sub

    <Fact>
    Sub HotkeyIsStoredAndTurnsTheScreenOff()
        Run(Sub()
                Form1.ComboBox11.SelectedItem = "0"
                Form1.ComboBox9.Text = "Ctrl"
                Form1.ComboBox10.Text = "F5"
                Form1.CheckBox20.Checked = True
                ' Ctrl is reported as modifier 2 and F5 as key code 116 under hotkey id 1.
                Assert.Contains("hotkey 1 registered: modifiers 2, key 116", Printed())
                ' &H312 is WM_HOTKEY with wParam 1, the registered id; WndProc is protected, so
                ' reflection delivers the message as Windows would.
                Dim HotKey = Message.Create(Form1.Handle, &H312, New IntPtr(1), IntPtr.Zero)
                GetType(Form1).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form1, {HotKey})
                Assert.True(Pump(Function() Printed().Contains("monitor off"), 2))
                Reload()
                Assert.True(Form1.CheckBox20.Checked)
                Assert.Equal("F5", Form1.ComboBox10.Text)
                Assert.Equal("Ctrl + F5", Form1.Label87.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ScreenSaverTurnsTheMonitorOff()
        Run(Sub()
                Form1.Screen_Saver_Chk.Checked = True
                ' xset activates the X screen saver; the Finally resets it even when the assertion
                ' fails, so later facts do not start with the saver running.
                Process.Start("xset", "s activate").WaitForExit()
                Try
                    Assert.True(Pump(Function() Printed().Contains("monitor off"), 3))
                Finally
                    Process.Start("xset", "s reset").WaitForExit()
                End Try
            End Sub)
    End Sub
End Class

''' <summary>Pages of the update server, through its stand-in on 127.0.0.1.</summary>
Public Class ServerTests
    <Fact>
    Sub CheckForUpdatesShowsOnlyAnotherVersion()
        Run(Sub()
                ' Serving a version other than the running one must open Form3 showing it; serving
                ' the assembly's own informational version must instead raise the Update Info
                ' caption and open no Form3.
                Serve("MPSinfo.html", "9.9.9")
                Click(Form1.Label11)
                Assert.True(Pump(Function() Opened(Of Form3)() IsNot Nothing))
                Assert.Equal("9.9.9", Opened(Of Form3).Label8.Text)
                Opened(Of Form3).Close()
                Serve("MPSinfo.html", GetType(Form1).Assembly.GetCustomAttribute(Of AssemblyInformationalVersionAttribute)().InformationalVersion)
                Click(Form1.Label11)
                Assert.True(Pump(Function() Captions.Contains("Update Info")))
                Assert.Null(Opened(Of Form3))
            End Sub)
    End Sub

    <Fact>
    Sub MessageShowsTheAuthorsText()
        Run(Sub()
                Serve("Msg.html", "Hello from the author")
                Click(Form1.Label12)
                Assert.True(Pump(Function() Opened(Of Form4)() IsNot Nothing))
                Assert.Equal("Hello from the author", Opened(Of Form4).Label2.Text)
                ' Ticking Form4's CheckBox1 must store Y in Dont_Show_This_Msg at once, with no
                ' save step.
                Opened(Of Form4).CheckBox1.Checked = True
                Assert.Equal("Y", Settings.Dont_Show_This_Msg)
            End Sub)
    End Sub

    <Fact>
    Sub ExpiryNoticeHoldsAtEveryLaterStart()
        Run(Sub()
                Serve("Expired.html", "<p>ExpiredMPS</p>")
                ' Expired_Info is called directly; it must open Form6 and leave MPSexp.dll in
                ' Documents, and after Form6 is closed and Reload runs, Form6 must open again.
                Server.Expired_Info()
                Assert.NotNull(Opened(Of Form6))
                Assert.True(File.Exists(Path.Combine(Documents, "MPSexp.dll")))
                Opened(Of Form6).Close()
                Reload()
                Assert.NotNull(Opened(Of Form6))
            End Sub)
    End Sub

    <Fact>
    Sub AutomaticCheckWithTheServerDownShowsNothing()
        Run(Sub()
                ' With nothing served, the automatic check must end by disabling Automatic_Update
                ' within the wait and show no update, message or expiry form and no caption.
                Assert.True(Pump(Function() Not Form1.Automatic_Update.Enabled, 8))
                Assert.Empty(Application.OpenForms.Cast(Of Form).Where(Function(F) TypeOf F Is Form3 Or TypeOf F Is Form4 Or TypeOf F Is Form6))
                Assert.Empty(Captions)
            End Sub)
    End Sub
End Class

''' <summary>Start with Windows and the tray menu.</summary>
Public Class TrayTests
    ''' <summary>
    ''' The Startup folder path joined with MPS.lnk; enabling start with Windows must create this
    ''' file and disabling must delete it.
    ''' </summary>
    Private ReadOnly Shortcut As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup) & "\MPS.lnk"

    <Fact>
    Sub StartWithWindowsWritesTheShortcutThatTheNextStartFinds()
        Run(Sub()
                Form1.Startup_with_Windows_Chk.Checked = True
                Assert.True(File.Exists(Shortcut))
                Reload()
                Assert.True(Form1.Startup_with_Windows_Chk.Checked And Form1.StartWithWindowsToolStripMenuItem.Checked)
                Form1.Startup_with_Windows_Chk.Checked = False
                Assert.False(File.Exists(Shortcut))
            End Sub)
    End Sub

    <Fact>
    Sub TrayItemsKeepTheirCheckBoxesInStep()
        Run(Sub()
                ' Each tray item click must toggle the matching checkbox and its own check mark,
                ' and a second click reverses both; the start-with-Windows item must also create
                ' the shortcut.
                Click(Form1.TurnOfWithScreenSaverToolStripMenuItem)
                Assert.True(Form1.Screen_Saver_Chk.Checked And Form1.TurnOfWithScreenSaverToolStripMenuItem.Checked)
                Click(Form1.TurnOfWithScreenSaverToolStripMenuItem)
                Assert.False(Form1.Screen_Saver_Chk.Checked Or Form1.TurnOfWithScreenSaverToolStripMenuItem.Checked)
                Click(Form1.StartWithWindowsToolStripMenuItem)
                Assert.True(Form1.Startup_with_Windows_Chk.Checked And File.Exists(Shortcut))
                Click(Form1.StartWithWindowsToolStripMenuItem)
                Assert.False(Form1.Startup_with_Windows_Chk.Checked Or Form1.StartWithWindowsToolStripMenuItem.Checked)
            End Sub)
    End Sub
End Class
