' Sends an exception report to a web service at the configured site, with the exception message,
' optional extra detail and stack trace joined by HTML breaks, plus the saved user name. Failures
' inside are caught and ignored.
Imports Microsoft.Office.Interop.Outlook


Public Class ErrorNotify

    Public Sub SendError(ByVal Ex As System.Exception, Optional ByVal AdditionalInfo As String = "")
        Try

            Dim WebService As CS_WebService.CS_Outlook2019 = New CS_WebService.CS_Outlook2019()
            WebService.Url = My.Settings.WebsiteURL & "/CS_Outlook2019.asmx"

            Dim Username As String = ""
            Try
                Username = My.Settings.UserName
            Catch ex2 As System.Exception

            End Try

            Dim ErrorMessage As String = Ex.Message

            Try
                If AdditionalInfo.Length > 0 Then ErrorMessage &= "<br><br>" & AdditionalInfo
                ' If StackTrace is Nothing this throws and is caught, so the report goes without a
                ' trace.
                ErrorMessage &= "<br><br>" & Ex.StackTrace.ToString
            Catch ex3 As System.Exception

            End Try

            WebService.ErrorNotify(ErrorMessage, Username)

        Catch ex1 As System.Exception

        End Try

    End Sub

End Class
