' Processes a mail item at send time: when the ribbon attached to the item's inspector asks for
' it, the code verifies recipients for TLS delivery and then posts the message to a closing's
' communication log through a web service. Application_ItemSend drives the whole flow. It reads
' the ribbon checkboxes, collects SMTP addresses with GetSMTPAddressForRecipient, resolves service
' credentials either from the primary settings or through GetSiteSettings, and shows warning and
' publish dialogs that can set Cancel to stop the send. The WSURL, WSUsername and WSPassword
' fields are shared by the TLS stage, the publishing stage and the error report, so each stage
' resets them before its lookup. SetUserProperty stamps the TLS outcome onto the outgoing mail,
' and Startup fixes the security protocol and one stored URL before any send happens.
Option Compare Text
Imports System.IO
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Tools.Outlook
Imports Outlook = Microsoft.Office.Interop.Outlook
Public Class ThisAddIn
    Dim CheckTLSMsg As String = ""
    ''' <summary>
    ''' Returns the PublishCategory setting when it has at least one character, otherwise an empty
    ''' string, so callers get text in both cases.
    ''' </summary>
    Public Function PublishCategory() As String
        '-----------------------------------------------------------------------------------------------------
        'Summary:    Get Category MiveNix If used.
        '-----------------------------------------------------------------------------------------------------
        Dim results As String
        If My.Settings.PublishCategory.ToString.Length > 0 Then
            results = My.Settings.PublishCategory
        Else
            results = ""
        End If
        Return results
    End Function
    ''' <summary>
    ''' Returns the TempDir setting, or a fixed folder on the C drive when that setting is empty.
    ''' The attachment-saving loop in the send handler repeats this same rule inline, so a change to
    ''' the default has to be made in both places.
    ''' </summary>
    Public Function WSTempDir() As String
        '-----------------------------------------------------------------------------------------------------
        'Summary:    Get Temp Dir if set or default.
        '-----------------------------------------------------------------------------------------------------
        Dim CS_TempDir As String
        If My.Settings.TempDir.ToString.Length > 0 Then
            CS_TempDir = My.Settings.TempDir
        Else
            CS_TempDir = "C:\CS_Temp"
        End If
        Return CS_TempDir
    End Function
    Private Sub ThisAddIn_Shutdown() Handles Me.Shutdown
        ' Note: Outlook no longer raises this event. If you have code that 
        '    must run when Outlook shuts down, see https://go.microsoft.com/fwlink/?LinkId=506785
    End Sub
    ''' <summary>
    ''' These are class fields and keep their values between sends. GetSiteSettings writes them only
    ''' on a match, so the send clears them before each lookup.
    ''' </summary>
    Dim WSUsername As String = ""
    Dim WSPassword As String = ""
    ''' <summary>
    ''' The error report built in the send handler's final catch puts WSURL and WSUsername in its
    ''' subject and body, so that report shows whatever the most recent lookup stored.
    ''' </summary>
    Dim WSURL As String = ""
    ''' <summary>
    ''' Holds the same named-property prefix that SetUserProperty spells out literally when it
    ''' builds its property name.
    ''' </summary>
    Dim MapiStr As String = "http://schemas.microsoft.com/mapi/string/{00020386-0000-0000-C000-000000000046}/"
    ''' <summary>
    ''' Runs once per outgoing item and works in two stages: a TLS check of the recipients, then an
    ''' optional publish to the closing's communication log. Setting Cancel to True stops the send,
    ''' and each path that does so closes the status window first. The outermost Try swallows every
    ''' exception, so a failure before the inner handlers (for example an item with no ribbon or an
    ''' item that is not a mail item) lets the send go ahead untouched.
    ''' </summary>
    Private Sub Application_ItemSend(ByVal Item As Object, ByRef Cancel As Boolean)
        '-----------------------------------------------------------------------------------------------------
        'Summary:    Process the Send.
        'Called By: Outlook
        'Next Procedure(s):
        '20201007 added status window
        '20201007 added ability to hold off on send if TLS checks failed and retry. 
        '           * If TLS failed attached a popup will allow for the send to be held to 
        '             check email address and retry when ready.
        '-----------------------------------------------------------------------------------------------------
        Try
            Dim CSRibbon As CSSendEmail
            ' The ribbon is looked up through the sent item's own inspector, whichever window is
            ' active. When no ribbon is found, nothing below runs and the send proceeds unchanged.
            CSRibbon = Globals.Ribbons(CType(Item.GetInspector, Outlook.Inspector)).GetRibbon(Of CSSendEmail)()
            If CSRibbon IsNot Nothing Then
                ' Debug mode applies when the WebsiteName setting equals "debug" in any letter
                ' case. It shows the ribbon state in a series of message boxes, and the same test
                ' gates diagnostic boxes throughout this method.
                If My.Settings.WebsiteName.ToLower = "debug" Then
                    MsgBox("CSEmail: " & CSRibbon.cb_SendMiveNix.Checked)
                    MsgBox("TLS: " & CSRibbon.cb_MiveNix_TLS.Checked)
                    MsgBox("File: " & CSRibbon.CSEmail_FileNbr)
                    MsgBox("CID: " & CSRibbon.CSEmail_ClosingId)
                    MsgBox("Docs: " & CSRibbon.CSEmail_AttachedDocs)
                    MsgBox("Tasks: " & CSRibbon.CSEmail_CompleteTasks)
                    MsgBox("CS: " & CSRibbon.CSEmail_MiveNix)
                End If
                ' The item is converted implicitly to MailItem. If the item is some other kind,
                ' the conversion throws, the outer catch absorbs it and the send continues.
                Dim CSMail As MailItem = Item
                Dim CSEmail As Boolean = False
                Dim TLSCheck As Boolean = False
                Dim CID As String
                Dim CSTLS As String
                'Read the ribbon checkbox values....Normal Print Vars
                Try
                    If CSRibbon.cb_SendMiveNix.Checked = True Then
                        'MiveNix Email
                        CSEmail = True
                    End If
                    If CSRibbon.cb_MiveNix_TLS.Checked = True Then
                        'MiveNix TLS 
                        TLSCheck = True
                    End If
                Catch ex As Exception
                    If My.Settings.WebsiteName.ToLower = "debug" Then
                        MsgBox("Send:" & ex.Message)
                    End If
                    Dim ErrorNotify As New ErrorNotify
                    Call ErrorNotify.SendError(ex, "")
                End Try
                'First check for TLS Check.
                CSTLS = ""
                ' The status window is created for every ribbon send but is shown only when there
                ' is work to report. Every path that ends without publishing closes it.
                Dim CSStatus As New ProcessingSend
                ' The TLS check runs when either checkbox is ticked, so choosing to publish also
                ' triggers the recipient check.
                If TLSCheck = True Or CSEmail = True Then
                    Dim TLSRecipients As String = ""
                    ' Only resolved addresses that contain "@" are appended to the list, separated
                    ' by semicolons, so recipients that cannot be resolved to an address are not
                    ' sent for checking.
                    For Each recipient As Recipient In CSMail.Recipients
                        If TLSRecipients.Length > 0 Then
                            TLSRecipients = TLSRecipients & ";"
                        End If
                        Dim SMTP As String = GetSMTPAddressForRecipient(recipient)
                        If SMTP.Contains("@") Then
                            TLSRecipients = TLSRecipients & SMTP
                        End If
                    Next
                    Dim TLSClass As New TLSCheck
                    ' With no usable address the check is skipped entirely: CSTLS stays empty, no
                    ' mail property is set and the status window is not shown.
                    If TLSRecipients.Length > 0 Then
                        'Check TLS - First get Filenumber...
                        Dim CheckResults As Integer
                        Dim EmailList As String = ""
                        WSURL = "" : WSUsername = "" : WSPassword = ""
                        Try
                            ' The ribbon supplies the site URL for this mail. An empty value
                            ' selects the primary settings, and their password is decrypted here
                            ' when the passencrypted flag is set. Any other value is looked up
                            ' among the configured sites by GetSiteSettings. If no site matches,
                            ' the URL is kept but the username and password stay empty.
                            WSURL = CSRibbon.CSEmail_MiveNix
                            If WSURL = "" Then
                                'Use Web Settings, not File.
                                TLSClass.WSURL = My.Settings.WebsiteURL
                                TLSClass.WSUsername = My.Settings.UserName
                                TLSClass.WSPassword = My.Settings.Password
                                If My.Settings.passencrypted = True Then
                                    'Password Encrypted.
                                    Dim CS_Encrypted As New CS_Encryption
                                    TLSClass.WSPassword = CS_Encrypted.CSDecrypt(My.Settings.Password)
                                End If
                            Else
                                'Site settings return the password already decrypted.
                                Call GetSiteSettings(WSURL, WSUsername, WSPassword)
                                TLSClass.WSURL = WSURL
                                TLSClass.WSUsername = WSUsername
                                TLSClass.WSPassword = WSPassword
                            End If
                        Catch ex As Exception
                            'miveNix Web Settings/Creds
                            TLSClass.WSURL = My.Settings.WebsiteURL
                            TLSClass.WSUsername = My.Settings.UserName
                            TLSClass.WSPassword = My.Settings.Password
                            If My.Settings.passencrypted = True Then
                                'Password Encrypted.
                                Dim CS_Encrypted As New CS_Encryption
                                TLSClass.WSPassword = CS_Encrypted.CSDecrypt(My.Settings.Password)
                            End If
                        End Try
                        Dim SiteURL As String = TLSClass.WSURL
                        Try
                            SiteURL = Replace(SiteURL, "https://", "")
                        Catch ex As Exception

                        End Try
                        CSStatus.AddStatus("Secure website service. " & SiteURL)
                        CSStatus.Show()
                        CSStatus.AddStatus("Verifing Recipients for Encrypted/TLS email. Please Wait...")
                        ' A False result means at least one recipient failed. If EmailList comes
                        ' back empty, a generic instruction replaces it, so neither the warning
                        ' dialog nor the stored text is ever blank.
                        If TLSClass.PerformTLSCheck(TLSRecipients, CheckResults, EmailList) = False Then
                            'Checks returned false - Display Warning.
                            If EmailList.Length = 0 Then EmailList = "Check Recipients and confirm TLS/encrypted mail."
                            CSTLS = "Secure Email Delivery (with TLS Encryption) failed for the following: " & EmailList
                            Dim TLSWarning As New TLSWarning : TLSWarning.EmailList = EmailList
                            CSStatus.Hide()
                            ' Ignore means the user chose to send anyway. The failure text is then
                            ' stored on the mail as the X-CSTLS property and kept in CSTLS for the
                            ' published body. Any other dialog result cancels the send and leaves
                            ' the item in the compose window.
                            If TLSWarning.ShowDialog() = Windows.Forms.DialogResult.Ignore Then
                                'Mark as constant value email saves
                                Call SetUserProperty(CSMail, "CSTLS", CSTLS)
                                CSStatus.AddStatus(CSTLS)
                                CSStatus.Show()
                            Else
                                'Stop the send canel.
                                CSStatus.Close()
                                Cancel = True
                                Exit Sub
                            End If
                        Else
                            'Set TLS Success
                            Call SetUserProperty(CSMail, "CSTLS", "TLS - All Recipients Passed TLS check.")
                            CSTLS = "TLS - All Recipients Passed TLS check."
                            CSStatus.Show()
                            CSStatus.AddStatus(CSTLS)
                        End If
                    End If
                Else
                    'No TLS Needed, no worries.
                End If
                'Check if to MiveNix and do that work.
                Dim CSAlertFeedback As String = ""
                Try
                    If CSEmail = True Then
                        If My.Settings.WebsiteName.ToLower = "debug" Then
                            MsgBox("MiveNix Email")
                        End If
                        CSAlertFeedback = CSAlertFeedback & "Send Start" & vbCrLf
                        'Get ClosingID...
                        Dim CIDnumeric As Integer = 0
                        CID = CSRibbon.CSEmail_ClosingId
                        ' A numeric closing id enables publishing, and any other value leaves
                        ' CIDnumeric at 0, which later skips publishing. For example, "1234"
                        ' becomes 1234, while an empty or text value stays 0.
                        If IsNumeric(CID) Then
                            CIDnumeric = CID
                            CSAlertFeedback = CSAlertFeedback & "Closing ID: " & CIDnumeric & vbCrLf
                        Else
                            CSAlertFeedback = CSAlertFeedback & "Not Closing ID" & vbCrLf
                        End If
                        'Setup the Web Service VARS.
                        WSURL = "" : WSUsername = "" : WSPassword = ""
                        ' Publishing always takes its credentials from GetSiteSettings and has no
                        ' primary-settings fallback like the TLS stage. GetSiteSettings catches
                        ' its own errors, so in practice this handler runs when reading the ribbon
                        ' property throws, and then the send is cancelled.
                        Try
                            WSURL = CSRibbon.CSEmail_MiveNix
                            Call GetSiteSettings(WSURL, WSUsername, WSPassword)
                        Catch ex As Exception
                            MsgBox("Error", , "Mivenix Website Error Contact Support")
                            CSAlertFeedback = CSAlertFeedback & "Mivenix Website Error Contact Support: " & ex.Message & vbCrLf
                            Try
                                ' InnerException may be Nothing, and the nested Try absorbs the
                                ' resulting error so the trail still records the outer message.
                                CSAlertFeedback = CSAlertFeedback & ex.InnerException.Message & vbCrLf
                            Catch ex2 As Exception

                            End Try
                            Cancel = True
                            Exit Sub
                        End Try

                        If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Closing ID " & CIDnumeric)
                        ' Only a positive closing id leads to publishing. A zero or negative id
                        ' falls to the Else branch, which just closes the status window and lets
                        ' the mail send.
                        If CIDnumeric > 0 Then
                            'Do the Publish Search.
                            '*********************************************
                            'New item to add to this code will publish the email.
                            'First need the Files Client_filenbr (CM) Case nbr (CG) then we
                            'can post an email to the communciation log of Project closing.

                            'Get CLientFilenbr 
                            Dim FileNbr As String = ""
                            FileNbr = CSRibbon.CSEmail_FileNbr
                            CSStatus.Show()
                            CSStatus.AddStatus("Adding Email To Communciation Log - " & FileNbr & ".")

                            'Replies adds to comm log as Sent email from attorney. 
                            '-----------------------------------------------------------------------------------------------------------
                            'Find Attachements, CS Assoicated Docs, Did the user ok the pic attachment or not.
                            Dim DocAttachements As String = ""
                            ' The ribbon's attached-docs value is parsed below as
                            ' semicolon-separated "docid|filename" pairs, for example
                            ' "15|a.pdf;22|b.docx", which links attachments to documents that
                            ' already exist.
                            Try
                                DocAttachements = CSRibbon.CSEmail_AttachedDocs
                            Catch ex As Exception
                                CSAlertFeedback = CSAlertFeedback & "Error Getting DocAttachemnts: " & ex.Message.ToString & vbCrLf
                            End Try
                            Dim CS_AttachmentCount As Integer = 0
                            Dim CS_AttachmentCountADD As Integer = 0
                            Dim CS_Attachments As String = ""
                            Dim CS_Attachments2 As String = ""
                            Dim AttachementsList As New DataSet1
                            CSAlertFeedback = CSAlertFeedback & "Attachements" & vbCrLf
                            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Checking Attachments")
                            ' Each attachment referenced in the HTML body as "cid:" plus its file
                            ' name is treated as an embedded image and skipped. Every other
                            ' attachment gets a row, and matched attachments are counted in
                            ' CS_AttachmentCountADD. An exception for one attachment is swallowed,
                            ' which leaves that attachment out of the list.
                            For Each Attach As Microsoft.Office.Interop.Outlook.Attachment In CSMail.Attachments
                                Try
                                    If CSMail.HTMLBody.ToLower.Contains("cid:" & Attach.FileName.ToLower) Then
                                        ' Attachement is embeded..
                                    Else
                                        'Display the delete option....
                                        Dim AA As DataSet1.tbAttachementsRow
                                        AA = AttachementsList.tbAttachements.NewtbAttachementsRow
                                        AA.Attachement_id = Attach.Index
                                        AA.Attachement_Name = Attach.DisplayName
                                        AA.DisplayName = Attach.DisplayName
                                        AA.FileName = Attach.FileName
                                        Dim CSfilename As String = Attach.FileName
                                        ' The document name drops only the last extension, so
                                        ' "report.final.pdf" becomes "report.final". A name
                                        ' without a dot is kept whole.
                                        If CSfilename.Contains(".") Then
                                            'filename and extentions.
                                            CSfilename = Mid(CSfilename, 1, InStrRev(CSfilename, ".") - 1)
                                        Else
                                            'Filename no extenstion.
                                        End If
                                        AA.DocumentName = CSfilename
                                        AA.Type = Attach.Type
                                        AA.Size = Attach.Size
                                        AA.IsSecure = True
                                        CS_AttachmentCount = CS_AttachmentCount + 1
                                        'Look for the filename that is associated with the CSDocid.
                                        Dim CSMatch As Boolean = False
                                        If DocAttachements IsNot Nothing Then
                                            'first split each element List.
                                            Dim telements() As String = DocAttachements.Split(CChar(";"))
                                            For Each telem As String In telements
                                                'And now break these into CSDocid and filename.
                                                Dim SubParts() As String = telem.Split(CChar("|"))
                                                ' Entries without exactly one "|" are ignored. A
                                                ' non-numeric id makes CInt throw, and the
                                                ' per-attachment catch then drops that attachment's
                                                ' row entirely.
                                                If SubParts.Length = 2 Then
                                                    Dim CSDocid As Integer = CInt(SubParts(0))
                                                    Dim CSfilenamecheck As String = SubParts(1)
                                                    ' Option Compare Text makes this comparison
                                                    ' case-insensitive, so an attachment named
                                                    ' "Report.PDF" matches the entry "report.pdf".
                                                    If Attach.FileName = CSfilenamecheck Then
                                                        'Match found
                                                        CSMatch = True : CS_AttachmentCountADD = CS_AttachmentCountADD + 1
                                                        AA.PublishAttachement = False
                                                        AA.Document_id = CSDocid
                                                    End If
                                                End If
                                            Next
                                        Else
                                            'No docattachement elemements. All attachements are new.
                                            AA.PublishAttachement = False : CSMatch = False
                                        End If
                                        ' Document_id 0 marks an attachment that is not yet linked
                                        ' to a document. Only these rows are offered to the
                                        ' publish dialog, and their names feed the warning list.
                                        If CSMatch = False Then
                                            If CS_Attachments.Length > 0 Then CS_Attachments = CS_Attachments & ", "
                                            CS_Attachments = CS_Attachments & Attach.FileName
                                            AA.Document_id = 0
                                        End If
                                        AttachementsList.tbAttachements.AddtbAttachementsRow(AA)
                                    End If
                                Catch ex As Exception

                                End Try
                            Next
                            ' The counts differ when at least one non-embedded attachment was not
                            ' matched. For example, three attachments with two matches gives 3
                            ' against 2 and shows the warning. When there are no non-embedded
                            ' attachments, 0 equals 0 and no dialog appears.
                            If CS_AttachmentCount <> CS_AttachmentCountADD Then
                                'Misamtch or new attachments - Display and confirm pulish
                                If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Attachements Show Warning")
                                Dim AttachmentWarning As New AttachmentWarning
                                CSAlertFeedback = CSAlertFeedback & "Attachements Show Warning" & vbCrLf
                                AttachmentWarning.SetAttachementList(CS_Attachments)
                                CSStatus.Hide()
                                ' OK continues without publishing attachments, Cancel cancels the
                                ' send, and Yes opens the publish dialog. Any other result
                                ' continues the same way OK does.
                                Select Case AttachmentWarning.ShowDialog()
                                    Case Windows.Forms.DialogResult.OK
                                        'Don't Publish
                                        CSAlertFeedback = CSAlertFeedback & "Attachements Show Warning - Don't Publish" & vbCrLf
                                        'Dont Break comntineu to add to COmm log.
                                    Case Windows.Forms.DialogResult.Cancel
                                        CSAlertFeedback = CSAlertFeedback & "Attachements Show Warning - Cancel" & vbCrLf
                                        CSStatus.Close()
                                        Cancel = True
                                        Exit Sub
                                    Case Windows.Forms.DialogResult.Yes
                                        CSAlertFeedback = CSAlertFeedback & "Attachements Show Warning - Yes Publish Attachments" & vbCrLf
                                        'Show Publish Screen
                                        'Add files to list, ability to add any already attached files.
                                        Dim PublicshDialog As New PublishAttached
                                        ' The temp copies are recorded so that an Abort from the
                                        ' publish dialog can delete them before the send is
                                        ' cancelled.
                                        Dim TempCopies As New System.Collections.Generic.List(Of String)
                                        PublicshDialog.Username = WSUsername
                                        PublicshDialog.Password = WSPassword
                                        PublicshDialog.WSUrl = WSURL
                                        PublicshDialog.SetClosing(CIDnumeric, CSRibbon.CSEmail_FileNbr)
                                        'We need to add all the attachments that do not have a DocId, as all other are the yellow box.
                                        For Each AA As DataSet1.tbAttachementsRow In AttachementsList.tbAttachements.Rows
                                            If AA.Document_id = 0 Then
                                                For Each objAtt As Outlook.Attachment In CSMail.Attachments
                                                    If AA.Attachement_id = objAtt.Index Then
                                                        Dim CSnewFile As String = CSMail.Attachments(AA.Attachement_id).DisplayName
                                                        Dim CTempDir As String = "C:\CS_Temp"
                                                        If My.Settings.TempDir.ToString.Length > 0 Then
                                                            CTempDir = My.Settings.TempDir.ToString
                                                        End If
                                                        If Directory.Exists(CTempDir) Then
                                                        Else
                                                            Directory.CreateDirectory(CTempDir)
                                                        End If
                                                        ' A timestamp prefix goes in front of the display
                                                        ' name so repeated saves of the same file get
                                                        ' different names. If a file with that name already
                                                        ' exists, it is deleted before saving.
                                                        Dim tempfilename = CTempDir & "\" & Format(Now, "yyyMMddhhmmssfff") & "_" & CSnewFile
                                                        If File.Exists(tempfilename) Then
                                                            File.Delete(tempfilename)
                                                            CSAlertFeedback = CSAlertFeedback & "Delete file " & tempfilename & vbCrLf
                                                        End If
                                                        CSAlertFeedback = CSAlertFeedback & "Save file " & tempfilename & vbCrLf
                                                        CSMail.Attachments(AA.Attachement_id).SaveAsFile(tempfilename)
                                                        TempCopies.Add(tempfilename)
                                                        PublicshDialog.AddAttachment(AA.Attachement_id, tempfilename, CSnewFile)
                                                        CSAlertFeedback = CSAlertFeedback & "Publish Document Dialog - " & CSnewFile & vbCrLf
                                                    End If
                                                Next
                                            End If
                                        Next
                                        'Show the publish dialog.
                                        Select Case PublicshDialog.ShowDialog()
                                            ' A Cancel result runs nothing inside this Select and
                                            ' falls through to the row update below, just as OK or
                                            ' any other result would. Only Abort removes the temp
                                            ' copies and cancels the send.
                                            Case Windows.Forms.DialogResult.Cancel
                                            Case Windows.Forms.DialogResult.Abort
                                                For Each TempCopy As String In TempCopies
                                                    Try
                                                        File.Delete(TempCopy)
                                                    Catch ex As Exception
                                                    End Try
                                                Next
                                                CSStatus.Close()
                                                Cancel = True
                                                Exit Sub
                                        End Select
                                        'Update the newly published information with Doc_id and Doc_name.
                                        For Each AA As DataSet1.tbAttachementsRow In PublicshDialog.EmailData.tbAttachements.Rows
                                            If IsNumeric(AA.Document_id.ToString) Then
                                                If AA.Document_id > 0 Then
                                                    For Each CAA As DataSet1.tbAttachementsRow In AttachementsList.tbAttachements.Rows
                                                        If CAA.Attachement_id = AA.Attachement_id Then
                                                            'Update this row.
                                                            CAA.Document_id = AA.Document_id
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            End If
                                            If File.Exists(AA.Attachement_Name) Then
                                                Try
                                                    File.Delete(AA.Attachement_Name)
                                                Catch ex As Exception
                                                End Try
                                            End If
                                        Next
                                        ' AcceptChanges commits the Document_id edits before the
                                        ' rows are read again below.
                                        AttachementsList.tbAttachements.AcceptChanges()
                                    Case Else
                                End Select
                            End If
                            CSAlertFeedback = CSAlertFeedback & "Publishing Attachements Complete" & vbCrLf
                            'Adds to Comm log - Incoming emmail from attorney.
                            '-----------------------------------------------------------------------------------------------------------
                            'Next build the list of Atachments in email with DocID > 0

                            'Create the attachement List
                            CS_Attachments = ""
                            For Each A As DataSet1.tbAttachementsRow In AttachementsList.tbAttachements.Rows
                                If A.Document_id > 0 Then
                                    CS_AttachmentCountADD = CS_AttachmentCountADD + 1
                                    If CS_Attachments2.Length > 0 Then CS_Attachments2 = CS_Attachments2 & ","
                                    CS_Attachments2 = CS_Attachments2 & A.Document_id.ToString
                                Else
                                    If CS_Attachments.Length > 0 Then CS_Attachments = CS_Attachments & ", "
                                    CS_Attachments = CS_Attachments & A.FileName
                                End If
                            Next
                            'Add To closing Commuciation Log
                            '---------------------------------------------------------------------------

                            Dim CID_numeric As Integer = -1
                            Dim CID_results As String = ""

                            ' The endpoint is WSURL with the asmx page appended, so WSURL has to
                            ' hold the site root rather than a page address.
                            Dim CS_WS As New CS_WebService.CS_Outlook2019 : CS_WS.Url = WSURL & "/CS_Outlook2019.asmx"

                            'POST BODY TEXT AND PASS TO SCREEN.
                            'BODY PARAMETERS BY SCREEN.
                            Dim Body As String = ""
                            ' HTML and rich-text mail both use HTMLBody. Plain text is wrapped in
                            ' pre tags so its line breaks survive once the body is handled as
                            ' HTML.
                            Select Case CSMail.BodyFormat
                                Case OlBodyFormat.olFormatHTML
                                    Body = CSMail.HTMLBody
                                Case OlBodyFormat.olFormatRichText
                                    Body = CSMail.HTMLBody
                                Case OlBodyFormat.olFormatPlain
                                    Body = "<pre>" & CSMail.Body & "</pre>"
                                Case Else
                                    Body = CSMail.HTMLBody
                            End Select
                            Try
                                Dim tCS_Functions As New CS_Functions

                                If CSMail.Attachments.Count > 0 Then
                                    ' Embedded images are processed only when the mail has
                                    ' attachments. If that processing throws, the body is kept
                                    ' exactly as it was read.
                                    Body = tCS_Functions.ReplaceEmbeddedImages(Body, CSMail)
                                End If
                            Catch ex As Exception

                            End Try

                            'Add List..
                            CSAlertFeedback = CSAlertFeedback & "Generate Recipient List" & vbCrLf
                            Dim RecipColl As Recipients = CSMail.Recipients
                            Dim SMTPList As String = ""
                            For Each RecipX As Outlook.Recipient In RecipColl
                                Dim SMTP As String = GetSMTPAddressForRecipient(RecipX)
                                If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox(SMTP, , RecipX.Name.ToString)
                                If SMTP.Contains("@") Then
                                    If SMTPList.Length > 0 Then SMTPList = SMTPList & ";"
                                    SMTPList = SMTPList & SMTP
                                Else
                                End If
                            Next
                            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox(SMTPList, , "Recipient List")
                            'String Appends.
                            If CS_Attachments.Length > 0 Then
                                CSAlertFeedback = CSAlertFeedback & "Append Attachment Info" & vbCrLf
                                Try
                                    Select Case CSMail.BodyFormat
                                        Case OlBodyFormat.olFormatHTML
                                            Body = Body & "<br><hr>The following attachement were also included in email: " & CS_Attachments & "<br><br>"
                                        Case OlBodyFormat.olFormatRichText
                                            Body = Body & vbCrLf & vbCrLf & "The following attachement were also included in email: " & CS_Attachments
                                        Case OlBodyFormat.olFormatPlain
                                            Body = Body & vbCrLf & vbCrLf & "The following attachement were also included in email: " & CS_Attachments
                                        Case Else
                                            Body = Body & "<br><hr>The following attachement were also included in email: " & CS_Attachments & "<br><br>"
                                    End Select
                                Catch ex As Exception
                                    CSAlertFeedback = CSAlertFeedback & "Append Attachment Info Error:" & ex.Message & " - " & ex.Source.ToString & vbCrLf
                                End Try
                            End If
                            ' The TLS outcome is appended for every format. Only plain text uses
                            ' line breaks, and the rich-text case uses HTML markup, the same as
                            ' HTML mail.
                            If CSTLS.Length > 0 Then
                                CSAlertFeedback = CSAlertFeedback & "Append TLS Info" & vbCrLf
                                Try
                                    Select Case CSMail.BodyFormat
                                        Case OlBodyFormat.olFormatHTML
                                            Body = Body & "<br><hr> " & CSTLS & "<br><br>"
                                        Case OlBodyFormat.olFormatRichText
                                            Body = Body & "<br><hr> " & CSTLS & "<br><br>"
                                        Case OlBodyFormat.olFormatPlain
                                            Body = Body & vbCrLf & vbCrLf & CSTLS
                                        Case Else
                                            Body = Body & "<br><hr> " & CSTLS & "<br><br>"
                                    End Select
                                Catch ex As Exception
                                    CSAlertFeedback = CSAlertFeedback & "Append TLS Info Error:" & ex.Message & " - " & ex.Source.ToString & vbCrLf
                                End Try
                            End If
                            Dim CompleteTasks As String = ""
                            Try
                                CompleteTasks = CSRibbon.CSEmail_CompleteTasks
                            Catch ex As Exception
                                CSAlertFeedback = CSAlertFeedback & "CompleteTasks Error:" & ex.Message & " - " & ex.Source.ToString & vbCrLf
                            End Try

                            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Call Web Service SendEmailCommunication")
                            CSAlertFeedback = CSAlertFeedback & "Call Web Service SendEmailCommunication" & vbCrLf
                            ' The template id stays -1 when the ribbon property cannot be read.
                            Dim CSTemplate_ID As Integer = -1
                            Try
                                CSTemplate_ID = CSRibbon.CSEmail_Template_id
                            Catch ex As Exception
                            End Try
                            ' CID_numeric starts at -1 and is read after the call as the outcome,
                            ' together with CID_results. Any exception from the call is handled by
                            ' the catch below and does not cancel the send.
                            CS_WS.SendEmailCommunication2020(WSUsername, WSPassword, CIDnumeric, CSMail.Subject, Now, Body, "Y", "0", CS_Attachments2, SMTPList, CompleteTasks, CSTemplate_ID, CID_numeric, CID_results)
                            CSAlertFeedback = CSAlertFeedback & "Call Web Service SendEmailCommunication Complete: " & CID_numeric & " " & CID_results & vbCrLf
                            ' Only results above 1 count as success, so a value of 1, 0 or the
                            ' initial -1 is reported as a publishing error. The send goes ahead in
                            ' either case.
                            If CID_numeric > 1 Then
                                CSStatus.AddStatus("Publish Complete!")
                                If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Publish Complete!")
                            Else
                                CSStatus.AddStatus("ERROR PUBLISHING COMMUNICATION")
                                If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("ERROR PUBLISHING COMMUNICATION")
                            End If
                            ' The status window is left open and closable so the user can read the
                            ' outcome. Cancel is not set, so the mail is sent.
                            CSStatus.EnableClose()
                            CSStatus.Show()
                            CSStatus.EnableClose()
                        Else
                            ' With no positive closing id, nothing is published. The window is
                            ' closed and the send proceeds.
                            CSStatus.Close()
                        End If
                    Else
                        If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Not MiveNix Email")
                        CSStatus.Close()
                    End If
                Catch ex As Exception
                    Dim SentReport As Boolean = False
                    Try
                        If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox(ex.Message)
                        Dim rptSubject As String = ""
                        Dim rptBody As String = ""
                        Try
                            rptSubject = "Outlook Addin - Send Error - " & WSUsername & " - " & WSURL
                            rptBody = rptBody & "URL: " & WSURL & vbCrLf
                            rptBody = rptBody & "User: " & WSUsername & vbCrLf
                        Catch
                            rptBody = rptBody & "Unable to obtain User Information." & vbCrLf & vbCrLf
                        End Try
                        Try
                            rptBody = rptBody & "Error: " & ex.Message.ToString & vbCrLf & vbCrLf
                        Catch
                            rptBody = rptBody & "Unable to obtain Error Information." & vbCrLf & vbCrLf
                        End Try
                        Try
                            rptBody = rptBody & "Inner: " & ex.InnerException.ToString & vbCrLf & vbCrLf
                        Catch
                            rptBody = rptBody & "Unable to obtain Error Inner Execption." & vbCrLf & vbCrLf
                        End Try
                        Try
                            rptBody = rptBody & "Stack: " & ex.StackTrace.ToString & vbCrLf & vbCrLf
                        Catch
                            rptBody = rptBody & "Unable to obtain Stack." & vbCrLf & vbCrLf
                        End Try
                        Try
                            rptBody = rptBody & "Full: " & ex.Source.ToString & vbCrLf & "Full: " & ex.ToString & vbCrLf & vbCrLf
                        Catch
                            rptBody = rptBody & "Unable to obtain Full." & vbCrLf & vbCrLf
                        End Try
                        Try
                            rptBody = rptBody & "Processing Status: " & vbCrLf & CSStatus.GetStatus & vbCrLf & vbCrLf
                        Catch
                            rptBody = rptBody & "Unable to obtain Processing Status." & vbCrLf & vbCrLf
                        End Try
                        Try
                            rptBody = rptBody & "Error Location: " & vbCrLf & CSAlertFeedback
                        Catch
                        End Try
                        ' CR+LF pairs are replaced first so that each pair becomes a single <br>.
                        ' Any lone CR or LF left after that is converted separately.
                        rptBody = Replace(rptBody, vbCrLf, "<br>") : rptBody = Replace(rptBody, vbCr, "<br>") : rptBody = Replace(rptBody, vbLf, "<br>")
                        ' The report goes to a fixed support endpoint rather than to WSURL, so it
                        ' can still be sent when the site URL or its credentials were the cause of
                        ' the failure.
                        Dim CS_WS As New CS_WebService.CS_Outlook2019
                        CS_WS.Url = "https://www.support-service.example/CS_Outlook.asmx"
                        CS_WS.SendErrorRpt(rptSubject, rptBody)
                        SentReport = True
                    Catch

                    End Try
                    CSStatus.EnableClose()
                    CSStatus.AddStatus("PUBLISH FAILED - Contact Support at 800-555-0100 ext 2 if issue continues.")
                    ' "Support has been notified" appears only when SendErrorRpt returned without
                    ' throwing. Either way the window is left closable with the failure message.
                    If SentReport = True Then
                        CSStatus.AddStatus("Support has been notified of this issue.")
                    End If
                    CSStatus.EnableClose()
                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes a named string property on the mail through PropertyAccessor, with "X-" put in front
    ''' of the field name. For example, DataField "CSTLS" produces a name ending in "/X-CSTLS".
    ''' Failures are swallowed and are shown only in debug mode.
    ''' </summary>
    Public Shared Sub SetUserProperty(ByVal mail As Outlook.MailItem, ByVal DataField As String, ByVal value As String)
        '-----------------------------------------------------------------------------------------------------
        'Summary:    Set UserDefined Properties.
        'Called By:  Send Process
        '-----------------------------------------------------------------------------------------------------
        Try
            mail.PropertyAccessor.SetProperty("http://schemas.microsoft.com/mapi/string/{00020386-0000-0000-C000-000000000046}/X-" & DataField, value)
        Catch ex As Exception
            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Setting Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Tries five sources in a fixed order: the SMTP property, the Exchange user's primary address,
    ''' the address entry's address, the recipient's Address, and finally the display name. The
    ''' first value that contains both "@" and "." is returned. Each source has its own Try, so a
    ''' source that fails moves the search on to the next one. The result is an empty string if
    ''' every source fails.
    ''' </summary>
    Function GetSMTPAddressForRecipient(ByVal Recipient As Recipient) As String
        '-----------------------------------------------------------------------------------------------------
        'Summary:    Get SMTP Email Address of recipient.
        'Called By:
        'Next Procedure(s):
        '-----------------------------------------------------------------------------------------------------
        GetSMTPAddressForRecipient = ""
        Try
            ' The property is read by its MAPI proptag URL. A missing property throws, and the
            ' next source is tried.
            Dim PR_SMTP_ADDRESS As String = Recipient.PropertyAccessor.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x39FE001E").ToString
            If PR_SMTP_ADDRESS.Contains("@") And PR_SMTP_ADDRESS.Contains(".") Then
                'SMTP address is cool....
                GetSMTPAddressForRecipient = PR_SMTP_ADDRESS
                Exit Function
            End If
        Catch ex As Exception
        End Try
        Try
            ' GetExchangeUser returns Nothing for entries that are not Exchange users. Reading
            ' PrimarySmtpAddress then throws, and the search falls through to the next source.
            If Recipient.AddressEntry.GetExchangeUser.PrimarySmtpAddress.ToString.Contains("@") And Recipient.AddressEntry.GetExchangeUser.PrimarySmtpAddress.ToString.Contains(".") Then
                'SMTP address is cool....
                GetSMTPAddressForRecipient = Recipient.AddressEntry.GetExchangeUser.PrimarySmtpAddress
                Exit Function
            End If
        Catch ex As Exception
        End Try
        Try
            ' This step covers entries whose address entry already holds an SMTP-style address,
            ' such as one-off or contact recipients.
            If Recipient.AddressEntry.Address.ToString.Contains("@") And Recipient.AddressEntry.Address.ToString.Contains(".") Then
                'SMTP address is cool....
                GetSMTPAddressForRecipient = Recipient.AddressEntry.Address
                Exit Function
            End If
        Catch ex As Exception
        End Try
        Try
            If Recipient.Address.ToString.Contains("@") And Recipient.Address.ToString.Contains(".") Then
                'SMTP address is cool....
                GetSMTPAddressForRecipient = Recipient.Address
                Exit Function
            End If
        Catch ex As Exception
        End Try
        Try
            If Recipient.Name.ToString.Contains("@") And Recipient.Name.ToString.Contains(".") Then
                'SMTP address is cool....
                GetSMTPAddressForRecipient = Recipient.Name
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Compares SiteURL with up to ten configured site slots, checking WebsiteURL first and then
    ''' WebsiteURL2 through WebsiteURL10. The first match fills Username and Password and exits.
    ''' When nothing matches, both ByRef arguments are left as they came in, which is why callers
    ''' clear them beforehand. Empty slots are skipped, so an empty SiteURL never matches. The
    ''' single passencrypted flag controls decryption for every slot's password.
    ''' </summary>
    Sub GetSiteSettings(ByVal SiteURL As String, ByRef Username As String, ByRef Password As String)
        '-----------------------------------------------------------------------------------------------------
        'Summary:    Get Username and Password to be used.
        'Based on the file attributes (WSUsername, WSPassord and WSUrl) 
        '-----------------------------------------------------------------------------------------------------
        Try
            If My.Settings.WebsiteURL.Length > 0 Then
                ' Option Compare Text makes this match case-insensitive, but the rest has to match
                ' exactly, so a trailing slash on one side and not the other means no match.
                If My.Settings.WebsiteURL.ToString = SiteURL Then
                    Username = My.Settings.UserName
                    Password = My.Settings.Password
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            ' Slots 2 through 10 repeat the first block, each with its own URL, user and password
            ' settings. If any block throws, for example during decryption, the search continues
            ' with the next slot.
            If My.Settings.WebsiteURL2.Length > 0 Then
                If My.Settings.WebsiteURL2.ToString = SiteURL Then
                    Username = My.Settings.UserName2
                    Password = My.Settings.Password2
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            If My.Settings.WebsiteURL3.Length > 0 Then
                If My.Settings.WebsiteURL3.ToString = SiteURL Then
                    Username = My.Settings.UserName3
                    Password = My.Settings.Password3
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            If My.Settings.WebsiteURL4.Length > 0 Then
                If My.Settings.WebsiteURL4.ToString = SiteURL Then
                    Username = My.Settings.UserName4
                    Password = My.Settings.Password4
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            If My.Settings.WebsiteURL5.Length > 0 Then
                If My.Settings.WebsiteURL5.ToString = SiteURL Then
                    Username = My.Settings.UserName5
                    Password = My.Settings.Password5
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            If My.Settings.WebsiteURL6.Length > 0 Then
                If My.Settings.WebsiteURL6.ToString = SiteURL Then
                    Username = My.Settings.UserName6
                    Password = My.Settings.Password6
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            If My.Settings.WebsiteURL7.Length > 0 Then
                If My.Settings.WebsiteURL7.ToString = SiteURL Then
                    Username = My.Settings.UserName7
                    Password = My.Settings.Password7
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            If My.Settings.WebsiteURL8.Length > 0 Then
                If My.Settings.WebsiteURL8.ToString = SiteURL Then
                    Username = My.Settings.UserName8
                    Password = My.Settings.Password8
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            If My.Settings.WebsiteURL9.Length > 0 Then
                If My.Settings.WebsiteURL9.ToString = SiteURL Then
                    Username = My.Settings.UserName9
                    Password = My.Settings.Password9
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
        Try
            If My.Settings.WebsiteURL10.Length > 0 Then
                If My.Settings.WebsiteURL10.ToString = SiteURL Then
                    Username = My.Settings.UserName10
                    Password = My.Settings.Password10
                    If My.Settings.passencrypted = True Then
                        'Password Encrypted.
                        Dim CS_Encrypted As New CS_Encryption
                        Password = CS_Encrypted.CSDecrypt(Password)
                    End If
                    Exit Sub
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Runs before any send is processed, so the settings below are in place for every web service
    ''' call the add-in makes.
    ''' </summary>
    Private Sub ThisAddIn_Startup(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Startup
        ' This assignment replaces the protocol set rather than adding to it, so connections made
        ' through ServicePointManager offer only TLS 1.2.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        ' When the primary website setting contains one particular host name in any letter case,
        ' the setting is replaced with a fixed URL. After that, sends and site lookups use the
        ' replacement, and an entry in WebsiteURL2 through WebsiteURL10 that still holds the old
        ' URL no longer matches the primary slot.
        If My.Settings.WebsiteURL.ToString.ToLower.Contains("legacy-portal.example") Then
            My.Settings.WebsiteURL = "https://secure.firm-portal.example/"
        End If

    End Sub

End Class
