Imports System.Net
Imports System.Runtime.InteropServices

''' <summary>
''' Stand-in for the Microsoft.XMLHTTP COM object, compiled into Daldeto.exe only on builds not
''' for Windows. send makes the real request with WebClient, which follows http_proxy under Mono;
''' a failed request throws.
''' </summary>
<ProgId("Microsoft.XMLHTTP")>
Public Class XMLHTTP
    Private Method, Url As String
    Public responseText As String

    Public Sub Open(ByVal Method As String, ByVal Url As String, ByVal Async As Boolean)
        Me.Method = Method
        Me.Url = Url
    End Sub

    Public Sub send(ByVal Body As String)
        Using Client As New WebClient
            responseText = If(Method.ToUpper = "GET", Client.DownloadString(Url), Client.UploadString(Url, Method, Body))
        End Using
    End Sub
End Class
