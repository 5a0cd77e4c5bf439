Option Compare Text

Imports System.IO
Imports System.Text

Partial Public Class PublishAttached
    Inherits System.Windows.Forms.Form

    Private WithEvents TbAttachementsBindingSource As System.Windows.Forms.BindingSource
    Public WithEvents EmailData As DataSet1

    ''' <summary>
    ''' Builds one tbAttachements row from a file path and a display name, adds it to EmailData, and
    ''' always returns True in the shown code; exceptions from FileInfo or the row setters reach the
    ''' caller. Publish later reads these rows, so the defaults set here decide what gets published
    ''' unless the user changes the row first.
    ''' </summary>
    Public Function AddAttachment(AttachIndex As Integer, FileName As String, Displayname As String) As Boolean
        Dim fi As New FileInfo(FileName)
        Me.ToolStripStatusLabel1.Text = "Publishing: " & fi.Name
        ' The counter grows by one per call and is never lowered here. The grid appears only from
        ' the second attachment on, and Publish enters its attachment loop only while the count is
        ' above zero.
        AttachementCnt += 1
        If AttachementCnt > 1 Then
            Me.DG_Attachements.Visible = True
        End If

        Me.lblPubEmail.Visible = False
        Me.Label5.Visible = False
        Dim NewRow As DataSet1.tbAttachementsRow = Me.EmailData.tbAttachements.NewtbAttachementsRow()
        NewRow.Attachement_id = AttachIndex
        NewRow.Attachement_Name = FileName
        NewRow.DisplayName = Displayname
        NewRow.FileName = Displayname
        ' These defaults mean a new attachment is sent as secure ("Y" in Publish) and is included
        ' in publishing until its PublishAttachement flag is cleared.
        NewRow.IsSecure = True
        Dim DocName As String = Displayname
        ' DocumentName drops only the text after the last dot: "Report.v2.pdf" has its last dot at
        ' position 10, so Mid keeps characters 1 to 9, "Report.v2". A name with no dot is kept
        ' whole.
        If DocName.Contains(".") Then
            DocName = Mid(DocName, 1, InStrRev(DocName, ".", , CompareMethod.Text) - 1)
        End If
        NewRow.DocumentName = DocName
        ' Type comes from the real file path, not the display name, so renaming the display text
        ' doesn't change the extension sent to the service.
        NewRow.Type = fi.Extension
        NewRow.PublishAttachement = True
        ' 0 until the attachment is published: the caller reads it for every row.
        NewRow.Document_id = 0
        Me.EmailData.tbAttachements.AddtbAttachementsRow(NewRow)
        ' Mono binds a grid's rows, and selects the first, only once its handle exists; the grid
        ' stays hidden for a single attachment, so it gets its handle here.
        Dim gridHandle As IntPtr = Me.DG_Attachements.Handle
        Return True
    End Function
    ''' <summary>
    ''' Load deletes files in this folder that were last accessed more than 10 minutes ago; if the
    ''' folder doesn't exist, GetFiles throws and the purge is skipped silently.
    ''' </summary>
    Public TempDir As String = "C:\CS_Temp"

    ''' <summary>
    ''' Has no declared return type, so it returns Object holding True or False. The id is stored as
    ''' label text, and Publish reads it back from lblClosing_id.Text. Any exception, such as one
    ''' from GetClosingParties, returns False and leaves the UI changes made before it in place.
    ''' </summary>
    Public Function SetClosing(Closing_id As Integer, GeneralFileNbr As String)
        Try
            btnAttachBack.Visible = False
            lblClosing_id.Text = Closing_id
            lblSelectedFile.Text = GeneralFileNbr
            GetClosingParties(Closing_id)
            btnPubAttachement.Enabled = True

            ShowPanel("Attachment1")
            Me.Text = "Publishing to " & lblSelectedFile.Text
            SelectedClosingChanged = True
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public WSSettingsValid As Boolean = False
    ''' <summary>
    ''' Caches a successful ckUserLogin: once True, GetDocumentTemplates and Publish skip the login
    ''' call for the rest of this form's life.
    ''' </summary>
    Public UserValidated As Boolean = False
    Public AttachementCnt As Integer = 0
    Public MyDataSet As New DataSet1
    Public DataReturned As String
    Public PublishEmail As Boolean = False
    Public AttachGridHeight As Integer = 23
    Public CurrentPanel As String = "Closing"
    Public PublishAttachments As Boolean = False
    Public PublishBoth As Boolean = False
    Public InternalUsers As String = ""
    Public DefaultShowClosed As Boolean = False
    Public DefaultOnlyMyClosings As Boolean = False
    Public DefaultPublishMsg As Boolean = False
    Public PublishMsgChecked As Boolean = False
    Public DocTemplateSelected As Boolean = False
    Public SetWebsite As String = ""
    Public SkipTemplateApply As Boolean = False
    Public SettingAccess As Boolean = False
    ''' <summary>
    ''' Collapsing the tab headers to 1 pixel in fixed, flat mode leaves no visible tabs to click,
    ''' so the user can't pick a page; switching pages is left to code.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        TabControl1.Appearance = TabAppearance.FlatButtons
        TabControl1.ItemSize = New Size(0, 1)
        TabControl1.SizeMode = TabSizeMode.Fixed

    End Sub
    Public isInitializing As Boolean = False
    ''' <summary>
    ''' Runs in this order: fonts, window size, any preset search text, the temp purge, then the
    ''' credential check that picks the Attachment1 or Settings panel. isInitializing stays True for
    ''' the whole load and is cleared only at the end.
    ''' </summary>
    Private Sub Publish_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler DG_Attachements.DragDrop, AddressOf Docs_DragDrop
        isInitializing = True
        DG_FileList.TabStop = False
        Try

            TabControl1.Width = Me.Width
            TabControl1.Height = StatusStrip1.Top - TabControl1.Top
            Try
                ' The saved font is applied only when the stored family name is longer than 3
                ' characters; a bad style name or font makes the inner Catch keep the default
                ' font.
                If My.Settings.fontfamily.ToString.Length > 3 Then
                    Dim fntstyle As FontStyle = [Enum].Parse(GetType(FontStyle), My.Settings.fontstyle, True)
                    Dim SelectFont As New Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, fntstyle)
                    Me.Font = SelectFont
                    Me.DG_FileList.RowsDefaultCellStyle.Font = SelectFont
                    Me.DG_FileList.AlternatingRowsDefaultCellStyle.Font = SelectFont
                    Dim Boldfont As New Font(Me.Font, FontStyle.Bold)
                    Me.lblSelectedFile.Font = Boldfont
                    Me.lblPublishInfo.Font = Boldfont
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
            ' unable to set display due to screen resolution 
            'dont set
        End Try
        SetWindowSize()
        ' The preset search text is used once: it is copied into the search box and cleared, so a
        ' later load won't apply it again. The local flag then drives the first-row selection
        ' below.
        Dim Initializing As Boolean = False
        If SetSearchFile.Length > 0 Then
            Me.txtSearch.Text = SetSearchFile
            SetSearchFile = ""
            Initializing = True
        End If
        ShowPanel("None")
        'Purge Temp files more then 10 minutes

        Try
            ' The cutoff is recomputed for each file. At 10:30, a file last accessed at 10:19 is
            ' deleted and one at 10:21 is kept. Any failure, such as a locked file, ends the loop
            ' and leaves the remaining files.
            For Each File As String In Directory.GetFiles(TempDir)
                Dim PastTIme As DateTime = DateAdd(DateInterval.Minute, -10, Now)
                Dim fi As New FileInfo(File)
                If fi.LastAccessTime < PastTIme Then
                    IO.File.Delete(File)
                End If
            Next

        Catch ex As Exception

        End Try



        ' Connecting needs a service URL, user name and password that are all non-empty; otherwise
        ' the Settings panel is shown and both the title and the status bar show the error.
        If WSUrl.Length > 0 And Username.Length > 0 And Password.Length > 0 Then
            DataGridView2.DataSource = EmailData.Tables(1)
            DataGridView2.AutoGenerateColumns = True
            ShowPanel("Attachment1")
            GetDocumentTemplates()

            If Me.DefaultShowClosed = True Then
                Me.cbShowClosed.Checked = True
            End If
            txtSearch.Focus()
            ' With a preset search, the first file-list row is selected and its cells 0 and 1 fill
            ' the closing id and file number labels, the same state SetClosing sets up.
            If Initializing = True Then
                If DG_FileList.Rows.Count >= 1 Then
                    Me.DG_FileList.Rows(0).Selected = True
                    Try

                        If DG_FileList.SelectedRows.Count = 1 Then
                            Me.lblClosing_id.Text = DG_FileList.SelectedRows(0).Cells(0).Value
                            Me.lblSelectedFile.Text = DG_FileList.SelectedRows(0).Cells(1).Value
                            btnPubAttachement.Enabled = True
                            Me.Text = "Publishing to " & lblSelectedFile.Text
                            SelectedClosingChanged = True
                        Else

                        End If
                    Catch ex As Exception

                    End Try
                End If
            End If
        Else
            ShowPanel("Settings")
            Me.Text = "Error: Loading Settings"
            ToolStripStatusLabel1.Text = "Error: Loading Settings"
        End If
        isInitializing = False

    End Sub
    Private Sub OK_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Public DocSelctionChanging As Boolean = False
    Public SetSearchFile As String = ""
    ''' <summary>
    ''' Holds the template names in table row order, not in the sorted order shown in the drop-down.
    ''' The two rows added in code come last.
    ''' </summary>
    Dim arrDocumentTemplates As New ArrayList()
    Public AutoPublish As Boolean = True
    ''' <summary>
    ''' Loads templates only once: if the drop-down already has items it returns at once. The login
    ''' is checked first when it isn't cached. The 180000 ms timeout is 3 minutes.
    ''' </summary>
    Public Sub GetDocumentTemplates()
        Try
            If dd_DocTemplate.Items.Count > 0 Then
                Exit Sub
            End If

            Dim InternalcS_WebService As New CS_WebService.CS_Outlook2019
            InternalcS_WebService.Url = WSUrl & "/CS_Outlook2019.asmx"
            InternalcS_WebService.Timeout = 180000
            If UserValidated = False Then
                Dim ErrMsg As String = ""
                Dim validuser As Boolean = InternalcS_WebService.ckUserLogin(Username, Password, ErrMsg)
                If validuser = True Then

                Else
                    Me.ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                End If
                UserValidated = True

            End If

            Dim Closing_id As Integer = -1
            Dim returnvalue As String = ""
            ' Passing -1 as the closing id asks for templates without a specific closing; the
            ' service fills DocumentTemplates through the last argument and reports success in
            ' ValidSet.
            Dim ValidSet As Boolean = InternalcS_WebService.GetDocumentTemplates(Username, Password,
                                                                                 Closing_id, returnvalue,
                                                                                 DocumentTemplates)
            'Add Sort Column
            DocumentTemplates.Tables(0).Columns.Add("Sort", GetType([Int32]))
            ' The sort key puts the placeholder (0) first, "REPLACE EXISTING DOCUMENT" (1) second,
            ' and server templates (2) after them. Within the same key, templates sort by name.
            For Each Row As DataRow In DocumentTemplates.Tables(0).Rows
                Row("Sort") = 2
            Next
            ' Accepting here marks the server rows and their new Sort values as unchanged; the two
            ' rows added next stay in the Added state.
            DocumentTemplates.Tables(0).AcceptChanges()

            Dim newRow As DataRow = DocumentTemplates.Tables(0).NewRow()
            newRow("Document_Template_Id") = -1
            newRow("DocumentTemplate") = "REPLACE EXISTING DOCUMENT"
            newRow("Sort") = 1
            DocumentTemplates.Tables(0).Rows.Add(newRow)

            Dim newTempRow As DataRow = DocumentTemplates.Tables(0).NewRow()
            newTempRow("Document_Template_Id") = 0
            newTempRow("DocumentTemplate") = "Select Document Template"
            newTempRow("Sort") = 0
            DocumentTemplates.Tables(0).Rows.Add(newTempRow)
            'Sort Datatable
            If ValidSet = True Then
                ' The sorted view is bound only when the service reports success; the name list
                ' below is rebuilt either way.
                Dim DV As New DataView(DocumentTemplates.Tables(0))
                Dim NewDg As New DataGridView
                NewDg.AutoGenerateColumns = True
                Me.Controls.Add(NewDg)


                Dim newBindingSource As New BindingSource()
                newBindingSource.DataSource = DV
                NewDg.DataSource = newBindingSource
                newBindingSource.Sort = "Sort,  DocumentTemplate "
                dd_DocTemplate.DataSource = newBindingSource
                ' Setting the selected value to 0 aims at the placeholder row, whose
                ' Document_Template_Id is 0.
                dd_DocTemplate.SelectedValue = 0
            End If
            arrDocumentTemplates.Clear()
            For Each Row In DocumentTemplates.Tables(0).Rows
                arrDocumentTemplates.Add(Row("DocumentTemplate").ToString)
            Next
        Catch ex As Exception
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining Document Templates"
        End Try
    End Sub

    ''' <summary>
    ''' Publishes the marked attachments first and collects the ids of the new documents, then
    ''' creates one email communication for each marked email, passing those ids. Attachments must
    ''' run first so PubIds is complete. The confirm and back buttons are disabled at the start.
    ''' </summary>
    Public Sub Publish()
        btnConfirmPublish.Enabled = False
        btnPublishBack.Enabled = False
        lblPubMsg.Text = ""
        lblPubMsg.ForeColor = Color.Green
        Try
            Dim InternalcS_WebService As New CS_WebService.CS_Outlook2019
            InternalcS_WebService.Url = WSUrl & "/CS_Outlook2019.asmx"
            InternalcS_WebService.Timeout = 180000
            If UserValidated = False Then
                Dim ErrMsg As String = ""
                Dim validuser As Boolean = InternalcS_WebService.ckUserLogin(Username, Password, ErrMsg)
                If validuser = True Then

                Else
                    Me.ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                End If
                UserValidated = True
            End If
            Dim msg As String = ""
            Dim PubIds As String = ""
            ' The closing id is read back from the label text; text that isn't numeric throws
            ' InvalidCastException, which the outer SystemException handler catches, and nothing
            ' more is published.
            Dim Closing_id As Integer = lblClosing_id.Text
            If AttachementCnt > 0 Then
                Dim Attachrow As DataSet1.tbAttachementsRow = Nothing

                Dim IsReplacing As Boolean = False
                For Each Attachrow In EmailData.tbAttachements.Rows
                    If Attachrow.PublishAttachement = True Then
                        Dim ext As String = Attachrow.Type
                        ' Type is already an extension like ".PDF", so pos is 1 and ext becomes
                        ' ".pdf"; a value with no dot sends an empty extension.
                        Dim pos As Integer = InStrRev(ext, ".")
                        If pos > 0 Then
                            ext = Mid(ext, pos).ToLower
                        Else
                            ext = ""
                        End If
                        Dim DocumentName As String = Attachrow.DocumentName
                        ' The whole file is loaded into memory. A missing file throws, and the
                        ' outer handler ends the publish, so later attachments and all emails are
                        ' skipped.
                        Dim Attachment() As Byte = IO.File.ReadAllBytes(Attachrow.Attachement_Name)
                        Dim sClosing_id As String = lblClosing_id.Text
                        Dim Document_Id As Integer = -1
                        Dim MsgOut As String = ""
                        ' Row flags become the string codes the service takes: secure "Y"/"N",
                        ' notify "Y"/"N", and PDF conversion "True"/"N".
                        Dim SecureSet As String = "Y"
                        If Attachrow.IsSecure = False Then
                            SecureSet = "N"
                        End If
                        Dim DocNotifySet As String = "N"
                        If Attachrow.DocNotify = True Then
                            DocNotifySet = "Y"
                        End If
                        Dim ConvertPdfSet As String = "N"
                        If Attachrow.ConvertPDF = True Then
                            ConvertPdfSet = "True"
                        End If
                        Dim ReplaceId As Integer = -1
                        Dim DocTemplate As Integer = -1
                        DocTemplate = Attachrow.DocumentTemplate
                        ' IsReplacing is declared outside the loop and stays True once any row
                        ' sets it. ReplaceId, though, is reset to -1 for each row, so only a
                        ' replacing row with a positive id takes the replace path. That path also
                        ' uses the replacement template instead of DocumentTemplate.
                        If Attachrow.isReplacing = True Then
                            IsReplacing = True
                            ReplaceId = Attachrow.Replace_Document_id
                            DocTemplate = Attachrow.Replace_Document_Template
                        End If
                        Dim Success As Boolean
                        ' There are three paths: replace by id; for PDF conversion, replace with
                        ' id 0 and fall back to AddDocument when no positive Document_Id comes
                        ' back; otherwise add directly.
                        If ReplaceId > 0 And IsReplacing = True Then
                            Success = InternalcS_WebService.ReplaceDocument(Username, Password, ReplaceId, Closing_id,
                                                               Attachrow.DocumentName.ToString, Attachment, ext,
                                                               DocTemplate,
                                                               SecureSet, Attachrow.CompleteTask,
                                                               Attachrow.DocNotes.ToString, Attachrow.DocAccess,
                                                               DocNotifySet, ConvertPdfSet, Document_Id, MsgOut)
                        Else
                            Dim TmpReplaceId As Integer = 0
                            If ConvertPdfSet = "True" Then
                                Success = InternalcS_WebService.ReplaceDocument(Username, Password, TmpReplaceId,
                                                              Closing_id,
                                                              Attachrow.DocumentName.ToString, Attachment, ext,
                                                              Attachrow.DocumentTemplate,
                                                              SecureSet, Attachrow.CompleteTask,
                                                              Attachrow.DocNotes.ToString, Attachrow.DocAccess,
                                                              DocNotifySet, ConvertPdfSet, Document_Id, MsgOut)
                                'Replace Doc didn't find existing doc .. create a new doc then replace
                                If Document_Id > 0 Then
                                Else
                                    Success = InternalcS_WebService.AddDocument(Username, Password, Closing_id,
                                                                Attachrow.DocumentName.ToString, Attachment, ext,
                                                                Attachrow.DocumentTemplate,
                                                                SecureSet, Attachrow.CompleteTask,
                                                                Attachrow.DocNotes.ToString, Attachrow.DocAccess,
                                                                DocNotifySet, ConvertPdfSet, Document_Id, MsgOut)

                                End If
                            Else

                                Success = InternalcS_WebService.AddDocument(Username, Password, Closing_id,
                                                               Attachrow.DocumentName.ToString, Attachment, ext,
                                                               Attachrow.DocumentTemplate,
                                                               SecureSet, Attachrow.CompleteTask,
                                                               Attachrow.DocNotes.ToString, Attachrow.DocAccess,
                                                               DocNotifySet, ConvertPdfSet, Document_Id, MsgOut)
                            End If
                        End If
                        ' Success is judged by a positive Document_Id, not by the Success flag.
                        ' The ids build a list: 101 then 205 gives "101, 205". The DG_Publish row
                        ' whose cell 0 equals Attachement_id is colored green, or red when
                        ' publishing failed.
                        If Document_Id > 0 Then
                            If PubIds.Length > 0 Then
                                PubIds += ", "
                            End If
                            Attachrow.Document_id = Document_Id
                            msg = "Published " & Attachrow.DocumentName.ToString
                            PubIds += Document_Id.ToString
                            For Each row As DataGridViewRow In DG_Publish.Rows
                                ' Cell 0 is converted through its string form to an Integer; an
                                ' empty cell throws and ends the publish through the outer
                                ' handler.
                                Dim Attachid As Integer = row.Cells(0).Value.ToString
                                If Attachid = Attachrow.Attachement_id Then
                                    row.DefaultCellStyle.BackColor = Color.Green
                                    row.DefaultCellStyle.ForeColor = Color.White
                                    row.Cells(2).Style.BackColor = Color.Green
                                    row.Cells(2).Style.ForeColor = Color.White
                                    Exit For
                                End If
                            Next
                        Else
                            msg = "Failed " & Attachrow.DocumentName.ToString
                            For Each row As DataGridViewRow In DG_Publish.Rows
                                Dim Attachid As Integer = row.Cells(0).Value.ToString
                                If Attachid = Attachrow.Attachement_id Then
                                    row.DefaultCellStyle.BackColor = Color.Red
                                    row.DefaultCellStyle.ForeColor = Color.White
                                    row.Cells(2).Style.BackColor = Color.Red
                                    row.Cells(2).Style.ForeColor = Color.White
                                    Exit For
                                End If
                            Next
                        End If
                        Me.lblPubMsg.Text = msg
                    End If
                    ' Repainting after every row, including skipped ones, shows progress while the
                    ' synchronous loop blocks the UI thread.
                    Me.lblPubMsg.Refresh()
                    DG_Publish.Refresh()

                Next
                Attachrow.AcceptChanges()

            End If
            'Publish Email
            Dim EmailRow As DataSet1.tbEmailRow
            ' Each email marked for publishing creates one communication with the id list. A
            ' failure is handled here, so the remaining emails are still tried.
            For Each EmailRow In EmailData.tbEmail.Rows
                If EmailRow.PublishEmail = True Then
                    Dim CreateEmailCommunicationSuccess As Boolean
                    Dim CommId As Integer = -1
                    Dim msgout As String = ""


                    Try
                        CreateEmailCommunicationSuccess = InternalcS_WebService.CreateEmailCommunication(Username,
                                                                                                         Password,
                                                                                                         Closing_id,
                                                                                                         EmailRow.Subject.ToString,
                                                                                                         EmailRow.ReceivedTime.ToString,
                                                                                                         EmailRow.HTMLBody.ToString,
                                                                                                         "Y", "0",
                                                                                                         PubIds.ToString,
                                                                                                         EmailRow.Recipients.ToString,
                                                                                                         EmailRow.CompleteTask.ToString,
                                                                                                         CommId,
                                                                                                         msgout)
                    Catch exSend As Exception
                        ' The detail text is built inside its own Try, so the error is still sent
                        ' with whatever detail was gathered even if a field read fails.
                        Dim DetailMsg As String = ""
                        Try
                            DetailMsg = "ClosingId: " & Closing_id.ToString & "<br>"
                            DetailMsg &= "Subject: " & EmailRow.Subject.ToString & "<br>"
                            DetailMsg &= "ReceivedTime: " & EmailRow.ReceivedTime.ToString & "<br>"
                            DetailMsg &= "HTMLBody: " & EmailRow.HTMLBody.ToString & "<br>"
                            DetailMsg &= "PublishedDocs: " & PubIds.ToString & "<br>"
                            DetailMsg &= "Recipients: " & EmailRow.Recipients.ToString & "<br>"
                            DetailMsg &= "CompleteTask: " & EmailRow.CompleteTask.ToString & "<br>"

                        Catch ex3 As Exception

                        End Try
                        '' Log Email communication data elements   
                        Dim Notify As New ErrorNotify
                        Notify.SendError(exSend, DetailMsg)

                        CreateEmailCommunicationSuccess = False
                    End Try

                    ' The message label is overwritten for each email, so after several emails it
                    ' shows only the last result; lblPubEmail's color also reflects only the last
                    ' one.
                    If CreateEmailCommunicationSuccess = True Then
                        msg = "Published Email Communication"
                        Me.lblPubEmail.ForeColor = Color.Green
                        Me.lblPubMsg.Text = msg

                    Else
                        msg = "Failed: Email Communication"
                        Me.lblPubEmail.ForeColor = Color.Red
                        Me.lblPubMsg.Text = msg
                    End If

                End If

            Next
            lblPubMsg.Refresh()

            ' "Publish Complete" is shown even when some items failed; the outcome for each item
            ' shows only in the grid colors and earlier messages.
            ToolStripStatusLabel1.Text = "Publish Complete "
            lblPubMsg.Text = "Publish Complete - click Return"
            bntPubComplete.Text = "Return/Close"
            Try
                ' Cleanup errors are ignored, so a failed cleanup never turns a finished publish
                ' into a reported error.
                Dim CleanupTemp As New TempFileCleanup
                CleanupTemp.TempDirCleanup()
            Catch ex As Exception

            End Try
        Catch ex As SystemException

            Me.lblPubMsg.Text = "Publish Error"
            Me.lblPubMsg.ForeColor = Color.Red
            Me.ToolStripStatusLabel1.Text = "Publish Error"
            Dim Exerror As Exception = ex
            Dim Notify As New ErrorNotify
            Notify.SendError(Exerror, "")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps only characters that XML 1.0 allows: tab, LF, CR, U+0020–U+D7FF, U+E000–U+FFFD, and
    ''' surrogates that form a complete pair. U+FFFE and U+FFFF are dropped. Nothing or empty input
    ''' gives an empty string. Example: "A" &amp; ChrW(&amp;H1) &amp; "B" gives "AB".
    ''' </summary>
    Public Shared Function RemoveIllegalXMLCharacters(ByVal Content As String) As String
        Dim sb As New StringBuilder
        If Content Is Nothing OrElse Content = String.Empty Then
            Return String.Empty
        Else
            For i As Integer = 0 To Content.Length - 1
                Dim c As Char = Content(i)
                Dim IsLegal As Boolean
                Select Case c
                    Case ChrW(&H9), ChrW(&HA), ChrW(&HD)
                        IsLegal = True
                    Case Else
                        ' A surrogate is kept only with its partner: a high one must be followed
                        ' by a low one, and a low one must follow a high one, so a lone half of a
                        ' pair is dropped and a pair is never split.
                        IsLegal = (AscW(c) >= &H20 AndAlso AscW(c) <= &HD7FF) OrElse
                                  (AscW(c) >= &HE000 AndAlso AscW(c) <= &HFFFD) OrElse
                                  (Char.IsHighSurrogate(c) AndAlso i + 1 < Content.Length AndAlso Char.IsLowSurrogate(Content(i + 1))) OrElse
                                  (Char.IsLowSurrogate(c) AndAlso i > 0 AndAlso Char.IsHighSurrogate(Content(i - 1)))
                End Select
                If IsLegal Then
                    sb.Append(c)
                End If
            Next
            Return sb.ToString()
        End If
    End Function

End Class
