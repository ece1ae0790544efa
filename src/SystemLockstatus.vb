' Tracks session lock state and idle time, and turns the monitor off once per lock after two idle
' seconds. The SessionSwitch handler writes the state into Form1.Label52. Lockstatus, called
' repeatedly, combines that label with Label19, which serves as an armed flag.
Imports Microsoft.Win32

Module SystemLockstatus

    Private Structure LASTINPUTINFO
        Dim cbSize As Integer
        Dim dwTime As Integer
    End Structure

    Private Declare Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoA" (ByVal uAction As Integer, ByVal uParam As Integer, ByRef lpvParam As Integer, ByVal uWinIni As Integer) As Integer
    Private Declare Function GetTickCount Lib "kernel32" () As Integer
    Private Declare Function GetLastInputInfo Lib "user32" (ByRef plii As LASTINPUTINFO) As Boolean

    Private Const SPI_SCREENSAVERRUNNING As Integer = 114
    Public Sub checkLockUnlock(sender As Object, e As SessionSwitchEventArgs)
        ' Every reason other than SessionLock, including unlock, is treated as unlocked.
        If (e.Reason = SessionSwitchReason.SessionLock) Then
            Form1.Label52.Text = "Locked"
        Else
            Form1.Label52.Text = "Unlocked"
        End If
    End Sub
    Public Function SSRunning() As Boolean
        On Error Resume Next
        Dim rtnBool As Boolean 'returns True If its running
        Dim pv As Long 'holds true(1)/false(0) if screen savers running
        SystemParametersInfo(SPI_SCREENSAVERRUNNING, False, pv, 0)

        If pv Then
            rtnBool = True
            Monitor_OFF.ScreensaverOff()
        End If
        SSRunning = rtnBool
    End Function
    Public Sub Lockstatus()
        ' Removing before adding keeps a single handler registered however often Lockstatus runs.
        RemoveHandler SystemEvents.SessionSwitch, AddressOf checkLockUnlock
        AddHandler SystemEvents.SessionSwitch, AddressOf checkLockUnlock
        Dim LIInfo As LASTINPUTINFO
        LIInfo.cbSize = Len(LIInfo)
        GetLastInputInfo(LIInfo)
        ' Both counts are milliseconds, so 50000 - 47500 gives 2.50 idle seconds.
        Form1.Label16.Text = FormatNumber(((GetTickCount() - LIInfo.dwTime) / 1000), 2)
        Form1.Label16.Refresh()
        If CDbl(Form1.Label16.Text) >= 2 And Form1.Label52.Text = "Locked" And Form1.Label19.Text = "OFF" Then
            Monitor_OFF.OFF()
            ' Clearing the flag stops repeated OFF calls until an unlock re-arms it.
            Form1.Label19.Text = ""
        End If

        If Form1.Label52.Text = "Unlocked" Then
            Form1.Label19.Text = "OFF"
        End If

    End Sub
End Module
