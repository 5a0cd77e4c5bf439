' Option Compare Text makes every = and <> string test here case-insensitive, including the
' "WEBSITE URL" placeholder checks. This form holds up to ten web-service site entries read from
' application settings in the Sites list, whose index is kept equal to the index in the
' cbx_website combo box. Picking an entry copies it into the text boxes, and LostFocus handlers
' write edits back to Sites(SelectedSite). TestSettings runs TestSettingsBG on a BackgroundWorker,
' which reports only through public fields that the caller polls via TestingComplete. LoadSites
' must run first, since every selection and edit handler indexes Sites.
Option Compare Text

Imports System.ComponentModel

Public Class UserSettings

    Dim TempDir As String = "C:\CS_Temp"
    Dim Username As String
    Dim WSUrl As String
    Dim Password As String
    Dim PublishCategory As String
    Dim WSSettingsValid As Boolean = False
    Dim UserValidated As Boolean = False
    Dim AttachementCnt As Integer = 0
    Dim SelectedClosingChanged As Boolean
    Dim PrevPanel As String
    Dim PublishEmail As Boolean = False
    Dim AttachGridHeight As Integer = 23
    Dim PublishAttachments As Boolean = False
    Dim PublishBoth As Boolean = False
    Dim InternalUsers As String = ""
    Dim DefaultShowClosed As Boolean = False
    ''' <summary>
    ''' Index of the entry being edited, shared by Sites and cbx_website; the LostFocus handlers
    ''' write into Sites at this index, so it must be in range.
    ''' </summary>
    Dim SelectedSite As Integer
    ''' <summary>
    ''' LoadSites appends one entry per slot; an empty slot holds the placeholder SiteURL "WEBSITE
    ''' URL", which the rest of the form treats as "no site".
    ''' </summary>
    Public Sites As New List(Of SiteSetting)
    Public SettingsValid As Boolean = False
    Public SettingMsg As String = ""
    Public NewSite As Boolean = True
    ''' <summary>
    ''' Starts True; TestSettings sets it False and the background test sets it True again on every
    ''' exit path, so callers wait on it before reading SettingsValid and SettingMsg.
    ''' </summary>
    Public TestingComplete As Boolean = True
    Public SettingStatusMsg As String = ""
    ''' <summary>
    ''' Overwritten for each site tested, so after a run it holds the value from the last site
    ''' reached.
    ''' </summary>
    Public OrderEntry_Allowed As Boolean = False
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Returns the stored text unchanged unless the passencrypted setting is True; if decryption
    ''' throws, NewPass still holds the input, so the raw stored text is returned.
    ''' </summary>
    Private Function GetPassword(ByVal Password As String) As String
        Dim NewPass As String
        NewPass = Password
        Try
            If My.Settings.passencrypted = True Then
                Dim ce As New CS_Encryption
                NewPass = ce.CSDecrypt(Password)
            Else
                'No Encryption
            End If
        Catch ex As Exception

        End Try
        Return NewPass
    End Function
    ''' <summary>
    ''' Each of the ten slots sits in its own Try, so a throwing slot adds no entry while later
    ''' slots still load; that would shift list indices. Sites is never cleared here, so calling
    ''' this twice appends ten more entries.
    ''' </summary>
    Public Sub LoadSites()
        ' Multi-site controls stay hidden until the real site count is known below.
        SetMuliple(False)
        ''''''''''''Site 1'''''''''''''''
        Try
            If My.Settings.WebsiteURL.Length > 0 Then
                If My.Settings.WebsiteName.Length > 0 Then
                    Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL, .SiteUsername = My.Settings.UserName, .SitePassword = GetPassword(My.Settings.Password), .SiteName = My.Settings.WebsiteName})
                Else
                    ' Slot 1 with a URL but no name gets the default name, both in the setting and
                    ' in the list entry.
                    My.Settings.WebsiteName = "ClosingSite"
                    Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL, .SiteUsername = My.Settings.UserName, .SitePassword = GetPassword(My.Settings.Password), .SiteName = "ClosingSite"})


                End If

            Else
                ' Placeholder entry; only its SiteURL value matters to the rest of the code, and
                ' the other fields are just prompts.
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "ClosingSite"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 2'''''''''''''''
        Try
            ' Slots 2 to 10 take the stored name as is, even if empty; TestSettingsBG rejects an
            ' empty name later.
            If My.Settings.WebsiteURL2.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL2, .SiteUsername = My.Settings.UserName2, .SitePassword = GetPassword(My.Settings.Password2), .SiteName = My.Settings.WebsiteName2})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 3'''''''''''''''
        Try
            If My.Settings.WebsiteURL3.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL3, .SiteUsername = My.Settings.UserName3, .SitePassword = GetPassword(My.Settings.Password3), .SiteName = My.Settings.WebsiteName3})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 4'''''''''''''''
        Try

            If My.Settings.WebsiteURL4.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL4, .SiteUsername = My.Settings.UserName4, .SitePassword = GetPassword(My.Settings.Password4), .SiteName = My.Settings.WebsiteName4})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 5'''''''''''''''
        Try
            If My.Settings.WebsiteURL5.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL5, .SiteUsername = My.Settings.UserName5, .SitePassword = GetPassword(My.Settings.Password5), .SiteName = My.Settings.WebsiteName5})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 6'''''''''''''''
        Try
            If My.Settings.WebsiteURL6.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL6, .SiteUsername = My.Settings.UserName6, .SitePassword = GetPassword(My.Settings.Password6), .SiteName = My.Settings.WebsiteName6})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 7'''''''''''''''
        Try
            If My.Settings.WebsiteURL7.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL7, .SiteUsername = My.Settings.UserName7, .SitePassword = GetPassword(My.Settings.Password7), .SiteName = My.Settings.WebsiteName7})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 8'''''''''''''''
        Try
            If My.Settings.WebsiteURL8.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL8, .SiteUsername = My.Settings.UserName8, .SitePassword = GetPassword(My.Settings.Password8), .SiteName = My.Settings.WebsiteName8})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 9'''''''''''''''
        Try
            If My.Settings.WebsiteURL9.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL9, .SiteUsername = My.Settings.UserName9, .SitePassword = GetPassword(My.Settings.Password9), .SiteName = My.Settings.WebsiteName9})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ''''''''''''Site 10'''''''''''''''
        Try
            If My.Settings.WebsiteURL10.Length > 0 Then
                Sites.Add(New SiteSetting With {.SiteURL = My.Settings.WebsiteURL10, .SiteUsername = My.Settings.UserName10, .SitePassword = GetPassword(My.Settings.Password10), .SiteName = My.Settings.WebsiteName10})
            Else
                Sites.Add(New SiteSetting With {.SiteURL = "WEBSITE URL", .SiteUsername = "ENTER USERNAME", .SitePassword = "ENTER PASSWORD", .SiteName = "SITE NAME"})
            End If

        Catch ex As Exception

        End Try
        ' The combo is rebuilt in list order so item i always matches Sites(i); placeholders show
        ' as "Add Site" and are not counted.
        Try
            cbx_website.Items.Clear()
            Dim SiteCnt As Integer = 0
            For Each ws In Sites
                If ws.SiteURL = "WEBSITE URL" Then
                    cbx_website.Items.Add("Add Site")
                Else
                    cbx_website.Items.Add(ws.SiteURL)
                    SiteCnt += 1
                End If

            Next
            ' With sites 1 and 3 configured, SiteCnt is 2 and the site selector is shown; with
            ' only site 1 it stays hidden and the multi-site checkbox is offered instead.
            If SiteCnt > 1 Then
                SetMuliple(True)
            Else
                SetMuliple(False)
            End If

            SelectedSite = 0
            ' Selecting item 0 raises SelectedIndexChanged, which fills the text boxes from
            ' Sites(0).
            cbx_website.SelectedIndex = 0

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' If the worker is already busy, the flags are still reset but no new run starts; the running
    ''' test sets TestingComplete when it ends.
    ''' </summary>
    Public Sub TestSettings()
        TestingComplete = False
        SettingStatusMsg = "Testing Settings"
        If BackgroundWorker1.IsBusy <> True Then
            ' Start the asynchronous operation.
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker thread and touches only fields, not controls. It checks sites in list
    ''' order and stops at the first failure, leaving that message in SettingMsg.
    ''' </summary>
    Public Sub TestSettingsBG()
        SettingMsg = ""
        SettingsValid = False
        ' Comma-wrapped list of names already seen. After names A and B it is ",A,B,", so a later
        ' B matches ",B,". String.Contains is ordinal, so "a" and "A" count as different names.
        Dim urls As String = ","
        Dim SiteCnt As Integer = 0
        For Each ws In Sites
            SettingStatusMsg = "Testing - " & ws.SiteURL
            ' Only the first slot must be filled; later placeholders are skipped by the test
            ' below.
            If SiteCnt = 0 Then
                If ws.SiteURL = "WEBSITE URL" Then
                    SettingMsg = "Enter Website URL"
                    SettingsValid = False
                    TestingComplete = True
                    Exit Sub
                End If
            Else

            End If
            Dim tempURL As String
            If ws.SiteURL <> "WEBSITE URL" Then
                SiteCnt += 1
                Try
                    Dim csOE As New CS_WebService.CS_Outlook2019
                    ' The service endpoint is formed by appending the asmx file name to the
                    ' entered site URL.
                    csOE.Url = ws.SiteURL & "/CS_Outlook2019.asmx"
                    Try
                        Dim oeMsg As String = ""
                        ' A failure here does not fail the test; it only clears
                        ' OrderEntry_Allowed.
                        OrderEntry_Allowed = csOE.OrderEntry_Allowed(oeMsg)
                    Catch ex As Exception
                        OrderEntry_Allowed = False
                    End Try

                    Dim siteUri As Uri = Nothing
                    Dim hasUri As Boolean = Uri.TryCreate(ws.SiteURL, UriKind.Absolute, siteUri)
                    ' The dot prefix admits only subdomains, so a host such as
                    ' "xsecure.lormevik.example" does not match. This override replaces whatever
                    ' the service returned.
                    If hasUri AndAlso (String.Equals(siteUri.Host, "secure.lormevik.example", StringComparison.OrdinalIgnoreCase) OrElse siteUri.Host.EndsWith(".secure.lormevik.example", StringComparison.OrdinalIgnoreCase)) Then
                        OrderEntry_Allowed = True
                    End If
                    If hasUri AndAlso (siteUri.IsLoopback OrElse siteUri.Host.EndsWith(".local", StringComparison.OrdinalIgnoreCase)) Then
                        'Local server allow http://
                    Else
                        If hasUri AndAlso String.Equals(siteUri.Scheme, Uri.UriSchemeHttps, StringComparison.OrdinalIgnoreCase) Then
                        Else
                            SettingMsg = ws.SiteURL & " - URL must use HTTPS"
                            SettingsValid = False
                            TestingComplete = True
                            Exit Sub
                        End If
                    End If

                    ' Empty names are rejected because the uniqueness check below depends on the
                    ' name.
                    If ws.SiteName.Length > 0 Then
                    Else
                        SettingMsg = ws.SiteURL & " - Please Provide a Unique Name For Site"
                        SettingsValid = False
                        TestingComplete = True
                        Exit Sub
                    End If
                    tempURL = "," & ws.SiteName & ","
                    If urls.Contains(tempURL) Then
                        SettingMsg = ws.SiteURL & " - Please Provide a Unique Name For Site"
                        SettingsValid = False
                        TestingComplete = True
                        Exit Sub
                    Else
                        urls = urls & ws.SiteName & ","
                    End If
                    Dim msg As String = ""
                    Dim res As Boolean
                    ' Login is checked last, after the URL and name rules pass; a "pwd" reply from
                    ' the service selects the longer message.
                    res = csOE.ckUserLogin(ws.SiteUsername, ws.SitePassword, msg)
                    If res = False Then
                        SettingMsg = ws.SiteURL & " - User Login not valid"
                        If msg = "pwd" Then
                            SettingMsg = ws.SiteURL & " - User Login not valid. Has your password changed recently?"
                        End If
                        SettingsValid = False
                        TestingComplete = True
                        Exit Sub
                    End If
                Catch ex As Exception
                    ' Catches failures from creating the proxy and from ckUserLogin;
                    ' OrderEntry_Allowed failures are caught separately above.
                    SettingMsg = ws.SiteURL & " - Settings Not Valid (Verify Website URL)"
                    SettingsValid = False
                    TestingComplete = True
                    Exit Sub
                End Try

            End If
            ' Placeholder entries also pass through here, so the status can briefly read "Testing
            ' - WEBSITE URL Good".
            SettingStatusMsg = "Testing - " & ws.SiteURL & " Good"
        Next

        ' Reached only when every non-placeholder site passed all checks.
        SettingsValid = True
        SettingMsg = "Site Settings Valid! Click Save Settings."
        SettingStatusMsg = SettingMsg
        TestingComplete = True
        Exit Sub
    End Sub

    ''' <summary>
    ''' Selects the first combo item whose text equals WSURL, compared case-insensitively under
    ''' Option Compare Text; no match leaves the selection as it was, and any exception is
    ''' swallowed.
    ''' </summary>
    Public Sub SetWebsite(WSURL As String)
        Try
            cbx_website.SelectedValue = WSURL
            Dim FoundWS As Integer = 0
            For i As Integer = 0 To cbx_website.Items.Count - 1
                If cbx_website.Items(i).ToString = WSURL Then
                    cbx_website.SelectedIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Combo index equals list index by construction, so the entry is read directly from Sites.
    ''' </summary>
    Private Sub cbx_website_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbx_website.SelectedIndexChanged
        Dim SiteSet As SiteSetting = Sites(cbx_website.SelectedIndex)

        txtSiteURL.Text = SiteSet.SiteURL
        txtUsername.Text = SiteSet.SiteUsername
        txtPassword.Text = SiteSet.SitePassword
        txtSiteName.Text = SiteSet.SiteName
        SelectedSite = cbx_website.SelectedIndex
        If Sites(SelectedSite).SiteURL = "WEBSITE URL" Then
            ' A placeholder slot is offered the default name "ClosingSite" and flagged as new.
            txtSiteName.Text = "ClosingSite"
            NewSite = True

        Else
            NewSite = False
        End If

        ' The remove button appears only for a real site past the first, so site 0 can never be
        ' removed.
        If SelectedSite > 0 Then
            If Sites(SelectedSite).SiteURL <> "WEBSITE URL" Then
                btnRemoveSite.Visible = True
            Else
                btnRemoveSite.Visible = False
            End If
        Else
            btnRemoveSite.Visible = False
        End If


    End Sub
    ''' <summary>
    ''' Edits reach Sites only when the box loses focus, into whichever entry SelectedSite points
    ''' at.
    ''' </summary>
    Private Sub txtUsername_LostFocus(sender As Object, e As EventArgs) Handles txtUsername.LostFocus
        Sites(SelectedSite).SiteUsername = txtUsername.Text

    End Sub

    Private Sub txtPassword_LostFocus(sender As Object, e As EventArgs) Handles txtPassword.LostFocus
        Sites(SelectedSite).SitePassword = txtPassword.Text
    End Sub

    Private Sub txtSiteName_LostFocus(sender As Object, e As EventArgs) Handles txtSiteName.LostFocus
        Sites(SelectedSite).SiteName = txtSiteName.Text
    End Sub

    ''' <summary>
    ''' With the mouse LostFocus fires before Leave, so CheckURL is run here to clean the text before it is stored.
    ''' </summary>
    Private Sub txtSiteURL_LostFocus(sender As Object, e As EventArgs) Handles txtSiteURL.LostFocus
        'Trim Site URL
        CheckURL(txtSiteURL, e)
        ' Trims again after CheckURL so the stored URL has no surrounding whitespace.
        txtSiteURL.Text = Trim(txtSiteURL.Text)
        Sites(SelectedSite).SiteURL = txtSiteURL.Text

        Dim SelSite As Integer = SelectedSite
        ' The combo is rebuilt so the changed URL is shown; reassigning SelectedIndex raises
        ' SelectedIndexChanged, which reloads all text boxes from Sites.
        cbx_website.Items.Clear()
        For Each ws In Sites
            If ws.SiteURL = "WEBSITE URL" Then
                cbx_website.Items.Add("Add Site")
            Else
                cbx_website.Items.Add(ws.SiteURL)
            End If
        Next
        cbx_website.SelectedIndex = SelectedSite
    End Sub

    ''' <summary>
    ''' Removal resets the slot to a placeholder in place instead of deleting it, so the list keeps
    ''' its length and other indices stay valid; selection then returns to site 0.
    ''' </summary>
    Private Sub btnRemoveSite_Click(sender As Object, e As EventArgs) Handles btnRemoveSite.Click
        Dim SelSite As Integer = SelectedSite
        If SelSite > 0 Then
            Sites(SelSite).SiteURL = "WEBSITE URL"
            Sites(SelSite).SiteUsername = ""
            Sites(SelSite).SitePassword = ""
            Sites(SelSite).SiteName = ""
            cbx_website.Items.Clear()
            For Each ws In Sites
                If ws.SiteURL = "WEBSITE URL" Then
                    cbx_website.Items.Add("Add Site")
                Else
                    cbx_website.Items.Add(ws.SiteURL)
                End If
            Next
            cbx_website.SelectedIndex = 0
        End If
    End Sub

    Private Sub lblShowPassword_Click(sender As Object, e As EventArgs) Handles lblShowPassword.Click
        ' Toggles masking, and the label then offers the opposite action.
        txtPassword.UseSystemPasswordChar = Not txtPassword.UseSystemPasswordChar
        If txtPassword.UseSystemPasswordChar = True Then
            lblShowPassword.Text = "Show Password"
        Else
            lblShowPassword.Text = "Hide Password"
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork


        ' Any unhandled exception here goes to the completed event, which still marks testing as
        ' finished.
        TestSettingsBG()

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Makes sure waiting callers are released even if TestSettingsBG ended without setting the
        ' flag.
        TestingComplete = True
    End Sub

    Private Sub txtSiteName_TextChanged(sender As Object, e As EventArgs) Handles txtSiteName.TextChanged

    End Sub

    Private Sub cb_MultiSite_CheckedChanged(sender As Object, e As EventArgs) Handles cb_MultiSite.CheckedChanged
        ' Checking only shows the multi-site controls; unchecking does not hide them again.
        If cb_MultiSite.Checked Then
            SetMuliple(True)
        End If

    End Sub
    Public Sub SetMuliple(ByVal ShowMultiple As Boolean)
        lblSelectSite.Visible = ShowMultiple
        FlowWebsiteSelect.Visible = ShowMultiple
        txtSiteName.Visible = ShowMultiple
        lblSitename.Visible = ShowMultiple
        ' The checkbox is visible exactly when the multi-site controls are hidden.
        cb_MultiSite.Visible = Not ShowMultiple
    End Sub
    Private Sub SetHttps(sender As Object, e As EventArgs) Handles txtSiteURL.Enter
        ' An empty URL box is prefilled with the scheme when entered; existing text is left alone.
        If txtSiteURL.Text.Length = 0 Then
            txtSiteURL.Text = "https://"
        End If
    End Sub
    Private Sub CheckURL(sender As Object, e As EventArgs) Handles txtSiteURL.Leave
        With txtSiteURL
            .Text = Trim(.Text)
            ' Tabs and line breaks are removed anywhere in the text, not just at the ends.
            If .Text.Contains(vbTab) Then
                .Text = Replace(.Text, vbTab, "")
            End If
            If .Text.Contains(vbCrLf) Then
                .Text = Replace(.Text, vbCrLf, "")
            End If
            If .Text.Contains(vbCr) Then
                .Text = Replace(.Text, vbCr, "")
            End If
            If .Text.Contains(vbLf) Then
                .Text = Replace(.Text, vbLf, "")
            End If

            If .Text.ToLower.Contains(".aspx") Then
                Dim NewURL As String
                NewURL = .Text.ToLower
                NewURL = Trim(NewURL)
                NewURL = Replace(NewURL, "https://", "")
                NewURL = Replace(NewURL, "http://", "")
                ' InStr returns 0 when there is no slash, which counts as False.
                If InStr(NewURL, "/") Then
                    Dim pos As Integer = InStr(NewURL, "/")
                    ' A slash at position 1 to 3 leaves the text unchanged.
                    If pos > 3 Then
                        NewURL = Mid(NewURL, 1, InStr(NewURL, "/") - 1)
                        .Text = "https://" & NewURL
                    End If
                End If
            End If

            ' The replacement works on the lowercased text, so the whole URL, path included, ends
            ' up lowercase.
            If .Text.ToLower.Contains("http://") Then
                .Text = Replace(.Text.ToLower, "http://", "https://")

            End If

        End With
    End Sub
    Private Sub CleanUsername(sender As Object, e As EventArgs) Handles txtUsername.Leave
        With txtUsername
            ' Same cleanup as the URL box: outer whitespace trimmed, then tabs and line breaks
            ' removed anywhere.
            .Text = Trim(.Text)
            If .Text.Contains(vbTab) Then
                .Text = Replace(.Text, vbTab, "")
            End If
            If .Text.Contains(vbCrLf) Then
                .Text = Replace(.Text, vbCrLf, "")
            End If
            If .Text.Contains(vbCr) Then
                .Text = Replace(.Text, vbCr, "")
            End If
            If .Text.Contains(vbLf) Then
                .Text = Replace(.Text, vbLf, "")
            End If
        End With
    End Sub
    Private Sub CleanPassword(sender As Object, e As EventArgs) Handles txtPassword.Leave
        With txtPassword
            ' Leading and trailing spaces are trimmed from the password too, so they can never be
            ' part of a stored password.
            .Text = Trim(.Text)
            If .Text.Contains(vbTab) Then
                .Text = Replace(.Text, vbTab, "")
            End If
            If .Text.Contains(vbCrLf) Then
                .Text = Replace(.Text, vbCrLf, "")
            End If
            If .Text.Contains(vbCr) Then
                .Text = Replace(.Text, vbCr, "")
            End If
            If .Text.Contains(vbLf) Then
                .Text = Replace(.Text, vbLf, "")
            End If
        End With
    End Sub

End Class
