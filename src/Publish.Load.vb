' Opening the publish form stages the current Outlook mail (CurMail) for publishing. The mail is
' copied into an EmailData email row and attachment rows, with Exchange senders and recipients
' resolved to SMTP addresses and a header block inserted into the HTML body. TestSettings then
' checks the web-service login. A failed check gets one credential prompt, and a second failure or
' a cancel closes the form. On success the closings list loads, and a search term passed in
' through SetSearchFile preselects the first match. Option Compare Text makes every = and <>
' string test in this file case-insensitive, but .Contains stays case-sensitive, which is why
' those calls are preceded by ToUpper or ToLower.
Option Compare Text

Imports Microsoft.Office.Interop
Imports System.IO
Imports Microsoft.VisualBasic.FileIO


Partial Public Class Publish
    Inherits System.Windows.Forms.Form

    Private Sub Publish_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' isInitializing is cleared only at the last line of the method, so it stays True on every
        ' path that calls Me.Close and Exit Sub.
        isInitializing = True
        DG_FileList.TabStop = False
        Dim ReprocessYN As Boolean
        Try
            TabControl1.Width = Me.Width
            ' The tab control spans the form's width and stretches down to the top of the status
            ' strip.
            TabControl1.Height = StatusStrip1.Top - TabControl1.Top
            Try
                ' Saved fonts apply only when the family name is longer than three characters. A
                ' parse or construction failure is swallowed by the inner Try, which leaves the
                ' designer font in place.
                If My.Settings.fontfamily.ToString.Length > 3 Then
                    Dim fontStyleValue As System.Drawing.FontStyle
                    ' With ignoreCase set to True, Enum.Parse accepts "bold" as well as
                    ' comma-joined flags such as "Bold, Italic".
                    fontStyleValue = [Enum].Parse(GetType(FontStyle), My.Settings.fontstyle, True)
                    Dim font1 As New Drawing.Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, fontStyleValue)
                    Me.Font = font1
                    DG_FileList.RowsDefaultCellStyle.Font = font1
                    DG_FileList.AlternatingRowsDefaultCellStyle.Font = font1
                    ' The bold font is derived from Me.Font after Me.Font was replaced, so both
                    ' labels show the saved family in bold.
                    Dim fontb As New Drawing.Font(Me.Font, FontStyle.Bold)
                    lblSelectedFile.Font = fontb
                    lblPublishInfo.Font = fontb
                End If
            Catch ex As Exception
            End Try

        Catch ex As Exception

        End Try
        SetWindowSize()

        ReprocessYN = False
        ' SetSearchFile is used once. It is copied into the search box and then cleared, and
        ' ReprocessYN records that the first closing must be auto-selected after GetClosings.
        If SetSearchFile.Length > 0 Then
            txtSearch.Text = SetSearchFile
            SetSearchFile = ""
            ReprocessYN = True
        End If

        ShowPanel("None")

        ' The temp-file sweep and the credential check below read TempDir, WSUrl, Username and
        ' Password after this call.
        GetSettings(True)
        Try
            Dim tempfiles() As String
            tempfiles = System.IO.Directory.GetFiles(TempDir)
            For Each f As String In tempfiles
                ' The cutoff is ten minutes before now. If it is 10:05, a file last accessed at
                ' 9:50 is deleted and one accessed at 9:58 is kept. Any failure, such as a locked
                ' file, leaves the loop through the outer Try, so the remaining files stay.
                Dim keeptime As Date = DateAdd(DateInterval.Minute, -10, Now)
                Dim fyle As New IO.FileInfo(f)
                If fyle.LastAccessTime < keeptime Then
                    IO.File.Delete(f)
                End If
            Next
        Catch ex As Exception

        End Try


        ' All three values must be non-empty. Otherwise the Else branch shows the settings panel
        ' and no mail is staged.
        If WSUrl.Length > 0 And Username.Length > 0 And Password.Length > 0 Then
            Dim TestSettingResults As String


            Try
                Dim myitem As Outlook.MailItem = CurMail
                Dim rowItem = EmailData.tbEmail.NewtbEmailRow

                ' EntryId defaults to "1" and keeps that value when reading EntryID throws or
                ' returns an empty string.
                rowItem.EntryId = "1"
                Try
                    If myitem.EntryID.ToString.Length > 0 Then
                        rowItem.EntryId = myitem.EntryID
                    End If
                Catch ex As Exception
                    rowItem.EntryId = "1"
                End Try
                rowItem.CreationTime = myitem.CreationTime
                rowItem.ReceivedTime = myitem.ReceivedTime
                ' CreationTimeDisplay keeps the mail's own received time, while ReceivedTime and
                ' CreationTime may be rewritten as formatted strings below.
                rowItem.CreationTimeDisplay = myitem.ReceivedTime
                Try
                    Dim tz As TimeZone = TimeZone.CurrentTimeZone
                    ' Conversion runs only when the local standard zone name differs from Central.
                    ' A mail received at 15:30 UTC during daylight time becomes "10:30 AM" in
                    ' ReceivedTime. CreationTime uses the same conversion but keeps the seconds.
                    If tz.StandardName <> "Central Standard Time" Then
                        Dim cstZone As TimeZoneInfo = TimeZoneInfo.FindSystemTimeZoneById("Central Standard Time")
                        Dim cstTime As DateTime = TimeZoneInfo.ConvertTimeFromUtc(myitem.ReceivedTime.ToUniversalTime(), cstZone)
                        rowItem.ReceivedTime = Format(cstTime, "MM/dd/yyyy hh:mm tt")

                        Dim cstTime2 As DateTime = TimeZoneInfo.ConvertTimeFromUtc(myitem.CreationTime.ToUniversalTime(), cstZone)
                        rowItem.CreationTime = Format(cstTime2, "MM/dd/yyyy hh:mm:ss tt")
                    End If
                Catch ex As Exception
                End Try
                Dim fromEmailAddr As String
                fromEmailAddr = ""
                ' The subject and raw sender address are read in their own Try, so a failure
                ' leaves fromEmailAddr as the empty string.
                Try
                    rowItem.Subject = myitem.Subject
                    fromEmailAddr = myitem.SenderEmailAddress
                Catch ex As Exception

                End Try
                Try
                    ' An X.500-style sender path, or a sender of type "EX", is replaced by the
                    ' display name. If that name itself still contains the Exchange path, both the
                    ' address and the row's SenderEmailAddress are blanked.
                    If fromEmailAddr.ToUpper.Contains("/O=EXCHANGE") Or myitem.SenderEmailType.ToUpper = "EX" Then
                        fromEmailAddr = myitem.SenderName.ToString()
                    End If
                    If fromEmailAddr.ToUpper.Contains("/O=EXCHANGE") Then
                        fromEmailAddr = ""
                        rowItem.SenderEmailAddress = ""
                    End If
                Catch ex As Exception
                End Try
                Dim SenderName As String
                SenderName = ""
                Try
                    If fromEmailAddr.Length = 0 And myitem.SenderEmailType.ToUpper = "EX" Then
                        Dim oSender As Outlook.AddressEntry = myitem.Sender
                        If Not oSender Is Nothing Then
                            Select Case oSender.AddressEntryUserType
                                Case Outlook.OlAddressEntryUserType.olExchangeUserAddressEntry, Outlook.OlAddressEntryUserType.olExchangeRemoteUserAddressEntry
                                    ' Use the ExchangeUser object PrimarySMTPAddress
                                    Dim oExchUser As Outlook.ExchangeUser = oSender.GetExchangeUser()
                                    If Not oExchUser Is Nothing Then
                                        ' These diagnostic boxes, and the ones further down,
                                        ' appear only when Username equals "sysadmin", compared
                                        ' case-insensitively.
                                        If Username = "sysadmin" Then
                                            MsgBox(oExchUser.PrimarySmtpAddress, MsgBoxStyle.OkOnly, "GetExchangeUser - PrimarySmtpAddress")
                                        End If
                                        If Username = "sysadmin" Then
                                            MsgBox(oExchUser.Address, MsgBoxStyle.OkOnly, "GetExchangeUser - Address")
                                        End If
                                        ' The preference order is the primary SMTP address, then
                                        ' the Exchange address, then the display name. SenderName
                                        ' is kept so the subject can still be prefixed when no "@"
                                        ' address is found.
                                        If oExchUser.PrimarySmtpAddress.Length > 0 Then
                                            fromEmailAddr = oExchUser.PrimarySmtpAddress
                                        ElseIf oExchUser.Address.Length > 0 Then
                                            fromEmailAddr = oExchUser.Address
                                        Else
                                            fromEmailAddr = oExchUser.Name
                                        End If
                                        SenderName = oExchUser.Name
                                    End If
                                Case Else
                                    ' For other entry types, the address is read through
                                    ' PropertyAccessor with the PR_SMTP_ADDRESS schema tag.
                                    ' TryCast together with If yields "" when the property is not
                                    ' a string.
                                    Dim PR_SMTP_ADDRESS As String = _
                                      "http://schemas.microsoft.com/mapi/proptag/" & _
                                      "0x39FE001E"
                                    fromEmailAddr = _
                                        If(TryCast(oSender.PropertyAccessor.GetProperty _
                                        (PR_SMTP_ADDRESS), String), "")
                            End Select
                        Else
                        End If
                        If Username = "sysadmin" Then
                            MsgBox("Exchange - " & fromEmailAddr, MsgBoxStyle.OkOnly, "Exchange - SenderEmailAddress")
                        End If
                    End If
                Catch ex As Exception
                    If Username = "sysadmin" Then
                        MsgBox(ex.Message + vbCrLf + ex.StackTrace.ToString, MsgBoxStyle.OkOnly, "Exchange - Error")
                    End If
                End Try


                Dim htmlstr As String
                htmlstr = myitem.HTMLBody
                RemoveIllegalXMLCharacters(htmlstr)
                Try
                    Dim cs2 As New CS_Functions
                    ' Embedded images are replaced only when the mail has attachments. A failure
                    ' leaves htmlstr as it was.
                    If CurMail.Attachments.Count > 0 Then
                        htmlstr = cs2.ReplaceEmbeddedImages(htmlstr, CurMail)
                    End If
                Catch ex As Exception
                End Try
                rowItem.HTMLBody = htmlstr
                rowItem.RTFBody = myitem.RTFBody
                rowItem.BodyFormat = myitem.BodyFormat

                rowItem.Body = myitem.Body
                rowItem.Subject = myitem.Subject
                ' The subject becomes "address: subject" when the resolved address contains "@",
                ' otherwise "SenderName: subject" when a name was found. Failing both, it stays
                ' the plain subject.
                Try
                    rowItem.SenderEmailAddress = fromEmailAddr
                    If fromEmailAddr.Contains("@") Then
                        rowItem.Subject = fromEmailAddr + ": " + myitem.Subject
                    Else
                        If SenderName.Length > 0 Then
                            rowItem.Subject = SenderName + ": " + myitem.Subject
                        End If
                    End If
                Catch ex As Exception
                End Try
                Dim outlookFunc As New CSSendEmail
                Dim RecipientFound As Boolean
                RecipientFound = False

                RecipientFound = False
                Dim RecipientCount As Integer
                RecipientCount = 0
                Dim Recipients As String
                Recipients = ""
                Dim ToRecipients As String
                ToRecipients = ""
                Dim CcRecipients As String
                CcRecipients = ""
                Dim PubRecipients As String
                PubRecipients = ""

                ' The preview is set before the header block is inserted, so it shows the body
                ' without the Subject, From and To lines.
                WebBrowser1.DocumentText = htmlstr

                ' Each recipient is tried first through GetSMTPAddressForRecipient, and then
                ' through r.Address if that throws or yields no "@". A recipient without "@"
                ' either way is skipped. Types 1 and 2 are To and CC. With To recipients a and b
                ' and CC recipient c, Recipients becomes "a, b, c", ToRecipients "a;b" and
                ' CcRecipients "c". Other types reach only the label and Recipients.
                For Each r As Outlook.Recipient In myitem.Recipients

                    RecipientFound = False
                    Try
                        Dim SMTPAddress = outlookFunc.GetSMTPAddressForRecipient(r)
                        If SMTPAddress.Contains("@") Then
                            RecipientCount = RecipientCount + 1
                            If RecipientCount > 1 Then
                                ' The label is appended to whatever text it already holds, so its
                                ' contents before load are kept at the front.
                                lblEmailRecipients.Text = lblEmailRecipients.Text & ", "
                                Recipients = Recipients + ", "
                            End If

                            lblEmailRecipients.Text = lblEmailRecipients.Text & SMTPAddress
                            Recipients = Recipients + SMTPAddress
                            If r.Type = 1 Then
                                If ToRecipients.Length > 0 Then ToRecipients = ToRecipients & ";"
                                ToRecipients = ToRecipients & SMTPAddress
                            End If
                            If r.Type = 2 Then
                                If CcRecipients.Length > 0 Then CcRecipients = CcRecipients & ";"
                                CcRecipients = CcRecipients & SMTPAddress
                            End If
                            RecipientFound = True
                        End If
                    Catch ex As Exception

                    End Try
                    If Not RecipientFound Then
                        Try
                            If r.Address.Contains("@") Then
                                RecipientCount = RecipientCount + 1
                                If RecipientCount > 1 Then
                                    lblEmailRecipients.Text = lblEmailRecipients.Text & ", "
                                    Recipients = Recipients + ", "
                                End If

                                lblEmailRecipients.Text = lblEmailRecipients.Text & r.Address
                                Recipients = Recipients + r.Address
                                If r.Type = 1 Then
                                    If ToRecipients.Length > 0 Then ToRecipients = ToRecipients & ";"
                                    ToRecipients = ToRecipients & r.Address
                                End If
                                If r.Type = 2 Then
                                    If CcRecipients.Length > 0 Then CcRecipients = CcRecipients & ";"
                                    CcRecipients = CcRecipients & r.Address
                                End If
                            End If
                        Catch ex As Exception
                        End Try

                    End If

                Next
                ' A single space stands in when no recipient had an address, so neither the label
                ' nor Recipients is an empty string.
                If lblEmailRecipients.Text.Length = 0 Then
                    lblEmailRecipients.Text = " "
                    Recipients = " "
                End If
                PubRecipients = ""
                If ToRecipients.Length > 0 Then
                    PubRecipients = "To: " & ToRecipients & "<br>"
                End If
                If ToRecipients.Length > 0 Then
                    PubRecipients = PubRecipients & "CC: " & CcRecipients & "<br>"
                End If
                Try
                    Dim SysText As String
                    SysText = ""

                    ' The header block lists subject, received time, sender, To and CC, each
                    ' ending in <br>, with <hr> closing the block. InsertBodyHTML merges it into
                    ' the stored body, and any failure leaves the body without a header.
                    If myitem.Subject.Length > 0 Then
                        SysText = "<br>Subject: " + myitem.Subject + "<br>"
                    End If
                    If myitem.ReceivedTime.ToString.Length > 0 Then
                        SysText = SysText + "Received: " + Format(myitem.ReceivedTime, "MM/dd/yyyy hh:mm tt") + "<br>"
                    End If
                    If rowItem.SenderEmailAddress.Length > 0 Then
                        SysText = SysText + "From: " + rowItem.SenderEmailAddress + "<br>"
                    End If
                    If ToRecipients.Length > 0 Then
                        SysText = SysText + "To: " & ToRecipients & "<br>"
                    End If
                    If CcRecipients.Length > 0 Then
                        SysText = SysText + "CC: " & CcRecipients & "<br>"
                    End If
                    If SysText.Length > 0 Then SysText = SysText & "<hr>"


                    Dim newpath As String
                    newpath = outlookFunc.InsertBodyHTML(SysText, rowItem.HTMLBody)
                    rowItem.HTMLBody = newpath
                Catch ex As Exception
                End Try

                ' An attachment whose file name appears in the body as "cid:name", compared after
                ' ToLower, is an inline picture and gets no row. Each listed attachment adds 23
                ' pixels to AttachGridHeight.
                For Each a As Outlook.Attachment In myitem.Attachments
                    Try
                        If CurMail.HTMLBody.ToLower.Contains("cid:" & a.FileName.ToLower) Then
                            ''skip inline pictures
                        Else
                            AttachementCnt += 1
                            AttachGridHeight += 23
                            Dim rowAttItem = EmailData.tbAttachements.NewtbAttachementsRow
                            rowAttItem.Attachement_id = a.Index
                            rowAttItem.Attachement_Name = a.DisplayName
                            rowAttItem.DisplayName = a.DisplayName
                            rowAttItem.FileName = a.FileName

                            Dim FormatFileName As String
                            FormatFileName = a.FileName
                            If FormatFileName.Contains(".") Then
                                Try
                                    ' The extension is stripped at the last dot. For
                                    ' "Report.final.pdf", InStrRev returns 13 and Mid keeps 12
                                    ' characters, giving "Report.final". A name like ".pdf" yields
                                    ' "", so the row keeps the full FileName and gets no
                                    ' DocumentName.
                                    FormatFileName = Mid(FormatFileName, 1, InStrRev(FormatFileName, ".") - 1)
                                Catch ex As Exception

                                End Try
                            End If
                            If Len(FormatFileName) > 0 Then
                                rowAttItem.DocumentName = FormatFileName
                                rowAttItem.FileName = FormatFileName
                            End If
                            rowAttItem.Type = a.Type
                            rowAttItem.Size = a.Size
                            rowAttItem.PublishAttachement = True
                            ' Every real attachment starts ticked for publishing and marked
                            ' secure.
                            rowAttItem.IsSecure = True
                            EmailData.tbAttachements.AddtbAttachementsRow(rowAttItem)
                        End If
                    Catch ex As Exception
                    End Try

                Next

                ' When DefaultPublishMsg is set, the whole message becomes an extra row with id -1
                ' and the mail's subject as its DocumentName. It is ticked only when
                ' PublishMsgChecked is set or when it is the only row, meaning the count reaches 1
                ' here.
                If DefaultPublishMsg Then
                    AttachementCnt += 1
                    AttachGridHeight += 23
                    Dim rowAttItem = EmailData.tbAttachements.NewtbAttachementsRow
                    rowAttItem.Attachement_id = -1
                    rowAttItem.Attachement_Name = "Email (Outlook Email)"
                    rowAttItem.DisplayName = "Email (Outlook Email)"
                    rowAttItem.FileName = "Email.msg"
                    Dim FormatFileName As String
                    FormatFileName = "Email.msg"
                    If FormatFileName.Contains(".") Then
                        Try
                            FormatFileName = Mid(FormatFileName, 1, InStrRev(FormatFileName, ".") - 1)
                        Catch ex As Exception

                        End Try
                    End If
                    rowAttItem.DocumentName = CurMail.Subject
                    rowAttItem.Type = "application/vnd.ms-outlook"
                    rowAttItem.Size = CurMail.Size
                    rowAttItem.PublishAttachement = False
                    If PublishMsgChecked Then rowAttItem.PublishAttachement = True
                    If AttachementCnt = 1 Then rowAttItem.PublishAttachement = True
                    rowAttItem.IsSecure = True

                    ' The first template whose Integration_id or FileFriendlyName equals
                    ' "communication", ignoring case, supplies DocumentTemplate. With no match,
                    ' that field stays unset.
                    GetDocumentTemplates()
                    Try
                        For Each rowDoc As Object In DocumentTemplates.Tables(0).Rows
                            If rowDoc("Integration_id").ToString.ToLower = "communication" Or rowDoc("FileFriendlyName").ToString.ToLower = "communication" Then
                                rowAttItem.DocumentTemplate = rowDoc("Document_Template_Id")
                                Exit For
                            End If
                        Next
                    Catch ex As Exception

                    End Try
                    EmailData.tbAttachements.AddtbAttachementsRow(rowAttItem)
                End If

                Try
                    ' The grid shows only with two or more rows, and up to four rows fit without
                    ' scroll bars. Beyond four, its height becomes AttachGridHeight, so five rows
                    ' give 115 pixels.
                    If AttachementCnt > 1 Then
                        DG_Attachements.Visible = True
                        bntUncheckAll.Visible = True
                        If AttachementCnt <= 4 Then
                            DG_Attachements.ScrollBars = ScrollBars.None
                        Else
                            Try
                                DG_Attachements.Height = AttachGridHeight
                            Catch ex As Exception

                            End Try
                        End If
                    Else
                        DG_Attachements.Visible = False
                        bntUncheckAll.Visible = False
                        ' Mono binds a grid's rows, and selects the first, only once its handle
                        ' exists, so the hidden grid gets its handle here.
                        Dim gridHandle As IntPtr = DG_Attachements.Handle
                    End If
                Catch ex As Exception

                End Try
                Try
                    ' The email row is added after the attachment loop, so AttachmentCnt includes
                    ' the message pseudo-row when one was created.
                    rowItem.AttachmentCnt = AttachementCnt
                    rowItem.Recipients = Recipients
                    If rowItem.Subject.Length = 0 Then rowItem.Subject = myitem.Subject
                    EmailData.tbEmail.AddtbEmailRow(rowItem)
                Catch ex As Exception

                End Try


                myitem = Nothing

                ' The grid binds by table position, so it depends on the table order inside
                ' EmailData.
                DataGridView2.DataSource = EmailData.Tables(1)

                DataGridView2.AutoGenerateColumns = True

                ' TestSettings sets WSSettingsValid as a side effect. Its returned text serves as
                ' the title of the message boxes below.
                TestSettingResults = TestSettings()
                Dim cs = New CS_WebService.CS_Outlook2019
                ' An invalid login gets a single retry. OK stores and re-tests the entered
                ' credentials, and a second failure opens the settings dialog and closes the form.
                ' Cancel closes the form silently, and any other dialog result goes straight to
                ' the settings dialog.
                If Not WSSettingsValid Then
                    Dim UP As New UsernamePassword
                    UP.SetWebsite(WSUrl)
                    Dim resultPW As DialogResult = UP.ShowDialog
                    If resultPW = DialogResult.OK Then
                        Username = UP.rtnUsername
                        Password = UP.rtnPassword
                        TestSettingResults = TestSettings()
                        If Not WSSettingsValid Then
                            MsgBox("User account is invalid or not authorized - update your Addin account settings", MsgBoxStyle.OkOnly, "Access Denied")
                            MsgBox("Settings Not Valid - Update Settings (Addin > CS Settings)" + vbCrLf + "If you recently changed your website password, this is the most likely cause.", MsgBoxStyle.OkOnly, TestSettingResults)
                            Dim sf As New CS_Settings
                            sf.ShowDialog()
                            Me.Close()
                            Exit Sub
                        End If

                    ElseIf resultPW = DialogResult.Cancel Then
                        Me.Close()
                        Exit Sub
                    Else
                        MsgBox("Settings Not Valid - Update Settings (Addin > CS Settings)" + vbCrLf + "If you recently changed your website password, this is the most likely cause.", MsgBoxStyle.OkOnly, TestSettingResults)
                        Dim sf As New CS_Settings
                        sf.ShowDialog()
                        Me.Close()
                        Exit Sub
                    End If
                End If
                If WSSettingsValid Then
                    ' The show-closed checkbox is set before GetClosings runs, and the templates
                    ' are loaded again here before the closings.
                    ShowPanel("Closings")
                    GetDocumentTemplates()
                    If DefaultShowClosed Then cbShowClosed.Checked = True
                    GetClosings()

                    txtSearch.Focus()
                    ' Auto-selection happens only for a carried-over search. Row 0's first two
                    ' cells fill lblClosing_id and lblSelectedFile. The attachment publish buttons
                    ' are enabled only when at least one attachment row exists.
                    If ReprocessYN Then
                        If DG_FileList.Rows.Count < 1 Then

                        Else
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
                    End If
                Else
                    MsgBox("Settings Not Valid - Update Settings (Addin > CS Settings)" + vbCrLf + "If you recently changed your website password, this is the most likely cause.", MsgBoxStyle.OkOnly, TestSettingResults)
                    Dim sf As New CS_Settings
                    sf.ShowDialog()
                    Me.Close()
                    Exit Sub
                End If
            Catch ex As Exception
                ' An unexpected error while staging or validating is shown only to the "sysadmin"
                ' user. For anyone else it is silent and the form stays open.
                If Username = "sysadmin" Then
                    MsgBox(ex.Message + vbCrLf + ex.StackTrace.ToString, MsgBoxStyle.OkOnly, "Publish Mail Error")
                End If
            End Try
        Else
            ' With no saved URL or credentials, only the settings panel is shown and the title
            ' reports the failure.
            ShowPanel("Settings")
            Me.Text = "Error: Loading Settings"
            ToolStripStatusLabel1.Text = "Error: Loading Settings"
        End If
        isInitializing = False
    End Sub

    ''' <summary>
    ''' TestSettings returns "" on success, otherwise a message prefixed with WSUrl. WSSettingsValid
    ''' is reset to False first, and every failure jumps to Finished past the line that sets it
    ''' True, so only a completed, successful login leaves it True.
    ''' </summary>
    Function TestSettings() As String
        Dim rtnValue As String
        rtnValue = ""

        WSSettingsValid = False

        Dim ErrorResponse As String
        ErrorResponse = ","
        Dim ForcePasswordChange As Integer
        ForcePasswordChange = 0
        Try
            Dim zcs = New CS_WebService.CS_Outlook2019
            ' The service endpoint is formed by appending the asmx page name to WSUrl.
            zcs.Url = WSUrl & "/CS_Outlook2019.asmx"
            ' HTTPS is required unless the URL contains "local" anywhere, ignoring case. A
            ' plain-http localhost URL therefore passes, while any other http URL returns the
            ' HTTPS message without contacting the service.
            If Not WSUrl.ToLower.Contains("local") Then
                If Not WSUrl.ToString.ToLower.Contains("https://") Then
                    rtnValue = WSUrl & " - URL must use HTTPS"
                    WSSettingsValid = False
                    GoTo Finished
                End If
            End If
            Dim Successful = False
            Dim ErrString As String = ""
            Successful = zcs.ckUserLogin(Username, Password, ErrString)
            If Not Successful Then
                rtnValue = WSUrl & " - User Login not valid"
                ' When the login comes back with ErrString "pwd", the message adds a hint about a
                ' recently changed password.
                If ErrString = "pwd" Then
                    rtnValue = WSUrl & " - User Login not valid. Has your password changed recently?"
                End If
                WSSettingsValid = False
                GoTo Finished
            End If
        Catch ex As Exception
            ' Any exception, such as an unreachable host or a malformed URL, is reported as its
            ' message after the URL.
            rtnValue = WSUrl & " - " & ex.Message
            WSSettingsValid = False
            GoTo Finished
        End Try
        WSSettingsValid = True
Finished:
        Return rtnValue
    End Function
End Class
