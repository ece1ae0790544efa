Public Class Form2

    ''' <summary>
    ''' The "connecting" window: once shown, it runs the request that Form1.Label15 names and closes.
    ''' </summary>
    Private Sub Form2_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Refresh()
        Server.Connect()
        Me.Close()
    End Sub
End Class
