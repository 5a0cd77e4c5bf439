' Lets the user test saved site credentials through UserSettings1 and then store them. SetWebsite
' is expected first: it records WSURL and loads the saved sites. The test button polls
' UserSettings1 until TestingComplete or a one-minute deadline. When the settings are valid, it
' enables OK and calls SaveSettings. SaveSettings writes each site into numbered My.Settings
' slots, up to ten. It also copies the credentials of the site matching WSURL into rtnUsername and
' rtnPassword for the caller to read.
Option Compare Text
Public Class UsernamePassword
    ''' <summary>
    ''' rtnUsername and rtnPassword are set only by SaveSettings, from the site whose URL matches
    ''' WSURL. With no match they stay unchanged. When passencrypted is on, rtnPassword holds the
    ''' encrypted form.
    ''' </summary>
    Public rtnUsername As String
    Public rtnPassword As String
    Public WSURL As String
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Sets WSURL, which SaveSettings later compares site URLs against. It then loads the saved
    ''' sites into UserSettings1 before selecting that URL there.
    ''' </summary>
    Public Sub SetWebsite(ByVal setWSURL As String)
        WSURL = setWSURL
        UserSettings1.LoadSites()
        UserSettings1.SetWebsite(WSURL)

    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        UserSettings1.TestSettings()
        ' Deadline for the polling loop below: a test started at 10:00:00 stops being waited on
        ' after 10:01:00, even if testing is unfinished.
        Dim EndTime As Date = DateAdd(DateInterval.Minute, 1, Now)

        ' Polls on the UI thread and refreshes lblMsg on each pass, so the status text is
        ' repainted while this handler keeps running.
        While UserSettings1.TestingComplete = False
            lblMsg.Text = UserSettings1.SettingStatusMsg
            lblMsg.Refresh()
            If Now > EndTime Then Exit While

        End While

        ' Reached both on completion and on timeout; a timed-out test is judged by whatever
        ' SettingsValid holds at that moment.
        If UserSettings1.SettingsValid = False Then
            lblMsg.Text = UserSettings1.SettingMsg
            lblMsg.ForeColor = Color.Red
        Else
            lblMsg.ForeColor = Color.Green
            ' OK becomes usable only after a successful test, and the settings are saved here
            ' rather than when OK is clicked.
            OK_Button.Enabled = True
            SaveSettings()
            lblMsg.Text = "Site Settings Valid. Settings Saved."
            lblMsg.ForeColor = Color.Green
        End If
    End Sub

    Public Sub SaveSettings()
        ' save the settings so they persist...
        Dim counter As Integer = 0
        For Each ses As SiteSetting In UserSettings1.Sites
            Dim tmpUsername As String = ""
            Dim tmpPassword As String = ""
            Dim tmpSiteURL As String = ""
            Dim tmpSiteName As String = ""

            ' The counter maps the n-th site to the n-th numbered settings slot; an eleventh or
            ' later site matches no case below and is not stored.
            counter = counter + 1
            tmpUsername = ses.SiteUsername
            tmpPassword = ses.SitePassword
            tmpSiteURL = ses.SiteURL
            ' The display name falls back to the URL, so a site with an empty SiteName is saved
            ' with WebsiteName equal to its SiteURL.
            tmpSiteName = ses.SiteURL
            If ses.SiteName.Length > 0 Then tmpSiteName = ses.SiteName

            ' Encryption happens before both the stored setting and rtnPassword are assigned, so
            ' both carry the encrypted text.
            If My.Settings.passencrypted = True Then
                Dim pe As New OutlookAddIn2.CS_Encryption
                tmpPassword = pe.CSEncrypt(tmpPassword)
            End If

            Select Case counter
                Case 1
                    My.Settings.UserName = tmpUsername
                    My.Settings.Password = tmpPassword
                    My.Settings.WebsiteURL = tmpSiteURL
                    My.Settings.WebsiteName = tmpSiteName
                    ' Option Compare Text makes this comparison case-insensitive; if several sites
                    ' match, the later site's values win.
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 2
                    My.Settings.UserName2 = tmpUsername
                    My.Settings.Password2 = tmpPassword
                    My.Settings.WebsiteURL2 = tmpSiteURL
                    My.Settings.WebsiteName2 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 3
                    My.Settings.UserName3 = tmpUsername
                    My.Settings.Password3 = tmpPassword
                    My.Settings.WebsiteURL3 = tmpSiteURL
                    My.Settings.WebsiteName3 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 4
                    My.Settings.UserName4 = tmpUsername
                    My.Settings.Password4 = tmpPassword
                    My.Settings.WebsiteURL4 = tmpSiteURL
                    My.Settings.WebsiteName4 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 5
                    My.Settings.UserName5 = tmpUsername
                    My.Settings.Password5 = tmpPassword
                    My.Settings.WebsiteURL5 = tmpSiteURL
                    My.Settings.WebsiteName5 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 6
                    My.Settings.UserName6 = tmpUsername
                    My.Settings.Password6 = tmpPassword
                    My.Settings.WebsiteURL6 = tmpSiteURL
                    My.Settings.WebsiteName6 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 7
                    My.Settings.UserName7 = tmpUsername
                    My.Settings.Password7 = tmpPassword
                    My.Settings.WebsiteURL7 = tmpSiteURL
                    My.Settings.WebsiteName7 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 8
                    My.Settings.UserName8 = tmpUsername
                    My.Settings.Password8 = tmpPassword
                    My.Settings.WebsiteURL8 = tmpSiteURL
                    My.Settings.WebsiteName8 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 9
                    My.Settings.UserName9 = tmpUsername
                    My.Settings.Password9 = tmpPassword
                    My.Settings.WebsiteURL9 = tmpSiteURL
                    My.Settings.WebsiteName9 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
                Case 10
                    My.Settings.UserName10 = tmpUsername
                    My.Settings.Password10 = tmpPassword
                    My.Settings.WebsiteURL10 = tmpSiteURL
                    My.Settings.WebsiteName10 = tmpSiteName
                    If tmpSiteURL = WSURL Then
                        rtnUsername = tmpUsername
                        rtnPassword = tmpPassword
                    End If
            End Select
        Next
        ' Saved once after the loop. Slots numbered above the site count are not written, so they
        ' keep their earlier values.
        My.Settings.Save()

    End Sub

End Class
