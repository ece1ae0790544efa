''' <summary>
''' A small dialog whose second button opens a donation page in the default browser, then closes the
''' form.
''' </summary>
Public Class Form9

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        System.Diagnostics.Process.Start("http://donate.example/Paypal.html")
        Me.Close()
    End Sub
End Class
