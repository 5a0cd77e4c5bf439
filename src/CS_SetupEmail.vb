' Lets the user pick a closing file from the web service, loads that file's parties, email
' templates and documents into OutlookDataDS, binds them to two grids and a combo box, and on OK
' downloads the ticked documents into a new temp folder. Load either uses a preset
' Selected_Closing_id or opens SelectFile, and both paths end in OutlookFileData. That method must
' run before SetTemplate, the OK button or template filtering, because they read the "Parties",
' "Documents" and TemplateEmails tables it fills. Choosing a template runs SetTemplate, which
' clears every To, CC and document tick, re-ticks the ones the server lists, and fills subject,
' body, completed tasks and extra addresses into public fields. FilteringList is raised while
' FilterTemplateList rebinds the combo, so the selection events that rebinding fires do not apply
' a template.
Option Compare Text

Imports System.IO
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports GemBox
Imports GemBox.Document.Templating
Imports GemBox.Document
Imports System.Text
Imports System.ComponentModel

Public Class CS_SetupEmail

    ''' <summary>
    ''' Kept as text: an empty value tells Load to prompt with SelectFile instead of loading
    ''' directly. The value is sent with every service call for documents, file data and templates.
    ''' </summary>
    Public Selected_Closing_id As String = ""
    ''' <summary>
    ''' Replaced by OutlookFileData through the service call's ByRef argument. Both grids bind to
    ''' its "Parties" and "Documents" tables, so ticks made in a grid land in these rows.
    ''' </summary>
    Public OutlookDataDS As DataSet
    ''' <summary>
    ''' Cleared at the start of SelectFile and used, trimmed, as the first part of the download
    ''' folder name.
    ''' </summary>
    Public FileNbr As String = ""
    Public AdditionalEmails As String = ""
    ''' <summary>
    ''' Holds the full paths of saved files, in step with arrDocumentAttachmentsId: entry n of each
    ''' list describes the same download. Both lists are cleared together at every OK.
    ''' </summary>
    Public arrDocumentAttachments As New ArrayList
    Public arrDocumentAttachmentsId As New ArrayList

    Public Closing_id As Integer = 0
    ''' <summary>
    ''' Holds the tasks returned by the template call, separated by "^".
    ''' </summary>
    Public CompletedTasks As String = ""




    ''' <summary>
    ''' Built by OutlookFileData with a blank first row whose MessageID is -1, so the combo can show
    ''' "no template". FilterTemplateList wraps it in a filtered view.
    ''' </summary>
    Private TemplateEmails As New DataTable

    Public EmailSubject As String = ""
    Public EMailBody As String = ""
    ''' <summary>
    ''' Stays empty until the first ticked document in the OK handler, and is then reused for every
    ''' later download. It must end with a separator, because DownloadDoc appends the file name
    ''' directly.
    ''' </summary>
    Public FileDirectory As String = ""

    ' Under Mono a backslash is no path separator and C: no drive: there the TempDir setting
    ' (a folder of that machine) holds the downloads.
    Public CS_Temp As String = If(Type.GetType("Mono.Runtime") Is Nothing, "C:\CS_Temp", My.Settings.TempDir)

    'Web Service Credentials
    Public SiteURL As String = ""
    ''' <summary>
    ''' Load passes SiteURL and both credentials to GetSiteSettings; every web call then sends the
    ''' user name and password again.
    ''' </summary>
    Public SiteUserName As String = ""
    Public SitePassword As String = ""
    ''' <summary>
    ''' True only while FilterTemplateList rebinds the combo; SetTemplate does nothing while it is
    ''' set.
    ''' </summary>
    Public FilteringList As Boolean = False
    ''' <summary>
    ''' Holds -1 whenever no template is chosen; otherwise it holds the combo's MessageID.
    ''' </summary>
    Public Email_Template_id As Integer = -1
    ''' <summary>
    ''' Subject and body of the current mail, handed to the file search in SelectFile to seed it.
    ''' </summary>
    Public CurMailSubect As String = ""
    Public CurMailBody As String = ""
    ''' <summary>
    ''' Set by SetTemplate when the template call returns MissingMergeDS with exactly one table.
    ''' </summary>
    Public MisssingMerge As Boolean = False
    Public MissingMergeDS As DataSet
    ''' <summary>
    ''' Load turns this off while it applies the saved size, so the Resize events this raises skip
    ''' sizecontols. Load then calls sizecontols once itself.
    ''' </summary>
    Public WindowSettingSize As Boolean = True


    ''' <summary>
    ''' The filled TableLayoutPanel is raised above the other controls; PanelDownload later covers
    ''' it in the same way while files download.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        'set the location of labels 

        Me.TableLayoutPanel1.Dock = DockStyle.Fill 'this will put the document panel in the center of the screen
        Me.TableLayoutPanel1.BringToFront()


    End Sub
    ''' <summary>
    ''' Commits pending grid edits, then downloads each Documents row whose SelectDoc is 1 through
    ''' DownloadDoc, writes its saved name to LocalFile, and closes with OK. Documents that fail are
    ''' skipped, so the attachment lists may be shorter than the ticked set.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Cursor = Cursors.WaitCursor
        'get all the attachements and save the files showing the download status
        DG_PartyList.EndEdit()
        DG_PartyList.Update()
        ' Without EndEdit, a checkbox clicked just before OK may not yet be in its Documents row
        ' when the loop below reads SelectDoc.
        DG_Attachements.EndEdit()
        ' The caller adds the addresses as the user left them in the box.
        AdditionalEmails = txtAdditionalEmails.Text

        'get list of documents to attach
        arrDocumentAttachments.Clear()
        ' Both lists are cleared together so their indexes keep pairing a path with its document
        ' id.
        arrDocumentAttachmentsId.Clear()


        rtb_downloadstatus.Text = ""
        ' Counts only ticked documents; the first one also writes the "Please Wait" heading.
        Dim docCnt As Integer = 0
        'getthe attached documents 
        For Each drData As Object In Me.OutlookDataDS.Tables("Documents").Rows
            'get the files to save 
            If drData("SelectDoc") = 1 Then
                'get the directory to save on first time 
                If FileDirectory.Length = 0 Then

                    ' The name is the trimmed FileNbr, a dash, then the two-digit year, month and
                    ' day followed by hour, minutes and seconds. For FileNbr " A12 " this gives
                    ' CS_Temp\A12- plus twelve digits plus a separator. "hh" is the 12-hour clock,
                    ' so a morning and an afternoon run at the same clock time produce the same
                    ' name.
                    FileDirectory = IO.Path.Combine(Me.CS_Temp, Trim(FileNbr) & "-" & Format(Now, "yyMMddhhmmss")) & IO.Path.DirectorySeparatorChar
                    ' Characters such as "<" or "|" in FileNbr become "_".
                    FileDirectory = strCleanFilePath(FileDirectory)
                End If


                docCnt += 1

                ' The panel is docked, placed at the origin and sized to the form so that it
                ' covers the grids while the loop runs.
                PanelDownload.Dock = DockStyle.Fill
                PanelDownload.BringToFront()

                PanelDownload.Location = New Point(0, 0)
                PanelDownload.Width = Me.Width - 5
                PanelDownload.Height = Me.Height - 5
                PanelDownload.Visible = True

                rtb_downloadstatus.Dock = DockStyle.Fill

                If docCnt = 1 Then
                    rtb_downloadstatus.Text = "Please Wait - Downloading Attachments"
                End If

                rtb_downloadstatus.Text &= vbCrLf & docCnt & ": " & drData("documentname").ToString

                ' Downloads run synchronously on the UI thread; DoEvents lets the status box
                ' repaint between documents.
                Application.DoEvents()


                'get the file contents
                Dim sdocFilePath As String = DownloadDoc(drData("CS_Document_Id"), drData("documentname").ToString, drData("DocumentExtension").ToString, FileDirectory)

                ' DownloadDoc returns only the file name, or "" on failure. The full path is kept
                ' in arrDocumentAttachments.
                If sdocFilePath.Length > 0 Then
                    'add new LocalFile value to current row
                    drData("LocalFile") = sdocFilePath
                    OutlookDataDS.Tables("Documents").AcceptChanges()
                    rtb_downloadstatus.Text &= " - downloaded"
                End If


            End If


            Application.DoEvents()

        Next

        PanelDownload.Visible = False

        ' Setting DialogResult on a modal form already ends it; Close follows.
        DialogResult = DialogResult.OK 'correct way to close

        Me.Close()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Logs in, fetches the document bytes by closing id and document id, creates the folder if
    ''' needed, and picks a free file name. It then writes the file, records the path and id in the
    ''' two lists, and returns the saved name. On any failure it returns "" and shows a message.
    ''' </summary>
    Public Function DownloadDoc(document_id As Integer, DocumentName As String, DocExtension As String, FileDirectory As String) As String


        Try

            ' Setting the return value first means the early Exit Function after a failed login
            ' returns "" without a message.
            DownloadDoc = ""


            'connect to the web service
            Dim CS_Outlook2019 As New CS_WebService.CS_Outlook2019
            CS_Outlook2019.Url = SiteURL & "/CS_Outlook2019.asmx"

            Dim loggedIn As Boolean = False

            If loggedIn = False Then
                Dim myErrorMessage As String = ""
                loggedIn = CS_Outlook2019.ckUserLogin(SiteUserName, SitePassword, myErrorMessage)
                If loggedIn = False Then
                    loggedIn = False : Exit Function
                Else
                    loggedIn = True
                End If
            End If

            Dim recordcount As Integer = -1
            Dim errormessage As String = ""
            Dim found As Boolean = False

            Dim DocumentContent() As Byte = Nothing

            ' The outcome is judged by the byte count alone. If the array stays Nothing, reading
            ' Length throws and the Catch reports the exception text.
            found = CS_Outlook2019.GetDocumentContent(SiteUserName, SitePassword, Selected_Closing_id, document_id, DocumentContent, recordcount, errormessage)

            If DocumentContent.Length > 0 Then

                If Not Directory.Exists(FileDirectory) Then
                    Directory.CreateDirectory(FileDirectory)
                End If

                ' DocExtension is appended as is, so "Deed" and ".pdf" give "Deed.pdf".
                ' strCleanFile then turns any separator or other invalid character in the name
                ' into "_".
                Dim file_name As String = DocumentName & DocExtension
                file_name = strCleanFile(file_name)
                Dim save_file As String = FileDirectory & file_name

                Dim file_cnt As Integer = 1
                'make sure file does not exist
                While File.Exists(save_file)
                    file_cnt += 1
                    file_name = DocumentName & "_" & file_cnt & DocExtension
                    file_name = strCleanFile(file_name)
                    save_file = FileDirectory & file_name
                End While

                'write the file 
                File.WriteAllBytes(save_file, DocumentContent)

                'remember the saved file and its document id
                arrDocumentAttachments.Add(save_file)
                arrDocumentAttachmentsId.Add(document_id)
                DownloadDoc = file_name
            Else

                MsgBox("Error Downloading Document " & DocumentName)

            End If
        Catch ex As Exception

            DownloadDoc = ""
            MsgBox("Error Downloading Document " & DocumentName & ": " & ex.Message)

        End Try

    End Function


    ''' <summary>
    ''' The parameter is untyped and returns Object. Each character from GetInvalidPathChars becomes
    ''' "_", while directory separators are not in that set and stay in place.
    ''' </summary>
    Public Function strCleanFilePath(strtoclean)
        Dim invalid As Char() = System.IO.Path.GetInvalidPathChars
        For Each ch As Char In invalid
            strtoclean = Replace(strtoclean, ch, "_")
        Next

        Return strtoclean
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub lbl_SelectedFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSelectedFile.Click

        SelectFile()
    End Sub
    ''' <summary>
    ''' Opens the file search with this form's credentials and seeds it with the current mail text.
    ''' A confirmed choice with a positive closing id stores the id and file number, shows the
    ''' description and loads the data. Cancel, or an id of zero or less, closes this form with
    ''' Cancel, even when a file had already been loaded.
    ''' </summary>
    Public Sub SelectFile()
        FileNbr = ""
        Dim frm As New SelectFile
        Dim Selected As Boolean = False
        frm.WSUsername = SiteUserName
        frm.WSPassword = SitePassword
        frm.WSURL = SiteURL
        frm.txtSearch.Focus()

        'search the document with subject line and body
        If CurMailSubect IsNot Nothing Or CurMailBody IsNot Nothing Then
            If CurMailSubect.Length > 0 Or CurMailBody.Length > 0 Then
                frm.SetSearch(CurMailSubect, CurMailBody)
                ' Only the subject is cleared after use; the body keeps its value.
                CurMailSubect = ""
            End If
        End If

        If frm.ShowDialog = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            ' The search form's id is compared as a number and then stored in the string field
            ' Selected_Closing_id.
            If frm.Selected_Closing_id > 0 Then
                Selected = True

                Selected_Closing_id = frm.Selected_Closing_id
                FileNbr = frm.Selected_FileNbr


                ' Descriptions are cut to 200 characters: a 250-character description keeps
                ' characters 1 to 200.
                Dim CurFileDescription As String = frm.lblSelectedFile.Text
                If CurFileDescription.Length > 200 Then
                    CurFileDescription = Mid(CurFileDescription, 1, 200)
                End If

                Me.lblSelectedFile.Text = "Selected: " & CurFileDescription

                OutlookFileData()
            End If

            Me.Cursor = Cursors.Default
        End If

        ' Selected is still False after Cancel or a non-positive id. Reaching this through the
        ' label click therefore closes the whole dialog.
        If Selected = False Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Logs in and fetches the file's dataset, then binds parties, builds the template list, adds
    ''' MB sizes to the documents and binds them. It shows a message only when the service reports
    ''' not found; any exception is absorbed and the form keeps whatever was bound before.
    ''' </summary>
    Public Sub OutlookFileData()
        Try
            Dim CS_Outlook2019 As New CS_WebService.CS_Outlook2019
            CS_Outlook2019.Url = SiteURL & "/CS_Outlook2019.asmx"

            Dim loggedIn As Boolean = False
            If loggedIn = False Then
                Dim myErrorMessage As String = ""
                loggedIn = CS_Outlook2019.ckUserLogin(SiteUserName, SitePassword, myErrorMessage)
                If loggedIn = False Then
                    loggedIn = False : Exit Sub
                Else
                    loggedIn = True
                End If
            End If


            Dim recordcount As Integer = -1
            Dim errormessage As String = ""
            Dim found As Boolean = False

            ' OutlookDataDS is passed ByRef and replaced by the service's dataset.
            found = CS_Outlook2019.OutlookFileData(SiteUserName, SitePassword, Selected_Closing_id, recordcount, errormessage, OutlookDataDS)

            If found Then
                'Parties
                Me.DG_PartyList.AutoGenerateColumns = False
                Me.DG_PartyList.DataSource = Me.OutlookDataDS
                Me.DG_PartyList.DataMember = "Parties"

                'Set Grid View height to fit the rows with no scroller bar.'
                Try
                    ' Header height plus each row's height plus 5. With a 23-pixel header and 3
                    ' rows of 22 pixels this gives 23 + 3 × 27 = 104. The grid only ever shrinks,
                    ' and with no rows Rows(0) throws, so the height stays as it was.
                    Dim Dg_height As Integer = Me.DG_PartyList.Columns(1).HeaderCell.Size.Height + (Me.DG_PartyList.Rows.Count * (Me.DG_PartyList.Rows(0).Height + 5))
                    If Dg_height < Me.DG_PartyList.Height Then
                        Me.DG_PartyList.Height = Dg_height
                    End If
                Catch ex As Exception

                End Try


                'Email Templates
                TemplateEmails = New DataTable
                TemplateEmails.Columns.Add("MessageName", GetType(String))
                TemplateEmails.Columns.Add("MessageID", GetType(Integer))
                ' The blank row carries -1, which SetTemplate treats as "no template" and stops
                ' on.
                TemplateEmails.Rows.Add("", -1) 'empty row 

                For Each drEmailTemplates In OutlookDataDS.Tables("EmailTemplates").Rows
                    TemplateEmails.Rows.Add(drEmailTemplates("MessageName").ToString, drEmailTemplates("MessageID"))
                Next


                Me.cb_EmailTemplates.DisplayMember = "MessageName"
                Me.cb_EmailTemplates.ValueMember = "MessageID"
                Me.cb_EmailTemplates.DataSource = Me.TemplateEmails
                Me.DG_Attachements.Visible = False

                ' The attachments grid becomes visible only if at least one document row exists.
                For Each row As Object In OutlookDataDS.Tables("Documents").Rows
                    Me.DG_Attachements.Visible = True

                    If IsNumeric(row("ContentSize").ToString) Then
                        Dim intContentSize = CInt(row("ContentSize").ToString)
                        ' Bytes are divided by 1024 twice: 1,572,864 bytes gives 1.5. A size of 0
                        ' leaves MB unset. A size beyond Integer range makes CInt throw, and the
                        ' outer Catch then skips the rest of the binding.
                        Dim doubleContentMB As Decimal = CDec(CDbl(intContentSize) / 1024 / 1024)

                        If doubleContentMB > 0 Then
                            row("MB") = Math.Round(doubleContentMB, 2)
                        End If

                        OutlookDataDS.Tables("Documents").AcceptChanges()
                    End If

                Next


                'Documents
                Me.DG_Attachements.AutoGenerateColumns = False
                Me.DG_Attachements.DataSource = OutlookDataDS
                Me.DG_Attachements.DataMember = "Documents"

                'Set Grid View height to fit the rows with no scroller.'
                Try
                    ' Unlike the party grid, no 5-pixel margin is added per row.
                    Dim DgD_height As Integer = Me.DG_Attachements.Columns(1).HeaderCell.Size.Height + (Me.DG_Attachements.Rows.Count * Me.DG_Attachements.Rows(0).Height)
                    If DgD_height < Me.DG_Attachements.Height Then
                        Me.DG_Attachements.Height = DgD_height
                    End If
                Catch ex As Exception

                End Try

            Else
                MsgBox("error calling website for file data.")
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Requires SiteURL. Loads credentials, then either loads the preset file or prompts for one,
    ''' applies the saved font, and applies the saved window size before laying out the controls.
    ''' </summary>
    Private Sub CS_SetupEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.DG_PartyList.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DG_PartyList.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black

        Me.DG_Attachements.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DG_Attachements.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black


        PanelDownload.Dock = DockStyle.Fill

        ' Close does not end this handler, so the font and size steps below still run after the
        ' message.
        If SiteURL.Length > 0 Then
            Globals.ThisAddIn.GetSiteSettings(SiteURL, SiteUserName, SitePassword)

            Try
                ' A preset closing id loads directly and shows FileNbr as the label; if that
                ' throws, the user is prompted instead.
                If (Selected_Closing_id.Length > 0) Then
                    lblSelectedFile.Text = FileNbr
                    OutlookFileData()
                Else
                    SelectFile()
                End If

            Catch ex As Exception
                SelectFile()
            End Try


        Else
            MsgBox("Please Configure MiveNix Email settings in Addin menu.")
            Me.Close()
        End If

        Try
            ' A saved family name of three characters or fewer keeps the default font. The style
            ' is parsed ignoring case and may combine flags, so "bold, italic" gives Bold Or
            ' Italic. Any bad setting is absorbed and the default font stays.
            If My.Settings.fontfamily.ToString.Length > 3 Then
                Dim FontStyleType As FontStyle = CInt([Enum].Parse(GetType(FontStyle), My.Settings.fontstyle, True))

                Dim ts_FontNew As New System.Drawing.Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, FontStyleType)
                'Font settings
                Me.Font = ts_FontNew
                ' The selected-file label gets a bold copy of the form's font.
                Dim fontStyleSelectedFile As New System.Drawing.Font(Me.Font, FontStyle.Bold)
                lblSelectedFile.Font = fontStyleSelectedFile
            End If
        Catch ex As Exception

        End Try



        WindowSettingSize = False
        SetWindowSize()
        WindowSettingSize = True
        sizecontols()
    End Sub

    Private Sub DG_PartyList_BindingContextChanged(sender As Object, e As EventArgs) Handles DG_PartyList.BindingContextChanged

    End Sub

    ''' <summary>
    ''' Clearing the first checkbox column also clears the second, and clearing the second clears
    ''' the first. A header click has RowIndex -1, and the exception it raises is absorbed.
    ''' </summary>
    Private Sub DG_PartyList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_PartyList.CellContentClick
        Try


            If e.ColumnIndex = 0 Then
                If DG_PartyList.Rows(e.RowIndex).Cells(0).Value = 0 Then
                    DG_PartyList.Rows(e.RowIndex).Cells(1).Value = 0

                End If
            End If

            If e.ColumnIndex = 1 Then
                If DG_PartyList.Rows(e.RowIndex).Cells(1).Value = 0 Then
                    DG_PartyList.Rows(e.RowIndex).Cells(0).Value = 0

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses GetInvalidFileNameChars, which includes path separators and ":", so "A/B:C.pdf" becomes
    ''' "A_B_C.pdf".
    ''' </summary>
    Public Function strCleanFile(strtoclean)
        Dim invalid As Char() = System.IO.Path.GetInvalidFileNameChars
        For Each ch As Char In invalid
            strtoclean = Replace(strtoclean, ch, "_")
        Next

        Return strtoclean
    End Function


    ' Not joined to the grid: CellDoubleClick also fires for a double-click on the content, and a
    ' second toggle would undo the first.
    Private Sub DG_Attachements_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        Try
            Dim Row As Integer = e.RowIndex

            AddAttachment(Row)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A double-click anywhere in a row toggles that row's tick; on the header row AddAttachment's
    ''' own Catch absorbs the bad index.
    ''' </summary>
    Private Sub DG_Attachements_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Attachements.CellDoubleClick
        Try
            Dim Row As Integer = e.RowIndex

            AddAttachment(Row)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CS_SetupEmail_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        sizecontols()
    End Sub

    ''' <summary>
    ''' Stretches the grids, the combo and the address box to the form's width, and the attachments
    ''' grid to its height. Party column 3 gets half of the grid width less 60. For a 781-pixel grid
    ''' that is (781 − 60) / 2 = 360.5, which converts to the Integer 360.
    ''' </summary>
    Public Sub sizecontols()
        Try
            If WindowSettingSize Then

                Me.DG_PartyList.Width = Me.Width - Me.DG_PartyList.Left - 20
                Me.DG_PartyList.Columns(3).Width = (Me.DG_PartyList.Width - 60) / 2

                Me.DG_Attachements.Width = Me.Width - Me.DG_Attachements.Left - 20
                Me.DG_Attachements.Height = Me.Height - Me.DG_Attachements.Top - 100

                ' The task label sits 10 pixels below the attachments grid, so it moves whenever
                ' the grid is resized.
                Me.lblCompleteTask.Top = (Me.DG_Attachements.Top + Me.DG_Attachements.Height + 10)

                Me.cb_EmailTemplates.Width = Me.Width - Me.cb_EmailTemplates.Left - 25
                Me.txtAdditionalEmails.Width = Me.Width - Me.txtAdditionalEmails.Left - 25

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears every To, CC and document tick and the extra addresses, then asks the server to apply
    ''' the template named by the combo text. It copies subject, body, tasks and addresses into the
    ''' public fields and re-ticks the parties and documents whose ids come back. Any exception
    ''' resets the caption and leaves the ticks made so far.
    ''' </summary>
    Public Sub SetTemplate()

        If FilteringList = False Then
            Try

                ' The blank row's value -1 stops here. An exception while reading SelectedValue is
                ' absorbed and the template is applied anyway.
                If Me.cb_EmailTemplates.SelectedValue = -1 Then
                    Exit Sub
                End If

            Catch ex As Exception

            End Try

            Try
                Me.Text = "MiveNix Email - Applying " & Me.cb_EmailTemplates.Text 'set the email template name 

                Me.Cursor = Cursors.WaitCursor
                ' Everything is cleared first so that switching templates never keeps ticks from
                ' the previous one.
                Me.txtAdditionalEmails.Text = ""
                'set the recipients to not selected 
                For Each drDataTO As DataRow In OutlookDataDS.Tables("Parties").Rows
                    drDataTO("Recp_To") = 0
                    drDataTO("Recp_CC") = 0
                Next
                OutlookDataDS.Tables("Parties").AcceptChanges()
                'set the documents to not selected 
                For Each drDataDocs As DataRow In OutlookDataDS.Tables("Documents").Rows
                    drDataDocs("SelectDoc") = 0
                Next
                OutlookDataDS.Tables("Documents").AcceptChanges()


                'get template
                Dim CS_Outlook2019 As New CS_WebService.CS_Outlook2019
                CS_Outlook2019.Url = SiteURL & "/CS_Outlook2019.asmx"

                Dim loggedIn As Boolean = False

                If loggedIn = False Then
                    Dim myErrorMessage As String = ""
                    loggedIn = CS_Outlook2019.ckUserLogin(SiteUserName, SitePassword, myErrorMessage)
                    If loggedIn = False Then
                        loggedIn = False : Return
                    Else
                        loggedIn = True
                    End If
                End If


                Dim recordcount As Integer = -1
                Dim errormessage As String = ""
                EmailSubject = ""
                EMailBody = ""
                CompletedTasks = ""
                Dim Parties_to As String = ""
                Dim Parties_cc As String = ""
                Dim Documents As String = ""
                AdditionalEmails = ""
                ' The server receives the template's display text, not its MessageID.
                Dim bodytype As String = Me.cb_EmailTemplates.Text
                If Me.cb_EmailTemplates.SelectedIndex > -1 Then
                    Email_Template_id = Me.cb_EmailTemplates.SelectedValue
                Else
                    Email_Template_id = -1
                End If
                MissingMergeDS = Nothing
                MisssingMerge = False
                Dim error_getting_template As Boolean = False

                Dim found As Boolean = False
                Try

                    ' The first call also returns MissingMergeDS. If it throws for any reason, the
                    ' call without that argument runs instead and MissingMergeDS stays Nothing.
                    found = CS_Outlook2019.ApplyEmailTemplate2022(SiteUserName, SitePassword, Selected_Closing_id, bodytype, EmailSubject, EMailBody, CompletedTasks, Parties_to, Parties_cc, AdditionalEmails, Documents, MissingMergeDS, recordcount, errormessage)

                Catch
                    error_getting_template = True
                End Try

                If error_getting_template Then
                    found = CS_Outlook2019.ApplyEmailTemplate(SiteUserName, SitePassword, Selected_Closing_id, bodytype, EmailSubject, EMailBody, CompletedTasks, Parties_to, Parties_cc, AdditionalEmails, Documents, recordcount, errormessage)
                End If

                If MissingMergeDS IsNot Nothing Then
                    If MissingMergeDS.Tables.Count = 1 Then
                        MisssingMerge = True
                    End If
                End If

                If AdditionalEmails.Length > 0 Then


                    'check for commas
                    AdditionalEmails = Replace(AdditionalEmails, ",", ";")
                    Me.txtAdditionalEmails.Text = AdditionalEmails

                    Me.txtAdditionalEmails.Visible = True
                    Me.lblAdditionalRecipients.Visible = True
                    Me.FlowLayoutAdditionl.Visible = True

                Else
                    Me.txtAdditionalEmails.Visible = False
                    Me.lblAdditionalRecipients.Visible = False
                    Me.FlowLayoutAdditionl.Visible = False

                End If


                If found Then
                    If CompletedTasks.Length > 0 Then
                        ' Each "^" starts a new line: "Order title^Send deed" is shown on two
                        ' lines.
                        Me.lblCompleteTask.Text = "Completes Task: " & Replace(CompletedTasks, "^", vbCrLf)
                    Else
                        Me.lblCompleteTask.Text = "Completes Task: None"
                    End If

                    If Parties_to.Length > 0 Then
                        ' A list such as "12;40" ticks To for the parties with Userid 12 and 40.
                        ' An empty or non-numeric part makes CInt throw, and the outer Catch skips
                        ' the remaining parts and lists.
                        Dim parts As String() = Parties_to.Split(New Char() {";"c})
                        Dim part As String
                        For Each part In parts
                            Dim tpart As Integer = CInt(part)

                            For Each drDataTO As DataRow In OutlookDataDS.Tables("Parties").Rows
                                If drDataTO("Userid") = tpart Then
                                    drDataTO("Recp_To") = 1
                                End If
                            Next
                            OutlookDataDS.Tables("Parties").AcceptChanges()
                        Next part
                    End If

                    If Parties_cc.Length > 0 Then
                        Dim parts As String() = Parties_cc.Split(New Char() {";"c})
                        Dim part As String
                        For Each part In parts
                            Dim tpart As Integer = CInt(part)

                            For Each drDataTO As DataRow In OutlookDataDS.Tables("Parties").Rows
                                If drDataTO("Userid") = tpart Then
                                    drDataTO("Recp_CC") = 1
                                End If

                            Next
                            OutlookDataDS.Tables("Parties").AcceptChanges()
                        Next part
                    End If
                    'Documemnts
                    If Documents.Length > 0 Then
                        ' Document ids are matched the same way, against CS_Document_id, and set
                        ' SelectDoc to 1.
                        Dim parts As String() = Documents.Split(New Char() {";"c})
                        Dim part As String
                        For Each part In parts
                            Dim tpart As Integer = CInt(part)

                            For Each drDataTO As DataRow In OutlookDataDS.Tables("Documents").Rows
                                If drDataTO("CS_Document_id") = tpart Then
                                    drDataTO("SelectDoc") = 1
                                End If

                            Next
                            OutlookDataDS.Tables("Documents").AcceptChanges()
                        Next part
                    End If

                End If


                Me.Text = "MiveNix Email - Applied " & Me.cb_EmailTemplates.Text 'set the email template name 

            Catch ex As Exception

                Me.Text = "MiveNix Email" 'reset the email template name 

            End Try
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The id is reset first; SetTemplate sets it again from the selected value.
    ''' </summary>
    Private Sub cb_EmailTemplates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_EmailTemplates.SelectedIndexChanged
        Try
            'set to -1 when not selected
            Email_Template_id = -1

            If Me.cb_EmailTemplates.SelectedIndex >= 0 Then
                SetTemplate()

            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' The current size is saved only when both dimensions are positive, and Load restores it the
    ''' next time the form opens.
    ''' </summary>
    Private Sub CS_SetupEmail_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Try
            Dim frmHeight As Integer = Me.Height
            Dim frmWidth As Integer = Me.Width

            If frmHeight > 0 And frmWidth > 0 Then
                My.Settings.CS_SetupEmail_h = frmHeight
                My.Settings.CS_SetupEmail_w = frmWidth
                My.Settings.Save()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the saved height and width only when both are numeric and positive, so a saved 0 × 0
    ''' changes nothing. Without usable settings the form is raised to 100 in any dimension below
    ''' 50.
    ''' </summary>
    Public Sub SetWindowSize()
        Try
            If IsNumeric(My.Settings.CS_SetupEmail_h.ToString) And IsNumeric(My.Settings.CS_SetupEmail_w) Then
                Dim sheight As Integer = CInt(My.Settings.CS_SetupEmail_h)
                Dim s_screen_height As Integer = Screen.PrimaryScreen.Bounds.Height
                If sheight > s_screen_height Then
                    s_screen_height = Screen.PrimaryScreen.Bounds.Height
                End If


                Dim swidth As Integer = CInt(My.Settings.CS_SetupEmail_w)
                Dim s_screen_width As Integer = Screen.PrimaryScreen.Bounds.Height
                If swidth > s_screen_width Then
                    s_screen_width = Screen.PrimaryScreen.Bounds.Width
                End If


                If sheight > 0 And swidth > 0 Then
                    Me.Height = sheight
                    Me.Width = swidth
                End If

            Else
                If Me.Height < 50 Then

                    Me.Height = 100
                End If

                If Me.Width < 50 Then
                    Me.Width = 100
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Toggles the first cell: 1 becomes 0, and any other value, including an empty cell, becomes
    ''' 1. A bad row index is absorbed.
    ''' </summary>
    Public Sub AddAttachment(idx As Integer)

        Try
            If DG_Attachements.Rows(idx).Cells(0).Value = 1 Then
                DG_Attachements.Rows(idx).Cells(0).Value = 0
            Else
                DG_Attachements.Rows(idx).Cells(0).Value = 1
            End If

        Catch ex As Exception

        End Try

    End Sub


    Private Sub cb_EmailTemplates_TextUpdate(sender As Object, e As EventArgs) Handles cb_EmailTemplates.TextUpdate
        FilterTemplateList(True)
    End Sub

    ''' <summary>
    ''' Rebinds the combo to a sorted view of TemplateEmails showing the names that contain the
    ''' typed text. It then clears the selection and restores the typed text with the caret at its
    ''' end, so typing can go on. FilteringList is held True throughout so that the selection events
    ''' fired by rebinding do not apply a template.
    ''' </summary>
    Public Sub FilterTemplateList(ShowDropDown As Boolean)
        FilteringList = True

        'get the selected item to filter
        Dim selItem As String = Me.cb_EmailTemplates.Text

        'create data view
        Dim dvData As New DataView(TemplateEmails)

        'escape quotes and wildcard characters of the typed text
        Dim filterText As New StringBuilder
        ' Brackets, "*" and "%" are wrapped in brackets so they match literally, and quotes are
        ' doubled. Typing "50% O'Neil" therefore gives the filter text "50[%] O''Neil".
        For Each ch As Char In selItem
            If ch = "["c Or ch = "]"c Or ch = "*"c Or ch = "%"c Then
                filterText.Append("[").Append(ch).Append("]")
            ElseIf ch = "'"c Then
                filterText.Append("''")
            Else
                filterText.Append(ch)
            End If
        Next

        'filter 
        dvData.RowFilter = "MessageName like '%" & filterText.ToString & "%'"

        'sort list alphabetically
        dvData.Sort = "MessageName"

        'set the source
        Me.cb_EmailTemplates.DataSource = dvData

        'don't change the text to apply filter when zero lenght
        If String.IsNullOrWhiteSpace(selItem) Then
            Me.cb_EmailTemplates.DataSource = dvData
        End If

        'dropdown list
        Me.cb_EmailTemplates.DroppedDown = ShowDropDown

        ' With empty text, every row matches, and sorting puts the blank -1 row first.
        Me.cb_EmailTemplates.IntegralHeight = True

        'unselect item
        Me.cb_EmailTemplates.SelectedIndex = -1

        'set text back again so filters work
        Me.cb_EmailTemplates.Text = selItem
        Me.cb_EmailTemplates.SelectionStart = selItem.Length
        Me.cb_EmailTemplates.SelectionLength = 0
        FilteringList = False

    End Sub

    ''' <summary>
    ''' Leaving without a selection clears the text, caption and tasks, refills the full list
    ''' without dropping it down, and sets the id to -1. Otherwise the id takes the selected
    ''' MessageID.
    ''' </summary>
    Private Sub cb_EmailTemplates_Leave(sender As Object, e As EventArgs) Handles cb_EmailTemplates.Leave
        If Me.cb_EmailTemplates.SelectedIndex = -1 Then

            Me.cb_EmailTemplates.Text = ""
            Me.Text = "MiveNix Email" 'reset the email template name 
            Me.CompletedTasks = ""
            Me.lblCompleteTask.Text = "None"

            FilterTemplateList(False)

            Email_Template_id = -1
        Else
            Email_Template_id = Me.cb_EmailTemplates.SelectedValue

        End If

    End Sub


End Class
