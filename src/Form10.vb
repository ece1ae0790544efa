Public Class Form10

    ''' <summary>
    ''' Counts My.Settings.Screen_Option seconds down, then turns the monitor off and closes.
    ''' Cancel closes it and does nothing.
    ''' </summary>
    Private Sub Form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = Val(My.Settings.Screen_Option)
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label2.Text -= 1
        If Label2.Text > 0 Then Exit Sub
        Timer1.Enabled = False
        Monitor_OFF.OFF()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
