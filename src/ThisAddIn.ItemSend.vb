' Runs just before Outlook sends a mail. When the sending window's CSSendEmail ribbon asks for it,
' the code checks the recipients for TLS support and then publishes the mail as a communication on
' a numbered closing through a web service. Application_ItemSend reads the ribbon's checkboxes and
' fields, resolves each recipient through GetSMTPAddressForRecipient, and gets web-service
' credentials from GetSiteSettings, which matches a URL against ten numbered site settings. The
' fields WSURL, WSUsername and WSPassword are shared state: ItemSend overwrites them before each
' use, and its error report reads them afterwards. A ProcessingSend window shows progress, and
' several dialogs can stop the send by setting Cancel. Option Compare Text makes every = string
' comparison in this file case-insensitive.
Option Compare Text

Imports Outlook = Microsoft.Office.Interop.Outlook

Partial Public Class ThisAddIn

    ''' <summary>
    ''' Returns the PublishCategory setting when it has any characters, and an empty string
    ''' otherwise, so callers never see the two cases differently beyond the value itself.
    ''' </summary>
    Public Function PublishCategory() As String
        Dim ret As String = ""
        If My.Settings.PublishCategory.ToString.Length > 0 Then
            ret = My.Settings.PublishCategory
        Else
            ret = ""
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Same default folder and override rule as the inline code that saves attachments before
    ''' publishing, so changing the temp folder logic means changing both places.
    ''' </summary>
    Public Function WSTempDir() As String
        Dim ret As String = "C:\CS_Temp"
        If My.Settings.TempDir.ToString.Length > 0 Then
            ret = My.Settings.TempDir
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Nothing is released at shutdown; the handler exists only to take the event.
    ''' </summary>
    Private Sub ThisAddIn_Shutdown() Handles Me.Shutdown

    End Sub

    ''' <summary>
    ''' Outlook raises ItemSend before the mail leaves, and setting Cancel to True stops the send.
    ''' The outer catch swallows everything, so any unexpected error lets the mail go out unchanged.
    ''' The ribbon is that of the sent item's own window, whichever window is active. When that
    ''' window has no CSSendEmail ribbon, nothing is checked.
    ''' </summary>
    Private Sub Application_ItemSend(Item As Object, ByRef Cancel As Boolean) Handles Application.ItemSend
        Try
            ' Item is typed Object, so GetInspector is a late-bound call. The ribbon collection is
            ' looked up by the sent item's own inspector, which ties the checks to the window the
            ' mail was composed in.
            Dim thisRibbonCollection = Globals.Ribbons(CType(Item.GetInspector, Outlook.Inspector))
            Dim CSEmail As CSSendEmail = thisRibbonCollection.GetRibbon(Of CSSendEmail)
            If Not CSEmail Is Nothing Then
                ' Debug mode is on when the WebsiteName setting is "debug" in any letter case.
                ' Each of these message boxes blocks the send until it is dismissed.
                If (My.Settings.WebsiteName.ToLower() = "debug") Then
                    MsgBox("CSEmail: " & CSEmail.cb_SendMiveNix.Checked)
                    MsgBox("TLS: " & CSEmail.cb_MiveNix_TLS.Checked)
                    MsgBox("File: " & CSEmail.CSEmail_FileNbr)
                    MsgBox("CID: " & CSEmail.CSEmail_ClosingId)
                    MsgBox("Docs: " & CSEmail.CSEmail_AttachedDocs)
                    MsgBox("Tasks: " & CSEmail.CSEmail_CompleteTasks)
                    MsgBox("CS: " & CSEmail.CSEmail_MiveNix)
                End If
                ' Assigning an Object to MailItem throws InvalidCastException for any other item
                ' type; the outer catch then swallows it and the send proceeds unchanged.
                Dim thisEmail As Outlook.MailItem = Item
                ' Both flags start False, so a failure reading the checkboxes leaves TLS checking
                ' and publishing off unless a flag was already set before the error.
                Dim PublishMiveNix As Boolean = False
                Dim CBTLCheckecked As Boolean = False
                Try
                    If CSEmail.cb_SendMiveNix.Checked = True Then PublishMiveNix = True
                    If CSEmail.cb_MiveNix_TLS.Checked = True Then CBTLCheckecked = True
                Catch ex As Exception
                    If (My.Settings.WebsiteName.ToLower() = "debug") Then
                        MsgBox("Send:" & ex.Message)
                    End If
                    Dim ErrorNotify = New ErrorNotify()
                    ErrorNotify.SendError(ex, "")
                End Try


                ' This local hides the class field of the same name. It carries the TLS result
                ' forward so the published body can include it further down.
                Dim CheckTLSMsg As String = ""
                ' The progress window is created on every path. Each later branch either closes it
                ' or leaves it open with closing enabled.
                Dim processWindow As ProcessingSend = New ProcessingSend()

                ' The TLS check runs when either box is checked, so publishing always goes through
                ' the TLS step first.
                If CBTLCheckecked = True Or PublishMiveNix = True Then

                    'get recipient email and check for TLS required
                    Dim Recipients As String = ""
                    ' GetSMTPAddressForRecipient returns an empty string when no candidate looks
                    ' like an address, and such recipients contribute no address text.
                    For Each Recipient As Outlook.Recipient In thisEmail.Recipients
                        If Recipients.Length > 0 Then Recipients += ";"
                        Dim SMTPAddress As String = GetSMTPAddressForRecipient(Recipient)
                        If SMTPAddress.Contains("@") Then Recipients += SMTPAddress
                    Next

                    Dim TLSCheck As TLSCheck = New TLSCheck()
                    ' With no resolvable addresses the whole TLS step is skipped, CheckTLSMsg
                    ' stays empty, and no X-CSTLS property is written.
                    If Recipients.Length > 0 Then
                        Dim TLSPerformed As Boolean = False
                        Dim TLSFailedEmails As String = ""
                        Dim TLSCounter As Integer = 0

                        ' CSEmail_MiveNix selects which configured site checks TLS. An empty value
                        ' means the primary WebsiteURL, UserName and Password settings.
                        WSURL = ""
                        Try
                            WSURL = CSEmail.CSEmail_MiveNix
                            ' The primary password is decrypted only when passencrypted is set.
                            ' That same flag governs all ten site slots in GetSiteSettings.
                            If WSURL = "" Then
                                TLSCheck.WSURL = My.Settings.WebsiteURL
                                TLSCheck.WSUsername = My.Settings.UserName
                                TLSCheck.WSPassword = My.Settings.Password
                                If My.Settings.passencrypted = True Then
                                    Dim enc As New CS_Encryption
                                    TLSCheck.WSPassword = enc.CSDecrypt(My.Settings.Password)
                                End If
                            Else
                                ' WSUsername and WSPassword are class fields shared across sends.
                                ' They are cleared first, so a WSURL that matches no configured
                                ' site gets empty values.
                                WSUsername = ""
                                WSPassword = ""
                                GetSiteSettings(WSURL, WSUsername, WSPassword)
                                TLSCheck.WSURL = WSURL
                                TLSCheck.WSUsername = WSUsername
                                TLSCheck.WSPassword = WSPassword
                            End If

                        Catch ex As Exception
                            ' Any failure reading the ribbon URL falls back to the primary site,
                            ' so the TLS check still runs with default credentials.
                            TLSCheck.WSURL = My.Settings.WebsiteURL
                            TLSCheck.WSUsername = My.Settings.UserName
                            TLSCheck.WSPassword = My.Settings.Password
                            If My.Settings.passencrypted = True Then
                                Dim enc As New CS_Encryption
                                TLSCheck.WSPassword = enc.CSDecrypt(My.Settings.Password)
                            End If
                        End Try

                        Dim siteConnect As String = TLSCheck.WSURL
                        Try
                            siteConnect = Replace(siteConnect, "https://", "", , , CompareMethod.Text)
                        Catch ex As Exception

                        End Try

                        processWindow.AddStatus("Secure website service. " & siteConnect)
                        processWindow.Show()

                        processWindow.AddStatus("Verifing Recipients for Encrypted/TLS email. Please Wait...")
                        ' TLSFailedEmails is read after this call to name the failing recipients.
                        ' When it comes back empty, a generic instruction replaces it so the
                        ' warning always shows some text.
                        TLSPerformed = TLSCheck.PerformTLSCheck(Recipients, TLSCounter, TLSFailedEmails)
                        If TLSPerformed = False Then
                            If TLSFailedEmails.Length = 0 Then TLSFailedEmails = "Check Recipients and confirm TLS/encrypted mail."
                            CheckTLSMsg = "Secure Email Delivery (with TLS Encryption) failed for the following: " & TLSFailedEmails
                            Dim TLSWarning As New TLSWarning
                            TLSWarning.EmailList = TLSFailedEmails
                            processWindow.Hide()
                            ' Only Ignore on the warning continues the send, with the failure
                            ' recorded on the mail. Any other result closes the progress window
                            ' and cancels the send.
                            If TLSWarning.ShowDialog() = DialogResult.Ignore Then
                                'keep going
                                SetUserProperty(thisEmail, "CSTLS", CheckTLSMsg)
                                processWindow.AddStatus(CheckTLSMsg)
                                processWindow.Show()
                            Else
                                'stop 
                                processWindow.Close()
                                Cancel = True
                                Exit Sub
                            End If
                        Else
                            ' On success the pass message is stored on the mail and also kept in
                            ' CheckTLSMsg, so the published body records the TLS result either
                            ' way.
                            SetUserProperty(thisEmail, "CSTLS", "TLS - All Recipients Passed TLS check.")
                            CheckTLSMsg = "TLS - All Recipients Passed TLS check."
                            processWindow.Show()
                            processWindow.AddStatus(CheckTLSMsg)
                        End If
                    End If
                   
                End If

                Dim ProcessingLog As String = ""
                Dim PublishSuccess As Boolean = False
                ' Every error in the publish step lands in the catch at the end. That catch
                ' reports the error and never sets Cancel, so the mail still goes out.
                Try
                    If PublishMiveNix = True Then
                        If (My.Settings.WebsiteName.ToLower() = "debug") Then
                            MsgBox("MiveNix Email")
                        End If
                        ProcessingLog += "Send Start" & vbNewLine
                        ' A non-numeric ribbon value leaves ClosingId at 0, which later skips
                        ' publishing. For example, "1234" gives 1234, while "" gives 0.
                        Dim ClosingId As Integer = 0
                        Dim FileId As String = CSEmail.CSEmail_ClosingId
                        If IsNumeric(FileId) Then
                            ClosingId = CInt(FileId)
                            ProcessingLog += "Closing ID: " & ClosingId & vbNewLine
                        Else
                            ProcessingLog += "Not Closing ID" & vbNewLine
                        End If
                        ' Credentials are reloaded from the ribbon URL regardless of the TLS step.
                        ' GetSiteSettings catches its own errors, so this catch fires when reading
                        ' CSEmail_MiveNix throws. Unlike the TLS step, such a failure cancels the
                        ' send instead of falling back. A URL that matches no site leaves both
                        ' credentials empty.
                        WSURL = ""
                        Try
                            WSURL = CSEmail.CSEmail_MiveNix
                            WSUsername = ""
                            WSPassword = ""
                            GetSiteSettings(WSURL, WSUsername, WSPassword)
                        Catch ex As Exception
                            MsgBox("Mivenix Website Error Contact Support", MsgBoxStyle.Critical, "Error")
                            ProcessingLog += "Mivenix Website Error Contact Support: " & ex.Message & vbNewLine
                            Try
                                ' InnerException can be Nothing; the surrounding Try swallows the
                                ' resulting exception so the log keeps only the outer message.
                                ProcessingLog += ex.InnerException.Message & vbNewLine
                            Catch ex2 As Exception

                            End Try
                            processWindow.Close()
                            Cancel = True
                            Exit Sub
                        End Try
                        If (My.Settings.WebsiteName.ToLower() = "debug") Then
                            MsgBox("Closing ID " & ClosingId)
                        End If
                        ' Publishing happens only for a positive closing ID. Otherwise the
                        ' progress window closes and the mail is sent without being logged.
                        If ClosingId > 0 Then

                            PublishSuccess = True
                            Dim CaseNbr As String = ""
                            CaseNbr = CSEmail.CSEmail_FileNbr
                            processWindow.Show()
                            processWindow.AddStatus("Adding Email To Communciation Log - " & CaseNbr & ".")

                            ' The expected format is "id|filename" entries joined by ";", parsed
                            ' below. For example, "17|a.pdf;22|b.docx" links a.pdf to document 17
                            ' and b.docx to document 22. A read failure leaves the string empty,
                            ' so nothing is linked.
                            Dim docAttachments As String = ""
                            Try
                                docAttachments = CSEmail.CSEmail_AttachedDocs
                            Catch ex As Exception
                                ProcessingLog += "Error Getting DocAttachemnts: " & ex.Message.ToString & vbNewLine
                            End Try

                            Dim AttachmentCount As Integer = 0
                            Dim AttachedDocsCount As Integer = 0
                            Dim DocumentNames As String = ""
                            Dim DocumentIDs As String = ""

                            Dim newAttachements As New DataSet1
                            ProcessingLog += "Attachements" & vbNewLine
                            If (My.Settings.WebsiteName.ToLower() = "debug") Then
                                MsgBox("Checking Attachments")
                            End If

                            ' An attachment whose file name appears as "cid:name" in the HTML body
                            ' is treated as an inline image and skipped. Each other attachment
                            ' becomes a row in newAttachements. An exception on one attachment
                            ' silently drops just that attachment.
                            For Each attach As Outlook.Attachment In thisEmail.Attachments
                                Try
                                    If thisEmail.HTMLBody.ToLower().Contains("cid:" & attach.FileName.ToLower()) Then
                                    Else
                                        Dim Doc As DataSet1.tbAttachementsRow = newAttachements.tbAttachements.NewtbAttachementsRow
                                        ' The row keeps Outlook's 1-based attachment Index as a
                                        ' string. Later steps compare it numerically and use it to
                                        ' index thisEmail.Attachments again.
                                        Doc.Attachement_id = CStr(attach.Index)
                                        Doc.Attachement_Name = attach.DisplayName
                                        Doc.DisplayName = attach.DisplayName
                                        Doc.FileName = attach.FileName
                                        Dim fi As String = attach.FileName
                                        ' Only the last extension is stripped, because InStrRev
                                        ' finds the last dot. For example, "report.final.pdf"
                                        ' gives "report.final"; a name without a dot is kept
                                        ' whole.
                                        If fi.Contains(".") Then fi = Mid(fi, 1, InStrRev(fi, ".", , vbTextCompare) - 1)
                                        Doc.DocumentName = fi
                                        Doc.Type = CStr(attach.Type)
                                        Doc.Size = attach.Size
                                        Doc.IsSecure = True
                                        AttachmentCount += 1

                                        Dim AttachmentSelected As Boolean = False
                                        ' A Nothing value from the ribbon means no attachment
                                        ' counts as already linked to a document.
                                        If docAttachments Is Nothing Then
                                            Doc.PublishAttachement = False
                                            AttachmentSelected = False
                                        Else
                                            Dim attachArr() As String = docAttachments.Split(";"c)
                                            For Each attachs As String In attachArr
                                                Dim attachIds() As String = attachs.Split("|"c)
                                                ' Entries without exactly one "|" are ignored. A
                                                ' non-numeric id makes CInt throw, and the
                                                ' per-attachment catch then drops this attachment
                                                ' from the table.
                                                If attachIds.Length = 2 Then
                                                    Dim attachId As Integer = CInt(attachIds(0))
                                                    Dim attachName As String = CStr(attachIds(1))
                                                    ' Under Option Compare Text this match ignores case.
                                                    ' A match takes the ribbon's document id and counts
                                                    ' toward AttachedDocsCount, which is compared with
                                                    ' AttachmentCount after the loop.
                                                    If attach.FileName = attachName Then
                                                        AttachmentSelected = True
                                                        AttachedDocsCount += 1
                                                        Doc.PublishAttachement = False
                                                        Doc.Document_id = attachId
                                                    End If
                                                End If
                                            Next
                                        End If

                                        ' Unlinked attachments get Document_id 0, which marks them
                                        ' for the publish dialog. Their file names are collected
                                        ' for the warning list.
                                        If AttachmentSelected = False Then
                                            If DocumentNames.Length > 0 Then DocumentNames += ", "
                                            DocumentNames += attach.FileName
                                            Doc.Document_id = 0
                                        End If

                                        newAttachements.tbAttachements.AddtbAttachementsRow(Doc)
                                    End If
                                Catch ex As Exception

                                End Try
                            Next

                            ' The warning appears when any non-inline attachment is unlinked. For
                            ' example, 3 attachments with 2 linked gives 3 ≠ 2, so the warning
                            ' lists the third file.
                            If Not AttachmentCount = AttachedDocsCount Then
                                If (My.Settings.WebsiteName.ToLower() = "debug") Then
                                    MsgBox("Attachements Show Warning")
                                End If
                                Dim AttachmentWarning As New AttachmentWarning()
                                ProcessingLog += "Attachements Show Warning" & vbNewLine
                                AttachmentWarning.SetAttachementList(DocumentNames)
                                processWindow.Hide()

                                ' OK publishes without the unlinked files, Cancel stops the send,
                                ' and Yes opens the dialog for publishing them as documents. Any
                                ' other result falls through like OK.
                                Select Case (AttachmentWarning.ShowDialog())
                                    Case DialogResult.OK
                                        ProcessingLog += "Attachements Show Warning - Don't Publish" & vbNewLine
                                    Case DialogResult.Cancel
                                        ProcessingLog += "Attachements Show Warning - Cancel" & vbNewLine
                                        processWindow.Close()
                                        Cancel = True
                                        Exit Sub
                                    Case DialogResult.Yes
                                        ProcessingLog += "Attachements Show Warning - Yes Publish Attachments" & vbNewLine
                                        Dim PublishAttached As New PublishAttached()
                                        ' The dialog gets the credentials and URL that were just
                                        ' loaded from the ribbon's site.
                                        PublishAttached.Username = WSUsername
                                        PublishAttached.Password = WSPassword
                                        PublishAttached.WSUrl = WSURL
                                        PublishAttached.SetClosing(ClosingId, CSEmail.CSEmail_FileNbr)
                                        Dim SavedFiles As New List(Of String)
                                        ' For each unlinked row, the matching Outlook attachment
                                        ' is found by index and saved to the temp folder, so the
                                        ' dialog can work with real files.
                                        For Each ad As DataSet1.tbAttachementsRow In newAttachements.tbAttachements.Rows
                                            If ad.Document_id = 0 Then
                                                For Each attach As Outlook.Attachment In thisEmail.Attachments
                                                    If CDbl(ad.Attachement_id) = attach.Index Then
                                                        Dim docname As String = ""
                                                        docname = thisEmail.Attachments(ad.Attachement_id).DisplayName

                                                        Dim path As String = "C:\CS_Temp"
                                                        If My.Settings.TempDir.ToString.Length > 0 Then path = My.Settings.TempDir
                                                        If Not System.IO.Directory.Exists(path) Then
                                                            System.IO.Directory.CreateDirectory(path)
                                                        End If
                                                        ' The timestamp prefix keeps copies of same-named
                                                        ' attachments from colliding within one folder.
                                                        Dim SaveAs As String = path & "\" & Format(Now(), "yyyMMddhhmmssfff") & "_" & docname

                                                        If System.IO.File.Exists(SaveAs) Then
                                                            System.IO.File.Delete(SaveAs)
                                                            ProcessingLog += "Delete file " & SaveAs & vbNewLine
                                                        End If
                                                        ProcessingLog += "Save file " & SaveAs & vbNewLine
                                                        thisEmail.Attachments(ad.Attachement_id).SaveAsFile(SaveAs)
                                                        SavedFiles.Add(SaveAs)
                                                        PublishAttached.AddAttachment(ad.Attachement_id, SaveAs, docname)
                                                        ProcessingLog += "Publish Document Dialog - " & docname & vbNewLine
                                                    End If
                                                Next
                                            End If
                                        Next
                                        ' Abort deletes the temp copies and cancels the send.
                                        ' Cancel, and any other result, continues with whatever
                                        ' document ids the dialog now holds.
                                        Select Case (PublishAttached.ShowDialog())
                                            Case DialogResult.Abort
                                                For Each SavedFile As String In SavedFiles
                                                    Try
                                                        IO.File.Delete(SavedFile)
                                                    Catch ex As Exception

                                                    End Try
                                                Next
                                                processWindow.Close()
                                                Cancel = True
                                                Exit Sub
                                            Case DialogResult.Cancel

                                        End Select

                                        ' Document ids the dialog assigned are copied back onto
                                        ' newAttachements by matching Attachement_id. Attachments
                                        ' published there therefore count as linked in the final
                                        ' lists.
                                        For Each doc As DataSet1.tbAttachementsRow In PublishAttached.EmailData.tbAttachements.Rows
                                            If IsNumeric(doc.Document_id.ToString) Then
                                                If doc.Document_id > 0 Then
                                                    For Each pdoc As DataSet1.tbAttachementsRow In newAttachements.tbAttachements.Rows
                                                        If pdoc.Attachement_id = doc.Attachement_id Then
                                                            pdoc.Document_id = doc.Document_id
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            End If
                                            ' In the dialog's rows, Attachement_Name is treated as
                                            ' a file path, and an existing file there is deleted.
                                            ' Delete errors are ignored.
                                            If IO.File.Exists(doc.Attachement_Name) = True Then
                                                Try
                                                    IO.File.Delete(doc.Attachement_Name)
                                                Catch ex As Exception

                                                End Try
                                            End If
                                        Next
                                        ' Commits the edited rows so the loop below reads their
                                        ' final Document_id values.
                                        newAttachements.tbAttachements.AcceptChanges()
                                End Select
                            End If

                            ProcessingLog += "Publishing Attachements Complete" & vbNewLine

                            ' Both lists are rebuilt from the final table. For example, rows with
                            ' ids 17, 0 (b.docx) and 22 give DocumentIDs "17,22" and DocumentNames
                            ' "b.docx".
                            DocumentNames = ""
                            For Each row As DataSet1.tbAttachementsRow In newAttachements.tbAttachements.Rows
                                If row.Document_id > 0 Then
                                    AttachedDocsCount += 1
                                    If DocumentIDs.Length > 0 Then DocumentIDs += ","
                                    DocumentIDs += row.Document_id.ToString
                                Else
                                    If DocumentNames.Length > 0 Then DocumentNames += ", "
                                    DocumentNames += row.FileName

                                End If
                            Next


                            ' aid and ErrMsg are read after the web-service call; aid decides
                            ' success below.
                            Dim aid As Integer = -1
                            Dim ErrMsg As String = ""
                            Dim cs As New CS_WebService.CS_Outlook2019()
                            cs.Url = WSURL & "/CS_Outlook2019.asmx"
                            Dim CommBody As String = ""
                            ' Plain-text bodies are HTML-encoded inside <pre>, so characters such
                            ' as "<" survive as text and line breaks are kept. Every other format
                            ' sends HTMLBody.
                            Select Case thisEmail.BodyFormat
                                Case Outlook.OlBodyFormat.olFormatHTML
                                    CommBody = thisEmail.HTMLBody
                                Case Outlook.OlBodyFormat.olFormatRichText
                                    CommBody = thisEmail.HTMLBody
                                Case Outlook.OlBodyFormat.olFormatPlain
                                    CommBody = "<pre>" & System.Net.WebUtility.HtmlEncode(thisEmail.Body) & "</pre>"
                                Case Else
                                    CommBody = thisEmail.HTMLBody
                            End Select

                            Try
                                Dim EmbeddedImage As New CS_Functions

                                ' Inline images are replaced only when the mail has attachments.
                                ' Any error leaves the body unchanged.
                                If thisEmail.Attachments.Count > 0 Then
                                    CommBody = EmbeddedImage.ReplaceEmbeddedImages(CommBody, thisEmail)
                                End If
                            Catch ex As Exception

                            End Try

                            ProcessingLog += "Generate Recipient List" & vbNewLine

                            ' Built fresh for the service call. Here the ";" separator is added
                            ' only when an address is actually appended.
                            Dim recipientscoll As Outlook.Recipients = thisEmail.Recipients
                            Dim Recipients As String = ""

                            For Each aRecipient As Outlook.Recipient In recipientscoll
                                Dim SMTPAddress As String = GetSMTPAddressForRecipient(aRecipient)
                                If (My.Settings.WebsiteName.ToLower() = "debug") Then
                                    MsgBox(SMTPAddress, , aRecipient.Name.ToString)
                                End If
                                If SMTPAddress.Contains("@") Then
                                    If Recipients.Length > 0 Then Recipients += ";"
                                    Recipients += SMTPAddress
                                End If
                            Next

                            If (My.Settings.WebsiteName.ToLower() = "debug") Then
                                MsgBox(Recipients, , "Recipient List")
                            End If

                            ' This appends the attachment names to CommBody, so the "<pre>" wrap
                            ' and the embedded-image replacement made above are kept.
                            If DocumentNames.Length > 0 Then
                                ProcessingLog += "Append Attachment Info" & vbNewLine
                                Try
                                    Select Case thisEmail.BodyFormat
                                        Case Outlook.OlBodyFormat.olFormatHTML
                                            CommBody = CommBody & "<br><hr>The following attachement were also included in email: " & DocumentNames & "<br><br>"
                                        Case Outlook.OlBodyFormat.olFormatRichText
                                            CommBody = CommBody & vbNewLine & vbNewLine & "The following attachement were also included in email: " & DocumentNames
                                        Case Outlook.OlBodyFormat.olFormatPlain
                                            CommBody = CommBody & vbNewLine & vbNewLine & "The following attachement were also included in email: " & DocumentNames
                                        Case Else
                                            CommBody = CommBody & "<br><hr>The following attachement were also included in email: " & DocumentNames & "<br><br>"
                                    End Select
                                Catch ex As Exception
                                    ProcessingLog += "Append Attachment Info Error:" & ex.Message & " - " & ex.Source.ToString() & vbNewLine
                                End Try

                            End If

                            ' CheckTLSMsg is empty when the TLS step was skipped for lack of
                            ' recipients, and then nothing is appended.
                            If CheckTLSMsg.Length > 0 Then
                                ProcessingLog += "Append TLS Info" & vbNewLine
                                Try
                                    Select Case thisEmail.BodyFormat
                                        Case Outlook.OlBodyFormat.olFormatHTML
                                            CommBody = CommBody & "<br><hr> " & CheckTLSMsg & "<br><br>"
                                        Case Outlook.OlBodyFormat.olFormatRichText
                                            CommBody = CommBody & "<br><hr> " & CheckTLSMsg & "<br><br>"
                                        Case Outlook.OlBodyFormat.olFormatPlain
                                            CommBody = CommBody & vbNewLine & vbNewLine & CheckTLSMsg
                                        Case Else
                                            CommBody = CommBody & "<br><hr> " & CheckTLSMsg & "<br><br>"
                                    End Select
                                Catch ex As Exception
                                    ProcessingLog += "Append TLS Info Error:" & ex.Message & " - " & ex.Source.ToString() & vbNewLine
                                End Try

                            End If


                            ' A failed ribbon read leaves an empty task list; a failed template
                            ' read leaves templ_id at -1. Either way the call below still
                            ' proceeds.
                            Dim complete_tasks As String = ""
                            Try
                                complete_tasks = CSEmail.CSEmail_CompleteTasks
                            Catch ex As Exception
                                ProcessingLog += "CompleteTasks Error:" & ex.Message & " - " & ex.Source.ToString() & vbNewLine
                            End Try


                            If (My.Settings.WebsiteName.ToLower() = "debug") Then
                                MsgBox("Call Web Service SendEmailCommunication")
                            End If
                            ProcessingLog += "Call Web Service SendEmailCommunication" & vbNewLine

                            Dim templ_id As Integer = -1
                            Try
                                templ_id = CSEmail.CSEmail_Template_id
                            Catch ex As Exception

                            End Try


                            ' The Boolean result is not used to judge success; only aid and ErrMsg
                            ' are looked at afterwards.
                            Dim success As Boolean = cs.SendEmailCommunication2020(WSUsername, WSPassword, ClosingId, thisEmail.Subject, Now(), CommBody, "Y", "0", DocumentIDs, Recipients, complete_tasks, templ_id, aid, ErrMsg)
                            ProcessingLog += "Call Web Service SendEmailCommunication Complete: " & aid & " " & ErrMsg & vbNewLine

                            ' Success means aid greater than 1. An aid of 1 or less, including the
                            ' untouched -1, shows the error status.
                            If aid > 1 Then
                                processWindow.AddStatus("Publish Complete!")
                                If (My.Settings.WebsiteName.ToLower() = "debug") Then
                                    MsgBox("Publish Complete!")
                                End If
                            Else
                                processWindow.AddStatus("ERROR PUBLISHING COMMUNICATION")
                                If (My.Settings.WebsiteName.ToLower() = "debug") Then
                                    MsgBox("ERROR PUBLISHING COMMUNICATION")
                                End If
                            End If
                            ' EnableClose is called around Show so the user can dismiss the
                            ' progress window, which stays open after the send completes.
                            processWindow.EnableClose()
                            processWindow.Show()
                            processWindow.EnableClose()
                        Else
                            ' A zero or missing closing ID ends the publish step quietly; the mail
                            ' is sent without being logged.
                            processWindow.Close()
                            PublishSuccess = False
                        End If

                    Else
                        If (My.Settings.WebsiteName.ToLower() = "debug") Then
                            MsgBox("Not MiveNix Email")
                        End If
                        ' No publishing was requested, so the progress window closes without being
                        ' used.
                        processWindow.Close()
                    End If

                Catch ex As Exception
                    ' Each part of the report is built in its own Try, so a Nothing InnerException
                    ' or a missing stack trace adds a placeholder line instead of aborting the
                    ' report. The report goes to a fixed support service.
                    Dim EmailFailed As Boolean = False
                    Try
                        If (My.Settings.WebsiteName.ToLower() = "debug") Then
                            MsgBox(ex.Message)
                        End If

                        Dim errMsg As String = ""
                        Dim errBody As String = ""
                        ' WSUsername and WSURL are the class fields, so the report shows whichever
                        ' site was loaded last, possibly from the TLS step.
                        Try
                            errMsg = "Outlook Addin - Send Error - " & WSUsername & " - " & WSURL
                            errBody = errBody & "URL: " & WSURL & vbNewLine
                            errBody = errBody & "User: " & WSUsername & vbNewLine
                        Catch exx1 As Exception
                            errBody = errBody & "Unable to obtain User Information." & vbNewLine & vbNewLine
                        End Try
                        Try
                            errBody = errBody & "Error: " & ex.Message.ToString() & vbNewLine & vbNewLine
                        Catch exx2 As Exception
                            errBody = errBody & "Unable to obtain Error Information." & vbNewLine & vbNewLine
                        End Try
                        Try
                            errBody = errBody & "Inner: " & ex.InnerException.ToString() & vbNewLine & vbNewLine
                        Catch exx3 As Exception
                            errBody = errBody & "Unable to obtain Error Inner Execption." & vbNewLine & vbNewLine
                        End Try
                        Try
                            errBody = errBody & "Stack: " & ex.StackTrace.ToString() & vbNewLine & vbNewLine
                        Catch exx3 As Exception
                            errBody = errBody & "Unable to obtain Stack." & vbNewLine & vbNewLine
                        End Try
                        Try
                            errBody = errBody & "Full: " & ex.Source.ToString() & vbNewLine & "Full: " & ex.ToString() & vbNewLine & vbNewLine
                        Catch exx3 As Exception
                            errBody = errBody & "Unable to obtain Full." & vbNewLine & vbNewLine
                        End Try
                        Try
                            errBody = errBody & "Processing Status: " & vbNewLine & processWindow.GetStatus() & vbNewLine & vbNewLine
                        Catch exx3 As Exception
                            errBody = errBody & "Unable to obtain Processing Status." & vbNewLine & vbNewLine
                        End Try
                        Try
                            errBody = errBody & "Error Location: " & vbNewLine & ProcessingLog
                        Catch exx4 As Exception

                        End Try
                        ' vbNewLine is replaced first, then any lone CR or LF. So "a" & vbCrLf &
                        ' "b" becomes "a<br>b", not two breaks.
                        errBody = Replace(errBody, vbNewLine, "<br>", , , CompareMethod.Text)
                        errBody = Replace(errBody, vbCr, "<br>", , , CompareMethod.Text)
                        errBody = Replace(errBody, vbLf, "<br>", , , CompareMethod.Text)
                        Dim cs As New CS_WebService.CS_Outlook2019()
                        cs.Url = "https://www.vendor.example/CS_Outlook.asmx"
                        cs.SendErrorRpt(errMsg, errBody)
                        EmailFailed = True
                    Catch exx4 As Exception
                    End Try

                    ' Cancel is not set here, so the mail still goes out after a publish failure;
                    ' the window only tells the user.
                    processWindow.EnableClose()
                    processWindow.AddStatus("PUBLISH FAILED - Contact Support at 800-555-0199 ext 2 if issue continues.")
                    If EmailFailed = True Then processWindow.AddStatus("Support has been notified of this issue.")
                    PublishSuccess = False
                    processWindow.EnableClose()
                End Try
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the value as a named string property called "X-" plus DataField. For example,
    ''' DataField "CSTLS" gives a property name ending in "/X-CSTLS". Errors are ignored except for
    ''' a debug message.
    ''' </summary>
    Public Shared Sub SetUserProperty(mail As Outlook.MailItem, DataField As String, value As String)
        Try
            mail.PropertyAccessor.SetProperty("http://schemas.microsoft.com/mapi/string/{00020386-0000-0000-C000-000000000046}/X-" & DataField, value)

        Catch ex As Exception
            If (My.Settings.WebsiteName.ToLower() = "debug") Then
                MsgBox("Setting Error: " & ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Tries five sources in order and returns the first value containing both "@" and ".": a MAPI
    ''' property, the Exchange user's primary SMTP address, AddressEntry.Address, Recipient.Address,
    ''' and finally the display Name. If none qualifies, it returns an empty string.
    ''' </summary>
    Public Function GetSMTPAddressForRecipient(ByVal Recipient As Outlook.Recipient) As String
        GetSMTPAddressForRecipient = ""
        Try
            ' Each source sits in its own Try, so a missing property just moves the lookup on to
            ' the next source.
            Dim PA As Outlook.PropertyAccessor = Recipient.PropertyAccessor
            Dim SMTPAddress As String =
            PA.GetProperty(
            "http://schemas.microsoft.com/mapi/proptag/0x39FE001E").ToString
            If SMTPAddress.Contains("@") And SMTPAddress.Contains(".") Then
                GetSMTPAddressForRecipient = SMTPAddress
                Exit Function
            End If
        Catch ex As Exception
        End Try

        Try
            ' And evaluates both sides. For a non-Exchange entry, GetExchangeUser yields Nothing,
            ' the member access throws, and the catch moves on to the next source.
            If Recipient.AddressEntry.GetExchangeUser().PrimarySmtpAddress.ToString.Contains("@") And Recipient.AddressEntry.GetExchangeUser().PrimarySmtpAddress.ToString.Contains(".") Then
                GetSMTPAddressForRecipient = Recipient.AddressEntry.GetExchangeUser().PrimarySmtpAddress
                Exit Function
            End If
        Catch ex As Exception

        End Try

        Try
            If Recipient.AddressEntry.Address.ToString.Contains("@") And Recipient.AddressEntry.Address.ToString.Contains(".") Then
                GetSMTPAddressForRecipient = Recipient.AddressEntry.Address
                Exit Function
            End If
        Catch ex As Exception

        End Try

        Try
            If Recipient.Address.ToString.Contains("@") And Recipient.Address.ToString.Contains(".") Then
                GetSMTPAddressForRecipient = Recipient.Address
                Exit Function
            End If
        Catch ex As Exception

        End Try

        Try
            ' As a last resort the display name is accepted when it looks like an address, as it
            ' does for recipients typed straight into the address line.
            If Recipient.Name.ToString.Contains("@") And Recipient.Name.ToString.Contains(".") Then
                GetSMTPAddressForRecipient = Recipient.Name
                Exit Function
            End If
        Catch ex As Exception

        End Try
    End Function

    Dim CheckTLSMsg As String = ""
    ''' <summary>
    ''' These hold the credentials and URL of the site last loaded by ItemSend. They persist between
    ''' sends and are read by the error report.
    ''' </summary>
    Dim WSUsername As String = ""
    Dim WSPassword As String = ""
    Dim WSURL As String = ""

    ''' <summary>
    ''' This is the same property-set prefix that SetUserProperty writes X- properties under.
    ''' </summary>
    Dim MapiStr As String = "http://schemas.microsoft.com/mapi/string/{00020386-0000-0000-C000-000000000046}/"

    Public Sub GetSiteSettings(SiteURL As String, ByRef Username As String, ByRef Password As String)
        Try
            If My.Settings.WebsiteURL.Length > 0 Then
                If My.Settings.WebsiteURL.ToString() = SiteURL Then
                    Username = My.Settings.UserName
                    Password = My.Settings.Password
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        ' Slots 2 to 9 repeat the first block with their own settings, each in its own Try, so a
        ' Nothing setting skips only that slot. An earlier slot with the same URL shadows later
        ' ones.
        Try
            If My.Settings.WebsiteURL2.Length > 0 Then
                If My.Settings.WebsiteURL2.ToString() = SiteURL Then
                    Username = My.Settings.UserName2
                    Password = My.Settings.Password2
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL3.Length > 0 Then
                If My.Settings.WebsiteURL3.ToString() = SiteURL Then
                    Username = My.Settings.UserName3
                    Password = My.Settings.Password3
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL4.Length > 0 Then
                If My.Settings.WebsiteURL4.ToString() = SiteURL Then
                    Username = My.Settings.UserName4
                    Password = My.Settings.Password4
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL5.Length > 0 Then
                If My.Settings.WebsiteURL5.ToString() = SiteURL Then
                    Username = My.Settings.UserName5
                    Password = My.Settings.Password5
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL6.Length > 0 Then
                If My.Settings.WebsiteURL6.ToString() = SiteURL Then
                    Username = My.Settings.UserName6
                    Password = My.Settings.Password6
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL7.Length > 0 Then
                If My.Settings.WebsiteURL7.ToString() = SiteURL Then
                    Username = My.Settings.UserName7
                    Password = My.Settings.Password7
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL8.Length > 0 Then
                If My.Settings.WebsiteURL8.ToString() = SiteURL Then
                    Username = My.Settings.UserName8
                    Password = My.Settings.Password8
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL9.Length > 0 Then
                If My.Settings.WebsiteURL9.ToString() = SiteURL Then
                    Username = My.Settings.UserName9
                    Password = My.Settings.Password9
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        ' This is the last slot; falling through it leaves the caller's values untouched.
        Try
            If My.Settings.WebsiteURL10.Length > 0 Then
                If My.Settings.WebsiteURL10.ToString() = SiteURL Then
                    Username = My.Settings.UserName10
                    Password = My.Settings.Password10
                    If My.Settings.passencrypted = True Then
                        Dim enc As New CS_Encryption
                        Password = enc.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs once when the add-in loads, before any send can use the web services.
    ''' </summary>
    Private Sub ThisAddIn_Startup(sender As Object, e As EventArgs) Handles Me.Startup
        ' Assigns rather than ORs, so TLS 1.2 is the only protocol enabled for this process's
        ' ServicePointManager connections.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        ' The URL is lowercased before Contains, so the old host is found in any letter case. The
        ' setting is then replaced before any send reads it.
        If My.Settings.WebsiteURL.ToString.ToLower.Contains("formerhost.example") Then My.Settings.WebsiteURL = "https://secure.lawoffice.example/"
    End Sub

End Class
