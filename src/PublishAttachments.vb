' A Windows Forms dialog that uploads one local file to a remote web service as a document
' attached to the closing in Sel_closing_id. On load it fetches document templates, completable
' tasks and closing parties from the service, binds them to a drop-down, a task combo and a party
' checklist, and shows the attachment panel. Choosing a template prefills the title, notify flag,
' secure flag, notes, linked task and party access, and checking parties forces the secure flag
' on. Continue moves to a publish panel that summarises these choices, and confirm sends the file
' bytes and choices through AddDocument. Every service call logs in only until one login has
' succeeded, through the shared UserValidated flag, and Option Compare Text makes the = and <>
' string comparisons below case-insensitive.
Option Compare Text
''' <summary>
''' Callers set Username, Password, WSUrl, PublishFile, PublishDocument and Sel_closing_id before
''' showing the form, because Load uses all of them at once; afterwards they can read DialogResult,
''' PublishAction and Published_Document_id.
''' </summary>
Public Class PublishAttachments
    ''' <summary>
    ''' Stays -1 until a publish succeeds, then holds the positive document id that AddDocument
    ''' returned in ReturnCode.
    ''' </summary>
    Public Published_Document_id As Integer = -1

    Dim TempDir As String = "C:\CS_Temp"
    Dim WSSettingsValid As Boolean = False

    ''' <summary>
    ''' Set True after the first successful ckUserLogin so later service calls skip the login round
    ''' trip; set False again whenever a login fails.
    ''' </summary>
    Dim UserValidated As Boolean = False

    Public Username As String
    Public WSUrl As String
    Public Password As String
    Dim PublishCategory As String

    Dim MyFiles As DataSet
    Dim TaskList As DataSet
    Dim DocumentTemplates As DataSet
    Dim ClosingParties As DataSet
    Dim AttachementCnt As Integer = 0
    Dim SelectedClosingChanged As Boolean
    Dim PrevPanel As String
    Public PublishFile As String
    ''' <summary>
    ''' File extension with its leading dot, such as ".docx"; it is sent to AddDocument and shown in
    ''' the publish summary when PDF conversion is off.
    ''' </summary>
    Dim extension As String


    ''' <summary>
    ''' ApplyTemplate1 reads this and acts only while the attachment panel is current, so template
    ''' selection changes on other panels are ignored.
    ''' </summary>
    Dim CurrentPanel As String = "Attachment1"
    ''' <summary>
    ''' Comma-separated user ids of parties flagged InternalRole, built in GetClosingParties; for
    ''' example ids 12 and 40 give "12,40".
    ''' </summary>
    Dim InternalUsers As String = ""
    Dim DefaultShowClosed As Boolean = False
    ''' <summary>
    ''' Closing whose tasks, parties and template access are loaded, and the closing the document is
    ''' added to in Publish.
    ''' </summary>
    Public Sel_closing_id As Integer
    Public SetWebsite As String = ""
    Dim File_PDF As String = ""
    Public PublishFileNbr As String = ""
    Public PublishDocument As String = ""

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnClose1_Click(sender As Object, e As EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads the template list once: if the drop-down already has items it returns at once, so
    ''' repeated calls make no service request.
    ''' </summary>
    Sub GetDocumentTemplates()
        Try
            If dd_DocTemplate.Items.Count > 0 Then Exit Sub
            Dim CS As New CS_WebService.CS_Outlook2019
            CS.Url = WSUrl & "/CS_Outlook2019.asmx"
            ' Logs in only if no earlier call has succeeded; a failed login reports on the status
            ' bar and stops before any data request.
            If UserValidated = False Then
                Dim UserPass As String = ""
                Dim AuthGood As Boolean
                AuthGood = CS.ckUserLogin(Username, Password, UserPass)
                If AuthGood = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If
            Dim Success As Boolean
            Dim ReturnCode As Integer = -1
            Dim ReturnMsg As String = ""
            Success = CS.GetDocumentTemplates(Username, Password, ReturnCode, ReturnMsg, DocumentTemplates)
            Dim dNewRow As DataRow
            ' Appends a placeholder row with id 0; throughout the form a template SelectedValue of
            ' 0 means "no template", and ApplyTemplate1, SetSecurity and SetPublishInfo all test
            ' for it.
            dNewRow = DocumentTemplates.Tables(0).NewRow()
            dNewRow("Document_Template_Id") = 0
            dNewRow("DocumentTemplate") = "Select Document Template"
            DocumentTemplates.Tables(0).Rows.Add(dNewRow)
            ' The placeholder is added whatever Success is, but the list is bound only when the
            ' call succeeded; any exception, including a null data set, ends in the status message
            ' below.
            If Success = True Then
                dd_DocTemplate.DataSource = DocumentTemplates.Tables(0)
                dd_DocTemplate.SelectedValue = 0
            End If
        Catch ex As Exception
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining Document Templates"
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the text of the publish panel from the current attachment choices and checks that
    ''' the file is still on disk. For title "Deed" with a template and no PDF conversion of a
    ''' ".docx" file, the text is the title, a blank line, "   SECURED", "   Template: ..." and "
    ''' Publishing as .docx", one item per line.
    ''' </summary>
    Public Sub SetPublishInfo()
        lblPublishInfo.Text = PublishFileNbr
        Dim PInfo As String = ""
        lblPublishDocs.Text = ""
        Dim PText As String = "Document"
        If PInfo.Length > 0 Then PInfo = PInfo + vbCrLf
        PInfo = PInfo & txtAttachTitle1.Text & vbCrLf
        Dim i As Integer
        ' Any checked party forces the secure box on before the summary is written, so a document
        ' limited to chosen parties is always shown as SECURED.
        For i = 0 To cbDocAccess1.Items.Count - 1
            If cbDocAccess1.GetItemChecked(i) Then
                cbAttachSecure.Checked = True
                Exit For
            End If
        Next
        If cbAttachSecure.Checked = True Then
            PInfo += vbCrLf + "   SECURED"
        Else
            PInfo += vbCrLf + "   NOT SECURED"
        End If
        ' Template and task ids above 0 are real choices; the placeholder rows with id 0 are left
        ' out of the summary.
        If dd_DocTemplate.SelectedValue > 0 Then
            PInfo = PInfo & vbCrLf & "   Template: " + dd_DocTemplate.Text
        End If
        If cbCompleteTask1.SelectedValue > 0 Then
            PInfo = PInfo & vbCrLf & "   Complete: " + cbCompleteTask1.Text
        End If
        If cbNotify1.Checked = True Then
            PInfo = PInfo & vbCrLf & "   Sending Notification Email "
        End If
        If cbConvertPDF.Checked = True Then
            PInfo = PInfo & vbCrLf & "   Publishing as PDF "
        Else
            PInfo = PInfo & vbCrLf & "   Publishing as " & extension
        End If
        lblPublishDocs.Visible = False
        lbDP.Visible = False
        If PInfo.Length > 0 Then
            lblPublishDocs.Text += PInfo
            lblPublishDocs.Visible = True
            lbDP.Visible = True
        End If
        ' If the file was renamed or deleted after the dialog opened, both confirm and back are
        ' disabled, which leaves closing the form as the only way out.
        If System.IO.File.Exists(PublishFile) = False Then
            lblPublishResults.Text = "Unable to find publish document.  Check to verify the file has not been renamed or deleted."
            lblPublishResults.ForeColor = System.Drawing.Color.Red
            ToolStripStatusLabel1.Text = "Document Error - Unable to find publish document."
            btnConfirmPublish.Enabled = False
            btnPublishBack.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Both panels are moved to the origin and hidden, and then the one named is shown; a name that
    ''' matches no case leaves both hidden. Clearing AcceptButton means Enter clicks no button on
    ''' either panel.
    ''' </summary>
    Public Sub ShowPanel(PName As String)
        PanelAttachements.Location = New Point(0, 0)
        PanelPublish.Location = New Point(0, 0)
        PanelPublish.Visible = False
        PanelAttachements.Visible = False
        CurrentPanel = PName
        Me.AcceptButton = Nothing
        Select Case PName
            Case "Publish"

                ' The summary is rebuilt every time the publish panel is shown, so it reflects
                ' edits made before Continue and after Back.
                Me.SetPublishInfo()
                PanelPublish.Visible = True
            Case "Attachment1"
                ' Stretches the attachment panel from its top edge to the bottom of the form.
                PanelAttachements.Height = Me.Height - PanelAttachements.Top
                PanelAttachements.Visible = True
                Me.dd_DocTemplate.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Binds the party checklist to the closing's parties, shown by Name2 with UserId as the value,
    ''' and collects the internal parties' ids into InternalUsers. A failed call shows a message
    ''' box, while an exception only updates the status bar.
    ''' </summary>
    Sub GetClosingParties(Closing_id As Integer)
        Try
            Dim CS As New CS_WebService.CS_Outlook2019
            CS.Url = WSUrl & "/CS_Outlook2019.asmx"
            If UserValidated = False Then
                Dim UserPass As String = ""
                Dim AuthGood As Boolean
                AuthGood = CS.ckUserLogin(Username, Password, UserPass)
                If AuthGood = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If
            Dim Success As Boolean
            Dim ReturnCode As Integer = -1
            Dim ReturnMsg As String = ""
            Success = CS.GetClosingParties(Username, Password, Closing_id, ReturnCode, ReturnMsg, ClosingParties)
            If Success = True Then
                cbDocAccess1.DataSource = ClosingParties.Tables(0)
                cbDocAccess1.DisplayMember = "Name2"
                cbDocAccess1.ValueMember = "UserId"
                Dim drow As DataRow
                InternalUsers = ""
                For Each drow In ClosingParties.Tables(0).Rows
                    ' Rows whose InternalRole is True are joined with commas, with no leading
                    ' comma for the first one.
                    If drow("InternalRole") = True Then
                        If InternalUsers.Length = 0 Then
                            InternalUsers = drow("Userid")
                        Else
                            InternalUsers += "," & drow("Userid")
                        End If
                    End If
                Next
            Else
                MsgBox("error returning party list")
            End If
        Catch ex As Exception
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining Parties"
        End Try
    End Sub
    ''' <summary>
    ''' Loads the closing's completable tasks into the task combo and appends a "No Task Selected"
    ''' row with id 0, which then becomes the selection; Publish sends the selected id, so 0 means
    ''' no task.
    ''' </summary>
    Sub GetTaskList(Closing_id As Integer)
        Try
            Dim CS As New CS_WebService.CS_Outlook2019
            CS.Url = WSUrl & "/CS_Outlook2019.asmx"
            If UserValidated = False Then
                Dim UserPass As String = ""
                Dim AuthGood As Boolean
                AuthGood = CS.ckUserLogin(Username, Password, UserPass)
                If AuthGood = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If
            Dim Success As Boolean
            Dim ReturnCode As Integer = -1
            Dim ReturnMsg As String = ""
            Success = CS.GetCompleteTasks(Username, Password, Closing_id, ReturnCode, ReturnMsg, TaskList)
            Dim dNewRow As DataRow
            dNewRow = TaskList.Tables(0).NewRow()
            dNewRow("Closing_Event_id") = 0
            dNewRow("Title") = "No Task Selected"
            TaskList.Tables(0).Rows.Add(dNewRow)
            If Success = True Then
                Dim dTaskList As DataTable
                dTaskList = TaskList.Tables(0)
                cbCompleteTask1.DataSource = dTaskList
                cbCompleteTask1.SelectedValue = 0
            End If
        Catch ex As Exception
            ToolStripStatusLabel1.Text = "An Error Occured Obtaining File Tasks"
        End Try
    End Sub
    ''' <summary>
    ''' Applies the selected template's defaults to the attachment panel. With the placeholder
    ''' selected (id 0) nothing is changed and the secure box stays editable. Otherwise it finds the
    ''' template row with the matching id and copies its title, notify, secure, notes and linked
    ''' task, then loads the party access for that template and closing.
    ''' </summary>
    Sub ApplyTemplate1()
        If CurrentPanel <> "Attachment1" Then Exit Sub
        cbAttachSecure.Enabled = True
        If dd_DocTemplate.SelectedValue = 0 Then
            cbAttachSecure.Enabled = True
            Exit Sub
        End If
        Dim Drow As DataRow
        For Each Drow In DocumentTemplates.Tables(0).Rows
            If Drow("Document_Template_Id") = dd_DocTemplate.SelectedValue Then
                cbAttachSecure.Enabled = False
                ' txtDocTemplate holds the id of the last template applied; choosing the same id
                ' again returns here, so the user's edits to the title and other fields are not
                ' overwritten.
                If IsNumeric(txtDocTemplate.Text.ToString) Then
                    If dd_DocTemplate.SelectedValue = txtDocTemplate.Text.ToString Then Exit Sub
                End If
                txtDocTemplate.Text = dd_DocTemplate.SelectedValue
                txtAttachTitle1.Text = Drow("FileFriendlyName").ToString
                Dim cString As String = Trim(Drow("Fax_Notify").ToString)
                ' Fax_Notify is trimmed first, so "Y " also turns notification on; any other value
                ' turns it off.
                If cString = "Y" Then
                    cbNotify1.Checked = True
                Else
                    cbNotify1.Checked = False
                End If
                cString = Drow("Secure").ToString
                ' Only "N" leaves the document unsecured and editable; any other Secure value,
                ' even empty, checks the box and locks it.
                If cString = "N" Then
                    cbAttachSecure.Checked = False
                    cbAttachSecure.Enabled = True
                Else
                    cbAttachSecure.Checked = True
                    cbAttachSecure.Enabled = False
                End If
                ' An empty Category leaves the notes as they are instead of clearing them.
                If Drow("Category").ToString.Length > 0 Then
                    txtNotes1.Text = Drow("Category").ToString
                End If
                If Drow("LinkEvent").ToString.Length > 0 Then
                    Dim i As Integer
                    Dim CTaskName As String = Drow("LinkEvent").ToString
                    ' Looks for a task whose title matches LinkEvent ignoring case. Each pass
                    ' first selects the last item, so when no title matches the selection ends on
                    ' the last item in the list.
                    For i = 0 To cbCompleteTask1.Items.Count - 1
                        cbCompleteTask1.SelectedIndex = cbCompleteTask1.Items.Count - 1
                        Dim itm As DataRowView
                        itm = cbCompleteTask1.Items(i)
                        Dim cVal As String = itm("Title")
                        If cVal.ToString.ToLower = CTaskName.ToString.ToLower Then
                            cbCompleteTask1.SelectedIndex = i
                            Exit For
                        End If
                    Next
                End If
                If IsNumeric(Sel_closing_id) = True Then SetTemplateAccess(Drow("Document_Template_Id"), Sel_closing_id)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads the users that have access for this template on this closing and checks them in the
    ''' party list. For example, if the service returns ids 7 and 9 and both are listed parties,
    ''' both are checked and txtDocAccess becomes "7,9"; returned ids that match no listed party are
    ''' skipped. If the call fails, only the selection is cleared and the checks are left unchanged.
    ''' </summary>
    Sub SetTemplateAccess(Document_Template_Id As Integer, Closing_id As Integer)
        cbDocAccess1.ClearSelected()
        Try
            Dim CS As New CS_WebService.CS_Outlook2019
            CS.Url = WSUrl & "/CS_Outlook2019.asmx"
            If UserValidated = False Then
                Dim UserPass As String = ""
                Dim AuthGood As Boolean
                AuthGood = CS.ckUserLogin(Username, Password, UserPass)
                If AuthGood = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If
            Dim Success As Boolean
            Dim ReturnCode As Integer = -1
            Dim ReturnMsg As String = ""
            Dim DS As DataSet = Nothing
            Success = CS.GetTemplateAccess(Username, Password, Closing_id, Document_Template_Id, ReturnCode, ReturnMsg, DS)

            If Success = True Then
                Dim i As Integer
                ' All checks are cleared first so access left over from a previous template does
                ' not carry over.
                For i = 0 To cbDocAccess1.Items.Count - 1
                    cbDocAccess1.SetItemChecked(i, False)
                Next
                txtDocAccess.Text = ""
                Dim Drow As DataRow
                For Each Drow In DS.Tables(0).Rows
                    For i = 0 To cbDocAccess1.Items.Count - 1
                        Dim itm As DataRowView
                        itm = cbDocAccess1.Items(i)
                        Dim ValueMember As Integer = itm("Userid")
                        If ValueMember = Drow("userid") Then
                            If txtDocAccess.Text.Length > 0 Then txtDocAccess.Text += ","
                            txtDocAccess.Text += Drow("userid").ToString
                            cbDocAccess1.SetItemChecked(i, True)
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            Me.ToolStripStatusLabel1.Text = "An Error Occured Obtaining File Tasks"
        End Try
    End Sub

    ''' <summary>
    ''' Each template change reapplies the template's defaults and enables Continue again after a
    ''' blank-title rejection.
    ''' </summary>
    Private Sub dd_DocTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dd_DocTemplate.SelectedIndexChanged
        Me.ApplyTemplate1()
        Me.btnAttachContinue.Enabled = True
    End Sub

    ''' <summary>
    ''' Typing a title enables Continue again, since btnAttachContinue_Click disables it when the
    ''' title is blank.
    ''' </summary>
    Private Sub txtAttachTitle1_TextChanged(sender As Object, e As EventArgs) Handles txtAttachTitle1.TextChanged
        Me.btnAttachContinue.Enabled = True
        Me.Validate()
    End Sub

    ''' <summary>
    ''' Both selection changes and clicks recompute the secure flag and the access id list from the
    ''' current checks.
    ''' </summary>
    Private Sub cbDocAccess1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDocAccess1.SelectedIndexChanged
        SetSecurity()
    End Sub

    Private Sub cbDocAccess1_Click(sender As Object, e As EventArgs) Handles cbDocAccess1.Click
        SetSecurity()
    End Sub
    ''' <summary>
    ''' Keeps the secure box consistent with the template and the checked parties, and rewrites
    ''' txtDocAccess as the checked Userids joined by commas. With no template and parties 3 and 5
    ''' checked, the text becomes "3,5" and secure is checked and locked; with no template and
    ''' nothing checked, secure is cleared and made editable again.
    ''' </summary>
    Sub SetSecurity()
        If Me.dd_DocTemplate.SelectedValue = 0 Then
            Me.cbAttachSecure.Enabled = True
        Else
            Me.cbAttachSecure.Enabled = False
        End If
        Dim i As Integer
        Dim ItemVal As Integer
        Dim sMsg As String = "Checked Items:" & vbCrLf
        Dim ItmList As String = ""
        Dim itm As DataRowView
        For i = 0 To cbDocAccess1.Items.Count - 1
            If cbDocAccess1.GetItemChecked(i) Then
                itm = cbDocAccess1.Items(i)
                ItemVal = itm("Userid")
                If ItmList.Length > 0 Then ItmList += ","
                ItmList += ItemVal.ToString
                Me.cbAttachSecure.Checked = True
                Me.cbAttachSecure.Enabled = False
            End If
        Next
        Me.txtDocAccess.Text = ItmList
        ' Whenever a template is chosen or any party is checked, the secure box stays locked in
        ' its current state.
        If Me.dd_DocTemplate.SelectedValue = 0 And ItmList.Length = 0 Then
            Me.cbAttachSecure.Checked = False
            Me.cbAttachSecure.Enabled = True
        Else
            Me.cbAttachSecure.Enabled = False
        End If
        Me.Validate()
    End Sub
    ''' <summary>
    ''' Opens the file with whatever program the system associates with it; any failure, such as a
    ''' missing file, is ignored.
    ''' </summary>
    Private Sub btnViewFile_Click() Handles btnViewFile.Click
        Try
            Process.Start(Me.PublishFile)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The title is trimmed and must be non-empty before moving on; a blank title keeps Continue
    ''' disabled until the title or template changes.
    ''' </summary>
    Private Sub btnAttachContinue_Click(sender As Object, e As EventArgs) Handles btnAttachContinue.Click
        Me.txtAttachTitle1.Text = Trim(Me.txtAttachTitle1.Text)
        If txtAttachTitle1.Text.Length = 0 Then
            MsgBox("Enter a document name.", vbOKOnly, "MiveNix Publish")
            Me.txtAttachTitle1.Focus()
            Me.btnAttachContinue.Enabled = False
            Exit Sub
        End If
        Me.Validate()
        ShowPanel("Publish")
    End Sub

    Private Sub btnPublishBack_Click(sender As Object, e As EventArgs) Handles btnPublishBack.Click
        Me.ShowPanel("Attachment1")
    End Sub

    ''' <summary>
    ''' The Close/complete button is disabled while the synchronous publish runs, so the form cannot
    ''' be closed halfway through.
    ''' </summary>
    Private Sub btnConfirmPublish_Click(sender As Object, e As EventArgs) Handles btnConfirmPublish.Click
        Me.bntPubComplete.Enabled = False
        Me.Publish()
        Me.bntPubComplete.Enabled = True
    End Sub

    ''' <summary>
    ''' Uploads the file with the chosen options. Confirm and back are disabled first and are not
    ''' enabled again here, so each dialog publishes at most once. After the login check it reads
    ''' the whole file into memory, turns the check boxes into flags, collects the ids of the
    ''' checked parties, and calls AddDocument. The result counts as success only when Success is
    ''' True and ReturnCode is above 0.
    ''' </summary>
    Sub Publish()
        lblPublishResults.Text = ""
        btnConfirmPublish.Enabled = False
        btnPublishBack.Enabled = False
        lblPublishResults.Text = ""
        lblPublishResults.ForeColor = System.Drawing.Color.Green
        Try
            Dim CS As New CS_WebService.CS_Outlook2019
            CS.Url = WSUrl & "/CS_Outlook2019.asmx"
            If UserValidated = False Then
                Dim UserPass As String = ""
                Dim AuthGood As Boolean
                AuthGood = CS.ckUserLogin(Username, Password, UserPass)
                If AuthGood = False Then
                    ToolStripStatusLabel1.Text = "User Login Not Valid - Update USERNAME and PASSWORD in Addin Settings"
                    UserValidated = False
                    Exit Sub
                Else
                    UserValidated = True
                End If
            End If
            Dim DocCnt As Integer = 0
            Dim sPublished As String = ""
            Dim idList As String = ""
            Dim Success As Boolean
            Dim Closing_Id As Integer = Sel_closing_id
            Dim fname As String
            Dim InFile As Byte()
            fname = txtAttachTitle1.Text
            ' The whole file is read into memory; a file that is missing or locked throws an
            ' exception that is handled by the SystemException handler below.
            InFile = System.IO.File.ReadAllBytes(Me.PublishFile)
            Dim security As String = ""
            Dim parties As String = ""
            Dim ReturnCode As Integer = -1
            Dim ReturnMsg As String = ""
            parties = Sel_closing_id
            ReturnCode = -1
            ReturnMsg = ""
            security = "Y"
            ' Only an unchecked secure box sends "N"; otherwise "Y" is sent.
            If cbAttachSecure.Checked = False Then security = "N"
            Dim notify As String = "N"
            If cbNotify1.Checked = True Then notify = "Y"

            Dim Template As Integer = dd_DocTemplate.SelectedValue
            Dim Task As Integer = 0
            ' With no selection at all, task 0 is sent, which matches the placeholder row's id.
            If cbCompleteTask1.SelectedIndex > -1 Then Task = cbCompleteTask1.SelectedValue
            Dim Notes As String = ""
            Dim ParamVal As String = ""
            Dim DocSecurity As String = ""
            Dim i As Integer
            Dim ItemVal As Integer
            Dim itm As DataRowView
            ' Access ids are read again from the check states, not from txtDocAccess, so they
            ' match what is checked at this moment; for example, parties 3 and 5 give "3,5".
            For i = 0 To cbDocAccess1.Items.Count - 1
                If cbDocAccess1.GetItemChecked(i) Then
                    itm = cbDocAccess1.Items(i)
                    ItemVal = itm("Userid")
                    If DocSecurity.Length > 0 Then DocSecurity += ","
                    DocSecurity += ItemVal.ToString
                End If
            Next
            Dim ConvertPDF As String = "N"
            ' The conversion flag is sent as "True" or "N".
            If cbConvertPDF.Checked = True Then ConvertPDF = "True"
            Notes = Me.txtNotes1.Text
            Success = CS.AddDocument(Username, Password, Closing_Id, fname, InFile, Me.extension, Template, security, Task, Notes, DocSecurity,
                                    notify, ConvertPDF, ReturnCode, ReturnMsg)

            ' A call that reports success but returns 0 or less is treated as a failure; the
            ' positive ReturnCode is the new document's id.
            If Success = True And ReturnCode > 0 Then
                Published_Document_id = ReturnCode
                If idList.Length > 0 Then
                    idList += ","
                    sPublished += ", "
                End If
                sPublished += fname
                idList += ReturnCode.ToString
                lblPublishDocs.ForeColor = System.Drawing.Color.Green
                lblPublish1.ForeColor = System.Drawing.Color.Green
                lbDP.ForeColor = System.Drawing.Color.Green
                lblPublishInfo.ForeColor = System.Drawing.Color.Green
                lblPublishDocs.ForeColor = System.Drawing.Color.Green
            Else
                lblPublishResults.Text = "Publish Error"
                lblPublishResults.ForeColor = System.Drawing.Color.Red
                ToolStripStatusLabel1.Text = "Publish Error"
                ' PublishAction is set so that the Closed handler does not turn this outcome into
                ' Abort.
                PublishAction = True
                Exit Sub
            End If
            Me.lblPublishResults.Text = sPublished
            ToolStripStatusLabel1.Text = "Publish Complete: " & sPublished
            lblPublishResults.Text = "Publish Complete: " & sPublished
            Me.lblPubMsg.Text = "Publish Complete - click Close to Exit"
            ' After a publish the complete button reads Close; clicking it sets PublishAction and
            ' closes the form with Cancel.
            Me.bntPubComplete.Text = "Close"
            PublishCnt += 1
            PublishAction = True
        Catch ex As System.SystemException
            lblPublishResults.Text = "Publish Error"
            lblPublishResults.ForeColor = System.Drawing.Color.Red
            ToolStripStatusLabel1.Text = "Publish Error"
            PublishAction = True
        End Try
    End Sub
    ''' <summary>
    ''' Resets the publish panel and the attachment fields, marks the row whose FileId equals the
    ''' new CurDoc value as published, and loads the first row still marked "N" as the next file to
    ''' publish. PDF conversion is offered only for .doc and .docx files; for any other type it is
    ''' unchecked and disabled.
    ''' </summary>
    Private Sub btnNextDoc_Click(sender As Object, e As EventArgs)
        btnConfirmPublish.Enabled = True
        btnPublishBack.Enabled = True
        lblPublishFile.Text = ""
        lblPublishInfo.Text = ""
        lblPublishDocs.Text = ""
        lblPublishResults.Text = ""

        lblPublishFile.ForeColor = Color.Black
        lblPublishInfo.ForeColor = Color.Black
        lblPublishDocs.ForeColor = Color.Black
        lblPublishResults.ForeColor = Color.Black
        Label2.ForeColor = Color.Black
        lblPublish1.ForeColor = Color.Black
        lbDP.ForeColor = Color.Black
        lblPublishResults.ForeColor = Color.Black

        dd_DocTemplate.SelectedValue = 0
        txtAttachTitle1.Text = ""
        cbCompleteTask1.SelectedValue = 0
        cbNotify1.Checked = False
        cbConvertPDF.Checked = False
        txtNotes1.Text = ""
        cbDocAccess1.SelectedItems.Clear()

        ' "Closings" matches no case in ShowPanel, so both panels end up hidden.
        ShowPanel("Closings")
        ' CurDoc is incremented before the lookup, so starting from 1000 the first row marked here
        ' is FileId 1001.
        CurDoc += 1

        Dim drow As DataRow
        For Each drow In FilesDS.DocumentList.DataSet.Tables(0).Rows
            If drow("FileId") = CurDoc Then
                drow("Published") = "Y"
                FilesDS.DocumentList.DataSet.Tables(0).AcceptChanges()

            End If
            If drow("Published") = "N" Then
                Dim oFile As New System.IO.FileInfo(drow("FileName"))
                ToolStripStatusLabel1.Text = "Publishing: " & oFile.Name
                PublishFile = oFile.FullName
                lblPublishFile.Text = oFile.Name
                Me.extension = oFile.Extension
                ' Lowercasing the extension means ".DOCX" also counts as a Word file here.
                Me.extension = Me.extension.ToLower
                If Me.extension = ".doc" Or Me.extension = ".docx" Then
                    Me.cbConvertPDF.Enabled = True
                Else
                    cbConvertPDF.Enabled = False
                    cbConvertPDF.Checked = False
                End If
                Me.SetPublishInfo()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Counter for btnNextDoc_Click; its starting value of 1000 means the first FileId matched
    ''' there is 1001.
    ''' </summary>
    Dim CurDoc As Integer = 1000
    ''' <summary>
    ''' Holds the file queue read by btnNextDoc_Click, with FileId, FileName and Published ("Y"/"N")
    ''' columns.
    ''' </summary>
    Dim FilesDS As New PublishDocs
    Dim DocCnt As Integer = 1
    Dim PublishCnt As Integer = 1

    ''' <summary>
    ''' Sets up the dialog: templates are loaded first, the title defaults to the document name with
    ''' its extension removed (for "Deed.docx" and ".docx" the title is "Deed"), and then the
    ''' attachment panel is shown before tasks and parties are loaded for the selected closing.
    ''' Secure starts checked. A font from the user settings is applied only when the family name is
    ''' longer than three characters, and errors such as an unknown style are ignored, so the
    ''' default font stays.
    ''' </summary>
    Private Sub PublishAttachments_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetDocumentTemplates()
        lblPublishFile.Text = PublishFileNbr
        lblPublishFile.Text = PublishDocument

        Me.extension = System.IO.Path.GetExtension(Me.PublishFile)
        txtAttachTitle1.Text = Replace(PublishDocument, extension, "")

        ShowPanel("Attachment1")
        GetTaskList(Sel_closing_id)
        GetClosingParties(Sel_closing_id)
        SelectedClosingChanged = False
        cbCompleteTask1.SelectedValue = 0
        cbAttachSecure.Checked = True
        Try
            If My.Settings.fontfamily.ToString.Length > 3 Then
                Dim myfontstyle As FontStyle = System.Enum.Parse(GetType(System.Drawing.FontStyle), My.Settings.fontstyle, True)
                Dim NewFont As New Font(My.Settings.fontfamily.ToString, My.Settings.fontsize, myfontstyle)
                Me.Font = NewFont
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing through this button or btnClose1 sets PublishAction, so the Closed handler leaves
    ''' the Cancel result as it is.
    ''' </summary>
    Private Sub bntPubComplete_Click(sender As Object, e As EventArgs) Handles bntPubComplete.Click
        PublishAction = True
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' True once the user has closed through a button or a publish attempt has finished; if it is
    ''' still False when the form closes, for example through the title-bar close box, the result
    ''' becomes Abort.
    ''' </summary>
    Public PublishAction As Boolean = False

    Private Sub btnClose1_Click_1(sender As Object, e As EventArgs) Handles btnClose1.Click
        PublishAction = True
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changes the result to Abort for any close that did not go through a button or a publish
    ''' attempt, so the caller can tell that case apart from Cancel.
    ''' </summary>
    Private Sub PublishAttachments_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        If PublishAction = False Then
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        End If
    End Sub
End Class
