''' <summary>
''' Fetches small text files from the update server with synchronous HTTP GETs and reacts in the
''' interface. A version string that differs from the running build opens Form3, a non-empty message
''' opens Form4, and an expiry marker opens Form6. Connect runs the manual checks chosen by
''' Form1.Label15. The other routines swallow errors silently.
''' </summary>
Module Server

    ''' <summary>
    ''' Label15 acts as a one-shot request flag. It is cleared after dispatch so the check does not
    ''' repeat, and unknown text is ignored but still cleared.
    ''' </summary>
    Public Sub Connect()
        Select Case Form1.Label15.Text
            Case "Update"
                MPS_Manual_Update()
            Case "Message"
                Manual_Message_Info()
        End Select
        Form1.Label15.Text = ""
    End Sub
    Public Sub MPS_Manual_Update()
        On Error GoTo Err
        Dim URL = "http://updates.example/MPSinfo.html"
        Dim S As Object
        Dim xml = CreateObject("Microsoft.XMLHTTP")
        ' False makes the request synchronous, so send blocks until the response or an error
        ' arrives.
        xml.Open("Get", URL, False)
        xml.send("")
        S = xml.responseText
        ' The whole response body is compared as a string, so any difference, even trailing
        ' whitespace, counts as a new version.
        If Application.ProductVersion <> S Then
            Form3.Show()
            Form3.Label8.Text = S
        Else
            MsgBox("No new updates are available", 0, "Update Info")
        End If
        xml = Nothing
        URL = Nothing
        Exit Sub
' Any failure in the request lands here and is reported, unlike in the background routines below.
Err:
        MsgBox("There was a problem connecting to the MPS server", 0, "Failed to connect")
    End Sub
    Public Sub Manual_Message_Info()
        On Error GoTo Err
        Dim URL = "http://updates.example/Msg.html"
        Dim S As Object
        Dim xml = CreateObject("Microsoft.XMLHTTP")
        xml.Open("Get", URL, False)
        xml.send("")
        S = xml.responseText
        If S <> "" Then
            Form4.Show()
            Form4.Label2.Text = S
        Else
            MsgBox("No New Message", 0, "Message Info")
        End If
        xml = Nothing
        URL = Nothing
        Exit Sub
Err:
        MsgBox("There was a problem connecting to the MPS server", 0, "Failed to connect")
    End Sub
    Public Sub MPS_Info()
        On Error GoTo Err
        Dim URL = "http://updates.example/MPSinfo.html"
        Dim S As Object
        Dim xml = CreateObject("Microsoft.XMLHTTP")
        xml.Open("Get", URL, False)
        xml.send("")
        S = xml.responseText
        If Application.ProductVersion <> S Then
            Form3.Show()
            Form3.Label8.Text = S
        End If
        xml = Nothing
        URL = Nothing
        Exit Sub
' Errors end the routine with no message.
Err:
    End Sub
    Public Sub Message_Info()
        On Error GoTo Err
        Dim URL = "http://updates.example/Msg.html"
        Dim S As Object
        Dim xml = CreateObject("Microsoft.XMLHTTP")

        xml.Open("Get", URL, False)
        xml.send("")
        S = xml.responseText
        If S <> "" Then
            Form4.Show()
            Form4.Label2.Text = S
        End If
        xml = Nothing
        URL = Nothing
        Exit Sub
Err:
    End Sub
    Public Sub Expired_Info()
        On Error GoTo Err
        Dim URL = "http://updates.example/Expired.html"
        Dim S As Object
        Dim xml = CreateObject("Microsoft.XMLHTTP")
        xml.Open("Get", URL, False)
        xml.send("")
        S = xml.responseText
        Dim S1 As String = S
        ' The marker only has to appear somewhere in the response.
        If S1.Contains("ExpiredMPS") Then
            Form6.Show()
        End If
        xml = Nothing
        URL = Nothing

        Exit Sub
Err:
    End Sub
End Module
