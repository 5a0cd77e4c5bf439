' Runs the publish wizard that files the current Outlook mail and its attachments against a file
' picked from DG_FileList. SetClosing stores the chosen id and enables the publish buttons. Each
' button sets the publish-mode flags and calls ShowPanel, which reloads the task, party and
' document lists when the selection changed and then switches tab pages. On the attachment page,
' SetAttachments and ApplyTemplate1 move per-attachment settings between the controls and the
' tbAttachements row at the grid's selected index, with SetTemplateAccess asking the web service
' which users may see the document. Viewing the mail itself converts it to PDF, trying HTML first
' and RTF second. Option Compare Text makes every plain = and <> string comparison here
' case-insensitive, so "n", "Y " after Trim and ".PDF" all match their literals.
Option Compare Text

Imports System.Windows.Forms
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Resources
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Ribbon
Imports System.Threading
Imports Outlook = Microsoft.Office.Interop.Outlook

Partial Public Class Publish
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Copies the defaults of the template chosen in dd_DocTemplate into the attachment controls
    ''' and the selected tbAttachements row. It runs only while the attachment tab (index 1) is
    ''' showing and SkipTemplateApply is off; SetAttachments sets that flag for rows the user has
    ''' already edited. FileName becomes the title only when the template asks for it. Both early
    ''' exits leave DocTemplateSelected True, and only a pass that reaches the end of the loop
    ''' resets it.
    ''' </summary>
    Sub ApplyTemplate1(ByVal FileName As String)
        If TabControl1.SelectedIndex = 1 And Not SkipTemplateApply Then
            DocTemplateSelected = True
            ' ShowPanel resets the combo to 0 after a new file is chosen, so 0 or less means no
            ' template and nothing is applied.
            If dd_DocTemplate.SelectedValue <= 0 Then
                Exit Sub
            End If
            For Each row As System.Data.DataRow In DocumentTemplates.Tables(0).Rows
                If row("Document_Template_Id") = dd_DocTemplate.SelectedValue Then
                    ' txtDocTemplate holds the id that was last applied. Picking the same template
                    ' again, for example 12 when the box already reads "12", exits before any
                    ' field the user may have changed is overwritten.
                    If IsNumeric(txtDocTemplate.Text.ToString) Then
                        If dd_DocTemplate.SelectedValue = txtDocTemplate.Text.ToString Then

                            Exit Sub
                        End If
                    End If
                    txtDocTemplate.Text = dd_DocTemplate.SelectedValue
                    Dim attachTitle As String
                    ' For communication templates the title comes from the mail subject. For other
                    ' templates it comes from the template's friendly name.
                    If row("Integration_id").ToString.ToLower = "communication" Or row("FileFriendlyName").ToString.ToLower = "communication" Then
                        txtAttachTitle1.Text = CurMail.Subject.ToString
                    Else
                        attachTitle = row("FileFriendlyName").ToString
                        Try
                            ' If FileName is Nothing, the Length check throws, and the catch keeps
                            ' the friendly name as the title.
                            If row("Document_Name_Default").ToString = "Filename" And FileName.Length > 0 Then
                                attachTitle = FileName
                            End If
                        Catch ex As Exception

                        End Try
                        txtAttachTitle1.Text = attachTitle
                    End If
                    ' Only "Y", after trimming and ignoring case, checks the notify box. Any other
                    ' value, including empty or DBNull, clears it.
                    Dim tmpNotify As String = Trim(row("Fax_Notify").ToString)
                    If tmpNotify = "Y" Then
                        cbNotify1.Checked = True
                    Else
                        cbNotify1.Checked = False
                    End If
                    ' Category overwrites the notes only when it is non-empty, so notes already
                    ' typed survive templates that have no category.
                    If row("Category").ToString.Length > 0 Then
                        txtNotes1.Text = row("Category").ToString
                    End If
                    ' The template's LinkEvent is matched against task titles, ignoring case. On a
                    ' match, the task and template are recorded on the current attachment row.
                    ' AcceptChanges marks that row as unchanged afterwards.
                    If row("LinkEvent").ToString.Length > 0 Then
                        Dim x As Integer
                        Dim tmpEvent As String = row("LinkEvent").ToString
                        For x = 0 To cbCompleteTask1.Items.Count - 1
                            ' This runs on every pass, so when no title matches, the combo is left
                            ' on the last task.
                            cbCompleteTask1.SelectedIndex = cbCompleteTask1.Items.Count - 1
                            Dim drv As DataRowView = cbCompleteTask1.Items(x)
                            Dim str As String = drv("Title")
                            If str.ToString.ToLower = tmpEvent.ToString.ToLower Then
                                cbCompleteTask1.SelectedIndex = x
                                ' The grid's selected row index is used directly as the row index
                                ' into tbAttachements, so the two must stay in the same order.
                                ' With no selected row this throws.
                                Dim index As Int32 = DG_Attachements.SelectedRows(0).Index
                                Dim drEA As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(index)
                                drEA.DocumentTemplate = dd_DocTemplate.SelectedValue
                                drEA.CompleteTaskName = cbCompleteTask1.Items(cbCompleteTask1.SelectedIndex)("Title")
                                drEA.CompleteTask = cbCompleteTask1.SelectedValue
                                drEA.AcceptChanges()
                                Exit For
                            End If
                        Next
                    End If
                    Dim tmpSecure As String = row("Secure").ToString
                    ' Eligible users are fetched only once a file is selected, because
                    ' lblClosing_id then holds a numeric id.
                    If IsNumeric(lblClosing_id.Text) Then
                        SetTemplateAccess(row("Document_Template_Id"), lblClosing_id.Text, tmpSecure)
                    End If
                    ' Only "N" marks the attachment not secure; any other value, including empty,
                    ' marks it secure. This runs after SetTemplateAccess, so it overrides whatever
                    ' that call set on cbAttachSecure.
                    If tmpSecure = "N" Then
                        Dim index As Int32 = DG_Attachements.SelectedRows(0).Index
                        Dim drEA As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(index)
                        drEA.IsSecure = False
                        cbAttachSecure.Checked = False
                    Else
                        Dim index As Int32 = DG_Attachements.SelectedRows(0).Index
                        Dim drEA As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(index)
                        drEA.IsSecure = True
                        cbAttachSecure.Checked = True
                    End If

                    'Convert to PDF
                    Try
                        ' A DBNull ConvertPDF cannot be cast to Boolean. The cast throws, and the
                        ' catch leaves the row's ConvertPDF as it was.
                        Dim convertPDF As Boolean = row("ConvertPDF")

                        Dim index As Int32 = DG_Attachements.SelectedRows(0).Index
                        Dim drEA As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(index)
                        drEA.ConvertPDF = convertPDF
                        ' Attachments that are already PDFs are never queued for conversion,
                        ' whatever the template says.
                        If drEA.Attachement_Name.ToLower.EndsWith(".pdf") Then
                            drEA.ConvertPDF = False
                        End If
                    Catch ex As Exception

                    End Try
                    ' Only the first template row with a matching id is applied.
                    Exit For
                End If

            Next
            DocTemplateSelected = False
        End If
    End Sub
    ''' <summary>
    ''' Asks the web service which users may access this template for this file. Every access
    ''' checkbox is unchecked, then each returned user found in the list is checked. The ids are
    ''' joined as, for example, "5,9" into txtDocAccess and the selected row's DocAccess. Any
    ''' exception, including having no selected attachment row, only sets a status message.
    ''' </summary>
    Public Sub SetTemplateAccess(ByVal Document_Template_Id As Integer, ByVal Closing_id As Integer, ByVal Secure As String)
        cbDocAccess1.ClearSelected()
        Try
            Dim WS As New OutlookAddIn2.CS_WebService.CS_Outlook2019
            WS.Url = WSUrl & "/CS_Outlook2019.asmx"
            ' Login is checked only until it succeeds once. After that, UserValidated skips the
            ' extra round trip on later calls.
            If UserValidated = False Then
                Dim msgout As String = ""
                Dim Validate As Boolean = WS.ckUserLogin(Username, Password, msgout)
                If Validate = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If
            Dim ClosingUserId As Integer = -1
            Dim ClosingUserTitle As String = ""
            Dim ds As System.Data.DataSet = Nothing
            Dim ok As Boolean = WS.GetTemplateAccess(Username, Password, Closing_id, Document_Template_Id, ClosingUserId, ClosingUserTitle, ds)
            ' The Secure flag can only clear cbAttachSecure here. Any matched user below sets it
            ' again.
            If Secure = "N" Then
                cbAttachSecure.Checked = False
            End If
            If ok Then
                'Uncheck all
                Dim i As Integer
                For i = 0 To cbDocAccess1.Items.Count - 1
                    cbDocAccess1.SetItemChecked(i, False)
                Next
                txtDocAccess.Text = ""
                'check as user eligables
                For Each row As System.Data.DataRow In ds.Tables(0).Rows
                    ' Users returned by the service but missing from cbDocAccess1 are skipped, so
                    ' they are not added to DocAccess.
                    For i = 0 To cbDocAccess1.Items.Count - 1
                        Dim drv As DataRowView = cbDocAccess1.Items(i)
                        Dim UserId As Integer = drv("Userid")
                        If UserId = row("userid") Then
                            If txtDocAccess.Text.Length > 0 Then txtDocAccess.Text += ","
                            txtDocAccess.Text += row("userid").ToString
                            cbDocAccess1.SetItemChecked(i, True)
                            cbAttachSecure.Checked = True
                        End If
                    Next
                Next
                Dim index As Int32 = DG_Attachements.SelectedRows(0).Index
                Dim drEA As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(index)
                drEA.DocAccess = txtDocAccess.Text
            End If
        Catch ex As Exception
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining File Tasks"
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the combo on every click to a fresh copy of the first TaskList table, so the list
    ''' reflects that table's current rows. Failures, such as a missing table, are ignored.
    ''' </summary>
    Private Sub cbEmailCompleteTask_Click(sender As Object, e As EventArgs) Handles cbEmailCompleteTask.Click
        Try
            Dim dt As System.Data.DataTable = TaskList.Tables(0).Copy
            cbEmailCompleteTask.DataSource = dt
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Acts only when exactly one file row is selected, taking the id from cell 0 and the display
    ''' name from cell 1. The attachment buttons are enabled only when the mail has attachments.
    ''' SelectedClosingChanged makes the next ShowPanel call reload the lists for the new file.
    ''' </summary>
    Public Sub SetClosing()
        Try
            If DG_FileList.SelectedRows.Count = 1 Then
                Me.Text = "LOADING PLEASE WAIT"
                lblClosing_id.Text = DG_FileList.SelectedRows(0).Cells(0).Value
                lblSelectedFile.Text = DG_FileList.SelectedRows(0).Cells(1).Value
                btnPubEmail.Enabled = True
                If AttachementCnt > 0 Then
                    btnPubAttachement.Enabled = True
                    btnPubBoth.Enabled = True
                End If
                Me.Text = "Publishing to " & lblSelectedFile.Text
                SelectedClosingChanged = True
                If btnPubBoth.Enabled Then
                    btnPubBoth.Focus()
                Else
                    btnPubEmail.Focus()
                End If
            Else
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DG_FileList_Click(sender As Object, e As EventArgs) Handles DG_FileList.Click
        SetClosing()
    End Sub
    Public Sub SetDocumentName(ByVal Docname As String)
        Me.Text = Docname
    End Sub
    ''' <summary>
    ''' Converts the current mail to a PDF in TempDir and returns its path, or "" on failure. The
    ''' mail is saved as HTML into a time-stamped subfolder and converted. If that conversion fails,
    ''' the RTF route is tried. The subfolder is deleted on every path.
    ''' </summary>
    Public Function SaveMSGtoPDF() As String
        If Not Directory.Exists(TempDir) Then
            Directory.CreateDirectory(TempDir)
        End If

        Dim FileName As String = "Email.msg"
        ' With TempDir "C:\Temp" and a stamp such as 2024010203040567, the PDF goes to
        ' "C:\Temp\Email_2024010203040567.pdf" and the scratch folder is
        ' "C:\Temp\2024010203040567". The trailing-backslash check below keeps the separator from
        ' being doubled.
        Dim dirName As String = Format(Now, "yyyMMddhhmmssfff")

        Dim filePath As String
        Dim dirPath As String
        If TempDir.EndsWith("\") Then
            filePath = TempDir & "Email_" & dirName & ".pdf"
            dirPath = TempDir & dirName
        Else
            filePath = TempDir & "\Email_" & dirName & ".pdf"
            dirPath = TempDir & "\" & dirName
        End If
        If Not Directory.Exists(dirPath) Then Directory.CreateDirectory(dirPath)
        Dim htmlPath As String = dirPath & "\Email.html"
        ' The old file is removed first, so the File.Exists check after SaveAs only succeeds if
        ' this save actually wrote the file.
        If File.Exists(htmlPath) Then File.Delete(htmlPath)
        CurMail.SaveAs(htmlPath, Outlook.OlSaveAsType.olHTML)
        If File.Exists(htmlPath) Then
            Dim exe As New GemBoxPDF
            If exe.ConvertFile(htmlPath, filePath) Then
                Try
                    If Directory.Exists(dirPath) Then Directory.Delete(dirPath, True)
                Catch ex As Exception
                End Try
                Return filePath
            Else
                ' The fallback writes into the same scratch folder and deletes it itself. It
                ' returns the same PDF path on success, so filePath is returned here.
                If SaveMSGtoPDFUsingDoc(dirPath, filePath).ToString.Length > 0 Then
                    Try
                        If Directory.Exists(dirPath) Then Directory.Delete(dirPath, True)
                    Catch ex As Exception
                    End Try
                    Return filePath
                Else

                    Try
                        If Directory.Exists(dirPath) Then Directory.Delete(dirPath, True)
                    Catch ex As Exception
                    End Try
                    Return ""
                End If

            End If
        Else

            Try
                If Directory.Exists(dirPath) Then Directory.Delete(dirPath, True)
            Catch ex As Exception
            End Try
            Return ""
        End If
    End Function
    ''' <summary>
    ''' The RTF step of the conversion: it saves the mail as Email.rtf in MsgFolder and converts
    ''' that to PDFFile. It deletes MsgFolder in every outcome, so callers must not expect the
    ''' folder afterwards. It returns PDFFile on success and "" otherwise.
    ''' </summary>
    Public Function SaveMSGtoPDFUsingDoc(ByVal MsgFolder As String, ByVal PDFFile As String) As String
        Dim HtmlPath As String = MsgFolder & "\Email.rtf"
        If File.Exists(HtmlPath) Then File.Delete(HtmlPath)
        CurMail.SaveAs(HtmlPath, Outlook.OlSaveAsType.olRTF)
        If File.Exists(HtmlPath) Then
            Dim exe As New GemBoxPDF
            If exe.ConvertFile(HtmlPath, PDFFile) Then
                Try
                    If Directory.Exists(MsgFolder) Then Directory.Delete(MsgFolder, True)
                Catch ex As Exception
                End Try
                Return PDFFile
            Else

                Try
                    If Directory.Exists(MsgFolder) Then Directory.Delete(MsgFolder, True)
                Catch ex As Exception
                End Try
                Return ""
            End If

        Else

            Try
                If Directory.Exists(MsgFolder) Then Directory.Delete(MsgFolder, True)
            Catch ex As Exception
            End Try
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Opens the selected attachment row for viewing. An Attachement_id of -1 stands for the mail
    ''' itself, which is converted to PDF and shown in the viewer. Real attachments are saved to
    ''' TempDir and opened there. If the viewer fails, the file is opened with the system's default
    ''' program through Process.Start.
    ''' </summary>
    Private Sub btnViewFile_Click(sender As Object, e As EventArgs) Handles btnViewFile.Click
        Dim Index As Int32 = DG_Attachements.SelectedRows(0).Index
        Dim drEA As DataSet1.tbAttachementsRow =
            EmailData.tbAttachements.Rows(Index)
        If drEA.Attachement_id = -1 Then
            Dim pdf As New PDFViewer
            Dim buff As String = SaveMSGtoPDF()
            If buff.Length > 0 And System.IO.File.Exists(buff) Then
                Try
                    Try
                        pdf.Text = CurMail.Subject.ToString
                    Catch ex As Exception
                    End Try
                    Try
                        pdf.LoadDocumentPDF(buff)
                        pdf.Show()
                        pdf.BringToFront()
                    Catch ex As Exception
                        Process.Start(buff)
                    End Try
                Catch ex As Exception
                    Process.Start(buff)
                End Try
            Else
                MsgBox("Error Converting Email to PDF", MsgBoxStyle.OkOnly, "Msg To PDF")
            End If
        End If
        If drEA.Attachement_id >= 0 Then

            Dim filename As String = CurMail.Attachments.Item(drEA.Attachement_id).FileName
            ' InStrRev finds the last dot, so "Report.v2.PDF" yields ".pdf", and a name with no
            ' dot yields "".
            Dim extensionIndex As Int32 = InStrRev(filename, ".", -1, CompareMethod.Text)
            If extensionIndex > 0 Then
                filename = Mid(filename, extensionIndex).ToLower
            Else
                filename = ""
            End If
            If filename = ".msg" Then
                MsgBox("Cannot open/view attached emails from Publish.", MsgBoxStyle.OkOnly, "Cannot Open Emails")
                Exit Sub
            End If
            Dim displayname As String = CurMail.Attachments.Item(drEA.Attachement_id).DisplayName
            ' All occurrences of the extension are removed, ignoring case, so a display name of
            ' "Report.pdf" becomes the viewer title "Report".
            displayname = Trim(Replace(displayname, filename, "", 1,, CompareMethod.Text))
            If Not Directory.Exists(TempDir) Then
                Directory.CreateDirectory(TempDir)
            End If
            ' Path.GetFileName drops any directory part, so the saved copy stays directly in
            ' TempDir. An empty, "." or ".." name is refused before saving.
            Dim attachFileName As String = Path.GetFileName(CurMail.Attachments.Item(drEA.Attachement_id).FileName)
            If attachFileName.Length = 0 OrElse attachFileName = "." OrElse attachFileName = ".." Then
                MsgBox("Cannot open/view this attachment from Publish.", MsgBoxStyle.OkOnly, "Cannot Open Attachment")
                Exit Sub
            End If
            Dim BuffFile As String = TempDir & "\" & attachFileName
            ' The old copy is deleted first so that SaveAsFile writes the current attachment
            ' rather than meeting an existing file.
            If File.Exists(BuffFile) Then File.Delete(BuffFile)
            Dim newfile As String = TempDir & "\" & attachFileName
            CurMail.Attachments.Item(drEA.Attachement_id).SaveAsFile(newfile)
            If filename.ToLower = ".pdf" And File.Exists(newfile) Then
                Try
                    Dim myPDFViewer As New PDFViewer
                    myPDFViewer.TopMost = True
                    myPDFViewer.LoadDocumentPDF(newfile)
                    Try
                        myPDFViewer.Text = displayname
                    Catch ex As Exception
                    End Try
                    myPDFViewer.Show()
                Catch ex As Exception
                    Process.Start(newfile)
                End Try
            Else
                Process.Start(newfile)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches the wizard to the named page. Tab indices are 0 for files, 1 for attachments, 2 for
    ''' email and 3 for publish. "Settings" and any other name match no case, so only CurrentPanel
    ''' and AcceptButton change.
    ''' </summary>
    Public Sub ShowPanel(ByVal PName As String)
        ' After a new file is chosen, its tasks, parties and existing documents are reloaded. The
        ' template and task combos are then reset to 0, so ApplyTemplate1 applies nothing until a
        ' real template is picked.
        If SelectedClosingChanged Then
            GetTaskList(lblClosing_id.Text)
            GetClosingParties(lblClosing_id.Text)
            GetExistingClosingDocs()
            SelectedClosingChanged = False
            dd_DocTemplate.SelectedValue = 0
            cbCompleteTask1.SelectedValue = 0
            cbEmailCompleteTask.SelectedValue = 0
        End If
        CurrentPanel = PName

        ' AcceptButton is cleared first so that Enter triggers the search only on the file list
        ' page.
        AcceptButton = Nothing
        Select Case PName
            Case "Publish"
                TabControl1.SelectedIndex = 3
                SetPublishInfo()
            Case "Closings"
                TabControl1.SelectedIndex = 0
                txtSearch.Focus()
                AcceptButton = btnSearch
                ' The grid is stretched to fill the form, with a 40-pixel right margin and a
                ' bottom edge 10 pixels above the status strip.
                DG_FileList.Width = Me.Width - DG_FileList.Left - 40
                DG_FileList.Height = StatusStrip1.Top - DG_FileList.Top - 10
            Case "Attachment1"
                SetAttachments()
                TabControl1.SelectedIndex = 1
            Case "Email"
                TabControl1.SelectedIndex = 2
        End Select
    End Sub
    ''' <summary>
    ''' Restores the attachment controls from the tbAttachements row at the grid's selected index.
    ''' AttachIndex is used only when the grid has no selected row.
    ''' </summary>
    Public Sub SetAttachments(Optional ByVal AttachIndex As Integer = 0)

        Try
            'reset all
            Dim i As Integer

            For i = 0 To cbDocAccess1.Items.Count - 1
                cbDocAccess1.SetItemChecked(i, False)
            Next
        Catch ex As Exception
        End Try


        cbDocAccess1.SelectedIndices.Clear()
        Try
            ' The height grows by 23 pixels per attachment, giving 46 for one and 115 for four. It
            ' is capped at 138, which is also used for a count of 0.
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
        If TabControl1.SelectedIndex = 1 Then DG_Attachements.Width = Me.Width - DG_Attachements.Left - 50
        Try
            AttachIndex = DG_Attachements.SelectedRows(0).Index
        Catch ex As Exception

        End Try
        Try
            Dim drEA As DataSet1.tbAttachementsRow =
       EmailData.tbAttachements.Rows(AttachIndex)
            Try 'load access group
                ' SettingAccess is raised while boxes are checked in code and lowered afterwards,
                ' even if parsing fails. A DocAccess of "5,9" checks users 5 and 9. A non-numeric
                ' entry throws and stops the remaining entries from being checked.
                SettingAccess = True
                If drEA.DocAccess.ToString <> "" Then
                    Dim intUserId As Integer
                    Dim UserAccess() As String = drEA.DocAccess.ToString.Split(",")
                    For Each itm As String In UserAccess
                        intUserId = itm
                        Dim i As Integer
                        For i = 0 To cbDocAccess1.Items.Count - 1
                            Dim drv As DataRowView = cbDocAccess1.Items(i)
                            Dim userid As Integer = drv("Userid")
                            If userid = intUserId Then
                                cbDocAccess1.SetItemChecked(i, True)
                                Exit For
                            End If
                        Next
                    Next
                End If
            Catch ex As Exception

            End Try
            SettingAccess = False
            Try
                ' Rows the user has edited set SkipTemplateApply, which blocks ApplyTemplate1 from
                ' overwriting their values.
                If drEA.UserEditedData Then
                    SkipTemplateApply = True
                Else
                    SkipTemplateApply = False
                End If
            Catch ex As Exception

            End Try
            Try
                ' PDF conversion can be offered only for the RTF, Word, Excel and TIFF extensions
                ' listed below. If the attachment lookup throws, cbConvertPDF keeps its previous
                ' state.
                Dim FileExt As String = CurMail.Attachments.Item(drEA.Attachement_id).FileName
                Dim extensionIndex As Int32 = InStrRev(FileExt, ".", -1, CompareMethod.Text)
                If extensionIndex > 0 Then
                    FileExt = Mid(FileExt, extensionIndex).ToLower
                Else
                    FileExt = ""
                End If
                Dim Lbltitle As String = lblAttachmentName.Text
                Dim ConvertPDFOK = False
                If FileExt = ".rtf" Then ConvertPDFOK = True
                If FileExt = ".docx" Then ConvertPDFOK = True
                If FileExt = ".doc" Then ConvertPDFOK = True
                If FileExt = ".xls" Then ConvertPDFOK = True
                If FileExt = ".xlsx" Then ConvertPDFOK = True
                If FileExt = ".tif" Then ConvertPDFOK = True
                If FileExt = ".tiff" Then ConvertPDFOK = True
                cbConvertPDF.Enabled = ConvertPDFOK
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Publishes both the mail and its attachments, starting on the attachment page. Every email
    ''' row is marked for publishing.
    ''' </summary>
    Private Sub btnPubBoth_Click(sender As Object, e As EventArgs) Handles btnPubBoth.Click
        PublishEmail = False
        PublishBoth = True
        PublishAttachments = False
        PrevPanel = "Closings"
        ShowPanel("Attachment1")
        For Each drE As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
            drE.PublishEmail = True
        Next
    End Sub

    ''' <summary>
    ''' Publishes only the mail. Email rows are marked for publishing and every attachment row is
    ''' unmarked.
    ''' </summary>
    Private Sub btnPubEmail_Click(sender As Object, e As EventArgs) Handles btnPubEmail.Click
        PublishEmail = True
        PublishBoth = False
        PublishAttachments = False
        PrevPanel = "Closings"
        ShowPanel("Email")
        For Each drE As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
            drE.PublishEmail = True
        Next
        For Each drEA As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
            drEA.PublishAttachement = False
        Next
    End Sub

    ''' <summary>
    ''' Returns to the file list page.
    ''' </summary>
    Private Sub btnSettingReturn_Click(sender As Object, e As EventArgs)
        ShowPanel("Closings")
    End Sub

    ''' <summary>
    ''' No case in ShowPanel matches "Settings", so the tab page stays where it is.
    ''' </summary>
    Private Sub btnSettings_Click(sender As Object, e As EventArgs)
        ShowPanel("Settings")
    End Sub

    ''' <summary>
    ''' Publishes attachments only, so every email row is unmarked. Unlike the other two modes,
    ''' PrevPanel is left unchanged.
    ''' </summary>
    Private Sub btnPubAttachement_Click(sender As Object, e As EventArgs) Handles btnPubAttachement.Click
        PublishEmail = False
        PublishBoth = False
        PublishAttachments = True
        ShowPanel("Attachment1")
        For Each drE As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
            drE.PublishEmail = False
        Next

    End Sub

    Private Sub btnAttachBack_Click(sender As Object, e As EventArgs) Handles btnAttachBack.Click
        ' Validate and EndEdit commit any pending grid edit into tbAttachements before the page is
        ' left.
        Me.Validate()
        Me.TbAttachementsBindingSource.EndEdit()
        ShowPanel("Closings")
    End Sub

    Private Sub BtnEmailBack_Click(sender As Object, e As EventArgs) Handles BtnEmailBack.Click
        ' Goes back to the attachment page only when the current mode included attachments.
        If PublishBoth Or PublishAttachments Then
            ShowPanel("Attachment1")
        Else
            ShowPanel("Closings")
        End If
    End Sub

    Private Sub btnConfirmPublish_Click(sender As Object, e As EventArgs) Handles btnConfirmPublish.Click
        ' The complete button stays disabled while PublishClosingInformation runs, and is enabled
        ' again afterwards.
        bntPubComplete.Enabled = False
        PublishClosingInformation()
        bntPubComplete.Enabled = True
    End Sub

    Private Sub btnEmailContinue_Click(sender As Object, e As EventArgs) Handles btnEmailContinue.Click
        ShowPanel("Publish")
    End Sub

    Private Sub btnPublishBack_Click(sender As Object, e As EventArgs) Handles btnPublishBack.Click
        ' Modes that include the mail go back to the email page; attachment-only publishing goes
        ' back to the attachment page.
        If PublishEmail Or PublishBoth Then
            ShowPanel("Email")
        Else
            ShowPanel("Attachment1")
        End If
    End Sub

    Private Sub btnClose1_Click(sender As Object, e As EventArgs) Handles btnClose1.Click
        ClosePublish()
    End Sub
    Public Sub ClosePublish()
        ' Setting DialogResult to OK lets a ShowDialog caller see success. Close also ends the
        ' form when it was shown modelessly.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
