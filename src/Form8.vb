Public Class Form8

    ''' <summary>
    ''' Names the scheduled action and counts down; at zero it runs the action, which closes this
    ''' window. Cancel closes it and does nothing.
    ''' </summary>
    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each Mode As RadioButton In {Form1.RadioButton1, Form1.RadioButton2, Form1.RadioButton3, Form1.RadioButton4}
            If Mode.Checked = True Then Label1.Text = "Your computer will " & Mode.Text & " in (seconds):"
        Next
        Label2.Text = 15
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label2.Text -= 1
        If Label2.Text > 0 Then Exit Sub
        Timer1.Enabled = False
        If Form1.RadioButton1.Checked = True Then
            Monitor_OFF.Sleep()
        ElseIf Form1.RadioButton3.Checked = True Then
            Monitor_OFF.StandBy()
        ElseIf Form1.RadioButton4.Checked = True Then
            Monitor_OFF.Restart()
        Else
            Monitor_OFF.Shutdown()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
