Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Stand-in for the Windows Script Host's WScript.Shell COM object, compiled into Daldeto.exe
''' only on builds not for Windows: special folders and a shortcut written as a small text file.
''' </summary>
<ProgId("WScript.Shell")>
Public Class WScriptShell
    Public Function SpecialFolders(ByVal Name As String) As String
        SpecialFolders = Environment.GetFolderPath([Enum].Parse(GetType(Environment.SpecialFolder), Name))
        ' Mono has no Startup folder and gives "": "\MPS.lnk" built on that lands in the root
        ' folder under MONO_IOMAP, so the root folder is given for it.
        If SpecialFolders = "" Then SpecialFolders = "/."
    End Function

    Public Function CreateShortcut(ByVal Path As String) As Object
        Return New Shortcut With {.Path = Path}
    End Function

    Public Class Shortcut
        Public Path, TargetPath, WorkingDirectory As String

        Public Sub Save()
            File.WriteAllText(Path, TargetPath & vbNewLine & WorkingDirectory & vbNewLine)
        End Sub
    End Class
End Class
