' Loads the saved login, site address and display preferences from application settings into the
' form's fields. A specific site is chosen from ten numbered slots, and values are pulled forward
' from an earlier installation while the login is still the placeholder pair. GetSettings has to
' run first, because GetClosings and GetDocumentTemplates build the web service address from WSUrl
' and log in with Username and Password. Those two methods check the login once, tracked by
' UserValidated, then fill the file grid from MyFiles and the template dropdown from
' DocumentTemplates. Option Compare Text makes every string = comparison here case-insensitive,
' including the site URL match and the "True", "USERNAME" and "PASSWORD" checks.
Option Compare Text

Partial Public Class Publish
    Inherits System.Windows.Forms.Form

#Region " Private Vars "
#End Region
#Region "Setup"
    ''' <summary>
    ''' Looks for the saved slot whose URL equals SiteURL, trying slots 1 through 10 in order. The
    ''' first match copies that slot's user name and password (decrypted when passencrypted is set)
    ''' and its URL into WSUrl, then returns. If no slot matches, the fields keep whatever
    ''' GetSettings loaded. For example, with SiteURL equal only to WebsiteURL3, slots 1 and 2 fail
    ''' the equality test and slot 3 supplies the credentials.
    ''' </summary>
    Public Sub SetSite(SiteURL As String)
        Try
            ' Each slot sits in its own Try, so a slot whose URL setting is Nothing makes .Length
            ' throw and is skipped, and the search moves on to the next slot instead of ending.
            If My.Settings.WebsiteURL.Length > 0 Then
                If My.Settings.WebsiteURL.ToString = SiteURL Then
                    Username = My.Settings.UserName
                    Password = My.Settings.Password
                    ' The single passencrypted flag governs every slot, so all ten passwords are
                    ' treated the same way.
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL
                    ' Exit Sub stops at the first match, so a URL saved in two slots always
                    ' resolves to the lower-numbered one.
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL2.Length > 0 Then
                If My.Settings.WebsiteURL2.ToString = SiteURL Then
                    Username = My.Settings.UserName2
                    Password = My.Settings.Password2
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL2
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL3.Length > 0 Then
                If My.Settings.WebsiteURL3.ToString = SiteURL Then
                    Username = My.Settings.UserName3
                    Password = My.Settings.Password3
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL3
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL4.Length > 0 Then
                If My.Settings.WebsiteURL4.ToString = SiteURL Then
                    Username = My.Settings.UserName4
                    Password = My.Settings.Password4
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL4
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL5.Length > 0 Then
                If My.Settings.WebsiteURL5.ToString = SiteURL Then
                    Username = My.Settings.UserName5
                    Password = My.Settings.Password5
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL5
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL6.Length > 0 Then
                If My.Settings.WebsiteURL6.ToString = SiteURL Then
                    Username = My.Settings.UserName6
                    Password = My.Settings.Password6
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL6
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL7.Length > 0 Then
                If My.Settings.WebsiteURL7.ToString = SiteURL Then
                    Username = My.Settings.UserName7
                    Password = My.Settings.Password7
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL7
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL8.Length > 0 Then
                If My.Settings.WebsiteURL8.ToString = SiteURL Then
                    Username = My.Settings.UserName8
                    Password = My.Settings.Password8
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL8
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL9.Length > 0 Then
                If My.Settings.WebsiteURL9.ToString = SiteURL Then
                    Username = My.Settings.UserName9
                    Password = My.Settings.Password9
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL9
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL10.Length > 0 Then
                If My.Settings.WebsiteURL10.ToString = SiteURL Then
                    Username = My.Settings.UserName10
                    Password = My.Settings.Password10
                    If My.Settings.passencrypted Then
                        Dim decr As New CS_Encryption
                        Password = decr.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL10
                    ' Slot 10 is the last one checked; falling through it leaves Username,
                    ' Password and WSUrl unchanged.
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads slot 1 as the default login and migrates older settings while that login is still the
    ''' placeholder pair. It then switches to the slot matching SetWebsite when one is set, and
    ''' finally reads the temp folder and the checkbox defaults.
    ''' </summary>
    Public Sub GetSettings(Optional Test As Boolean = True)
        ' Slot 1's values are loaded first, so they stay in effect when SetWebsite is empty or
        ' matches no slot.
        If Not My.Settings.UserName Is Nothing Then
            Username = My.Settings.UserName
            Password = My.Settings.Password
            If My.Settings.passencrypted Then
                Dim decr As New CS_Encryption
                Password = decr.CSDecrypt(Password)
            End If
            WSUrl = My.Settings.WebsiteURL
        End If
        If SetWebsite.Length > 0 Then
            Try
                ' "USERNAME" and "PASSWORD" are the placeholder pair, so migration runs only while
                ' both are still present. Both sides of And are evaluated, and any exception
                ' during migration is ignored.
                If Username = "USERNAME" And Password = "PASSWORD" Then
                    GetUpgradeSettings()
                End If
            Catch ex As Exception

            End Try
            ' SetSite runs after the migration check, so a matching slot overrides both the slot 1
            ' values and anything GetUpgradeSettings just copied in.
            SetSite(SetWebsite)
        Else
            Try
                If Username = "USERNAME" And Password = "PASSWORD" Then
                    GetUpgradeSettings()
                End If
            Catch ex As Exception

            End Try

        End If
        TempDir = My.Settings.TempDir

        If My.Settings.DefaultShowClosed = "True" Then
            DefaultShowClosed = True
        Else
            DefaultShowClosed = False
        End If


        ' An empty temp folder setting falls back to a fixed folder on drive C.
        If TempDir.ToString.Length = 0 Then
            TempDir = "C:\CS_Temp"
        End If
        PublishCategory = My.Settings.PublishCategory
        If My.Settings.DefaultShowClosed = "True" Then
            DefaultShowClosed = True
        Else
            DefaultShowClosed = False
        End If
        ' PublishMsg and PublishMsgChecked are read as Booleans. DefaultShowClosed and
        ' OnlyMyClosings are strings compared with "True", case-insensitively here, so "true" also
        ' counts.
        If My.Settings.PublishMsg Then
            DefaultPublishMsg = True
        Else
            DefaultPublishMsg = False
        End If
        If My.Settings.PublishMsgChecked Then
            PublishMsgChecked = True
        Else
            PublishMsgChecked = False
        End If
        If My.Settings.OnlyMyClosings = "True" Then
            DefaultOnlyMyClosings = True
        Else
            DefaultOnlyMyClosings = False
        End If
        ' Only the OnlyMyClosings default is pushed into a checkbox by this method; the other
        ' values are only stored in fields.
        cb_OnlyMyClosings.Checked = DefaultOnlyMyClosings
    End Sub
    ''' <summary>
    ''' Calls My.Settings.Upgrade, which copies user settings kept from an earlier installation into
    ''' the current settings. It then reloads the fields from them and saves, but only when the
    ''' upgraded settings hold a non-empty user name.
    ''' </summary>
    Public Sub GetUpgradeSettings()
        Try

            My.Settings.Upgrade()
            'Don't rerun if user has logged in and made changes
            If Not My.Settings.UserName Is Nothing Then
                ' With an empty user name, nothing is copied into the fields and Save is not
                ' called.
                If My.Settings.UserName.ToString.Length > 0 Then
                    Username = My.Settings.UserName
                    Password = My.Settings.Password
                    If Not My.Settings.WebsiteURL Is Nothing Then
                        WSUrl = My.Settings.WebsiteURL
                    End If
                    If Not My.Settings.TempDir Is Nothing Then
                        TempDir = My.Settings.TempDir
                    End If
                    If Not My.Settings.DefaultShowClosed Is Nothing Then
                        If My.Settings.DefaultShowClosed = "True" Then
                            DefaultShowClosed = True
                        Else
                            DefaultShowClosed = False
                        End If
                    End If
                    ' PublishMsg and OnlyMyClosings get their own Try blocks, so a failure reading
                    ' one still lets the rest load and Save run.
                    Try
                        If My.Settings.PublishMsg Then
                            DefaultPublishMsg = True
                        Else
                            DefaultPublishMsg = False
                        End If
                        If My.Settings.PublishMsgChecked Then
                            PublishMsgChecked = True
                        Else
                            PublishMsgChecked = False
                        End If
                    Catch ex As Exception

                    End Try
                    Try
                        If My.Settings.OnlyMyClosings = "True" Then
                            DefaultOnlyMyClosings = True
                        Else
                            DefaultOnlyMyClosings = False
                        End If
                    Catch ex As Exception

                    End Try
                    ' Save persists the upgraded values, so they are kept for later runs.
                    My.Settings.Save()

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "Buttons"
    ''' <summary>
    ''' Sets the dialog result before closing, so code that showed this form with ShowDialog
    ''' receives OK; the Cancel handler mirrors this with Cancel.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region
#Region "Functions"
    ''' <summary>
    ''' Logs in once if needed, then asks the web service for the files matching the search box and
    ''' the two checkboxes, and binds the first table of MyFiles to the grid. Any exception,
    ''' including a network failure, is reported in the status bar.
    ''' </summary>
    Public Sub GetClosings()
        ' The status text is cleared first, so a message left by an earlier call does not linger
        ' after a successful load.
        ToolStripStatusLabel1.Text = ""
        'Add Startup Validation
        Try
            Dim C As New CS_WebService.CS_Outlook2019
            ' The page name is appended here, so WSUrl must hold the service folder address
            ' without the page name.
            C.Url = WSUrl & "/CS_Outlook2019.asmx"
            Dim res As Boolean
            Dim newdoc As Integer = -1
            Dim error_string As String = ""
            Dim search As String = ""
            Dim showclosed As String = "N"
            Dim onlymyclosings As String = "N"
            ' UserValidated is shared with GetDocumentTemplates, so after one successful
            ' ckUserLogin neither method checks the login again on this form.
            If UserValidated = False Then
                Dim result As Boolean
                Dim _response As String = ""

                result = C.ckUserLogin(Username, Password, _response)

                ' On a failed login the method exits before querying files, and UserValidated
                ' stays False so the next call tries again.
                If result = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If
            ' An empty search box leaves search as ""; otherwise the text is trimmed before
            ' sending.
            If txtSearch.Text.Length > 0 Then
                search = Trim(txtSearch.Text)
            End If

            ' The service takes these flags as "Y" or "N" strings rather than Booleans, and both
            ' default to "N".
            If cbShowClosed.Checked Then
                showclosed = "Y"
            End If
            If cb_OnlyMyClosings.Checked Then
                onlymyclosings = "Y"
            End If

            res = C.GetFileList201910(Username, Password, search, showclosed, onlymyclosings, newdoc, error_string, MyFiles)
            ' With column generation off, the grid shows only its predefined columns, each filled
            ' from its DataPropertyName in the table.
            DG_FileList.AutoGenerateColumns = False
            DG_FileList.DataSource = MyFiles.Tables(0)

            ' Binding selects the first row by default; clearing the selection means no file
            ' starts selected.
            DG_FileList.ClearSelection()

        Catch ex As Exception
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining Transactions/Files"
        End Try

    End Sub
    ''' <summary>
    ''' Fetches the document templates once, adds two fixed entries, and binds the sorted list to
    ''' the template dropdown. The template names also go into arrDocumentTemplates.
    ''' </summary>
    Public Sub GetDocumentTemplates()

        Try

            ' A populated dropdown means the templates were already loaded, so the web service is
            ' not called again.
            If dd_DocTemplate.Items.Count > 0 Then
                Exit Sub
            End If

            Dim C As New CS_WebService.CS_Outlook2019
            C.Url = WSUrl & "/CS_Outlook2019.asmx"

            Dim res As Boolean
            Dim newdoc As Integer
            Dim error_string As String

            If UserValidated = False Then
                Dim result2 As Boolean
                Dim _response As String = ""

                result2 = C.ckUserLogin(Username, Password, _response)

                If result2 = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If

            newdoc = -1
            error_string = ""

            res = C.GetDocumentTemplates(Username, Password, newdoc, error_string, DocumentTemplates)

            ' The extra Sort column sets the display order: server templates get 2, while the two
            ' added rows get 0 and 1 so they appear above them.
            DocumentTemplates.Tables(0).Columns.Add("Sort", GetType(Integer))
            For Each val As DataRow In DocumentTemplates.Tables(0).Rows
                val("Sort") = 2
            Next

            ' AcceptChanges marks the Sort edits as unchanged before the two fixed rows are added.
            DocumentTemplates.Tables(0).AcceptChanges()
            ' The replace-existing entry gets id -1 and sort 1, which places it second.
            Dim newrow As DataRow = DocumentTemplates.Tables(0).NewRow()
            newrow("Document_Template_Id") = -1
            newrow("DocumentTemplate") = "REPLACE EXISTING DOCUMENT"
            newrow("Sort") = 1
            DocumentTemplates.Tables(0).Rows.Add(newrow)

            ' The prompt entry gets id 0 and sort 0, so it sorts to the top.
            Dim newrow2 As DataRow = DocumentTemplates.Tables(0).NewRow()
            newrow2("Document_Template_Id") = 0
            newrow2("DocumentTemplate") = "Select Document Template"
            newrow2("Sort") = 0
            DocumentTemplates.Tables(0).Rows.Add(newrow2)

            ' The fixed rows are added to the table even when the call reports failure, but the
            ' dropdown is bound only when res is True.
            If res = True Then

                Dim dv As System.Data.DataView
                dv = New System.Data.DataView(DocumentTemplates.Tables(0))
                Dim dg As DataGridView
                dg = New DataGridView
                dg.AutoGenerateColumns = True
                dg.Visible = False
                Me.Controls.Add(dg)
                Dim bs As New BindingSource
                bs.DataSource = dv
                dg.DataSource = bs
                ' Sorting by Sort and then DocumentTemplate orders, for example, server templates
                ' "Lease" and "Deed" as: the prompt (0), the replace entry (1), then "Deed" and
                ' "Lease" (both 2, alphabetical).
                bs.Sort = "Sort,  DocumentTemplate "
                dd_DocTemplate.DataSource = bs
                ' Setting the selected value to 0 matches the prompt row's id.
                dd_DocTemplate.SelectedValue = 0
            End If

            ' arrDocumentTemplates follows the table's own order, not the sorted view: server
            ' templates first, then the replace entry, then the prompt.
            arrDocumentTemplates.Clear()
            For Each row In DocumentTemplates.Tables(0).Rows
                arrDocumentTemplates.Add(row("DocumentTemplate").ToString)
            Next

        Catch ex As Exception
            ' Any failure, whether in the service call or in the table edits, is reported in the
            ' status bar.
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining Document Templates"
        End Try

    End Sub
#End Region
#Region "Variables"

#End Region

End Class
