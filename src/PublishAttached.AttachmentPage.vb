' Drives the pages of a publishing wizard on one form: buttons move between panels through
' ShowPanel, and the PublishEmail, PublishBoth and PublishAttachments flags decide which pages are
' visited going forward and back. On the attachment page, edits in the detail controls are written
' into the tbAttachements row whose index matches the selected DG_Attachements row, and most
' handlers then call Validate and EndEdit so the bound table holds the change at once.
' SetPublishInfo fills the confirmation grid from a copy of that table and labels and colours each
' row. The window size is saved in My.Settings on closing and restored by SetWindowSize. Option
' Compare Text makes every string "=" here ignore case.
Option Compare Text

Partial Public Class PublishAttached
    Inherits Form

    ''' <summary>
    ''' Attachments-only mode: the three flags are set so that only PublishAttachments is true, and
    ''' every tbEmail row's own PublishEmail column is cleared to match.
    ''' </summary>
    Private Sub btnPubAttachement_Click(sender As Object, e As EventArgs) Handles btnPubAttachement.Click
        PublishEmail = False
        PublishBoth = False
        PublishAttachments = True
        ShowPanel("Attachment1")
        For Each x As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
            x.PublishEmail = False
        Next

    End Sub

    ''' <summary>
    ''' Pending control edits are committed before leaving, so values typed on the attachment page
    ''' are kept in the row.
    ''' </summary>
    Private Sub btnAttachBack_Click(sender As Object, e As EventArgs) Handles btnAttachBack.Click
        Me.Validate()
        TbAttachementsBindingSource.EndEdit()
        ShowPanel("Closings")

    End Sub

    Private Sub BtnEmailBack_Click(sender As Object, e As EventArgs) Handles BtnEmailBack.Click
        ' Going back from the email page returns to the attachment page only when attachments are
        ' part of the job; for email-only publishing that page was skipped.
        If PublishBoth Or PublishAttachments Then
            ShowPanel("Attachment1")
        Else
            ShowPanel("Closings")
        End If

    End Sub
    Private Sub btnConfirmPublish_Click(sender As Object, e As EventArgs) Handles btnConfirmPublish.Click
        ' The complete button stays disabled while Publish runs and becomes usable when it
        ' returns.
        bntPubComplete.Enabled = False
        Publish()
        bntPubComplete.Enabled = True
    End Sub
    Private Sub btnEmailContinue_Click(sender As Object, e As EventArgs) Handles btnEmailContinue.Click
        ShowPanel("Publish")
    End Sub
    Private Sub btnPublishBack_Click(sender As Object, e As EventArgs) Handles btnPublishBack.Click
        ' Mirrors the forward path in btnAttachContinue_Click: the email page when email is
        ' involved, otherwise the attachment page.
        If PublishEmail Or PublishBoth Then
            ShowPanel("Email")
        Else
            ShowPanel("Attachment1")
        End If
    End Sub

    Private Sub btnClose1_Click(sender As Object, e As EventArgs) Handles btnClose1.Click
        ClosePublish()

    End Sub

    ''' <summary>
    ''' Sets DialogResult to OK before closing, so a caller using ShowDialog gets OK from each of
    ''' the four close buttons that call this.
    ''' </summary>
    Public Sub ClosePublish()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        ClosePublish()


    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ClosePublish()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles bntPubComplete.Click
        ClosePublish()

    End Sub

    Private Function dgvHeight() As Integer
        ' Height is the header plus each row's height and one pixel per row; for a 23-pixel header
        ' and three 22-pixel rows that is 23 + 3 × 23 = 92. The result is capped at 400 pixels.
        dgvHeight = DG_Publish.ColumnHeadersHeight
        For Each dr As DataGridViewRow In DG_Publish.Rows

            dgvHeight = dgvHeight + dr.Height + 1

        Next
        If dgvHeight > 400 Then dgvHeight = 400


    End Function
    Public Function SetTemplatename(ByVal Templateid As Integer) As String
        Try
            SetTemplatename = ""
            ' Linear search of the first DocumentTemplates table for the matching id; the result
            ' stays "" when no row matches or when a comparison throws, for example on a DBNull
            ' id.
            For Each dr As DataRow In DocumentTemplates.Tables(0).Rows
                If dr.Item("Document_Template_Id") = Templateid Then
                    SetTemplatename = dr.Item("FileFriendlyName").ToString
                    Exit For
                End If

            Next

        Catch ex As Exception
            SetTemplatename = ""
        End Try


    End Function
    Public Sub SetPublishInfo()
        ' The summary grid is built from a copy, so the TemplateName values written below and the
        ' AcceptChanges call do not touch the table behind the attachment page.
        lblPublishInfo.Text = lblSelectedFile.Text
        Try
            Dim tbAttachements As DataTable
            tbAttachements = EmailData.tbAttachements.Copy
            Try
                For Each dr As DataRow In tbAttachements.Rows
                    ' Rows whose DocumentTemplate is not numeric keep their TemplateName. A
                    ' positive id gets the template's friendly name; zero or a negative id becomes
                    ' "REPLACING EXISTING" when IsReplacing is true and "NO TEMPLATE" otherwise,
                    ' so -1 with IsReplacing false shows "NO TEMPLATE".
                    If IsNumeric(dr.Item("DocumentTemplate").ToString) Then
                        Dim TemplateID As Integer = dr.Item("DocumentTemplate")
                        If TemplateID > 0 Then
                            dr.Item("TemplateName") = SetTemplatename(TemplateID)
                        Else
                            If dr.Item("IsReplacing") = True Then
                                dr.Item("TemplateName") = "REPLACING EXISTING"
                            Else
                                dr.Item("TemplateName") = "NO TEMPLATE"
                            End If
                        End If
                    End If


                Next
                tbAttachements.AcceptChanges()
            Catch ex As Exception

            End Try
            Dim view As DataView = tbAttachements.DefaultView
            ' Descending sort on the boolean puts rows being published (True) above the others.
            view.Sort = "PublishAttachement DESC"
            ' Columns come from the designer; cells 0 and 2 are read below as the attachment id
            ' and the template name.
            DG_Publish.AutoGenerateColumns = False
            DG_Publish.DataSource = view
            ' The height is computed after binding, so it counts the rows that were just loaded.
            DG_Publish.Height = dgvHeight()
            DG_Publish.ClearSelection()
        Catch ex As Exception


        End Try

        Try
            ' Each email row overwrites the label, so the last row's subject is shown; a linked
            ' task adds a second line with its name.
            If PublishEmail Or PublishBoth Then
                For Each dr As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
                    lblPubEmail.Text = dr.Subject
                    If dr.CompleteTask > 0 Then lblPubEmail.Text += vbNewLine + "     Complete: " + dr.CompleteTaskName
                Next

            Else
                lblPubEmail.Text = "Publishing Attachments Only (no commuication log)"
            End If


        Catch ex As Exception

        End Try
        Try
            ' Every row is reset to white on black first, so colours from an earlier call do not
            ' linger.
            For Each dgr As DataGridViewRow In DG_Publish.Rows
                dgr.DefaultCellStyle.BackColor = Color.White
                dgr.DefaultCellStyle.ForeColor = Color.Black
            Next
            For Each dgr As DataGridViewRow In DG_Publish.Rows
                Dim rowtext As String = dgr.Cells(2).Value.ToString
                ' Because of Option Compare Text this match ignores case; only the template cell
                ' is highlighted.
                If rowtext = "NO TEMPLATE" Then
                    dgr.Cells(2).Style.BackColor = Color.Yellow
                Else
                    dgr.Cells(2).Style.BackColor = Color.White
                End If

            Next
            ' Unpublished rows are looked up in the original table and matched to grid rows by the
            ' id in cell 0, because the sorted view no longer shares the table's row order.
            For Each tbrow As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
                If Not tbrow.PublishAttachement Then
                    For Each dgr As DataGridViewRow In DG_Publish.Rows
                        Dim Attachmentid As Integer = dgr.Cells(0).Value.ToString
                        If Attachmentid = tbrow.Attachement_id Then
                            ' The whole row is greyed and the template cell is set too, so a
                            ' yellow highlight from above is replaced.
                            dgr.Cells(2).Style.BackColor = Color.LightGray
                            dgr.DefaultCellStyle.BackColor = Color.LightGray
                            dgr.DefaultCellStyle.ForeColor = Color.White
                            Exit For
                        End If
                    Next
                    Dim closing_id As Integer = lblClosing_id.Text


                End If

            Next
        Catch ex As Exception

        End Try

    End Sub

    '@@@@@@@@  Attachement 1 page
    Private Sub cbDocAccess1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDocAccess1.SelectedIndexChanged
        If isInitializing Then Exit Sub ' This occures on form creation when there may be no rows
        ' Skips changes while the list is hidden or while SettingAccess is set by code that fills
        ' the checks.
        If Not cbDocAccess1.Visible Or SettingAccess Then Exit Sub
        ' cbUserModified is set only for changes made on tab index 1 outside template application
        ' and row switching, so the code's own changes are not counted as user edits.
        If Not SkipTemplateApply And Not isInitializing And TabControl1.SelectedIndex = 1 And Not DocSelctionChanging Then cbUserModified.Checked = True
        If AttachementCnt > 0 Then
            Dim i As Integer
            Dim msgtext As String = "Checked Items:" + vbNewLine
            Dim DocAccess As String = ""
            ' Builds a comma-separated list of the Userid of each checked item; checked users 5
            ' and 12 give "5,12".
            For i = 0 To cbDocAccess1.Items.Count - 1

                If cbDocAccess1.GetItemChecked(i) Then
                    Dim itemCurrent2 As DataRowView = CType(cbDocAccess1.Items(i), DataRowView)
                    Dim itemID2 As Integer = itemCurrent2("Userid")

                    If DocAccess.Length > 0 Then DocAccess += ","
                    DocAccess += itemID2.ToString
                End If

            Next

            Dim rowIndex As Integer
            Dim row As DataSet1.tbAttachementsRow
            ' The table row is taken by the grid row's index, which relies on the grid showing
            ' tbAttachements in table order with at least one row selected.
            rowIndex = Me.DG_Attachements.SelectedRows(0).Index
            row = EmailData.tbAttachements.Rows(rowIndex)
            txtDocAccess.Text = DocAccess
            row.DocAccess = txtDocAccess.Text
            ' A row counts as secure exactly when at least one user has access.
            If DocAccess.Length > 0 Then
                row.IsSecure = True
            Else
                row.IsSecure = False
            End If
        End If
        Try
            Me.Validate()
            Me.TbAttachementsBindingSource.EndEdit()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub cbEmailCompleteTask_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEmailCompleteTask.SelectedIndexChanged
        Dim row As DataSet1.tbEmailRow
        ' A cleared selection (index -1) leaves the email row unchanged; otherwise the chosen
        ' closing event's id and title go to the first tbEmail row only.
        If cbEmailCompleteTask.SelectedIndex < 0 Then Return
        row = EmailData.tbEmail.Rows(0)
        Dim itemCurrent As DataRowView = CType(cbEmailCompleteTask.Items(cbEmailCompleteTask.SelectedIndex), DataRowView)
        row.CompleteTask = itemCurrent("Closing_Event_id")
        row.CompleteTaskName = itemCurrent("Title")
    End Sub

    Private Sub txtAttachTitle1_TextChanged(sender As Object, e As EventArgs) Handles txtAttachTitle1.TextChanged

        Try
            ' A user edit on the attachment tab also ticks the publish box when AutoPublish is on
            ' and it is not already ticked.
            If Not SkipTemplateApply And Not isInitializing And TabControl1.SelectedIndex = 1 And Not DocSelctionChanging Then
                cbUserModified.Checked = True
                If Not cb_PubAttachement1.Checked And AutoPublish Then cb_PubAttachement1.Checked = True
            End If
            Me.Validate()
            ' The binding writes the typed name to the row only after this handler, so it is
            ' written here, and the new name is the one checked below.
            Me.txtAttachTitle1.DataBindings("Text").WriteValue()
            Me.TbAttachementsBindingSource.EndEdit()
        Catch ex As Exception

        End Try
        ' Runs after every title edit, because an empty name on a published row blocks the
        ' continue button.
        EnableAttachContinue()
    End Sub
    ''' <summary>
    ''' Enables Continue only when every row marked for publishing has a non-empty DocumentName;
    ''' rows not being published may have blank names. If reading a row throws, the rows checked up
    ''' to that point decide the result.
    ''' </summary>
    Public Sub EnableAttachContinue()
        btnAttachContinue.Enabled = False
        Dim anyblank As Boolean = False
        Try
            For Each att In EmailData.tbAttachements.Rows
                If att.PublishAttachement Then
                    Dim docname As String = att.DocumentName.ToString
                    If docname.Length = 0 Then anyblank = True
                End If
            Next
        Catch ex As Exception

        End Try

        If anyblank Then
            btnAttachContinue.Enabled = False
        Else
            btnAttachContinue.Enabled = True
        End If
    End Sub
    Private Sub cbConvertPDF_CheckedChanged(sender As Object, e As EventArgs) Handles cbConvertPDF.CheckedChanged
        ' Same user-modified rule as the other detail controls, then the option is committed to
        ' the row.
        If Not SkipTemplateApply And Not isInitializing And TabControl1.SelectedIndex = 1 And Not DocSelctionChanging Then cbUserModified.Checked = True
        Me.Validate()
        Me.TbAttachementsBindingSource.EndEdit()
    End Sub

    Private Sub txtNotes1_TextChanged(sender As Object, e As EventArgs) Handles txtNotes1.TextChanged
        If Not SkipTemplateApply And Not isInitializing And TabControl1.SelectedIndex = 1 And Not DocSelctionChanging Then cbUserModified.Checked = True
        Me.Validate()
        Me.TbAttachementsBindingSource.EndEdit()
    End Sub

    ''' <summary>
    ''' The checkbox and click handlers below commit the control's value straight away, so the row
    ''' and the Continue check see it without waiting for focus to leave.
    ''' </summary>
    Private Sub cbAttachSecure_CheckedChanged(sender As Object, e As EventArgs) Handles cbAttachSecure.CheckedChanged
        Try
            Me.Validate()
            Me.TbAttachementsBindingSource.EndEdit()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cb_PubAttachement1_Click(sender As Object, e As EventArgs) Handles cb_PubAttachement1.Click

        Me.Validate()
        Me.TbAttachementsBindingSource.EndEdit()
    End Sub

    Private Sub cbNotify1_Click(sender As Object, e As EventArgs) Handles cbNotify1.Click
        Me.Validate()
        Me.TbAttachementsBindingSource.EndEdit()
    End Sub

    Private Sub cbConvertPDF_Click(sender As Object, e As EventArgs) Handles cbConvertPDF.Click
        Me.Validate()
        Me.TbAttachementsBindingSource.EndEdit()
    End Sub
    Public Sub SetWindowSize()
        Try
            ' The saved size is applied only when both settings are numeric and positive;
            ' otherwise the designer size remains.
            If IsNumeric(My.Settings.Publish_h.ToString) And IsNumeric(My.Settings.Publish_w) Then
                Dim pubh As Integer = My.Settings.Publish_h
                Dim pubw As Integer = My.Settings.Publish_w
                If pubh > 0 And pubw > 0 Then
                    Me.Height = pubh
                    Me.Width = pubw

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Publish_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            Dim H, W As Integer
            H = Me.Height
            W = Me.Width
            ' Only a positive size is saved, so SetWindowSize never restores a zero size.
            If H > 0 And W > 0 Then
                My.Settings.Publish_h = H
                My.Settings.Publish_w = W
                My.Settings.Save()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Publish_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        SetSize()
    End Sub
    ''' <summary>
    ''' Called on every resize. Controls are stretched to the form width minus a fixed margin; with
    ''' a form 1000 wide and DG_Attachements at Left 200 the grid becomes 750 wide. Any exception
    ''' leaves the remaining controls at their previous sizes.
    ''' </summary>
    Public Sub SetSize()
        Try
            DG_Attachements.Width = Me.Width - DG_Attachements.Left - 50
            dd_DocTemplate.Width = Me.Width - dd_DocTemplate.Left - 50

            txtAttachTitle1.Width = dd_DocTemplate.Width
            cbCompleteTask1.Width = dd_DocTemplate.Width
            txtNotes1.Width = dd_DocTemplate.Width
            cbDocAccess1.Width = dd_DocTemplate.Width
            DD_ExistingDocs.Width = dd_DocTemplate.Width
            TabAttachments.Width = Me.Width - TabAttachments.Left - 30
            TabAttachments.Height = StatusStrip1.Top - TabAttachments.Top - 20
            TableLayoutEmail.Width = Me.Width - TableLayoutEmail.Left - 20
            TableLayoutEmail.Height = StatusStrip1.Top - TableLayoutEmail.Top - 20
            WebBrowser1.Width = Me.Width - WebBrowser1.Left - 35
            WebBrowser1.Height = StatusStrip1.Top - WebBrowser1.Top - TableLayoutEmail.Top - 30
            TableLayoutPublish.Width = Me.Width - TableLayoutPublish.Left - 30
            TableLayoutPublish.Height = StatusStrip1.Top - TableLayoutPublish.Top - 30
            DG_FileList.Width = Me.Width - DG_FileList.Left - 30
            DG_FileList.Height = StatusStrip1.Top - DG_FileList.Top - 20
            txtEmailSubject.Width = Me.Width - txtEmailSubject.Left - 35
            cbEmailCompleteTask.Width = Me.Width - cbEmailCompleteTask.Left - 30
            DG_Publish.Width = Me.Width - DG_Publish.Left - 30
            ' The summary grid never shrinks below 400 pixels wide.
            If DG_Publish.Width < 400 Then DG_Publish.Width = 400
            If txtEmailSubject.Width > 20 Then
                ' A MaximumSize height of 0 leaves the height unlimited, so the recipients label
                ' wraps at the subject box width and grows downward.
                Dim mxsize As New Drawing.Size(txtEmailSubject.Width - 5, 0)
                lblEmailRecipients.MaximumSize = mxsize
            End If
        Catch ex As Exception

        End Try
    End Sub
    '******************************
    Private Sub TbAttachementsBindingSource_DataMemberChanged(sender As Object, e As EventArgs) Handles TbAttachementsBindingSource.DataMemberChanged
        If TabControl1.SelectedIndex = 1 Then
            Dim rowIndex As Integer
            Dim row As DataSet1.tbAttachementsRow
            rowIndex = Me.DG_Attachements.SelectedRows(0).Index
            row = EmailData.tbAttachements.Rows(rowIndex)

        End If

    End Sub

    Private Sub cbReplace_CheckedChanged(sender As Object, e As EventArgs) Handles cbReplace.CheckedChanged
        Try
            Me.Validate()
            Me.TbAttachementsBindingSource.EndEdit()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbEmailCompleteTask_LostFocus(sender As Object, e As EventArgs) Handles cbEmailCompleteTask.LostFocus
        ' Writes the same values as cbEmailCompleteTask_SelectedIndexChanged, but only while the
        ' email tab (index 2) is shown and an item is selected.
        If TabControl1.SelectedIndex = 2 AndAlso cbEmailCompleteTask.SelectedIndex >= 0 Then
            Dim row As DataSet1.tbEmailRow
            row = EmailData.tbEmail.Rows(0)
            Dim itemCurrent As DataRowView = CType(cbEmailCompleteTask.Items(cbEmailCompleteTask.SelectedIndex), DataRowView)
            row.CompleteTask = itemCurrent("Closing_Event_id")
            row.CompleteTaskName = itemCurrent("Title")
        End If
    End Sub
    'attachment 1 continue button: check that all publish attachments that are replacing have "Replace with" document selected
    Private Sub btnAttachContinue_Click(sender As Object, e As EventArgs) Handles btnAttachContinue.Click
        Me.Validate()
        Me.TbAttachementsBindingSource.EndEdit()
        For Each cur As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
            ' A published row needs a replacement document when it is marked as replacing or its
            ' template is -1; Replace_Document_id -1 means none is chosen yet. The first such row
            ' shows a message and stops the move to the next page.
            If (cur.isReplacing Or cur.DocumentTemplate = -1) And cur.PublishAttachement Then
                If cur.Replace_Document_id = -1 Then
                    MsgBox("Select document to replace with " + cur.DocumentName.ToString, vbOKOnly, "Select Document To Replace")
                    Exit Sub
                End If
            End If
        Next

        ' Next page: the email page when email is being published, otherwise straight to the
        ' summary.
        If PublishEmail Or PublishBoth Then
            ShowPanel("Email")
        Else
            ShowPanel("Publish")
        End If


    End Sub

    Private Sub DG_Attachements_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Attachements.CellContentClick
        Try
            ' Column 3 is the checkbox column; the grid edit is ended and the bindings reset so
            ' the clicked value reaches the row and the bound detail controls at once.
            If e.ColumnIndex = 3 Then
                Me.Validate()
                Me.TbAttachementsBindingSource.EndEdit()
                DG_Attachements.EndEdit()
                TbAttachementsBindingSource.ResetBindings(True)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DG_Attachements_SelectionChanged(sender As Object, e As EventArgs) Handles DG_Attachements.SelectionChanged
        If DG_Attachements.SelectedRows.Count > 0 And TabControl1.SelectedIndex = 1 Then
            ' DocSelctionChanging stays true while the row's values are loaded into the controls,
            ' so their change handlers do not set cbUserModified.
            DocSelctionChanging = True
            Dim rowIndex As Integer
            Dim row As DataSet1.tbAttachementsRow
            rowIndex = Me.DG_Attachements.SelectedRows(0).Index
            row = EmailData.tbAttachements.Rows(rowIndex)
            dd_DocTemplate.SelectedValue = row.DocumentTemplate
            cbCompleteTask1.SelectedValue = row.CompleteTask
            Dim ReplaceId As Integer = row.Replace_Document_id
            ' The replacement picker is shown when the row already has a replacement document (id
            ' > 0) or its template is -1, and hidden otherwise.
            If (ReplaceId <= 0) And dd_DocTemplate.SelectedValue <> -1 Then
                Lbl_Replace.Visible = False
                DD_ExistingDocs.Visible = False
            ElseIf (ReplaceId > 0) Or dd_DocTemplate.SelectedValue = -1 Then
                Lbl_Replace.Visible = True
                DD_ExistingDocs.Visible = True
            End If
            DD_ExistingDocs.SelectedValue = ReplaceId
            SetConvertPDF()
            DocSelctionChanging = False
        End If
    End Sub

    ''' <summary>
    ''' Takes the extension from the last dot: for "Report.Final.DOCX", InStrRev returns 13, Mid
    ''' gives ".DOCX" and ToLower gives ".docx", which enables conversion. A name with no dot, or
    ''' any unlisted extension, disables the box and clears it.
    ''' </summary>
    Public Sub SetConvertPDF()
        Try

            Dim rowIndex As Integer
            Dim row As DataSet1.tbAttachementsRow
            rowIndex = Me.DG_Attachements.SelectedRows(0).Index
            row = EmailData.tbAttachements.Rows(rowIndex)
            Dim filename As String = row.FileName
            Dim fileformat As String
            Dim fileIndex As Integer = InStrRev(filename, ".", , CompareMethod.Text)
            If fileIndex > 0 Then
                fileformat = Mid(filename, fileIndex).ToLower
            Else
                fileformat = ""
            End If
            Dim AttachmentName As String = lblAttachmentName.Text
            Dim CanConvert As Boolean = False
            If fileformat = ".rtf" Then CanConvert = True
            If fileformat = ".txt" Then CanConvert = True
            If fileformat = ".docx" Then CanConvert = True
            If fileformat = ".doc" Then CanConvert = True
            If fileformat = ".xls" Then CanConvert = True
            If fileformat = ".xlsx" Then CanConvert = True
            If fileformat = ".tif" Then CanConvert = True
            If fileformat = ".tiff" Then CanConvert = True
            If fileformat = ".msg" Then CanConvert = True
            cbConvertPDF.Enabled = CanConvert
            If Not CanConvert Then cbConvertPDF.Checked = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbCompleteTask1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbCompleteTask1.SelectionChangeCommitted
        If DG_Attachements.SelectedRows.Count > 0 Then
            ' Choosing a task also ticks the publish box for the selected row.
            If Not cb_PubAttachement1.Checked Then cb_PubAttachement1.Checked = True
            Dim rowIndex As Integer
            Dim row As DataSet1.tbAttachementsRow
            rowIndex = Me.DG_Attachements.SelectedRows(0).Index
            row = EmailData.tbAttachements.Rows(rowIndex)
            ' The template, task name and task id are written to the row, and AcceptChanges then
            ' marks that row as unchanged.
            row.DocumentTemplate = dd_DocTemplate.SelectedValue
            row.CompleteTaskName = cbCompleteTask1.Items(cbCompleteTask1.SelectedIndex)("Title")
            row.CompleteTask = cbCompleteTask1.SelectedValue
            row.AcceptChanges()
        End If
        Me.Validate()
        Me.TbAttachementsBindingSource.EndEdit()

    End Sub

    Private Sub DD_ExistingDocs_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles DD_ExistingDocs.SelectionChangeCommitted
        ' Runs only for a user's pick on the attachment tab with an item selected and at least one
        ' attachment.
        If TabControl1.SelectedIndex = 1 And DD_ExistingDocs.SelectedIndex >= 0 Then
            If AttachementCnt > 0 Then
                txtAttachTitle1.Focus()  'to trip OK to continue button
                Dim rowIndex_Attach As Integer
                Dim row_Attach As DataSet1.tbAttachementsRow
                rowIndex_Attach = Me.DG_Attachements.SelectedRows(0).Index
                row_Attach = EmailData.tbAttachements.Rows(rowIndex_Attach)
                row_Attach.Replace_Document_id = DD_ExistingDocs.SelectedValue
                ' An id above zero marks the row as replacing and looks the document up by
                ' CS_Document_id in the first OutlookDataDS table; zero or less clears the
                ' replacing flag.
                If row_Attach.Replace_Document_id > 0 Then
                    row_Attach.isReplacing = True
                    For Each row2 In OutlookDataDS.Tables(0).Rows
                        If row2("CS_Document_id") = DD_ExistingDocs.SelectedValue Then
                            Try

                                ' Setting the title runs txtAttachTitle1_TextChanged, which
                                ' commits the name and re-checks the continue button. A numeric
                                ' template id is stored and applied through ApplyTemplateReplace;
                                ' otherwise -1 is stored.
                                txtAttachTitle1.Text = row2("DocumentName").ToString
                                If IsNumeric(row2("Document_Template_id").ToString) Then
                                    row_Attach.Replace_Document_Template = row2("Document_Template_id")
                                    ApplyTemplateReplace(row2("Document_Template_id"))
                                Else
                                    row_Attach.Replace_Document_Template = -1
                                End If

                            Catch ex As Exception

                            End Try

                            Exit For
                        End If
                    Next
                Else
                    row_Attach.isReplacing = False
                End If

                ' Commits the replacement choice and the changed title to the row.
                Me.Validate()
                Me.TbAttachementsBindingSource.EndEdit()

            End If

        End If
    End Sub

End Class
