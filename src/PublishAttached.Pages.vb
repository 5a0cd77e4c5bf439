' Option Compare Text makes every = comparison of strings in this file case-insensitive, so
' template flags such as "Y"/"N" and file extensions match in any case. The form's partial class
' picks a closing from a filterable file list, then loads that closing's tasks, parties and
' existing documents from the CS_Outlook2019 web service. It applies document templates to the
' attachment selected in DG_Attachements and switches between tab panels. Selecting a file sets
' SelectedClosingChanged, and ShowPanel uses that flag to reload all three lists once. Attachment
' settings are written to EmailData.tbAttachements, using the grid's selected row index as the
' table row index, so grid order and table order must stay the same.
Option Compare Text

Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.IO
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports GemBox

Partial Public Class PublishAttached
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads the parties for a closing into the cbDocAccess1 checklist and collects the ids of the
    ''' internal parties into InternalUsers. It then gives every attachment row that list as its
    ''' access and marks it secure. This replaces any access already set per attachment. For
    ''' example, parties 5 (internal), 7 and 9 (internal) give InternalUsers "5,9".
    ''' </summary>
    Public Sub GetClosingParties(ByVal Closing_id As Integer)

        Try
            ' A new service proxy is built on every call, with a 180000 ms (three minute) timeout.
            Dim TestServer As New CS_WebService.CS_Outlook2019
            TestServer.Url = WSUrl + "/CS_Outlook2019.asmx"
            TestServer.Timeout = 180000


            Dim ckLogin As Boolean

            ' Login is checked only until it succeeds once, because UserValidated stays True
            ' afterwards. On a failed login the method leaves with the lists unbound.
            If UserValidated = False Then
                Dim msg1 As String = ""
                ckLogin = TestServer.ckUserLogin(Username, Password, msg1)

                If ckLogin = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If

            Dim UserId As Integer
            Dim ReturnCode As Boolean
            Dim Msg As String

            UserId = -1
            Msg = ""
            ' ClosingParties is passed to the service call, and its first table is read afterwards
            ' for binding.
            ReturnCode = TestServer.GetClosingParties(Username, Password, Closing_id, UserId, Msg, ClosingParties)

            If ReturnCode Then
                cbDocAccess1.DataSource = ClosingParties.Tables(0)
                cbDocAccess1.DisplayMember = "Name2"
                cbDocAccess1.ValueMember = "UserId"

                InternalUsers = ""
                For Each pdr As DataRow In ClosingParties.Tables(0).Rows
                    ' Only rows whose InternalRole is True are added, and the first id has no
                    ' leading comma.
                    If pdr.Item("InternalRole") = True Then
                        If InternalUsers.Length = 0 Then
                            InternalUsers = pdr.Item("Userid")
                        Else
                            InternalUsers += "," & pdr.Item("Userid")
                        End If
                    End If
                Next

                ' Every attachment starts as secure, with access limited to the internal users.
                For Each dr As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
                    dr.DocAccess = InternalUsers
                    dr.IsSecure = 1
                Next

            Else
                MsgBox("error returning party list")
            End If

        Catch ex As Exception
            ' Any failure, including in binding or in the attachment loop, is reported only in the
            ' status strip.
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining Parties"
        End Try
    End Sub
    ''' <summary>
    ''' Fills DD_ExistingDocs with the closing's published documents so one can be chosen for
    ''' replacement. There is no Try here, so a non-numeric lblClosing_id or a failed service call
    ''' throws to the caller.
    ''' </summary>
    Public Sub GetExistingClosingDocs()
        Dim Closing_Id As Integer = CInt(lblClosing_id.Text)

        Dim SPC As New CS_WebService.CS_Outlook2019
        SPC.Url = WSUrl + "/CS_Outlook2019.asmx"
        SPC.Timeout = 180000

        Dim UserId As Integer
        Dim ReturnCode As Boolean
        Dim Msg As String

        UserId = -1
        Msg = ""
        ReturnCode = SPC.GetFileDocuments(Username, Password, Closing_Id, UserId, Msg, OutlookDataDS)

        If ReturnCode Then

            ' The first table is renamed so that it can be looked up by name below. SelectDocName
            ' is added as the display text.
            OutlookDataDS.Tables(0).TableName = "Documents"
            OutlookDataDS.Tables("Documents").Columns.Add("SelectDocName", GetType(System.String))

            For Each rw In OutlookDataDS.Tables("Documents").Rows
                Dim [cdate] As Date = rw("CreatedDate")
                ' The display text joins the name, the creation date as month/day/two-digit year,
                ' and the creating user.
                rw("SelectDocName") = rw("DocumentName").ToString & " published " & Format([cdate], "M/d/yy") & " by " & rw("CreatedByUser")
            Next

            ' A placeholder row with id -1 is appended last. Selecting -1 below leaves no real
            ' document chosen by default.
            Dim addRow As DataRow = OutlookDataDS.Tables("Documents").NewRow
            addRow("DocumentName") = "Select Document To Replace"
            addRow("SelectDocName") = "Select Document To Replace"
            addRow("CS_Document_id") = -1
            OutlookDataDS.Tables("Documents").Rows.Add(addRow)

            DD_ExistingDocs.DataSource = OutlookDataDS.Tables("Documents")
            DD_ExistingDocs.DisplayMember = "SelectDocName"
            DD_ExistingDocs.ValueMember = "CS_Document_id"
            DD_ExistingDocs.SelectedValue = -1
        Else
            MsgBox("error calling website for file data.")
        End If

    End Sub
    ''' <summary>
    ''' Loads the closing's tasks into TaskList and binds cbCompleteTask1 to the first table. It
    ''' uses the same one-time login check as GetClosingParties.
    ''' </summary>
    Public Sub GetTaskList(ByVal Closing_id As Integer)

        Try
            Dim TestServer As New CS_WebService.CS_Outlook2019
            TestServer.Url = WSUrl + "/CS_Outlook2019.asmx"
            TestServer.Timeout = 180000

            Dim ckLogin As Boolean

            If UserValidated = False Then
                Dim msg1 As String = ""
                ckLogin = TestServer.ckUserLogin(Username, Password, msg1)

                If ckLogin = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If

            Dim UserId As Integer = -1
            Dim Msg As String = ""
            Dim ReturnCode As Boolean
            ReturnCode = TestServer.GetCompleteTasks(Username, Password, Closing_id, UserId, Msg, TaskList)

            ' A blank task with Closing_Event_id 0 is appended even when ReturnCode is False.
            ' Being the last row, it is what ApplyTemplate1 falls back to when no task title
            ' matches.
            Dim tasknew As DataRow = TaskList.Tables(0).NewRow
            tasknew("Closing_Event_id") = 0
            tasknew("Title") = ""
            TaskList.Tables(0).Rows.Add(tasknew)

            If ReturnCode = True Then
                Dim TaskDTable As DataTable
                TaskDTable = TaskList.Tables(0)
                cbCompleteTask1.DataSource = TaskDTable
                cbCompleteTask1.SelectedValue = 0
            End If

        Catch ex As Exception
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining File Tasks"
        End Try
    End Sub
    ''' <summary>
    ''' Filters the file list as the user types, and keeps the selected closing in step with the
    ''' first visible match.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If isInitializing Then Exit Sub

        ' Surrounding text is trimmed and wrapped in wildcards. For example, "Smith " becomes
        ' PrimaryDisplay Like '%Smith%', and empty text becomes '%%', which matches every row with
        ' a value.
        MyFiles.Tables(0).DefaultView.RowFilter = "PrimaryDisplay Like '%" + EscapeLikeValue(Trim(txtSearch.Text)) + "%'"

        DG_FileList.ClearSelection()
        DG_FileList.DataSource = MyFiles.Tables(0).DefaultView
        If DG_FileList.Rows.Count >= 1 Then
            DG_FileList.Rows(0).Selected = True

            Try
                If DG_FileList.SelectedRows.Count = 1 Then

                    ' Column 0 of the grid holds the closing id and column 1 holds the file's
                    ' display name.
                    lblClosing_id.Text = DG_FileList.SelectedRows(0).Cells(0).Value
                    lblSelectedFile.Text = DG_FileList.SelectedRows(0).Cells(1).Value

                    btnPubAttachement.Enabled = True

                    Me.Text = "Publishing to " & lblSelectedFile.Text
                    ' Setting this flag makes the next ShowPanel call reload the tasks, parties
                    ' and documents for the new closing.
                    SelectedClosingChanged = True
                End If
            Catch ex As Exception

            End Try
        End If
        Try
            ' With no match the closing id becomes -1, and the flag still forces a reload on the
            ' next panel change.
            If DG_FileList.Rows.Count = 0 Then
                lblClosing_id.Text = -1
                lblSelectedFile.Text = ""
                Me.Text = "Select File"
                SelectedClosingChanged = True
            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Copies the chosen template's defaults into the attachment panel and into the selected
    ''' attachment row. These defaults are name, notify, notes, linked task, access, security and
    ''' PDF conversion. It runs only on tab 1, and SkipTemplateApply blocks it for rows the user has
    ''' edited. DocTemplateSelected is True while the template is being applied.
    ''' </summary>
    Public Sub ApplyTemplate1(ByVal FileName As String)


        'set document properties when document is selected and document template id matches
        'changed from using attach index to selected panel,

        If TabControl1.SelectedIndex <> 1 Then Exit Sub
        If SkipTemplateApply Then Exit Sub
        DocTemplateSelected = True

        ' A SelectedValue of zero or less means no template has been chosen.
        If dd_DocTemplate.SelectedValue <= 0 Then Exit Sub

        For Each dr As DataRow In DocumentTemplates.Tables(0).Rows
            If (dr.Item("Document_Template_Id") = dd_DocTemplate.SelectedValue) Then
                'match 

                If IsNumeric(txtDocTemplate.Text.ToString) Then
                    ' If txtDocTemplate already holds this template id, the template was applied
                    ' before. Leaving here keeps later edits from being overwritten when the same
                    ' selection event fires again.
                    If dd_DocTemplate.SelectedValue = txtDocTemplate.Text.ToString Then
                        Exit Sub
                    End If
                End If

                txtDocTemplate.Text = dd_DocTemplate.SelectedValue

                Dim FriendlyName As String = dr.Item("FileFriendlyName").ToString
                Try
                    ' When the template's default name is "Filename", the passed file name
                    ' replaces the friendly name. If FileName is Nothing, the error is swallowed
                    ' and the friendly name stays.
                    If dr.Item("Document_Name_Default").ToString = "Filename" And FileName.Length > 0 Then
                        FriendlyName = FileName
                    End If
                Catch Exx As Exception

                End Try

                txtAttachTitle1.Text = FriendlyName


                Dim Notify = Trim(dr.Item("Fax_Notify").ToString())
                If Notify = "Y" Then
                    cbNotify1.Checked = True
                Else
                    cbNotify1.Checked = False
                End If


                ' An empty Category leaves any notes already typed.
                If dr.Item("Category").ToString.Length > 0 Then
                    txtNotes1.Text = dr.Item("Category").ToString
                End If

                If dr.Item("LinkEvent").ToString.Length > 0 Then

                    Dim eventname As String = dr.Item("LinkEvent").ToString

                    ' Looks for the task whose title matches LinkEvent, ignoring case. Each pass
                    ' first selects the last item, so when nothing matches, the blank task added
                    ' by GetTaskList stays selected.
                    For cntr As Integer = 0 To cbCompleteTask1.Items.Count - 1
                        cbCompleteTask1.SelectedIndex = cbCompleteTask1.Items.Count - 1
                        Dim drv As DataRowView
                        drv = cbCompleteTask1.Items(cntr)

                        Dim nm As String = drv.Item("Title")
                        If nm.ToString.ToLower = eventname.ToString.ToLower Then
                            cbCompleteTask1.SelectedIndex = cntr

                            ' The grid's selected row index is used as the tbAttachements index.
                            ' With no selected row, SelectedRows(0) throws, and this method has no
                            ' Try around it.
                            Dim dgr = DG_Attachements.SelectedRows(0)
                            Dim pindex = dgr.Index

                            Dim dr1 As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(pindex)
                            dr1.DocumentTemplate = dd_DocTemplate.SelectedValue
                            dr1.CompleteTaskName = cbCompleteTask1.Items(cbCompleteTask1.SelectedIndex).Item("Title")
                            dr1.CompleteTask = cbCompleteTask1.SelectedValue
                            ' AcceptChanges commits the template, task name and task id on this
                            ' row.
                            dr1.AcceptChanges()

                            Exit For
                        End If

                    Next

                End If

                Dim secure As String = dr.Item("Secure").ToString


                If IsNumeric(lblClosing_id.Text) Then
                    ' The template's access list is fetched only when the label holds a numeric
                    ' closing id. It is not fetched when the label is empty.
                    SetTemplateAccess(dr.Item("Document_Template_Id"), lblClosing_id.Text, secure)
                End If

                ' Only "N" in any case turns security off. Any other value, including an empty
                ' one, marks the attachment secure.
                If secure = "N" Then
                    Dim pdr = DG_Attachements.SelectedRows(0)
                    Dim pindex = pdr.Index

                    Dim RowView As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(pindex)
                    RowView.IsSecure = False
                    cbAttachSecure.Checked = False
                Else
                    Dim pdr = DG_Attachements.SelectedRows(0)
                    Dim pindex = pdr.Index

                    Dim RowView As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(pindex)
                    RowView.IsSecure = True
                    cbAttachSecure.Checked = True
                End If

                Try
                    ' The template's ConvertPDF is copied to the row, but files already ending in
                    ' .pdf are never converted. If the value cannot be read as Boolean, the row
                    ' keeps its previous setting.
                    Dim ConvertPDF As Boolean = dr.Item("ConvertPDF")

                    Dim pdr = DG_Attachements.SelectedRows(0)
                    Dim pindex = pdr.Index
                    Dim RowView As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(pindex)
                    RowView.ConvertPDF = ConvertPDF
                    If RowView.Attachement_Name.ToLower.EndsWith(".pdf") Then
                        RowView.ConvertPDF = 0
                    End If
                Catch ex As Exception

                End Try

                Exit For
            End If

        Next


        DocTemplateSelected = False


    End Sub
    ''' <summary>
    ''' Checks the parties the template grants access to and stores them as a comma-separated
    ''' DocAccess on the selected attachment. Ids are listed in the order the service returns them.
    ''' For example, returned ids 9 and 4 give "9,4".
    ''' </summary>
    Public Sub SetTemplateAccess(ByVal Document_Template_Id As Integer, Closing_id As Integer, Secure As String)


        cbDocAccess1.ClearSelected()

        Try
            Dim TestServer As New CS_WebService.CS_Outlook2019
            TestServer.Url = WSUrl + "/CS_Outlook2019.asmx"
            TestServer.Timeout = 180000

            Dim ckLogin As Boolean

            If UserValidated = False Then
                Dim msg1 As String = ""
                ckLogin = TestServer.ckUserLogin(Username, Password, msg1)

                If ckLogin = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If

            Dim UserId As Integer
            Dim ReturnCode As Boolean
            Dim Msg As String

            UserId = -1
            Msg = ""

            Dim dsi As DataSet = Nothing
            ReturnCode = TestServer.GetTemplateAccess(Username, Password, Closing_id, Document_Template_Id, UserId, Msg, dsi)


            ' Security is unchecked for "N" before access is loaded. Any party match below checks
            ' it again, so a non-empty access list wins.
            If Secure = "N" Then
                cbAttachSecure.Checked = False
            End If


            If ReturnCode Then

                ' All parties are unchecked first, so the template's list replaces any earlier
                ' choice rather than adding to it.
                For drx As Integer = 0 To cbDocAccess1.Items.Count - 1
                    cbDocAccess1.SetItemChecked(drx, False)
                Next

                txtDocAccess.Text = ""

                For Each dr As DataRow In dsi.Tables(0).Rows

                    For cbx As Integer = 0 To cbDocAccess1.Items.Count - 1
                        Dim cbrow As DataRowView = cbDocAccess1.Items(cbx)
                        Dim drid As Integer = cbrow.Item("Userid")

                        ' Returned ids that are not in the party checklist are ignored, and they
                        ' do not appear in txtDocAccess.
                        If drid = dr.Item("userid") Then
                            If txtDocAccess.Text.Length > 0 Then
                                txtDocAccess.Text += ","
                            End If
                            txtDocAccess.Text += dr.Item("userid").ToString
                            cbDocAccess1.SetItemChecked(cbx, True)

                            cbAttachSecure.Checked = True
                        End If

                    Next
                Next

                Dim pdr = DG_Attachements.SelectedRows(0)
                Dim pindex = pdr.Index

                Dim RowView As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(pindex)
                RowView.DocAccess = txtDocAccess.Text

            End If

        Catch ex As Exception
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining File Tasks"
        End Try


    End Sub
    ''' <summary>
    ''' Rebinds the email task combo to a copy of the task table on each click. The copy gives it a
    ''' selection separate from cbCompleteTask1. The previous choice is restored when it still
    ''' exists.
    ''' </summary>
    Private Sub cbEmailCompleteTask_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEmailCompleteTask.Click
        Try
            Dim TaskDTable As DataTable
            Dim prevValue As Object = cbEmailCompleteTask.SelectedValue
            TaskDTable = TaskList.Tables(0).Copy
            cbEmailCompleteTask.DataSource = TaskDTable
            If prevValue IsNot Nothing Then cbEmailCompleteTask.SelectedValue = prevValue

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Takes the closing id and name from the single selected grid row and flags the closing as
    ''' changed. It does nothing when zero or several rows are selected.
    ''' </summary>
    Public Sub SetClosing()
        Try


            If DG_FileList.SelectedRows.Count = 1 Then
                Me.Text = "LOADING PLEASE WAIT"

                lblClosing_id.Text = DG_FileList.SelectedRows(0).Cells(0).Value
                lblSelectedFile.Text = DG_FileList.SelectedRows(0).Cells(1).Value

                btnPubAttachement.Enabled = True

                Me.Text = "Publishing to " & lblSelectedFile.Text
                SelectedClosingChanged = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DG_FileList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG_FileList.Click
        SetClosing()
    End Sub


    Public Sub SetDocumentName(ByVal Docname As String)
        Me.Text = Docname
    End Sub
    ''' <summary>
    ''' Opens the selected attachment. An existing .pdf opens in PDFViewer; anything else is started
    ''' with the system's default program.
    ''' </summary>
    Private Sub btnViewFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewFile.Click

        Dim pdr = DG_Attachements.SelectedRows(0)
        Dim pindex = pdr.Index

        Dim RowView As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(pindex)

        ' A negative Attachement_id marks a row with no file to show.
        If RowView.Attachement_id < 0 Then Exit Sub

        ' stage email attachement
        Dim AttachPath As String = RowView.Type

        ' The extension is taken from the last dot of Type. For example, "a.b.PDF" gives ".pdf",
        ' and a name with no dot gives "".
        Dim p1 As Integer = InStrRev(AttachPath, ".")

        If p1 > 0 Then
            AttachPath = Mid(AttachPath, p1).ToLower
        Else
            AttachPath = ""
        End If

        Dim DocName1 As String = RowView.DocumentName.ToString
        ' The extension is removed from the document name for the viewer's title. For example,
        ' "Deed.pdf" becomes "Deed".
        DocName1 = Trim(Replace(DocName1, AttachPath, ""))

        If AttachPath.ToLower = ".pdf" And System.IO.File.Exists(RowView.Attachement_Name) Then
            Dim tform As New PDFViewer
            tform.LoadDocumentPDF(RowView.Attachement_Name)
            Try
                tform.Text = DocName1
            Catch ex As Exception

            End Try

            tform.Show()
        Else
            System.Diagnostics.Process.Start(RowView.Attachement_Name)
        End If

    End Sub
    ''' <summary>
    ''' Switches to a named panel, after first reloading closing data if the closing changed. The
    ''' label text is converted to the Integer parameters, so "-1" loads nothing for a real closing.
    ''' </summary>
    Public Sub ShowPanel(ByVal PName As String)
        If SelectedClosingChanged = True Then
            GetTaskList(lblClosing_id.Text)
            GetClosingParties(lblClosing_id.Text)
            GetExistingClosingDocs()
            SelectedClosingChanged = False
            ' Zero resets the template, task and email task selections to their blank or
            ' placeholder entries.
            dd_DocTemplate.SelectedValue = 0
            cbCompleteTask1.SelectedValue = 0
            cbEmailCompleteTask.SelectedValue = 0
        End If



        CurrentPanel = PName
        Me.AcceptButton = Nothing
        ' Panel names map to tabs: Closings 0, Attachment1 1, Email 2, Publish 3. Any other name,
        ' such as "Settings", only records CurrentPanel and clears AcceptButton.
        Select Case PName
            Case "Publish"
                TabControl1.SelectedIndex = 3
                SetPublishInfo()
            Case "Closings"
                TabControl1.SelectedIndex = 0
                txtSearch.Focus()
                Me.AcceptButton = btnSearch

                ' The file grid is stretched to the form, leaving margins on the right and above
                ' the status strip.
                DG_FileList.Width = Me.Width - (DG_FileList.Left + 40)
                DG_FileList.Height = (StatusStrip1.Top - DG_FileList.Top) - 10


            Case "Attachment1"
                SetAttachments()
                TabControl1.SelectedIndex = 1
            Case "Email"
                TabControl1.SelectedIndex = 2
        End Select
    End Sub
    ''' <summary>
    ''' Refreshes the attachment panel for the grid's selected row. It restores that row's access
    ''' checks, decides whether templates may overwrite it, and enables PDF conversion by extension.
    ''' The selected grid row takes priority over AttachIndex, which is used only when no row is
    ''' selected.
    ''' </summary>
    Public Sub SetAttachments(Optional ByVal AttachIndex As Integer = 0)

        Try
            For drx As Integer = 0 To cbDocAccess1.Items.Count - 1
                cbDocAccess1.SetItemChecked(drx, False)
            Next
        Catch ex As Exception

        End Try
        cbDocAccess1.SelectedIndices.Clear()

        Try

            ' The grid grows by 23 pixels per attachment, from 46 for one up to 138. Five or more
            ' attachments, and zero, all get 138.
            Select Case AttachementCnt
                Case 1
                    DG_Attachements.Height = 46
                Case 2
                    DG_Attachements.Height = 69
                Case 3
                    DG_Attachements.Height = 92
                Case 4
                    DG_Attachements.Height = 115
                Case Else
                    DG_Attachements.Height = 138
            End Select


        Catch ex As Exception

        End Try

        If TabControl1.SelectedIndex = 1 Then
            DG_Attachements.Width = Me.Width - (DG_Attachements.Left + 50)
        End If

        Try
            AttachIndex = DG_Attachements.SelectedRows(0).Index
        Catch ex As Exception

        End Try

        Try
            Dim RowView As DataSet1.tbAttachementsRow
            RowView = EmailData.tbAttachements.Rows(AttachIndex)


            Try
                ' SettingAccess is True only while checks are restored from saved data.
                SettingAccess = True
                If RowView.DocAccess.ToString <> "" Then
                    Dim p As String() = RowView.DocAccess.ToString.Split(",")

                    For Each s As String In p
                        ' A non-numeric id throws here. The catch below then stops restoring the
                        ' remaining ids.
                        Dim Id As Integer = s
                        'aka userid
                        For cbx As Integer = 0 To cbDocAccess1.Items.Count - 1
                            Dim cbrow As DataRowView = cbDocAccess1.Items(cbx)
                            Dim drid As Integer = cbrow.Item("Userid")
                            If drid = Id Then
                                cbDocAccess1.SetItemChecked(cbx, True)
                                Exit For
                            End If
                        Next
                    Next
                End If

            Catch ex As Exception

            End Try
            SettingAccess = 0


            Try
                ' Rows the user has edited block ApplyTemplate1, so template defaults do not
                ' overwrite manual changes.
                If RowView.UserEditedData = True Then
                    SkipTemplateApply = True
                Else
                    SkipTemplateApply = False
                End If
            Catch ex As Exception

            End Try

            Try
                ' stage email attachement
                Dim AttachPath As String = RowView.Type

                Dim p1 As Integer = InStrRev(AttachPath, ".")

                If p1 > 0 Then
                    AttachPath = Mid(AttachPath, p1).ToLower
                Else
                    AttachPath = ""
                End If

                Dim DocName1 As String = lblAttachmentName.Text

                ' Only rtf, txt, doc, docx, xls, xlsx, tif and tiff files can be converted to PDF.
                ' For example, ".pdf" leaves the option disabled.
                Dim AllowConvert As Boolean = False
                If AttachPath = ".rtf" Then AllowConvert = True
                If AttachPath = ".txt" Then AllowConvert = True
                If AttachPath = ".docx" Then AllowConvert = True
                If AttachPath = ".doc" Then AllowConvert = True
                If AttachPath = ".xls" Then AllowConvert = True
                If AttachPath = ".xlsx" Then AllowConvert = True
                If AttachPath = ".tif" Then AllowConvert = True
                If AttachPath = ".tiff" Then AllowConvert = True

                cbConvertPDF.Enabled = AllowConvert
            Catch ex As Exception

            End Try

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Chooses publishing both email and attachments, opens the attachment panel, and marks every
    ''' email row for publishing.
    ''' </summary>
    Private Sub btnPubBoth_Click(ByVal sender As Object, ByVal e As EventArgs)
        PublishEmail = False
        PublishBoth = True
        PublishAttachments = False
        PrevPanel = "Closings"
        ShowPanel("Attachment1")

        For Each dr As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
            dr.PublishEmail = True
        Next

    End Sub
    ''' <summary>
    ''' Chooses email-only publishing, opens the email panel, and clears PublishAttachement on every
    ''' attachment row.
    ''' </summary>
    Private Sub btnPubEmail_Click(ByVal sender As Object, ByVal e As EventArgs)
        PublishEmail = True
        PublishBoth = False
        Me.PublishAttachments = False
        PrevPanel = "Closings"
        ShowPanel("Email")


        For Each dr As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
            dr.PublishEmail = True
        Next


        For Each dr As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
            dr.PublishAttachement = False
        Next

    End Sub

    Private Sub btnSettingReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel("Closings")
    End Sub

    ''' <summary>
    ''' "Settings" matches no case in ShowPanel, so the current tab stays as it is.
    ''' </summary>
    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As EventArgs)
        ShowPanel("Settings")

    End Sub

End Class
