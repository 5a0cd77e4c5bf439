' Runs a settings window for an Outlook add-in that loads stored user settings into the controls,
' checks site settings, and writes them back to My.Settings. On load, each step runs in its own
' Try so that one failing step does not stop the others: temp file cleanup, then the category
' list, then the settings, then the font, the update link and the order-entry check. TestSettings
' waits for UserSettings1 to finish its checks and, if they pass, calls SaveSettings. Option
' Compare Text makes = and <> string comparisons case-insensitive, so a stored "true" matches
' "True". It does not affect Contains or StartsWith.
Option Compare Text

Imports System.ComponentModel
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class CS_Settings
    ''' <summary>
    ''' Form-level copies of the stored flags, parsed by GetSettings and GetUpgradeSettings and used
    ''' to choose the combo box captions.
    ''' </summary>
    Private DefaultOnlyMyClosings As Boolean = False
    Private DefaultPublishMsg As Boolean = False
    Private DefaultShowClosed As Boolean = False
    ''' <summary>
    ''' Set from My.Settings in GetSettings, but SaveSettings stores cbCategory.Text rather than
    ''' this field.
    ''' </summary>
    Private PublishCategory As String = ""

    ''' <summary>
    ''' Fills cbCategory with every Outlook category name. It hides the create button when a
    ''' category named closingsite exists, in any letter case, and nothing here shows the button
    ''' again. Any exception leaves the list as far as it got.
    ''' </summary>
    Public Sub InitCategories()
        Try

            ' The version label comes from the assembly's Trademark attribute, not from its
            ' version number.
            lblVersion.Text = "Version: " + My.Application.Info.Trademark.ToString
            Dim cat As Outlook.Categories = Globals.ThisAddIn.Application.Session.Categories
            Dim count As Integer = cat.Count
            cbCategory.Items.Clear()
            ' The Outlook Categories collection is indexed from 1, so the loop runs 1 To Count.
            For x As Integer = 1 To count
                If cat(x).Name.ToLower = "closingsite" Then
                    btnCatCreate.Visible = False
                End If
                cbCategory.Items.Add(cat(x).Name)
            Next
        Catch ex As Exception
        End Try

    End Sub
    Private Sub btnSettingReturn_Click(sender As Object, e As EventArgs) Handles btnSettingReturn.Click
        ' Makes the caller's ShowDialog return OK; the Closing handler sets OK for every other way
        ' of closing too.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CS_Settings_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Cleans up temp files each time the window opens; a failure is ignored so the form
            ' still loads.
            Dim TempCleanup As New TempFileCleanup
            TempCleanup.TempDirCleanup()
        Catch ex As Exception

        End Try

        StatusLabel.Text = ""
        Try
            ' Categories are filled before GetSettings, so the saved PublishCategory can then be
            ' placed into cbCategory's text.
            InitCategories()
        Catch ex As Exception
        End Try

        Try
            lblFont.Text = Me.Font.FontFamily.Name.ToString + " " + CStr(Me.Font.SizeInPoints) + " pt"
        Catch ex As Exception
        End Try
        Try
            GetSettings()
        Catch ex As Exception
        End Try
        Try
            ' A saved family must be longer than 3 characters before it is applied, so the empty
            ' value left by lblSetDefault_Click keeps the form's own font on the label.
            If My.Settings.fontfamily.ToString.Length > 3 Then
                ' Enum.Parse with ignoreCase accepts the numeric string that lblFont_Click stores,
                ' e.g. "1" gives Bold.
                Dim savedStyle As FontStyle = [Enum].Parse(GetType(FontStyle), My.Settings.fontstyle, True)
                Dim savedFont As New Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, savedStyle)
                lblFont.Font = savedFont
            End If
        Catch ex As Exception
        End Try

        Try
            ShowUpdateButton()
        Catch ex As Exception
        End Try

        Try
            ' Order entry is checked only when a primary site URL is stored. One specific host is
            ' allowed without a call; any other host asks the web service.
            If My.Settings.WebsiteURL.ToString.Length > 0 Then
                Dim Service As New CS_WebService.CS_Outlook2019
                ' The service address is the site URL with "/CS_Outlook2019.asmx" appended, so a
                ' stored URL that ends in a slash produces a double slash.
                Service.Url = My.Settings.WebsiteURL + "/CS_Outlook2019.asmx"
                If Service.Url.ToLower.Contains("secure.lormevik.com") Then
                    cb_OrderSubmit.Enabled = True
                Else
                    Try
                        Dim msg As String = ""
                        cb_OrderSubmit.Enabled = Service.OrderEntry_Allowed(msg)
                        If cb_OrderSubmit.Enabled = False Then
                            cb_OrderSubmit.Checked = False
                        End If
                    Catch ex As Exception
                        ' If the service cannot be reached or throws, order entry is turned off
                        ' and unchecked rather than left in its designer state.
                        cb_OrderSubmit.Enabled = False
                        cb_OrderSubmit.Checked = False
                    End Try

                End If
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Copies My.Settings into the controls in two passes. The first pass runs only when UserName
    ''' is set; the second always runs and supplies defaults such as the temp directory. Later
    ''' feature check boxes are reset to False first, so a missing or unreadable setting leaves them
    ''' unchecked.
    ''' </summary>
    Public Sub GetSettings()
        Try
            UserSettings1.LoadSites()
        Catch ex As Exception
        End Try

        Try
            ' UserName is tested only for Nothing, so an empty user name still loads this block.
            If My.Settings.UserName IsNot Nothing Then
                txtTempDir.Text = My.Settings.TempDir
                cbCategory.Text = My.Settings.PublishCategory
                ' DefaultShowClosed and OnlyMyClosings are stored as the strings "True" or
                ' "False", while PublishMsg is a Boolean.
                If My.Settings.DefaultShowClosed = "True" Then
                    DefaultShowClosed = True
                Else
                    DefaultShowClosed = False
                End If
                If DefaultShowClosed Then
                    cbSettingShowClosed.Text = "Checked (Show Closed)"
                Else
                    cbSettingShowClosed.Text = "Not Checked"
                End If
                If My.Settings.OnlyMyClosings = "True" Then
                    DefaultOnlyMyClosings = True
                Else
                    DefaultOnlyMyClosings = False
                End If
                If DefaultOnlyMyClosings Then
                    cbSettingOnlyMyClosings.Text = "Checked (Only My Closings)"
                Else
                    cbSettingOnlyMyClosings.Text = "Not Checked"
                End If
                If My.Settings.PublishMsg = True Then
                    DefaultPublishMsg = True
                Else
                    DefaultPublishMsg = False
                End If
                If DefaultPublishMsg Then
                    ' Three captions encode two Booleans: "No" means PublishMsg is False; the two
                    ' "Yes" captions add PublishMsgChecked. SaveSettings parses these exact
                    ' strings back.
                    cbSettingPublishMsg.Text = "Yes - Include Email (msg) in Attachments (Not Selected)"
                    If My.Settings.PublishMsgChecked = True Then
                        cbSettingPublishMsg.Text = "Yes - Include Email (msg) in Attachments (Selected)"
                    End If
                Else
                    cbSettingPublishMsg.Text = "No"
                End If

            End If
        Catch ex As Exception
        End Try

        Try
            ' An empty temp directory defaults to C:\CS_Temp; SaveSettings and TestSettings create
            ' it if needed.
            If txtTempDir.Text.Length = 0 Then txtTempDir.Text = "C:\CS_Temp"
            PublishCategory = My.Settings.PublishCategory
            cbCategory.Text = My.Settings.PublishCategory
            If My.Settings.DefaultShowClosed = "True" Then
                DefaultShowClosed = True
            Else
                DefaultShowClosed = False
            End If
            If DefaultShowClosed Then
                ' This pass sets ShowClosed through SelectedValue, while the first pass set Text.
                cbSettingShowClosed.SelectedValue = "Checked (Show Closed)"
            Else
                cbSettingShowClosed.SelectedValue = "Not Checked"
            End If
            ' This reuses the DefaultOnlyMyClosings value from the first pass, so when UserName is
            ' Nothing it keeps the field's initial False.
            If DefaultOnlyMyClosings Then
                cbSettingOnlyMyClosings.Text = "Checked (Only My Closings)"
            Else
                cbSettingOnlyMyClosings.Text = "Not Checked"
            End If
            If DefaultPublishMsg Then
                cbSettingPublishMsg.Text = "Yes - Include Email (msg) in Attachments (Not Selected)"
                If My.Settings.PublishMsgChecked = True Then
                    cbSettingPublishMsg.Text = "Yes - Include Email (msg) in Attachments (Selected)"
                End If
            Else
                cbSettingPublishMsg.Text = "No"
            End If

        Catch ex As Exception
        End Try

        Try
            cbxTLS.Text = My.Settings.CS_TLSCheck
        Catch ex As Exception
            ' When the TLS setting cannot be read, the combo box shows "Disabled".
            cbxTLS.Text = "Disabled"
        End Try

        cbClosingSiteSendEmail.Checked = False
        Try
            If My.Settings.CS_SendEmail = True Then cbClosingSiteSendEmail.Checked = True
        Catch ex As Exception
        End Try

        cb_CS_Publish.Checked = False
        Try
            If My.Settings.AllowPublish = True Then cb_CS_Publish.Checked = True
        Catch ex As Exception
        End Try

        cb_EnableIdentifySender.Checked = False
        Try
            If My.Settings.AllowIdentifySender = True Then cb_EnableIdentifySender.Checked = True
        Catch ex As Exception
        End Try

        ' When EnableMMS is off, the text-message box is hidden and unchecked, and SaveSettings
        ' then forces AllowMMS to False.
        If My.Settings.EnableMMS = True Then
            cb_EnableText.Checked = False
            Try
                If My.Settings.AllowMMS = True Then cb_EnableText.Checked = True
            Catch ex As Exception
            End Try
        Else
            cb_EnableText.Checked = False
            cb_EnableText.Visible = False
        End If
        ' The order box is always made visible here. Whether it is enabled is decided by the
        ' service check in Load, TestSettings or SetAllowedFeatures.
        cb_OrderSubmit.Visible = True
        cb_OrderSubmit.Checked = False
        Try
            If My.Settings.AllowOrders = True Then cb_OrderSubmit.Checked = True
        Catch ex As Exception

        End Try
        Try
            ' Builds the font caption from the raw settings, e.g. family Arial and size 10 give
            ' "Arial 10 pt", overwriting the caption Load set from the form font.
            If My.Settings.fontfamily.ToString.Length > 0 And My.Settings.fontsize.ToString.Length > 0 Then
                lblFont.Text = My.Settings.fontfamily.ToString + " " + My.Settings.fontsize.ToString + " pt"
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Writes the sites and options back to My.Settings and persists them with Save at the end. If
    ''' the temp directory cannot be created, it exits before Save, so values already assigned are
    ''' changed only in memory.
    ''' </summary>
    Public Sub SaveSettings()
        StatusLabel.Text = ""
        Dim cnt As Integer = 0

        ' Sites map by position to numbered setting slots: the first site goes to
        ' UserName/Password/WebsiteURL/WebsiteName, the third to UserName3 and so on. Sites after
        ' the tenth match no Case and are not stored.
        For Each SiteSettings As SiteSetting In UserSettings1.Sites
            Dim UserName As String = ""
            Dim Pass As String = ""
            Dim URL As String = ""
            Dim SiteName As String = ""

            cnt += 1
            UserName = SiteSettings.SiteUsername
            Pass = SiteSettings.SitePassword
            URL = SiteSettings.SiteURL
            SiteName = SiteSettings.SiteURL
            ' The display name falls back to the URL when the site has no name.
            If SiteSettings.SiteName.Length > 0 Then SiteName = SiteSettings.SiteName
            My.Settings.passencrypted = True
            Dim myenc As New CS_Encryption
            ' Each password is stored only after CSEncrypt, and passencrypted is set so readers
            ' know the stored values are encrypted.
            Pass = myenc.CSEncrypt(Pass)

            Select Case cnt

                Case 1
                    My.Settings.UserName = UserName
                    My.Settings.Password = Pass
                    My.Settings.WebsiteURL = URL
                    My.Settings.WebsiteName = SiteName
                Case 2
                    My.Settings.UserName2 = UserName
                    My.Settings.Password2 = Pass
                    My.Settings.WebsiteURL2 = URL
                    My.Settings.WebsiteName2 = SiteName
                Case 3
                    My.Settings.UserName3 = UserName
                    My.Settings.Password3 = Pass
                    My.Settings.WebsiteURL3 = URL
                    My.Settings.WebsiteName3 = SiteName
                Case 4
                    My.Settings.UserName4 = UserName
                    My.Settings.Password4 = Pass
                    My.Settings.WebsiteURL4 = URL
                    My.Settings.WebsiteName4 = SiteName
                Case 5
                    My.Settings.UserName5 = UserName
                    My.Settings.Password5 = Pass
                    My.Settings.WebsiteURL5 = URL
                    My.Settings.WebsiteName5 = SiteName
                Case 6
                    My.Settings.UserName6 = UserName
                    My.Settings.Password6 = Pass
                    My.Settings.WebsiteURL6 = URL
                    My.Settings.WebsiteName6 = SiteName
                Case 7
                    My.Settings.UserName7 = UserName
                    My.Settings.Password7 = Pass
                    My.Settings.WebsiteURL7 = URL
                    My.Settings.WebsiteName7 = SiteName
                Case 8
                    My.Settings.UserName8 = UserName
                    My.Settings.Password8 = Pass
                    My.Settings.WebsiteURL8 = URL
                    My.Settings.WebsiteName8 = SiteName
                Case 9
                    My.Settings.UserName9 = UserName
                    My.Settings.Password9 = Pass
                    My.Settings.WebsiteURL9 = URL
                    My.Settings.WebsiteName9 = SiteName
                Case 10
                    My.Settings.UserName10 = UserName
                    My.Settings.Password10 = Pass
                    My.Settings.WebsiteURL10 = URL
                    My.Settings.WebsiteName10 = SiteName
            End Select

        Next

        My.Settings.TempDir = txtTempDir.Text
        My.Settings.PublishCategory = cbCategory.Text
        ' Options are read back from the exact captions GetSettings writes; any other text is
        ' stored as "False".
        If cbSettingShowClosed.Text = "Checked (Show Closed)" Then
            My.Settings.DefaultShowClosed = "True"
        Else
            My.Settings.DefaultShowClosed = "False"

        End If
        If cbSettingOnlyMyClosings.Text = "Checked (Only My Closings)" Then
            My.Settings.OnlyMyClosings = "True"
        Else
            My.Settings.OnlyMyClosings = "False"
        End If
        ' Any caption starting with "No" turns PublishMsg off. Otherwise PublishMsgChecked is True
        ' only for the "(Selected)" caption.
        If cbSettingPublishMsg.Text.StartsWith("No") Then
            My.Settings.PublishMsg = False
        Else
            My.Settings.PublishMsg = True
            My.Settings.PublishMsgChecked = False
            If cbSettingPublishMsg.Text = "Yes - Include Email (msg) in Attachments (Selected)" Then
                My.Settings.PublishMsgChecked = True
            End If
        End If

        Try
            ' The directory is created if missing and then checked again, so a path that cannot be
            ' created disables Return and stops the save.
            If Not System.IO.Directory.Exists(txtTempDir.Text) Then
                System.IO.Directory.CreateDirectory(txtTempDir.Text)
            End If
            If Not System.IO.Directory.Exists(txtTempDir.Text) Then
                StatusLabel.Text = "Temp directory not valid"
                btnSettingReturn.Enabled = False
                Exit Sub
            End If
        Catch
            StatusLabel.Text = "Temp directory not valid"
            btnSettingReturn.Enabled = False
            Exit Sub
        End Try

        My.Settings.CS_SendEmail = cbClosingSiteSendEmail.Checked
        My.Settings.CS_TLSCheck = cbxTLS.Text
        My.Settings.AllowPublish = cb_CS_Publish.Checked

        ' AllowMMS can be True only when EnableMMS is set; SetAllowedFeatures changes EnableMMS
        ' according to the site URL.
        If My.Settings.EnableMMS Then

            Try
                My.Settings.AllowMMS = cb_EnableText.Checked
            Catch ex As Exception
            End Try
        Else
            My.Settings.AllowMMS = False
        End If
        Try
            My.Settings.AllowOrders = cb_OrderSubmit.Checked
        Catch ex As Exception
            My.Settings.AllowOrders = False
        End Try

        Try
            My.Settings.AllowIdentifySender = cb_EnableIdentifySender.Checked
        Catch ex As Exception
        End Try

        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Checks the temp directory, then runs UserSettings1's site test and waits for it. It returns
    ''' True only when SettingsValid is True, and in that case it has already called SaveSettings.
    ''' On failure it shows the message in red and disables Return only when the temp directory is
    ''' invalid.
    ''' </summary>
    Public Function TestSettings() As Boolean
        lblMsg.ForeColor = Color.Black
        StatusLabel.Text = ""
        StatusLabel.Text = "Testing Site Settings."
        Try
            If Not System.IO.Directory.Exists(txtTempDir.Text) Then
                System.IO.Directory.CreateDirectory(txtTempDir.Text)
            End If
            If Not System.IO.Directory.Exists(txtTempDir.Text) Then
                StatusLabel.Text = "Temp directory not valid"
                lblMsg.Text = "Temp directory not valid"
                btnSettingReturn.Enabled = False
                Return False
            End If
        Catch
            StatusLabel.Text = "Temp directory not valid"
            lblMsg.Text = "Temp directory not valid"
            btnSettingReturn.Enabled = False
            Return False
        End Try

        ' TestSettings on UserSettings1 is expected to set TestingComplete when done; this method
        ' only polls for it.
        UserSettings1.TestSettings()

        ' A busy loop that refreshes lblMsg with the progress text and gives up after one minute.
        ' After a timeout the result flags are read in whatever state they are in.
        Dim Timeend As Date = DateAdd(DateInterval.Minute, 1, Now())
        Do Until UserSettings1.TestingComplete
            lblMsg.Text = UserSettings1.SettingStatusMsg
            lblMsg.Refresh()
            If Now() > Timeend Then Exit Do

        Loop
        ' The order box follows the test result: disallowed clears and disables it, and allowed
        ' re-enables it but leaves its check state unchanged.
        If Not UserSettings1.OrderEntry_Allowed Then
            cb_OrderSubmit.Enabled = False
            cb_OrderSubmit.Checked = False
        End If
        If UserSettings1.OrderEntry_Allowed Then
            cb_OrderSubmit.Enabled = True
        End If


        If Not UserSettings1.SettingsValid Then
            StatusLabel.Text = UserSettings1.SettingMsg
            lblMsg.Text = UserSettings1.SettingMsg
            lblMsg.ForeColor = Color.Red
            ' Assigning the function name sets the return value, and Exit Function then returns
            ' False. The MsgBox result is not used.
            TestSettings = False
            MsgBox(UserSettings1.SettingMsg, MsgBoxStyle.OkCancel, "Setting Error")
            Exit Function
        End If
        lblMsg.ForeColor = Color.Green
        TestSettings = True
        btnSettingReturn.Enabled = True
        btnSaveSettings.Enabled = True
        ' A passing test saves at once, so both the Test and Save buttons persist valid settings.
        SaveSettings()
        StatusLabel.Text = "Site Settings Valid. Settings Saved."
        lblMsg.Text = "Site Settings Valid. Settings Saved."
    End Function

    ''' <summary>
    ''' The button is disabled while working to stop a second click. SaveSettings runs again here
    ''' even though a passing TestSettings has already saved.
    ''' </summary>
    Private Sub btnSaveSettings_Click(sender As Object, e As EventArgs) Handles btnSaveSettings.Click
        btnSaveSettings.Enabled = False
        lblMsg.Text = "Saving Settings"
        If TestSettings() = True Then
            SaveSettings()
            StatusLabel.Text = "Settings Saved"
        Else
            StatusLabel.Text = "Save Failed - Site Settings Not Valid"
        End If
        lblMsg.Text = StatusLabel.Text
        btnSaveSettings.Enabled = True
    End Sub

    ''' <summary>
    ''' Upgrade brings previously stored user settings into the current store. The controls are
    ''' refreshed and the settings saved only when a non-empty UserName came across; otherwise
    ''' nothing visible changes.
    ''' </summary>
    Public Sub GetUpgradeSettings()
        Try
            My.Settings.Upgrade()
            If My.Settings.UserName IsNot Nothing Then
                If My.Settings.UserName.ToString.Length > 0 Then
                    If My.Settings.WebsiteURL IsNot Nothing Then
                    End If
                    If My.Settings.TempDir IsNot Nothing Then txtTempDir.Text = My.Settings.TempDir
                    If My.Settings.PublishCategory IsNot Nothing Then cbCategory.Text = My.Settings.PublishCategory
                    If My.Settings.DefaultShowClosed IsNot Nothing Then
                        If My.Settings.DefaultShowClosed = "True" Then
                            DefaultShowClosed = True
                        Else
                            DefaultShowClosed = False
                        End If

                        If DefaultShowClosed Then
                            cbSettingShowClosed.Text = "Checked (Show Closed)"
                        Else
                            cbSettingShowClosed.Text = "Not Checked"
                        End If
                    End If
                    Try
                        If My.Settings.PublishMsg = True Then
                            DefaultPublishMsg = True
                        Else
                            DefaultPublishMsg = False
                        End If

                        If DefaultPublishMsg = True Then
                            cbSettingPublishMsg.Text = "Yes - Include Email (msg) in Attachments (Not Selected)"
                            If My.Settings.PublishMsgChecked Then
                                cbSettingPublishMsg.Text = "Yes - Include Email (msg) in Attachments (Selected)"
                            End If
                        Else
                            cbSettingPublishMsg.Text = "No"
                        End If

                    Catch ex As Exception
                    End Try
                    Try
                        If My.Settings.OnlyMyClosings = "True" Then
                            DefaultOnlyMyClosings = True
                        Else
                            DefaultOnlyMyClosings = False
                        End If

                        If DefaultOnlyMyClosings Then
                            cbSettingOnlyMyClosings.Text = "Checked (Only My Closings)"
                        Else
                            cbSettingOnlyMyClosings.Text = "Not Checked"
                        End If
                    Catch ex As Exception
                    End Try

                    ' Persists the upgraded values so that the next GetSettings reads them
                    ' directly.
                    My.Settings.Save()

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The button stays disabled while TestSettings blocks, which can take up to one minute.
    ''' </summary>
    Private Sub btnTestSettings_Click(sender As Object, e As EventArgs) Handles btnTestSettings.Click
        lblMsg.Text = "Testing Settings"
        btnTestSettings.Enabled = False
        TestSettings()
        btnTestSettings.Enabled = True
    End Sub

    Private Sub CS_Settings_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' Every close reports OK, including closing with the window's close box.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Adds a dark blue "ClosingSite" category and reloads the list, which hides the create button
    ''' because the name now matches. PublishCategory is changed in memory only until a later save.
    ''' </summary>
    Private Sub btnCatCreate_Click(sender As Object, e As EventArgs) Handles btnCatCreate.Click
        Try
            Dim cat As Outlook.Categories = Globals.ThisAddIn.Application.Application.Session.Categories
            Dim newcat As Outlook.Category
            newcat = cat.Add("ClosingSite", Outlook.OlCategoryColor.olCategoryColorDarkBlue, Outlook.OlCategoryShortcutKey.olCategoryShortcutKeyNone)
            InitCategories()
            cbCategory.Text = "ClosingSite"
            My.Settings.PublishCategory = "ClosingSite"

        Catch ex As Exception
            MsgBox("Unable to create category")
        End Try
    End Sub
    Private Sub lblMsg_Click(sender As Object, e As EventArgs) Handles lblMsg.Click

    End Sub

    Private Sub lblFont_Click(sender As Object, e As EventArgs) Handles lblFont.Click

        ' The dialog starts from the form font, or from the saved font when one is stored.
        FontDialog1.ShowColor = False
        FontDialog1.ShowEffects = False
        FontDialog1.ShowHelp = False
        FontDialog1.Font = Me.Font
        ' This check uses > 0 where Load uses > 3, so a short family name is offered to the dialog
        ' but not shown on the label at load.
        If My.Settings.fontfamily.ToString.Length > 0 Then
            Dim savedStyle As FontStyle = [Enum].Parse(GetType(FontStyle), My.Settings.fontstyle, True)
            Dim savedFont As New Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, savedStyle)
            FontDialog1.Font = savedFont
        End If

        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            lblFont.Text = FontDialog1.Font.FontFamily.Name + " " + CStr(FontDialog1.Font.SizeInPoints) + " pt"
            My.Settings.fontfamily = FontDialog1.Font.FontFamily.Name.ToString
            My.Settings.fontsize = FontDialog1.Font.SizeInPoints
            ' CStr on the FontStyle enum stores its numeric value, e.g. Bold | Italic gives "3",
            ' and Enum.Parse reads that back.
            My.Settings.fontstyle = CStr(FontDialog1.Font.Style)
            My.Settings.Save()
            Try
                If My.Settings.fontfamily.ToString.Length > 3 Then
                    Dim savedStyle As FontStyle = [Enum].Parse(GetType(FontStyle), My.Settings.fontstyle, True)
                    Dim savedFont As New Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, savedStyle)
                    lblFont.Font = savedFont
                End If
            Catch ex As Exception
            End Try


        End If


    End Sub

    ''' <summary>
    ''' Decides whether the update link is shown. Installed copies whose path contains "program
    ''' files" or "86" hide it, while per-user paths on C: show it. One specific machine name forces
    ''' it on and shows the path, and the later URL checks can still hide it again because they run
    ''' last.
    ''' </summary>
    Public Sub ShowUpdateButton()
        Try
            lb_UpdateAddin.Visible = False
            Dim executingAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim fullName As String = executingAssembly.Location
            ' CodeBase is a file URI, so it is converted to a local path before the directory name
            ' is taken.
            Dim filePath As New Uri(executingAssembly.CodeBase)
            Dim workingDirectory As String = System.IO.Path.GetDirectoryName(filePath.LocalPath.ToString)
            If workingDirectory.ToLower.Contains("program files") Or workingDirectory.ToLower.Contains("86") Then
                lb_UpdateAddin.Visible = False
            Else
                If workingDirectory.ToLower.Contains("c:\") And workingDirectory.ToLower.Contains("user") Then
                    lb_UpdateAddin.Visible = True
                End If
            End If
            If Environment.MachineName.ToLower.Contains("jalvazo") Then
                StatusLabel.Text = workingDirectory
                lb_UpdateAddin.Visible = True
            End If
            If UserSettings1.txtSiteURL.Text.ToLower.Contains("lannolor") Then
                lb_UpdateAddin.Visible = False
            End If
            ' A site URL without https always hides the link, whatever was decided above.
            If UserSettings1.txtSiteURL.Text.ToLower.Contains("https") = False Then
                lb_UpdateAddin.Visible = False
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The first attempt opens the add-in's deployment manifest through the browser protocol
    ''' handler. If that throws, the vendor web page is opened with the default handler instead. The
    ''' OkCancel answers are not read, so Cancel still proceeds.
    ''' </summary>
    Private Sub lb_UpdateAddin_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lb_UpdateAddin.LinkClicked
        Dim url As String = "https://www.addin-vendor.example/OutlookAddin/ClosingSiteOutlook.vsto"
        Try
            MsgBox("Once the update completes you must restart Outlook!", MsgBoxStyle.OkCancel, "Restart Outlook")
            Process.Start("microsoft-edge:" + url)
        Catch ex As Exception
            url = "https://www.addin-vendor.example/Default.aspx?tabname=Closingsite%20tools"
            Try
                MsgBox("Close Outlook before installing updates!", MsgBoxStyle.OkCancel, "Close Outlook")
                Process.Start(url)

            Catch ex2 As Exception
                MsgBox("Unable to check for updates use your website to check for updates.", MsgBoxStyle.OkCancel, "Update Failed")
            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Clears the stored font so that Load and lblFont_Click fall back to the form font, then shows
    ''' the form font in the caption.
    ''' </summary>
    Private Sub lblSetDefault_Click(sender As Object, e As EventArgs) Handles lblSetDefault.Click
        My.Settings.fontfamily = ""
        My.Settings.fontsize = 0.0
        My.Settings.fontstyle = ""
        My.Settings.Save()
        Try
            lblFont.Text = Me.Font.FontFamily.Name.ToString + " " + CStr(Me.Font.SizeInPoints) + " pt"
            StatusLabel.Text = "Font Setting Reset To Default"
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs on any tab strip click but acts only when the second tab is selected. It first hides or
    ''' disables every feature control, then shows them again based on the site URL.
    ''' </summary>
    Private Sub SetAllowedFeatures(sender As Object, e As EventArgs) Handles TabControl1.Click
        If TabControl1.SelectedIndex = 1 Then
            TabPage3.Visible = False
            cb_CS_Publish.Enabled = False
            cbClosingSiteSendEmail.Enabled = False
            cbClosingSiteSendEmail.Visible = False
            cb_EnableIdentifySender.Enabled = False
            cb_EnableText.Enabled = False
            cb_OrderSubmit.Enabled = False
            cb_OrderSubmit.Visible = False
            lbl_TLS.Visible = False
            cbxTLS.Visible = False

            ' The saved URL shows the tab, but a different URL typed in UserSettings1 wins for the
            ' checks that follow.
            Dim siteurl As String = My.Settings.WebsiteURL
            If siteurl.Length > 0 Then TabPage3.Visible = True
            If siteurl.ToString.ToLower <> UserSettings1.txtSiteURL.Text.ToLower Then siteurl = UserSettings1.txtSiteURL.Text.ToLower
            If Not siteurl.ToLower.Contains("https://") Then
            Else
                TabPage3.Visible = True
                ' For these hosts only Publish and Identify Sender are offered; text messaging is
                ' switched off in My.Settings, which is not saved until SaveSettings runs.
                If siteurl.ToLower.Contains("closingsite.ixlanor.com") Or siteurl.ToLower.Contains("ixlanor") Or siteurl.ToLower.Contains("lannolor.closingsite.com") Then
                    cbClosingSiteSendEmail.Checked = False
                    cbClosingSiteSendEmail.Visible = False
                    cb_OrderSubmit.Checked = False
                    cb_OrderSubmit.Visible = False
                    cb_EnableText.Checked = False
                    cb_EnableText.Visible = False
                    cb_CS_Publish.Visible = True
                    cb_CS_Publish.Enabled = True
                    cb_EnableIdentifySender.Visible = True
                    cb_EnableIdentifySender.Enabled = True

                    My.Settings.EnableMMS = False
                    My.Settings.AllowMMS = False
                Else
                    ' For other https hosts, text messaging is enabled, all boxes are shown, and
                    ' order entry is then decided by the same host check and service call that
                    ' Load uses.
                    My.Settings.EnableMMS = True
                    cb_CS_Publish.Enabled = True
                    cb_CS_Publish.Visible = True
                    cbClosingSiteSendEmail.Visible = True
                    cbClosingSiteSendEmail.Enabled = True
                    cb_EnableText.Enabled = True
                    cb_EnableText.Visible = True
                    cb_EnableIdentifySender.Enabled = True
                    cb_EnableIdentifySender.Visible = True
                    cb_OrderSubmit.Visible = True
                    lbl_TLS.Visible = True
                    cbxTLS.Visible = True
                    Try
                        If My.Settings.WebsiteURL.ToString.Length > 0 Then
                            If siteurl.ToLower.Contains("secure.lormevik.com") Then
                                cb_OrderSubmit.Enabled = True
                            Else
                                Dim Service As New CS_WebService.CS_Outlook2019
                                Service.Url = siteurl + "/CS_Outlook2019.asmx"
                                Try
                                    Dim msg As String = ""
                                    cb_OrderSubmit.Enabled = Service.OrderEntry_Allowed(msg)
                                    If cb_OrderSubmit.Enabled = False Then
                                        cb_OrderSubmit.Checked = False
                                    End If
                                Catch ex As Exception
                                    cb_OrderSubmit.Enabled = False
                                    cb_OrderSubmit.Checked = False
                                End Try

                            End If
                        End If
                    Catch ex As Exception
                    End Try

                End If

            End If

        End If

    End Sub

End Class
