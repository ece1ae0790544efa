Public Class Form4

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Automatic_Update skips the message while this is set.
        My.Settings.Dont_Show_This_Msg = If(CheckBox1.Checked, "Y", "")
        My.Settings.Save()
    End Sub
End Class
