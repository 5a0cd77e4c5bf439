Imports OutlookAddIn2.CS_WebService

Public Class CS_SSO
    Private usertoken As String = ""

    Public Function LaunchWebsite() As Boolean
        Try

            Dim url As String = "http://www.portal.example/"

            ' Failures here are swallowed; usertoken keeps its earlier value, empty unless an
            ' earlier call on this instance got a token.
            GetUserToken()

            Dim webURL As String = My.Settings.WebsiteURL

            ' Without a token the bare WebsiteURL opens, so the user reaches the portal without
            ' single sign-on.
            If usertoken.Length > 0 Then
                If Not webURL.EndsWith("/") Then
                    webURL &= "/default.aspx?tabname=Summary&security=token&app=CSOUT&csid=" & usertoken
                Else
                    webURL &= "default.aspx?tabname=Summary&security=token&app=CSOUT&csid=" & usertoken
                End If
            End If

            ' Mono opens no URL through the shell; the desktop's opener does it there.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then
                Diagnostics.Process.Start("xdg-open", webURL)
            Else
                Diagnostics.Process.Start(webURL)
            End If

            Return True
        Catch ex As Exception
            ' Any failure, including starting the browser, yields False.
            Return False
        End Try
    End Function

    Private Sub GetUserToken()
        Try
            'call the CS Web service to get the user-token
            Dim webURL As String = My.Settings.WebsiteURL

            If webURL.Length > 0 Then
                'The web service Url
                Dim csService As CS_Outlook2019 = New CS_Outlook2019()
                csService.Url = webURL & "/CS_Outlook2019.asmx"

                'pass userid and password.
                Dim pwd As String = My.Settings.Password

                ' Decrypt only when flagged; otherwise the stored password is sent as is.
                If My.Settings.passencrypted = True Then
                    Dim cs As New CS_Encryption
                    pwd = cs.CSDecrypt(pwd)
                End If

                Dim ssoToken As String = csService.GetSSOtoken(My.Settings.UserName, pwd)

                If ssoToken.Length > 0 Then
                    'create the URL to call CS with the token.
                    usertoken = ssoToken
                Else
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
