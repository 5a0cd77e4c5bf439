' Shows a dialog that sends a text message about a chosen closing file, through a web service, to
' parties picked in a grid and to numbers typed by the user. On load it either loads data for an
' already set Selected_Closing_id or opens a file picker. OutlookFileData then fills OutlookDataDS
' with the Parties and EmailTemplates tables that the grid and the template box are bound to.
' Choosing a template asks the service for the message body and marks recipients by setting
' Recp_To to 1 in Parties. SendTexts first resolves every marked party and typed number to a send
' address, then sends one message per recipient and collects the failures. Window size is saved on
' close and restored on load.
Option Compare Text
Imports System.ComponentModel
Imports System.IO
Imports OutlookAddIn2.CS_WebService

''' <summary>
''' The public fields hold the site connection values, the chosen file and the service data; SiteURL
''' must be non-empty by Load, or the form closes at once.
''' </summary>
Public Class CS_SendText
    ''' <summary>
    ''' Load treats any non-empty value as a file that is already chosen; SelectFile stores the
    ''' picker's integer id here as text.
    ''' </summary>
    Public Selected_Closing_id As String = ""
    ''' <summary>
    ''' Filled by the service call in OutlookFileData; SendTexts and SetTemplate read its Parties
    ''' table (Recp_To, CellPhone, Email and Userid) with no null check, so file data must be loaded
    ''' before either runs.
    ''' </summary>
    Public OutlookDataDS As DataSet
    Public FileNbr As String = ""
    Public AdditionalEmails As String = ""
    Public arrDocumentAttachments As New ArrayList
    Public arrDocumentAttachmentsId As New ArrayList
    Public Closing_id As Integer = 0
    ''' <summary>
    ''' Caret-separated task list that a template returns; it is shown in lblCompleteTask1 and
    ''' passed to every send call, and it is cleared when the template box is left with nothing
    ''' selected.
    ''' </summary>
    Public CompletedTasks As String = ""
    ''' <summary>
    ''' Unfiltered list of template names, kept alongside the combo items so FilterTemplateList can
    ''' rebuild the list from it.
    ''' </summary>
    Dim arrEmailTemplates As New ArrayList
    Public EmailSubject As String = ""
    Public EMailBody As String = ""
    Public FileDirectory As String = ""
    Public CS_Temp As String = "C:\CS_Temp"
    Public SiteURL As String = ""
    Public SiteUserName As String = ""
    Public SitePassword As String = ""
    ''' <summary>
    ''' Set True while FilterTemplateList rebinds the combo box, so SetTemplate ignores the
    ''' selection events that the rebinding fires.
    ''' </summary>
    Public FilteringList As Boolean = False
    ''' <summary>
    ''' Set to the file number by SelectFile and sent as the subject of each text; it stays empty
    ''' when the file was preset before Load.
    ''' </summary>
    Dim TxtSubject As String = ""

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblCompleteTask1.Text = ""
    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Cancel is enabled again after the send, whichever path SendTexts took.
        SendTexts()
        Cancel_Button.Enabled = True
    End Sub

    ''' <summary>
    ''' Every early return re-enables both buttons and resets the cursor, because the controls are
    ''' disabled for the whole send.
    ''' </summary>
    Public Sub SendTexts()
        Me.Cursor = Cursors.WaitCursor
        OK_Button.Enabled = False
        Cancel_Button.Enabled = False
        Dim strMsg = rtb_TextMsg.Text
        ' An empty message sends nothing; it only restores the buttons and prompts for text.
        If strMsg.Length > 0 Then
            Dim CS_OutlookService As New CS_Outlook2019
            ' The endpoint is SiteURL with the service page appended, so SiteURL is expected
            ' without a trailing slash.
            CS_OutlookService.Url = SiteURL & "/CS_Outlook2019.asmx"
            Dim WSLoggedIn As Boolean = False
            ' WSLoggedIn is set False just above, so the login check runs on every send; a failed
            ' login returns without a message.
            If WSLoggedIn = False Then
                Dim ErrorMsg As String = ""
                Dim blnLogin As Boolean
                blnLogin = CS_OutlookService.ckUserLogin(SiteUserName, SitePassword, ErrorMsg)
                If blnLogin = False Then
                    WSLoggedIn = False
                    Me.Cursor = Cursors.Default
                    OK_Button.Enabled = True
                    Cancel_Button.Enabled = True
                    Return
                End If
                WSLoggedIn = True
            End If
            Dim RowError As String = ""
            ' These are output arguments of the service calls, reused across both loops; each call
            ' overwrites them.
            Dim TwilioEmail As String = ""
            Dim ErrNoContact As String = ""
            Dim strEmail As String = ""
            Dim blnRecpFound As Boolean = False
            ' Starts True, and the only assignments below also set True, so the sending phase runs
            ' whenever a recipient was found.
            Dim EmailSuccess As Boolean = True

            ' First pass: each party marked with Recp_To = 1 has its cell phone resolved to a send
            ' address, written into its Email column. One failure stops the whole send before any
            ' message goes out.
            For Each prtyrow As DataRow In OutlookDataDS.Tables("Parties").Rows
                Try
                    If prtyrow("Recp_To") = 1 Then
                        ' The service gets the CellPhone text and returns either an address or a
                        ' marker value in TwilioEmail; on failure it returns the reason in
                        ' ErrNoContact, which is shown to the user.
                        Dim blnCellEmailOK As Boolean = CS_OutlookService.GetCellEmail(SiteUserName, SitePassword, prtyrow("CellPhone").ToString, TwilioEmail, ErrNoContact)
                        If blnCellEmailOK = True Then
                            ' With the marker value the phone number itself is used as the
                            ' address. Option Compare Text makes this comparison case-insensitive.
                            If TwilioEmail = "Twilio" Then
                                prtyrow("Email") = prtyrow("CellPhone").ToString
                                EmailSuccess = True
                            Else
                                prtyrow("Email") = TwilioEmail
                            End If
                        Else
                            Me.Cursor = Cursors.Default
                            OK_Button.Enabled = True
                            Cancel_Button.Enabled = True
                            MsgBox(ErrNoContact, vbOKOnly, "Send Text: Unable to send")
                            Return
                        End If
                        blnRecpFound = True
                    End If
                Catch ex As Exception
                    ' The extra debug message box appears only when the WebsiteName setting is
                    ' "debug", in any letter case; the error is always reported and the send
                    ' stopped.
                    If My.Settings.WebsiteName.ToLower = "debug" Then
                        Me.Cursor = Cursors.Default
                        MsgBox("Email Set (570): " & ex.Message)
                    End If
                    Dim objError As New ErrorNotify
                    objError.SendError(ex, "")
                    Me.Cursor = Cursors.Default
                    OK_Button.Enabled = True
                    Cancel_Button.Enabled = True
                    MsgBox(ex.Message, vbOKOnly, "Send Text: Unable to send")
                    Return
                End Try
            Next
            ' Commits the Email values just written, so the rows are not left with pending edits;
            ' the second pass reads these values back.
            OutlookDataDS.Tables("Parties").AcceptChanges()

            Dim strAdditionalEmails As String = txtAdditionalEmails.Text
            Dim AdditionalEmailsColl() As String = Nothing
            Dim ContactNotFound As Boolean = False
            If strAdditionalEmails.Length > 0 Then
                ' Semicolons become commas so that either separator splits, e.g.
                ' "1112223333;4445556666" becomes "1112223333,4445556666".
                If strAdditionalEmails.Contains(",") Or strAdditionalEmails.Contains(";") Then
                    strAdditionalEmails = Replace(strAdditionalEmails, ";", ",")
                End If
                Dim collArray() As String
                collArray = strAdditionalEmails.Split(","c)
                Dim collCount = collArray.Count
                If collCount > 0 Then
                    ' ArrCnt is the last used index; the array grows by one slot per accepted
                    ' entry and stays Nothing if no entry is accepted.
                    Dim ArrCnt = -1
                    For Each liteEmail As String In collArray
                        ' Entries shorter than 10 characters are skipped without a message, e.g.
                        ' "1112223333," splits into "1112223333" and "", and the empty piece is
                        ' ignored; the spaces around an entry count toward the length.
                        If liteEmail.Length < 10 Then
                        Else
                            Dim blnCellEmailOK As Boolean = CS_OutlookService.GetCellEmail(SiteUserName, SitePassword, liteEmail, TwilioEmail, ErrNoContact)
                            If blnCellEmailOK = False Then
                                Me.Cursor = Cursors.Default
                                OK_Button.Enabled = True
                                Cancel_Button.Enabled = True
                                MsgBox(ErrNoContact, vbOKOnly, "Send Text: Unable to send")
                                Return
                            End If
                            ' With the marker value the typed entry is kept as typed; otherwise
                            ' the resolved address is stored.
                            If TwilioEmail = "Twilio" Then
                                EmailSuccess = True
                                ArrCnt += 1
                                ReDim Preserve AdditionalEmailsColl(ArrCnt)
                                AdditionalEmailsColl.SetValue(liteEmail, ArrCnt)
                                blnRecpFound = True
                            Else
                                ArrCnt += 1
                                ReDim Preserve AdditionalEmailsColl(ArrCnt)
                                AdditionalEmailsColl.SetValue(TwilioEmail, ArrCnt)
                                blnRecpFound = True
                            End If
                        End If
                    Next
                End If
            End If
            ' Reached when no party is marked and no typed entry was accepted.
            If blnRecpFound = False Then
                Me.Cursor = Cursors.Default
                OK_Button.Enabled = True
                Cancel_Button.Enabled = True
                MsgBox("No Recpients Selected or Entered", vbOKOnly, "Send MMS text message")
                Return
            End If

            Dim lblCompleteTaskList As String = ""
            Dim NameNbr As String = ""

            If EmailSuccess = True Then
                Dim SendErrors As String = ""
                ' Second pass: one message goes to each marked party at the Email value set in the
                ' first pass. Failures are collected rather than stopping the loop.
                For Each prtyrow As DataRow In OutlookDataDS.Tables("Parties").Rows
                    Try
                        If prtyrow("Recp_To") = 1 Then
                            Dim strRecp As String = prtyrow("Email").ToString
                            Dim SendId As Integer = 0
                            Dim strError As String = ""
                            ' Now is passed as the send time; SendId and strError are outputs, and
                            ' strError explains a False result.
                            Dim SendResult As Boolean = CS_OutlookService.SendTxtCommunicationTwilio(SiteUserName, SitePassword, Selected_Closing_id, strRecp, Now, TxtSubject, strMsg, lblCompleteTaskList, CompletedTasks, SendId, strError)
                            If SendResult = False Then
                                SendErrors &= strRecp & ": " & strError & vbCrLf
                            End If
                        End If
                    Catch ex As Exception
                        ' Exception text joins the service errors, so both kinds appear together
                        ' in the one summary box.
                        SendErrors &= ex.Message & vbCrLf
                        If My.Settings.WebsiteName.ToLower = "debug" Then
                            Me.Cursor = Cursors.Default
                            MsgBox("Text Set (570): " & ex.Message)
                        End If
                        Dim objError As New ErrorNotify
                        objError.SendError(ex, "")
                    End Try
                Next

                ' VB's And evaluates both sides; the array is Nothing when no typed entry passed
                ' the length check.
                If strAdditionalEmails.Length > 0 And AdditionalEmailsColl IsNot Nothing Then
                    For Each liteEmail In AdditionalEmailsColl
                        Try
                            If Not liteEmail Is Nothing Then
                                Dim SendId As Integer = 0
                                Dim strError As String = ""
                                Dim SendResult As Boolean = CS_OutlookService.SendTxtCommunicationTwilio(SiteUserName, SitePassword, Selected_Closing_id, liteEmail, Now, TxtSubject, strMsg, "", CompletedTasks, SendId, strError)
                                If SendResult = False Then
                                    SendErrors &= liteEmail & ": " & strError & vbCrLf
                                End If
                            End If
                        Catch ex As Exception
                            SendErrors &= ex.Message & vbCrLf
                            If My.Settings.WebsiteName.ToLower = "debug" Then
                                Me.Cursor = Cursors.Default
                                MsgBox("Text Set (570): " & ex.Message)
                            End If
                            Dim objError As New ErrorNotify
                            objError.SendError(ex, "")
                        End Try
                    Next
                End If
                ' SendErrors holds one line per failure, e.g. "1112223333: reason", shown once
                ' after all sends.
                If SendErrors.Length > 0 Then
                    Me.Cursor = Cursors.Default
                    MsgBox(SendErrors, vbOKOnly, "Send Text: Unable to send")
                Else
                    Me.Text = "Sending Complete"
                End If
                Cancel_Button.Text = "Close"
                Me.Cursor = Cursors.Default
                Cancel_Button.Enabled = True
            Else
                'text failed
            End If

            ' The dialog closes after any send attempt, once any error box has been dismissed.
            Me.Close()
        Else
            OK_Button.Enabled = True
            Cancel_Button.Enabled = True
            MsgBox("Enter message to send!", vbOKOnly, "Send MMS text message")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Replaces each character that GetInvalidPathChars reports with an underscore, e.g. "a&lt;b"
    ''' becomes "a_b". The parameter is untyped, so the result comes back as Object.
    ''' </summary>
    Function strCleanFilePath(ByVal strtoclean) As Object
        For Each c As Char In System.IO.Path.GetInvalidPathChars
            strtoclean = Replace(strtoclean, c,
                                  "_"c)
        Next c
        Return strtoclean
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Marks the dialog result as Cancel so the caller can tell the dialog was dismissed.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lbl_SelectedFile_Click(sender As Object, e As EventArgs) Handles lbl_SelectedFile.Click
        SelectFile()
    End Sub
    ''' <summary>
    ''' Opens the picker with the site credentials. On OK with a positive id it stores the id, the
    ''' file number (also as the subject) and the label, then loads file data. Any other outcome
    ''' closes this form with a Cancel result, so cancelling the picker also closes the dialog.
    ''' </summary>
    Public Sub SelectFile()
        ' Cleared first so FileNbr is empty whenever nothing is picked.
        FileNbr = ""
        Dim SelectForm As New SelectFile
        Dim blnSuccess As Boolean = False
        SelectForm.WSUsername = SiteUserName
        SelectForm.WSPassword = SitePassword
        SelectForm.WSURL = SiteURL
        SelectForm.txtSearch.Focus()
        Dim success As DialogResult = SelectForm.ShowDialog
        If success = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            If SelectForm.Selected_Closing_id > 0 Then
                blnSuccess = True
                Selected_Closing_id = SelectForm.Selected_Closing_id
                FileNbr = SelectForm.Selected_FileNbr
                TxtSubject = SelectForm.Selected_FileNbr
                Dim FileSelected = SelectForm.lblSelectedFile.Text
                lbl_SelectedFile.Text = FileSelected
                OutlookFileData()
            End If
            Me.Cursor = Cursors.Default
        End If
        If blnSuccess = False Then
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Logs in, then the service fills OutlookDataDS for Selected_Closing_id; on success the grid
    ''' is bound to Parties and the template box is refilled. Any exception is swallowed, which
    ''' leaves the earlier data and bindings in place.
    ''' </summary>
    Public Sub OutlookFileData()
        Try
            Dim CS_OutlookService As New CS_Outlook2019
            CS_OutlookService.Url = SiteURL & "/CS_Outlook2019.asmx"
            Dim WSLoggedIn As Boolean = False
            If WSLoggedIn = False Then
                Dim ErrorMsg As String = ""
                Dim blnLogin As Boolean
                blnLogin = CS_OutlookService.ckUserLogin(SiteUserName, SitePassword, ErrorMsg)
                If blnLogin = False Then
                    WSLoggedIn = False
                    Return
                End If
                WSLoggedIn = True
            End If
            Dim errNumber As Integer = -1
            Dim errMsg As String = ""
            Dim blnOutlookFile As Boolean = CS_OutlookService.OutlookFileDataText(SiteUserName, SitePassword, Selected_Closing_id, errNumber, errMsg, OutlookDataDS)
            If blnOutlookFile = True Then
                ' Only the designer's columns show; column 0 is the selection column that the
                ' click handlers toggle.
                DG_PartyList.AutoGenerateColumns = False
                DG_PartyList.DataSource = OutlookDataDS
                DG_PartyList.DataMember = "Parties"
                Try
                    ' Fits the grid to its rows: header height plus row count times the first
                    ' row's height, e.g. 25 + 3 × 22 = 91, so a 200-pixel grid becomes 96. An
                    ' empty Parties table makes Rows(0) throw, and the height is left unchanged.
                    Dim rowheight As Integer = (DG_PartyList.Columns(1).HeaderCell.Size.Height) + (DG_PartyList.Rows.Count * DG_PartyList.Rows(0).Height)
                    If rowheight < DG_PartyList.Height Then
                        DG_PartyList.Height = rowheight + 5
                    End If
                Catch ex As Exception

                End Try
                ' The DataSource must be cleared before Items can be changed, because a bound
                ' combo box rejects changes to Items.
                cb_EmailTemplates.DataSource = Nothing
                cb_EmailTemplates.Items.Clear()
                arrEmailTemplates.Clear()
                For Each docrow In OutlookDataDS.Tables("EmailTemplates").Rows
                    arrEmailTemplates.Add(docrow("MessageName").ToString)
                    cb_EmailTemplates.Items.Add(docrow("MessageName").ToString)
                Next
            Else
                MsgBox("error calling website for file data.")
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Writes the banner text, sets docking, loads or picks a file, applies the saved font and
    ''' restores the saved window size, in that order.
    ''' </summary>
    Private Sub CS_SetupEmail_Load(sender As Object, e As EventArgs) Handles Me.Load
        rtbMSG.Text = "MMS Text Messaging:"
        rtbMSG.Text += vbCrLf & UCase("DO NOT USE TEXTING TO SEND MESSAGES CONTAINING NPI (TEXT MESSAGING CANNOT GUARANTEE Secure/Encrypted DELIVERY).")
        rtbMSG.Text += vbCrLf & vbCrLf & "MMS Messaging uses cell phone Data Plan and will not be received until cell data is turned on and available."

        DG_PartyList.DefaultCellStyle.SelectionBackColor = Color.White
        DG_PartyList.DefaultCellStyle.SelectionForeColor = Color.Black

        cb_EmailTemplates.Dock = DockStyle.Fill
        txtAdditionalEmails.Dock = DockStyle.Fill
        rtb_TextMsg.Dock = DockStyle.Fill
        rtbMSG.Dock = DockStyle.Fill

        lbl_SelectedFile.Dock = DockStyle.Fill
        If SiteURL.Length > 0 Then
            Globals.ThisAddIn.GetSiteSettings(SiteURL, SiteUserName, SitePassword)
            Try
                ' A preset id shows FileNbr and loads data at once; otherwise, or if loading
                ' throws, the picker opens.
                If Selected_Closing_id.Length > 0 Then
                    lbl_SelectedFile.Text = FileNbr
                    OutlookFileData()
                Else
                    SelectFile()
                End If
            Catch ex As Exception
                SelectFile()
            End Try
        Else
            MsgBox("Please Configure MiveNix settings in Addin menu.")
            Me.Close()
        End If
        Try
            ' The saved font is used only when its family name has at least 3 characters; the
            ' style is parsed case-insensitively, e.g. "bold" gives FontStyle.Bold. Any failure
            ' keeps the designer font.
            If My.Settings.fontfamily.ToString & "" = "" OrElse My.Settings.fontfamily.ToString.Length < 3 Then


            Else
                Dim fsValue As FontStyle = CInt([Enum].Parse(GetType(FontStyle), My.Settings.fontstyle, True))
                Dim UserFont = New System.Drawing.Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, fsValue)

                Me.Font = UserFont

                ' The file label gets a bold copy of the form's font so it stands out.
                Dim Labelfont = New Font(Me.Font, FontStyle.Bold)
                lbl_SelectedFile.Font = Labelfont
            End If
        Catch ex As Exception

        End Try

        SetWindowSize()
    End Sub
    ''' <summary>
    ''' Same as strCleanFilePath but uses GetInvalidFileNameChars, which also covers separators such
    ''' as "\", e.g. "a\b" becomes "a_b".
    ''' </summary>
    Function strCleanFile(ByVal strtoclean) As Object
        For Each c As Char In System.IO.Path.GetInvalidFileNameChars
            strtoclean = Replace(strtoclean, c,
                                  "_"c)
        Next c
        Return strtoclean
    End Function

    ''' <summary>
    ''' Applies the chosen template: unmarks every party, asks the service for the template, then
    ''' fills the message body, the extra numbers and the completed tasks, and marks the template's
    ''' recipients by Userid.
    ''' </summary>
    Public Sub SetTemplate()

        ' The FilteringList check stops rebinding inside FilterTemplateList from applying a
        ' template.
        If cb_EmailTemplates.SelectedIndex > -1 And FilteringList = False Then
            Try

                Me.Text = "MiveNix Text - Applying " & cb_EmailTemplates.Text
                Me.Cursor = Cursors.WaitCursor
                txtAdditionalEmails.Text = ""
                ' Every party is unmarked first, so only the template's recipients stay selected;
                ' changes are committed row by row.
                For Each Prtyrow As DataRow In OutlookDataDS.Tables("Parties").Rows
                    Prtyrow("Recp_To") = 0
                    OutlookDataDS.Tables("Parties").AcceptChanges()
                Next
                Dim CS_OutlookService As New CS_Outlook2019
                CS_OutlookService.Url = SiteURL & "/CS_Outlook2019.asmx"

                Dim WSLoggedIn As Boolean = False
                If WSLoggedIn = False Then
                    Dim ErrorMsg As String = ""
                    Dim blnLogin As Boolean
                    blnLogin = CS_OutlookService.ckUserLogin(SiteUserName, SitePassword, ErrorMsg)
                    If blnLogin = False Then
                        WSLoggedIn = False
                        Me.Cursor = Cursors.Default
                        Return
                    End If
                    WSLoggedIn = True
                End If
                Dim errNumber As Integer = -1
                Dim strErrorMsg As String = ""

                EmailSubject = ""
                EMailBody = ""
                CompletedTasks = ""
                Dim strtoRecipients As String = ""
                Dim strtoRecipientsKeywords As String = ""
                Dim strECcRecipients As String = ""
                AdditionalEmails = ""

                Dim TemplateName As String = cb_EmailTemplates.Text

                ' Body, completed tasks, recipient lists and extra numbers all come back as output
                ' arguments; the extra numbers and body are applied even when the call returns
                ' False.
                Dim blnResults As Boolean = CS_OutlookService.ApplyTextTemplate(SiteUserName, SitePassword, Selected_Closing_id, TemplateName, EmailSubject, EMailBody, CompletedTasks, strtoRecipients, strtoRecipientsKeywords, AdditionalEmails, strECcRecipients, errNumber, strErrorMsg)
                If AdditionalEmails.Length > 0 Then
                    ' Commas become semicolons for display, e.g. "111,222" shows as "111;222";
                    ' SendTexts turns them back into commas before splitting.
                    AdditionalEmails = Replace(AdditionalEmails, ",", ";")
                    txtAdditionalEmails.Text = AdditionalEmails
                End If

                rtb_TextMsg.Text = EMailBody

                If blnResults = True Then
                    If CompletedTasks.Length > 0 Then
                        ' Carets become line breaks, e.g. "Task A^Task B" shows as two lines.
                        lblCompleteTask1.Text = Replace(CompletedTasks, "^", vbCrLf)
                    Else
                        lblCompleteTask1.Text = ""
                    End If
                    If strtoRecipients.Length > 0 Then
                        ' The list holds Userid values separated by semicolons, e.g. "12;15" marks
                        ' the parties with Userid 12 and 15. Each piece is converted to Integer by
                        ' the loop, so an empty or non-numeric piece throws, and the catch below
                        ' resets the title with only some rows marked.
                        Dim ToArray As String() = strtoRecipients.Split(";"c)
                        For Each liteRcp As Integer In ToArray
                            For Each Prtyrow As DataRow In OutlookDataDS.Tables("Parties").Rows
                                If Prtyrow("Userid") = liteRcp Then
                                    Prtyrow("Recp_To") = 1
                                    OutlookDataDS.Tables("Parties").AcceptChanges()
                                End If
                            Next
                        Next
                    End If
                    ' The keyword recipient list is a second semicolon-separated Userid list,
                    ' matched the same way.
                    If strtoRecipientsKeywords.Length > 0 Then
                        Dim ToArray As String() = strtoRecipientsKeywords.Split(";"c)
                        For Each liteRcp As Integer In ToArray
                            For Each Prtyrow As DataRow In OutlookDataDS.Tables("Parties").Rows
                                If Prtyrow("Userid") = liteRcp Then
                                    Prtyrow("Recp_To") = 1
                                    OutlookDataDS.Tables("Parties").AcceptChanges()
                                End If
                            Next
                        Next
                    End If
                End If
                Me.Text = "MiveNix Text - Applied " & cb_EmailTemplates.Text
            Catch ex As Exception
                ' On any failure the title returns to its plain form, without "Applied".
                Me.Text = "MiveNix Text"
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Applies a template only when an item is actually selected; any exception is swallowed.
    ''' </summary>
    Private Sub cb_EmailTemplates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_EmailTemplates.SelectedIndexChanged
        Try
            If cb_EmailTemplates.SelectedIndex >= 0 Then
                SetTemplate()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Saves the window size so SetWindowSize can restore it on the next Load.
    ''' </summary>
    Private Sub CS_SetupEmail_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try
            Dim WinHeight As Integer = Me.Height
            Dim WinWidth As Integer = Me.Width

            If WinHeight > 0 And WinWidth > 0 Then
                My.Settings.Text_h = WinHeight
                My.Settings.Text_w = WinWidth
                My.Settings.Save()
            End If
        Catch ex As Exception
            'Nothing to be done
        End Try
    End Sub
    ''' <summary>
    ''' Restores the saved size; a saved side below 100 skips the restore, and each side is capped
    ''' at the primary screen, e.g. a saved width of 2000 on a 1920-wide screen becomes 1920.
    ''' </summary>
    Public Sub SetWindowSize()
        Try
            If IsNumeric(My.Settings.Text_h.ToString) And IsNumeric(My.Settings.Text_w) Then
                Dim WinHeight As Integer = CInt(My.Settings.Text_h)
                Dim WinWidth As Integer = CInt(My.Settings.Text_w)

                If WinHeight < 100 Or WinWidth < 100 Then
                    Exit Sub
                End If

                Dim ScreenHeight As Integer
                ScreenHeight = Screen.PrimaryScreen.Bounds.Height ' For Height 
                If WinHeight > ScreenHeight Then
                    WinHeight = ScreenHeight
                End If

                Dim ScreenWidth As Integer
                ScreenWidth = Screen.PrimaryScreen.Bounds.Width ' For Width 
                If WinWidth > ScreenWidth Then
                    WinWidth = ScreenWidth
                End If
                If WinHeight > 0 And WinWidth > 0 Then
                    Me.Height = WinHeight
                    Me.Width = WinWidth
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each edit typed into the box refilters the list and keeps the dropdown open.
    ''' </summary>
    Private Sub cb_EmailTemplates_TextUpdate(sender As Object, e As EventArgs) Handles cb_EmailTemplates.TextUpdate
        FilterTemplateList(True)
    End Sub
    ''' <summary>
    ''' Keeps the templates whose names contain the typed text, ignoring case, e.g. "clo" keeps
    ''' "Closing Notice". Blank text rebinds the full list. Rebinding replaces the box text, so the
    ''' typed text and the caret position are put back afterwards.
    ''' </summary>
    Public Sub FilterTemplateList(ShowDropDown As Boolean)
        ' Changing DataSource and SelectedIndex raises SelectedIndexChanged; this flag keeps
        ' SetTemplate from running then.
        FilteringList = True ' prevent recursive call due to changing the data source
        Dim typedtext = cb_EmailTemplates.Text
        ' Type.GetType("System.String") makes ToArray return a String array that Array.FindAll can
        ' search.
        Dim arrTemplates As String() = arrEmailTemplates.ToArray(Type.[GetType]("System.String"))
        Dim filteredList As String() = Array.FindAll(arrTemplates, Function(x) x.ToLower.Contains(typedtext.ToLower))
        cb_EmailTemplates.DataSource = filteredList
        If String.IsNullOrWhiteSpace(typedtext) Then
            cb_EmailTemplates.DataSource = arrEmailTemplates
        End If

        cb_EmailTemplates.DroppedDown = ShowDropDown ' show the dropdown due to new filtered datasource
        cb_EmailTemplates.IntegralHeight = True
        ' Clears the item that binding selects by itself, so filtering never applies a template.
        cb_EmailTemplates.SelectedIndex = -1
        cb_EmailTemplates.Text = typedtext
        cb_EmailTemplates.SelectionStart = typedtext.Length
        cb_EmailTemplates.SelectionLength = 0
        FilteringList = False

    End Sub
    ''' <summary>
    ''' Leaving the box without a chosen template clears the text, title and completed tasks, and
    ''' restores the full template list.
    ''' </summary>
    Private Sub cb_EmailTemplates_Leave(sender As Object, e As EventArgs) Handles cb_EmailTemplates.Leave
        If cb_EmailTemplates.SelectedIndex = -1 Then
            cb_EmailTemplates.Text = ""
            Me.Text = "MiveNix Text"
            CompletedTasks = ""
            lblCompleteTask1.Text = ""
            FilterTemplateList(False)
        End If
    End Sub
    ''' <summary>
    ''' Same reset as Leave, since either event can come alone depending on how focus moves.
    ''' </summary>
    Private Sub cb_EmailTemplates_LostFocus(sender As Object, e As EventArgs) Handles cb_EmailTemplates.LostFocus
        If cb_EmailTemplates.SelectedIndex = -1 Then
            cb_EmailTemplates.Text = ""
            Me.Text = "MiveNix Text"
            CompletedTasks = ""
            lblCompleteTask1.Text = ""
            FilterTemplateList(False)
        End If
    End Sub

    ''' <summary>
    ''' In column 0 a value of 0 stays 0 and any other value is set to 1; any exception, such as one
    ''' from an unexpected row index, is swallowed.
    ''' </summary>
    Private Sub DG_PartyList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_PartyList.CellContentClick
        Try
            If e.ColumnIndex = 0 Then
                If DG_PartyList.Rows(e.RowIndex).Cells(0).Value = 0 Then
                    DG_PartyList.Rows(e.RowIndex).Cells(0).Value = 0
                Else
                    DG_PartyList.Rows(e.RowIndex).Cells(0).Value = 1
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking toggles the selection cell: 0 becomes 1, and any other value becomes 0.
    ''' </summary>
    Private Sub DG_PartyList_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_PartyList.CellContentDoubleClick
        If DG_PartyList.Rows(e.RowIndex).Cells(0).Value = 0 Then
            DG_PartyList.Rows(e.RowIndex).Cells(0).Value = 1
        Else
            DG_PartyList.Rows(e.RowIndex).Cells(0).Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Keeps the form at least 100 × 100, the same minimum that SetWindowSize accepts.
    ''' </summary>
    Private Sub CS_SendText_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.Width < 100 Then Me.Width = 100
        If Me.Height < 100 Then Me.Height = 100
    End Sub
End Class
