' Publishes the current Outlook mail item and its chosen attachments to a closing file through the
' CS_Outlook2019 SOAP service, and loads the lists the publish form needs from that service.
' PublishClosingInformation walks the EmailData attachment rows and uploads each selected one as a
' new or replacement document. It colours that row's DG_Publish entry by the result and gathers
' the returned document ids, so the email communication created afterwards can reference them.
' GetClosingParties, GetExistingClosingDocs and GetTaskList fill the access, replace and task
' combo boxes; GetClosingParties also rewrites DocAccess and IsSecure on every attachment row, so
' it has to run before publishing for those values to be sent. Several methods check the login
' once and cache the result in UserValidated, and the search box filters the file list that sets
' lblClosing_id, which the publish and document loaders read back.
Option Compare Text

Imports System.Linq
Imports System.Web.Services.Protocols
Imports Microsoft.Office.Interop
Imports System.IO

Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports Telerik

Partial Public Class Publish
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread, so each service call blocks the form; this is why the labels and grid
    ''' are refreshed explicitly after each attachment. Both navigation buttons are disabled up
    ''' front. Only the PDF-conversion failure path turns them back on, while a completed run
    ''' relabels bntPubComplete instead.
    ''' </summary>
    Public Sub PublishClosingInformation()
        btnConfirmPublish.Enabled = False
        btnPublishBack.Enabled = False

        lblPubMsg.Text = ""
        lblPubMsg.ForeColor = Color.Green
        Try
            Dim myWebService As New CS_WebService.CS_Outlook2019
            myWebService.Url = WSUrl & "/CS_Outlook2019.asmx" 'UAT use
            ' Timeout is in milliseconds, so each service call may take up to 180 seconds before
            ' it fails.
            myWebService.Timeout = 180000

            ' The login check runs only while UserValidated is False. After one success the flag
            ' stays True for later calls on this form, and a failure leaves a status-bar message
            ' and stops before anything is uploaded.
            If UserValidated = False Then
                Dim UserErr As String = ""
                Dim UserVal As Boolean = myWebService.ckUserLogin(Username, Password, UserErr)
                If UserVal = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                End If
                UserValidated = True
            End If
            ' msg holds the text shown in lblPubMsg. DocumentListIds collects each returned
            ' document id as a comma-and-space list, such as "101, 102", which is later passed to
            ' CreateEmailCommunication.
            Dim msg As String = ""
            Dim DocumentListIds As String = ""

            ' The closing id is read back from the label text through an implicit conversion, so a
            ' non-numeric label throws and lands in the outer Catch; the search box sets it to -1
            ' when no file matches.
            Dim CIndex As Integer = lblClosing_id.Text

            If AttachementCnt > 0 Then
                ' Declared outside the loop, so once any row sets it to True it stays True for the
                ' rows after it. Replacement still also needs a positive ReplacedOldDocId, and
                ' that value is reset for each row.
                Dim ReplaceValue As Boolean = False
                Dim attachement As DataSet1.tbAttachementsRow
                For Each attachement In EmailData.tbAttachements.Rows
                    If attachement.PublishAttachement = True Then
                        ' An Attachement_id of -1 marks the mail item itself. Any other value is
                        ' used as the index into CurMail.Attachments in the Else branch.
                        If attachement.Attachement_id = -1 Then
                            'email
                            Dim ftype As String = ".msg"
                            Dim localFilename As String = "Email.msg"
                            If Not System.IO.Directory.Exists(TempDir) Then
                                System.IO.Directory.CreateDirectory(TempDir)
                            End If
                            Dim pdftemp As String = "Email.msg"
                            Dim ConvertPDF As String = "N"
                            Dim OldDocId As String = ""

                            ' For PDF conversion, SaveMSGtoPDF supplies the file path, and an
                            ' empty return is treated as failure. The user is told, the buttons
                            ' are re-enabled and the whole publish stops, so no later attachment
                            ' and no email communication is sent.
                            If attachement.ConvertPDF = True Then
                                ConvertPDF = "True"
                                pdftemp = "Email.pdf"
                                localFilename = SaveMSGtoPDF()
                                If localFilename = "" Then
                                    MsgBox("Unable to convert email to PDF", , "Email To PDF Conversion Error")
                                    lblPubMsg.Text = "Publish Error"
                                    lblPubMsg.ForeColor = Color.Red
                                    ToolStripStatusLabel1.Text = "Publish Error"
                                    If File.Exists(localFilename) Then
                                        File.Delete(localFilename)
                                    End If
                                    btnConfirmPublish.Enabled = True
                                    btnPublishBack.Enabled = True
                                    Exit Sub
                                End If
                                ftype = ".pdf"
                            Else
                                ' Without conversion, the mail is saved as .msg under a
                                ' timestamp-prefixed name in TempDir, and any file already at that
                                ' path is deleted first.
                                localFilename = TempDir & "\" & Format(Now, "yyyMMddhhmmssfff") & "_" & "Email.msg"
                                If File.Exists(localFilename) Then
                                    File.Delete(localFilename)
                                End If
                                CurMail.SaveAs(localFilename)
                            End If


                            Dim Bytes As Byte() = Nothing
                            If File.Exists(localFilename) Then
                                Bytes = File.ReadAllBytes(localFilename)
                            End If

                            Dim SecStr As String = Me.lblClosing_id.Text
                            Dim cs_DocID As Integer = -1
                            Dim SucessStr As String = ""
                            ' The service takes its flags as "Y"/"N" strings, built here from the
                            ' row's booleans.
                            Dim SecFlag As String = "Y"
                            If attachement.IsSecure = False Then SecFlag = "N"
                            Dim DNotifyFlag As String = "N"
                            If attachement.DocNotify = True Then DNotifyFlag = "Y"
                            ' A replacing row sends the chosen existing document's id and
                            ' template. Otherwise the row's own DocumentTemplate goes to
                            ' AddDocument.
                            Dim ReplacedOldDocId As Integer = -1
                            Dim ReplaceDocumentTemplate As Integer = -1
                            ReplaceDocumentTemplate = attachement.DocumentTemplate
                            If attachement.isReplacing = True Then
                                ReplaceValue = True
                                ReplacedOldDocId = attachement.Replace_Document_id
                                ReplaceDocumentTemplate = CInt(attachement.Replace_Document_Template)
                            End If
                            Dim ret As Boolean
                            ' Replace is chosen only when the row names an existing document (id
                            ' above 0), a replacing row has been seen, and the file produced
                            ' bytes; for example a Replace_Document_id of 0 falls through to
                            ' AddDocument. ftype is ".msg" or ".pdf", and "N" is sent as the
                            ' converted flag.
                            If ReplacedOldDocId > 0 And ReplaceValue = True And Bytes.Length > 0 Then
                                ret = myWebService.ReplaceDocument(Username, Password, ReplacedOldDocId, CIndex, attachement.DocumentName, Bytes, ftype, ReplaceDocumentTemplate, SecFlag, attachement.CompleteTask, attachement.DocNotes.ToString(), attachement.DocAccess, DNotifyFlag, "N", cs_DocID, SucessStr)
                            Else
                                ret = myWebService.AddDocument(Username, Password, CIndex, attachement.DocumentName, Bytes, ftype, attachement.DocumentTemplate, SecFlag, attachement.CompleteTask, attachement.DocNotes.ToString(), attachement.DocAccess, DNotifyFlag, "N", cs_DocID, SucessStr)
                            End If

                            ' Success is judged from the output id cs_DocID, not from ret: any
                            ' value above 0 counts as published. For the email entry, msg
                            ' accumulates document names, each on its own line and preceded by a
                            ' comma once the id list is non-empty.
                            If cs_DocID > 0 Then
                                If DocumentListIds.Length > 0 Then
                                    DocumentListIds &= ", "
                                    msg &= ", "
                                End If
                                msg &= attachement.DocumentName.ToString() & ControlChars.NewLine
                                DocumentListIds &= cs_DocID.ToString
                                ' The grid row is found by matching column 0 against
                                ' Attachement_id, and the loop stops at the first match. Column 2
                                ' also gets its own style, because a cell-level style overrides
                                ' the row's default style.
                                For Each gRow As DataGridViewRow In DG_Publish.Rows
                                    Dim gCellValue As Integer = CInt(gRow.Cells(0).Value.ToString)
                                    If gCellValue = attachement.Attachement_id Then
                                        gRow.DefaultCellStyle.BackColor = Color.Green
                                        gRow.DefaultCellStyle.ForeColor = Color.White
                                        gRow.Cells(2).Style.BackColor = Color.Green
                                        gRow.Cells(2).Style.ForeColor = Color.White
                                        Exit For
                                    End If
                                Next


                            Else
                                ' On failure the same row is painted red, and msg is left
                                ' unchanged for this entry.
                                For Each gRow As DataGridViewRow In DG_Publish.Rows
                                    Dim gCellValue As Integer = CInt(gRow.Cells(0).Value.ToString)
                                    If gCellValue = attachement.Attachement_id Then
                                        gRow.DefaultCellStyle.BackColor = Color.Red
                                        gRow.DefaultCellStyle.ForeColor = Color.White
                                        gRow.Cells(2).Style.BackColor = Color.Red
                                        gRow.Cells(2).Style.ForeColor = Color.White
                                        Exit For
                                    End If
                                Next

                            End If

                            ' The temp file is removed right after upload; TempFileCleanup at the
                            ' end sweeps TempDir as well.
                            If File.Exists(localFilename) Then
                                File.Delete(localFilename)
                            End If
                            lblPubMsg.Text = msg

                        Else

                            Dim localFilename As String = CurMail.Attachments.Item(attachement.Attachement_id).FileName
                            ' localFilename is cut down to its extension, lower-cased, and then
                            ' used as the file type. For example, "Report.Final.PDF" gives
                            ' InStrRev position 13 and then ".pdf", while a name with no dot gives
                            ' an empty extension.
                            Dim dSuffix As Integer = InStrRev(localFilename, ".", -1, CompareMethod.Text)
                            If dSuffix > 0 Then
                                localFilename = Mid(localFilename, dSuffix).ToLower
                            Else
                                localFilename = ""
                            End If
                            Dim localVisibleFilename As String = CurMail.Attachments.Item(attachement.Attachement_id).DisplayName

                            If Not System.IO.Directory.Exists(TempDir) Then
                                System.IO.Directory.CreateDirectory(TempDir)
                            End If

                            ' The attachment is saved to a timestamp, an underscore and the
                            ' extension inside TempDir, so that its bytes can be read back from
                            ' disk.
                            Dim tempDocPath As String = TempDir & "\" & Format(Now, "yyyMMddhhmmssfff") & "_" & localFilename
                            If File.Exists(tempDocPath) Then
                                File.Delete(tempDocPath)
                            End If
                            CurMail.Attachments.Item(attachement.Attachement_id).SaveAsFile(tempDocPath)


                            Dim Bytes As Byte() = File.ReadAllBytes(tempDocPath)
                            Dim SecStr As String = Me.lblClosing_id.Text
                            Dim cs_DocID As Integer = -1
                            Dim SucessStr As String = ""
                            Dim SecFlag As String = "Y"
                            If attachement.IsSecure = False Then SecFlag = "N"
                            Dim DNotifyFlag As String = "N"
                            If attachement.DocNotify = True Then DNotifyFlag = "Y"
                            ' ConvertedFlag is either "True" or "N". The same string is sent to
                            ' the service and compared below to choose the PDF path.
                            Dim ConvertedFlag As String = "N"
                            If attachement.ConvertPDF = True Then ConvertedFlag = "True"
                            Dim ReplacedOldDocId As Integer = -1
                            Dim ReplaceDocumentTemplate As Integer = -1
                            ReplaceDocumentTemplate = attachement.DocumentTemplate
                            If attachement.isReplacing = True Then
                                ReplaceValue = True
                                ReplacedOldDocId = attachement.Replace_Document_id
                                ReplaceDocumentTemplate = CInt(attachement.Replace_Document_Template)
                            End If
                            Dim ret As Boolean
                            ' Same replace rule as for the email entry, here with the attachment's
                            ' extension as the file type and ConvertedFlag passed through.
                            If ReplacedOldDocId > 0 And ReplaceValue = True Then
                                ret = myWebService.ReplaceDocument(Username, Password, ReplacedOldDocId, CIndex, attachement.DocumentName.ToString(), Bytes, localFilename.ToString(), ReplaceDocumentTemplate, SecFlag, attachement.CompleteTask, attachement.DocNotes.ToString(), attachement.DocAccess, DNotifyFlag, ConvertedFlag, cs_DocID, SucessStr)
                            Else
                                ' _old_doc_id stays 0 for the ReplaceDocument attempt. AddDocument
                                ' is called only when that attempt returns no positive cs_DocID,
                                ' so a converted PDF is not added a second time in the same pass.
                                Dim _old_doc_id As Integer = 0
                                'publish new document
                                If ConvertedFlag = "True" Then
                                    'check for older versions of this doc
                                    ret = myWebService.ReplaceDocument(Username, Password, _old_doc_id, CIndex, attachement.DocumentName.ToString(), Bytes, localFilename.ToString(), attachement.DocumentTemplate, SecFlag, attachement.CompleteTask, attachement.DocNotes.ToString(), attachement.DocAccess, DNotifyFlag, ConvertedFlag, cs_DocID, SucessStr)
                                    If cs_DocID > 0 Then
                                        'found old doc - replaced published doc with this pdf
                                    Else
                                        ret = myWebService.AddDocument(Username, Password, CIndex, attachement.DocumentName.ToString(), Bytes, localFilename.ToString(), attachement.DocumentTemplate, SecFlag, attachement.CompleteTask, attachement.DocNotes.ToString(), attachement.DocAccess, DNotifyFlag, ConvertedFlag, cs_DocID, SucessStr)
                                    End If
                                Else 'non converted doc
                                    ret = myWebService.AddDocument(Username, Password, CIndex, attachement.DocumentName.ToString(), Bytes, localFilename.ToString(), attachement.DocumentTemplate, SecFlag, attachement.CompleteTask, attachement.DocNotes.ToString(), attachement.DocAccess, DNotifyFlag, ConvertedFlag, cs_DocID, SucessStr)
                                End If

                            End If

                            ' Here msg is overwritten for each attachment, so lblPubMsg shows only
                            ' the latest result, prefixed with Published or Failed.
                            ' DocumentListIds still accumulates every successful id.
                            If cs_DocID > 0 Then
                                If DocumentListIds.Length > 0 Then
                                    DocumentListIds &= ", "
                                End If
                                msg = "Published " & attachement.DocumentName.ToString()
                                DocumentListIds &= cs_DocID.ToString
                                For Each gRow As DataGridViewRow In DG_Publish.Rows
                                    Dim gCellValue As Integer = CInt(gRow.Cells(0).Value.ToString)
                                    If gCellValue = attachement.Attachement_id Then
                                        gRow.DefaultCellStyle.BackColor = Color.Green
                                        gRow.DefaultCellStyle.ForeColor = Color.White
                                        gRow.Cells(2).Style.BackColor = Color.Green
                                        gRow.Cells(2).Style.ForeColor = Color.White
                                        Exit For
                                    End If
                                Next

                            Else
                                msg = "Failed " & attachement.DocumentName.ToString()
                                For Each gRow As DataGridViewRow In DG_Publish.Rows
                                    Dim gCellValue As Integer = CInt(gRow.Cells(0).Value.ToString)
                                    If gCellValue = attachement.Attachement_id Then
                                        gRow.DefaultCellStyle.BackColor = Color.Red
                                        gRow.DefaultCellStyle.ForeColor = Color.White
                                        gRow.Cells(2).Style.BackColor = Color.Red
                                        gRow.Cells(2).Style.ForeColor = Color.White
                                        Exit For
                                    End If
                                Next

                            End If
                            If File.Exists(tempDocPath) Then
                                File.Delete(tempDocPath)
                            End If
                            lblPubMsg.Text = msg
                        End If
                        ' Forces a repaint of the message and row colours while the loop keeps the
                        ' UI thread busy.
                        lblPubMsg.Refresh()
                        DG_Publish.Refresh()

                    End If
                Next
            End If

            'publish email communication
            For Each er As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
                ' Each tbEmail row marked for publishing becomes an email communication on the
                ' closing, linked to every document id gathered above; if no attachment was
                ' published, the list sent is empty.
                If CBool(er.PublishEmail) Then
                    Dim commSuccess As Boolean
                    Dim commId As Integer = -1
                    Dim commRet As String = ""


                    ' Errors here are caught for each row and turned into a failed result, so the
                    ' category and cleanup steps after the loop still run.
                    Try
                        commSuccess = myWebService.CreateEmailCommunication(Username, Password, CIndex, er.Subject.ToString, er.ReceivedTime.ToString, er.HTMLBody.ToString, "Y", "0", DocumentListIds.ToString, er.Recipients.ToString, CInt(er.CompleteTask.ToString), commId, commRet)

                    Catch ex As Exception
                        Dim xMsg As String = ""

                        ' Building the diagnostic text has its own Try, so a failing field cannot
                        ' stop the report. Whatever text was gathered before the failure is sent
                        ' with the exception, with the fields separated by <br>.
                        Try
                            xMsg = "ClosingId: " & Closing_id.ToString & "<br>"
                            xMsg &= "Subject: " & er.Subject.ToString & "<br>"
                            xMsg &= "ReceivedTime: " & er.ReceivedTime.ToString & "<br>"
                            xMsg &= "HTMLBody: " & er.HTMLBody.ToString & "<br>"
                            xMsg &= "PublishedDocs: " & DocumentListIds.ToString & "<br>"
                            xMsg &= "Recipients: " & er.Recipients.ToString & "<br>"
                            xMsg &= "CompleteTask: " & er.CompleteTask.ToString & "<br>"


                        Catch ex2 As Exception

                        End Try
                        Dim err As New ErrorNotify
                        err.SendError(ex, xMsg)
                        commSuccess = False
                    End Try

                    ' lblPubEmail's colour keeps the outcome. The message is painted by the
                    ' Refresh below the loop and is then replaced by the completion text.
                    If commSuccess = True Then
                        msg = "Published Email Communication"
                        lblPubEmail.ForeColor = Color.Green
                        lblPubMsg.Text = msg
                    Else
                        msg = "Failed: Email Communication"
                        lblPubEmail.ForeColor = Color.Red
                        lblPubMsg.Text = msg
                    End If
                End If
            Next
            lblPubMsg.Refresh()
            ToolStripStatusLabel1.Text = "Publish Complete "
            lblPubMsg.Text = "Publish Complete - click Return"
            bntPubComplete.Text = "Return/Close"
            ' Category tagging and temp cleanup each swallow their own errors, so a failure in
            ' either one does not turn a finished publish into Publish Error.
            Try

                ' set category
                SetCategory()
            Catch ex As SystemException

            End Try

            Try
                Dim CleanUp As New TempFileCleanup
                CleanUp.TempDirCleanup()
            Catch ex As Exception

            End Try
        Catch ex As SystemException
            ' Any other system exception during the run shows Publish Error and is reported
            ' through ErrorNotify with no extra context. The buttons disabled at the start stay
            ' disabled.
            lblPubMsg.Text = "Publish Error"
            lblPubMsg.ForeColor = Color.Red
            ToolStripStatusLabel1.Text = "Publish Error"
            Dim err As New ErrorNotify
            err.SendError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Returns Content with every character outside the allowed XML ranges removed, while the rest
    ''' keep their order; Nothing or empty input returns String.Empty. For example, "A" &amp; Chr(7)
    ''' &amp; "B" becomes "AB".
    ''' </summary>
    Public Shared Function RemoveIllegalXMLCharacters(Content As String) As String
        Dim sb As New System.Text.StringBuilder
        If Content Is Nothing OrElse Content = String.Empty Then Return String.Empty

        For i As Integer = 0 To Content.Length - 1
            Dim C As Char = Content.Chars(i)

            Select Case C
                ' Tab, LF and CR leave the Select directly and reach the Append below, so they are
                ' kept.
                Case ControlChars.Tab, ControlChars.Lf, ControlChars.Cr
                    Exit Select

                Case Chr(&HD)
                    Exit Select
                Case Else

                    ' Keeps tab, LF, CR, &H20 to &HD7FF, &HE000 to &HFFFD and both halves of a
                    ' well-formed surrogate pair. Every other character is dropped, including an
                    ' unpaired surrogate.
                    If (C < Chr(&H20)) OrElse (C > ChrW(&HD7FF)) Then

                        If (C < ChrW(&HE000)) OrElse (C > ChrW(&HFFFD)) Then

                            ' Checking i - 1 lets the low half of a pair through after its high
                            ' half was kept at the previous index.
                            If Not (Char.IsSurrogatePair(Content, i) OrElse (i > 0 AndAlso Char.IsSurrogatePair(Content, i - 1))) Then
                                Continue For
                            End If
                        End If
                    End If
            End Select
            sb.Append(C)
        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Adds PublishCategory to the mail's categories once. An empty list is set to it, and an
    ''' existing list gets it appended after a comma and space, so "Red" with a category "X" becomes
    ''' "Red, X". Contains is a substring test, so a longer category that contains the text counts
    ''' as present. Save runs in every case and persists the item.
    ''' </summary>
    Sub SetCategory()
        Dim ExData As System.String = CurMail.Categories
        If String.IsNullOrEmpty(ExData) Then
            CurMail.Categories = PublishCategory
        Else
            If CurMail.Categories.Contains(PublishCategory) = False Then

                CurMail.Categories = ExData & System.Convert.ToString(", " & PublishCategory)
            End If
        End If
        CurMail.Save()
    End Sub

    Public Sub GetClosingParties(ByVal Closing_id As Integer)
        Try
            Dim myWebService As New CS_WebService.CS_Outlook2019
            myWebService.Url = WSUrl & "/CS_Outlook2019.asmx" 'UAT use
            If Me.UserValidated = False Then
                Dim UserErr As String = ""
                Dim UserVal As Boolean = myWebService.ckUserLogin(Username, Password, UserErr)
                If UserVal = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                End If
                UserValidated = True
            End If

            Dim ret1 As Boolean
            Dim SecAccessLevel As Integer = -1
            Dim Err As String = ""
            ' The parties come back through ClosingParties, and the combo box shows Name2 while
            ' storing UserId as the value.
            ret1 = myWebService.GetClosingParties(Username, Password, Closing_id, SecAccessLevel, Err, ClosingParties)

            If ret1 Then
                Me.cbDocAccess1.DataSource = ClosingParties.Tables(0)
                Me.cbDocAccess1.DisplayMember = "Name2"
                Me.cbDocAccess1.ValueMember = "UserId"
                Dim dr As System.Data.DataRow
                InternalUsers = ""
                ' InternalUsers becomes a comma list of the UserIds whose InternalRole is True;
                ' for example, users 5 and 9 give "5,9", and no internal users gives an empty
                ' string.
                For Each dr In ClosingParties.Tables(0).Rows
                    If dr.Item("InternalRole") = True Then
                        If InternalUsers.Length = 0 Then
                            InternalUsers = dr.Item("Userid")
                        Else
                            InternalUsers += "," & dr.Item("Userid")
                        End If

                    End If
                Next
                ' Every attachment row is reset to that internal list and marked secure, which
                ' replaces any value set on those rows earlier.
                Dim attachement As DataSet1.tbAttachementsRow
                For Each attachement In EmailData.tbAttachements.Rows
                    attachement.DocAccess = InternalUsers
                    attachement.IsSecure = True
                Next
                'need to pass in access flag of secure for internal,shared users only
            Else
                MsgBox("error returning party list")

            End If
        Catch ex As Exception
            ' Errors are only reported on the status bar; the combo box and the attachment rows
            ' keep whatever state they had reached.
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining Parties"
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one has no login check and no Try, so a service or conversion
    ''' error propagates to the caller.
    ''' </summary>
    Public Sub GetExistingClosingDocs()
        Dim ClosingId As Integer = Me.lblClosing_id.Text
        Dim DocRet As Boolean
        Dim SecAccessLevel As Integer = -1
        Dim Err As String = ""
        Dim myWebService As New CS_WebService.CS_Outlook2019
        myWebService.Url = WSUrl & "/CS_Outlook2019.asmx" 'UAT use
        DocRet = myWebService.GetFileDocuments(Username, Password, ClosingId, SecAccessLevel, Err, OutlookDataDS)
        If DocRet Then

            ' The first table is renamed to "Documents" so the lookups below can use that name,
            ' and a SelectDocName column is added to hold the display text.
            OutlookDataDS.Tables(0).TableName = "Documents"

            OutlookDataDS.Tables("Documents").Columns.Add("SelectDocName", GetType(String))
            Dim row As Object
            Dim d As Date
            For Each row In OutlookDataDS.Tables("Documents").Rows
                d = row("CreatedDate")
                ' The display text is the document name, then " published ", then the created date
                ' as month/day/two-digit year, then " by " and the creating user.
                row("SelectDocName") = row("DocumentName").ToString() & " published " & Format(d, "M/d/yy") & " by " & row("CreatedByUser")

            Next
            ' A prompt row with id -1 is appended and selected, so the combo box starts on the
            ' prompt instead of a real document. The publish code replaces only ids above 0, so
            ' the prompt never triggers a replace.
            Dim drow As System.Data.DataRow = OutlookDataDS.Tables("Documents").NewRow()
            drow("DocumentName") = "Select Document To Replace"
            drow("SelectDocName") = "Select Document To Replace"
            drow.Item("CS_Document_id") = -1
            OutlookDataDS.Tables("Documents").Rows.Add(drow)
            Me.DD_ExistingDocs.DataSource = OutlookDataDS.Tables("Documents")
            Me.DD_ExistingDocs.DisplayMember = "SelectDocName"
            Me.DD_ExistingDocs.ValueMember = "CS_Document_id"
            Me.DD_ExistingDocs.SelectedValue = -1

        Else
            MsgBox("error calling website for file data.")
        End If
    End Sub

    Public Sub GetTaskList(ByVal Closing_id As Integer)
        Try
            Dim myWebService As New CS_WebService.CS_Outlook2019
            myWebService.Url = WSUrl & "/CS_Outlook2019.asmx" 'UAT use
            Dim ret1 As Boolean
            Dim SecAccessLevel As Integer
            Dim Err As String
            Dim drow As System.Data.DataRow
            If Me.UserValidated = False Then
                Dim UserVal As Boolean
                Dim UserErr As String = ""
                UserVal = myWebService.ckUserLogin(Username, Password, UserErr)
                If UserVal = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                End If
                UserValidated = True
            End If

            SecAccessLevel = -1
            Err = ""
            ret1 = myWebService.GetCompleteTasks(Username, Password, Closing_id, SecAccessLevel, Err, TaskList)
            ' The blank row with Closing_Event_id 0 is added whenever the call has filled a table,
            ' even if ret1 is False. Selecting value 0 then starts the combo box on that empty
            ' entry.
            drow = TaskList.Tables(0).NewRow
            drow.Item("Closing_Event_id") = 0
            drow.Item("Title") = ""
            TaskList.Tables(0).Rows.Add(drow)
            If ret1 Then
                Dim dt As System.Data.DataTable = TaskList.Tables(0)

                Me.cbCompleteTask1.DataSource = dt
                Me.cbCompleteTask1.SelectedValue = 0
            End If
        Catch ex As Exception
            ' Any failure, including a missing table, ends up as this status-bar message.
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining File Tasks"
        End Try

    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Skips filtering while the form is still being set up.
        If isInitializing = True Then
            Exit Sub
        End If
        ' The typed text is trimmed, its single quotes are doubled for the filter literal, and its
        ' wildcard characters are bracketed by EscapeLikeValue. It is then wrapped in % for a
        ' contains match on PrimaryDisplay, so typing 50% gives the pattern '%50[%]%'.
        MyFiles.Tables(0).DefaultView.RowFilter = "PrimaryDisplay Like '%" & EscapeLikeValue(Trim(txtSearch.Text).Replace("'", "''")) & "%'"
        Me.DG_FileList.ClearSelection()
        Me.DG_FileList.DataSource = MyFiles.Tables(0).DefaultView

        ' The first filtered row is selected automatically, and its columns 0 and 1 become the
        ' closing id and the file name. The attachment buttons are enabled only when the mail has
        ' attachments.
        If DG_FileList.Rows.Count >= 1 Then
            DG_FileList.Rows(0).Selected = True

            Try
                If DG_FileList.SelectedRows.Count = 1 Then
                    lblClosing_id.Text = DG_FileList.SelectedRows(0).Cells(0).Value
                    lblSelectedFile.Text = DG_FileList.SelectedRows(0).Cells(1).Value
                    btnPubEmail.Enabled = True
                    If AttachementCnt > 0 Then
                        btnPubAttachement.Enabled = True
                        btnPubBoth.Enabled = True
                    End If
                    Me.Text = "Publishing to " & lblSelectedFile.Text
                    SelectedClosingChanged = True
                Else
                End If
            Catch ex As Exception

            End Try
        End If
        Try
            ' With no match, the closing id becomes -1, the file name is cleared and email
            ' publishing is disabled.
            If DG_FileList.Rows.Count = 0 Then
                lblClosing_id.Text = -1
                lblSelectedFile.Text = ""
                btnPubEmail.Enabled = False
                Me.Text = "Select File"
                SelectedClosingChanged = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Wraps each of * % [ ] in brackets so the DataView Like filter matches it literally; for
    ''' example, "a[b" becomes "a[[]b". All other characters pass through unchanged.
    ''' </summary>
    Private Shared Function EscapeLikeValue(value As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each ch As Char In value
            Select Case ch
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(ch).Append("]")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function

End Class
