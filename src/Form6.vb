Public Class Form6

    ''' <summary>
    ''' Leaves MPSexp.dll in My Documents, hidden and system like Daldeto.dll, so that every later
    ''' start shows this notice again.
    ''' </summary>
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ExpiredPath As String = CreateObject("WScript.Shell").SpecialFolders("MyDocuments") & "\MPSexp.dll"
        If Not IO.File.Exists(ExpiredPath) Then IO.File.Create(ExpiredPath).Dispose()
        Form1.SetFileAttributes(ExpiredPath, IO.FileAttributes.Hidden + IO.FileAttributes.System)
    End Sub
End Class
