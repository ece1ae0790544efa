<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Sun = New System.Windows.Forms.CheckBox
        Me.Mon = New System.Windows.Forms.CheckBox
        Me.Tue = New System.Windows.Forms.CheckBox
        Me.Wed = New System.Windows.Forms.CheckBox
        Me.Thu = New System.Windows.Forms.CheckBox
        Me.Fri = New System.Windows.Forms.CheckBox
        Me.Sat = New System.Windows.Forms.CheckBox
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Screen_Saver_Chk = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Startup_with_Windows_Chk = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.LinkLabel
        Me.Label10 = New System.Windows.Forms.LinkLabel
        Me.Label11 = New System.Windows.Forms.LinkLabel
        Me.Label12 = New System.Windows.Forms.LinkLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Automatic_Update = New System.Windows.Forms.Timer(Me.components)
        Me.screen_immediately = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TurnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TurnOfWithScreenSaverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StartWithWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TabPage1.ForeColor = System.Drawing.Color.White
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Status"
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label38)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(430, 20)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 50)
        Me.Label16.Name = "Label16"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(10, 80)
        Me.Label52.Name = "Label52"
        '
        'Label15
        '
        Me.Label15.Name = "Label15"
        Me.Label15.Visible = False
        '
        'Label19
        '
        Me.Label19.Name = "Label19"
        Me.Label19.Visible = False
        '
        'Label38
        '
        Me.Label38.Name = "Label38"
        Me.Label38.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Schedule"
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.CheckBox3)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button2)
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(150, 125)
        Me.GroupBox2.Text = "Mode"
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "Sleep"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(10, 45)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "Shut down"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(10, 70)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "Stand By"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(10, 95)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Text = "Restart"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(170, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(270, 160)
        Me.GroupBox3.Text = "When"
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.Sun)
        Me.GroupBox3.Controls.Add(Me.Mon)
        Me.GroupBox3.Controls.Add(Me.Tue)
        Me.GroupBox3.Controls.Add(Me.Wed)
        Me.GroupBox3.Controls.Add(Me.Thu)
        Me.GroupBox3.Controls.Add(Me.Fri)
        Me.GroupBox3.Controls.Add(Me.Sat)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker1)
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(10, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Sleep computer on selected days"
        '
        'Sun
        '
        Me.Sun.Location = New System.Drawing.Point(10, 45)
        Me.Sun.Name = "Sun"
        Me.Sun.Size = New System.Drawing.Size(55, 20)
        Me.Sun.Text = "Sun"
        '
        'Mon
        '
        Me.Mon.Location = New System.Drawing.Point(70, 45)
        Me.Mon.Name = "Mon"
        Me.Mon.Size = New System.Drawing.Size(55, 20)
        Me.Mon.Text = "Mon"
        '
        'Tue
        '
        Me.Tue.Location = New System.Drawing.Point(130, 45)
        Me.Tue.Name = "Tue"
        Me.Tue.Size = New System.Drawing.Size(55, 20)
        Me.Tue.Text = "Tue"
        '
        'Wed
        '
        Me.Wed.Location = New System.Drawing.Point(190, 45)
        Me.Wed.Name = "Wed"
        Me.Wed.Size = New System.Drawing.Size(55, 20)
        Me.Wed.Text = "Wed"
        '
        'Thu
        '
        Me.Thu.Location = New System.Drawing.Point(10, 70)
        Me.Thu.Name = "Thu"
        Me.Thu.Size = New System.Drawing.Size(55, 20)
        Me.Thu.Text = "Thu"
        '
        'Fri
        '
        Me.Fri.Location = New System.Drawing.Point(70, 70)
        Me.Fri.Name = "Fri"
        Me.Fri.Size = New System.Drawing.Size(55, 20)
        Me.Fri.Text = "Fri"
        '
        'Sat
        '
        Me.Sat.Location = New System.Drawing.Point(130, 70)
        Me.Sat.Name = "Sat"
        Me.Sat.Size = New System.Drawing.Size(55, 20)
        Me.Sat.Text = "Sat"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker2.Location = New System.Drawing.Point(10, 100)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(120, 20)
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "hh:mm:ss tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(10, 128)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(120, 20)
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(10, 150)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Text = "Start"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(170, 180)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 25)
        Me.Button1.Text = "Start"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(260, 180)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 25)
        Me.Button2.Text = "Stop"
        '
        'TabPage3
        '
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Monitor and lock"
        Me.TabPage3.Controls.Add(Me.Screen_Saver_Chk)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.CheckBox2)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.CheckBox4)
        Me.TabPage3.Controls.Add(Me.ComboBox2)
        Me.TabPage3.Controls.Add(Me.CheckBox20)
        Me.TabPage3.Controls.Add(Me.ComboBox9)
        Me.TabPage3.Controls.Add(Me.ComboBox10)
        Me.TabPage3.Controls.Add(Me.Label84)
        Me.TabPage3.Controls.Add(Me.Label87)
        Me.TabPage3.Controls.Add(Me.Label90)
        Me.TabPage3.Controls.Add(Me.ComboBox11)
        '
        'Screen_Saver_Chk
        '
        Me.Screen_Saver_Chk.AutoSize = True
        Me.Screen_Saver_Chk.Location = New System.Drawing.Point(10, 10)
        Me.Screen_Saver_Chk.Name = "Screen_Saver_Chk"
        Me.Screen_Saver_Chk.Text = "Screen saver"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(130, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Dont Turn off the monitor on ScreenSaver"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(10, 40)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "Turn off the monitor when idle for (minutes)"
        '
        'ComboBox1
        '
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.Items.AddRange(New Object() {"1", "5", "10", "15", "20", "30", "45", "60"})
        Me.ComboBox1.Location = New System.Drawing.Point(300, 38)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(60, 21)
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(370, 42)
        Me.Label42.Name = "Label42"
        Me.Label42.Visible = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(10, 70)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Text = "Lock the computer when idle for (minutes)"
        '
        'ComboBox2
        '
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.Items.AddRange(New Object() {"1", "5", "10", "15", "20", "30", "45", "60"})
        Me.ComboBox2.Location = New System.Drawing.Point(300, 68)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(60, 21)
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(10, 100)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Text = "Turn off the screen with a hotkey"
        '
        'ComboBox9
        '
        Me.ComboBox9.Items.AddRange(New Object() {"Ctrl", "Alt", "Shift"})
        Me.ComboBox9.Location = New System.Drawing.Point(10, 125)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(70, 21)
        '
        'ComboBox10
        '
        Me.ComboBox10.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "F1", "F2", "F3", "F4", "F5", "F6", "F7", "F8", "F9", "F10", "F11", "F12"})
        Me.ComboBox10.Location = New System.Drawing.Point(90, 125)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(70, 21)
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(170, 128)
        Me.Label84.Name = "Label84"
        Me.Label84.Text = "Hotkey"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(230, 128)
        Me.Label87.Name = "Label87"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(10, 160)
        Me.Label90.Name = "Label90"
        Me.Label90.Text = "Turn off the screen now after (seconds)"
        '
        'ComboBox11
        '
        Me.ComboBox11.Items.AddRange(New Object() {"0", "5", "10", "15", "30"})
        Me.ComboBox11.Location = New System.Drawing.Point(300, 157)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(60, 21)
        '
        'TabPage4
        '
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Options"
        Me.TabPage4.Controls.Add(Me.Startup_with_Windows_Chk)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label12)
        '
        'Startup_with_Windows_Chk
        '
        Me.Startup_with_Windows_Chk.AutoSize = True
        Me.Startup_with_Windows_Chk.Location = New System.Drawing.Point(10, 10)
        Me.Startup_with_Windows_Chk.Name = "Startup_with_Windows_Chk"
        Me.Startup_with_Windows_Chk.Text = "Start with Windows"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Help"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "About"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Check for updates"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Message"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Automatic_Update
        '
        Me.Automatic_Update.Enabled = True
        Me.Automatic_Update.Interval = 5000
        '
        'screen_immediately
        '
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Daldeto"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestoreToolStripMenuItem, Me.TurnToolStripMenuItem, Me.TurnOfWithScreenSaverToolStripMenuItem, Me.StartWithWindowsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ExitToolStripMenuItem})
        '
        'RestoreToolStripMenuItem
        '
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Text = "Restore"
        '
        'TurnToolStripMenuItem
        '
        Me.TurnToolStripMenuItem.Name = "TurnToolStripMenuItem"
        Me.TurnToolStripMenuItem.Text = "Turn off the screen"
        '
        'TurnOfWithScreenSaverToolStripMenuItem
        '
        Me.TurnOfWithScreenSaverToolStripMenuItem.Name = "TurnOfWithScreenSaverToolStripMenuItem"
        Me.TurnOfWithScreenSaverToolStripMenuItem.Text = "Turn off with the screen saver"
        '
        'StartWithWindowsToolStripMenuItem
        '
        Me.StartWithWindowsToolStripMenuItem.Name = "StartWithWindowsToolStripMenuItem"
        Me.StartWithWindowsToolStripMenuItem.Text = "Start with Windows"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 260)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form1"
        Me.Text = "Daldeto"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Sun As System.Windows.Forms.CheckBox
    Friend WithEvents Mon As System.Windows.Forms.CheckBox
    Friend WithEvents Tue As System.Windows.Forms.CheckBox
    Friend WithEvents Wed As System.Windows.Forms.CheckBox
    Friend WithEvents Thu As System.Windows.Forms.CheckBox
    Friend WithEvents Fri As System.Windows.Forms.CheckBox
    Friend WithEvents Sat As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Screen_Saver_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Startup_with_Windows_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.LinkLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Automatic_Update As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnOfWithScreenSaverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartWithWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
