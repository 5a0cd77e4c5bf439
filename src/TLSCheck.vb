' Asks a web service whether a list of e-mail addresses passes a TLS check. PerformTLSCheck points
' the service proxy at WSURL plus the asmx path and sends WSUsername and WSPassword. It returns
' the service's verdict, with its code and message passed back through the ByRef arguments.
Imports OutlookAddIn2.CS_WebService
Public Class TLSCheck

    Public WSURL As String = ""
    Public WSUsername As String = ""
    Public WSPassword As String = ""
    Public Function PerformTLSCheck(ByVal EmailList As String, ByRef RtnCode As Integer, ByRef rtnMsg As String) As Boolean
        Dim isok As Boolean = False
        Dim ws As New CS_WebService.CS_Outlook2019
        ' A Nothing URL, or one without "https" anywhere in it, is replaced by a fixed https
        ' default, and that default stays in WSURL for later calls.
        If WSURL Is Nothing OrElse WSURL.ToLower.Contains("https") = False Then
            WSURL = "https://www.mivenix.com"
        End If
        ws.Url = WSURL & "/CS_Outlook2019.asmx"
        Dim isValid As Boolean = False
        RtnCode = -1
        rtnMsg = ""
        ' If the call throws, the function returns False with a generic message.
        Try
            Dim i As Boolean = ws.CheckTLSEmail(WSUsername, WSPassword, EmailList, RtnCode, rtnMsg)
            isok = i
        Catch ex As Exception
            rtnMsg = "Unable to perform TLS check at this time."
            isok = False
        End Try

        Return isok
    End Function
End Class
