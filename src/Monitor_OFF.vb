''' <summary>
''' Power controls: OFF and ScreensaverOff broadcast a monitor-off system command to all top-level
''' windows, while the other routines close Form8 if it is showing and then hibernate, suspend, shut
''' down or restart Windows.
''' </summary>
Module Monitor_OFF
    Private Const HWND_BROADCAST As Long = &HFFFF
    Private Const WM_SYSCOMMAND As Long = &H112
    Private Const SC_MONITORPOWER As Long = &HF170
    Private Const POWER_ON As Integer = -1
    Private Const POWER_LOW As Integer = 1
    Private Const POWER_OFF As Integer = 2

    Public Declare Function PostMessage Lib "user32.dll" Alias "PostMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public Sub OFF()

        ' lParam 2 asks for the display to power off; PostMessage queues it without waiting.
        PostMessage(HWND_BROADCAST, WM_SYSCOMMAND, SC_MONITORPOWER, POWER_OFF)

    End Sub

    Public Sub ScreensaverOff()
        PostMessage(HWND_BROADCAST, WM_SYSCOMMAND, SC_MONITORPOWER, POWER_OFF)
    End Sub

    Public Sub Sleep()
        If Form8.Visible = True Then
            Form8.Close()
        End If
        ' Force is True; wake events stay enabled.
        Application.SetSuspendState(PowerState.Hibernate, True, False)
    End Sub

    Public Sub StandBy()
        If Form8.Visible = True Then
            Form8.Close()
        End If
        Application.SetSuspendState(PowerState.Suspend, True, False)
    End Sub

    Public Sub Shutdown()
        If Form8.Visible = True Then
            Form8.Close()
        End If
        ' Both commands start asynchronously, so the second runs without waiting for the first.
        Shell("shutdown -s -f -t 0")
        Shell("RUNDLL32 SHELL32.DLL,SHExitWindowsEx 1")
    End Sub

    Public Sub Restart()
        If Form8.Visible = True Then
            Form8.Close()
        End If
        ' Unlike Shutdown, no -f flag is passed.
        System.Diagnostics.Process.Start("shutdown", "-r -t 00") '//will restart the windows
    End Sub

End Module
