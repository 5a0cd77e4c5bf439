' Drives the attachment, email and publish pages of a publishing form, keeping the typed EmailData
' tables in step with the bound controls. Most handlers finish with Validate and EndEdit so the
' current tbAttachements row holds what the controls show. They find the row for the selected
' attachment by taking the grid's selected index as the table index. EnableAttachContinue and
' btnAttachContinue_Click gate the move to the Email or Publish panel, and SetPublishInfo builds a
' sorted, colour-coded summary from a copy of the table. Option Compare Text makes every string
' comparison in this file ignore case, so "NO TEMPLATE" and the extension tests match any casing.
Option Compare Text

Imports System.ComponentModel

Partial Public Class Publish
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button2, Button4 and bntPubComplete all end in ClosePublish, so closing from any page goes
    ''' through the same path.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        ClosePublish()
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ClosePublish()
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles bntPubComplete.Click
        ClosePublish()
    End Sub
    ''' <summary>
    ''' Adds each row's height plus one pixel per row to the header height, capped at 400 so a long
    ''' list scrolls; for example a 23 px header and three 22 px rows give 23 + 3 × 23 = 92.
    ''' </summary>
    Private Function dgvHeight() As Integer
        Dim x As Integer = DG_Publish.ColumnHeadersHeight

        For Each r As DataGridViewRow In DG_Publish.Rows
            x += r.Height + 1
        Next

        If x > 400 Then x = 400
        Return (x)
    End Function
    ''' <summary>
    ''' Scans the first table of DocumentTemplates and returns the FileFriendlyName of the first row
    ''' whose id matches. It returns "" when nothing matches or when any error is raised during the
    ''' lookup.
    ''' </summary>
    Public Function SetTemplatename(Templateid As Integer) As String
        Try
            Dim res As String = ""
            For Each row As DataRow In DocumentTemplates.Tables(0).Rows
                If row("Document_Template_Id") = Templateid Then
                    res = row("FileFriendlyName").ToString
                    Exit For
                End If
            Next

            Return res
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Sub SetPublishInfo()
        lblPublishInfo.Text = lblSelectedFile.Text

        Try
            ' A copy is edited so the display-only TemplateName values and the AcceptChanges below
            ' leave the bound EmailData table untouched.
            Dim pubItems As DataTable = EmailData.tbAttachements.Copy()
            Dim view As DataView
            Try

                For Each Row As DataRow In pubItems.Rows
                    ' Only numeric template ids are named: a positive id is looked up, and zero or
                    ' below becomes REPLACING EXISTING or NO TEMPLATE by IsReplacing; for example
                    ' -1 with IsReplacing false gives NO TEMPLATE, which the colouring below turns
                    ' yellow.
                    If IsNumeric(Row("DocumentTemplate").ToString) Then
                        Dim tid As Integer = Row("DocumentTemplate")

                        If tid > 0 Then
                            Row("TemplateName") = SetTemplatename(tid)
                        Else
                            If Row("IsReplacing") = True Then
                                Row("TemplateName") = "REPLACING EXISTING"
                            Else
                                Row("TemplateName") = "NO TEMPLATE"
                            End If
                        End If
                    End If
                Next

                pubItems.AcceptChanges()

            Catch ex As Exception

            End Try

            view = pubItems.DefaultView
            ' In a descending Boolean sort True comes first, so attachments being published are
            ' listed above those left out.
            view.Sort = "PublishAttachement DESC"


            ' With generated columns off, the designer columns are used; the code below reads
            ' Cells(0) as the attachment id and Cells(2) as the template name.
            DG_Publish.AutoGenerateColumns = False
            DG_Publish.DataSource = view


            ' Sized after binding so the row heights counted are those of the new data.
            DG_Publish.Height = dgvHeight()

            DG_Publish.ClearSelection()

        Catch ex As Exception

        End Try


        Try
            ' Shows the subject of each tbEmail row, so with several rows the last one is what
            ' remains on the label; a positive CompleteTask adds its name on a second line.
            If PublishEmail Or PublishBoth Then
                For Each r As DataSet1.tbEmailRow In EmailData.tbEmail.Rows
                    lblPubEmail.Text = r.Subject
                    If r.CompleteTask > 0 Then
                        lblPubEmail.Text &= vbCrLf & "     Complete: " & r.CompleteTaskName
                    End If
                Next
            Else
                lblPubEmail.Text = "Publishing Attachments Only (no commuication log)"
            End If

        Catch ex As Exception

        End Try
        Try

            ' Every row is first reset to black on white so colours from an earlier call do not
            ' linger before the template cells are marked.
            For Each r As DataGridViewRow In DG_Publish.Rows
                r.DefaultCellStyle.BackColor = Color.White
                r.DefaultCellStyle.ForeColor = Color.Black
            Next
            For Each r As DataGridViewRow In DG_Publish.Rows
                ' A null value in the template cell raises here, and the Catch then ends all
                ' remaining colouring.
                Dim r2 As String = r.Cells(2).Value.ToString
                If r2 = "NO TEMPLATE" Then
                    r.Cells(2).Style.BackColor = Color.Yellow
                Else
                    r.Cells(2).Style.BackColor = Color.White
                End If
            Next

            ' Because the grid is sorted, grid and table positions differ, so each unpublished
            ' attachment is found by matching its Attachement_id against Cells(0) and then greyed
            ' out.
            For Each row As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
                If Not row.PublishAttachement Then
                    For Each dgRow As DataGridViewRow In DG_Publish.Rows
                        Dim doc_id As Integer = dgRow.Cells(0).Value.ToString
                        If doc_id = row.Attachement_id Then
                            dgRow.Cells(2).Style.BackColor = Color.LightGray
                            dgRow.DefaultCellStyle.BackColor = Color.LightGray
                            dgRow.DefaultCellStyle.ForeColor = Color.White
                            Exit For
                        End If
                    Next
                    Dim closing_id As Integer = lblClosing_id.Text
                End If
            Next

        Catch ex As Exception

        End Try

    End Sub
    Private Sub cbDocAccess1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDocAccess1.SelectedIndexChanged
        ' Nothing is written while the list is hidden or while SettingAccess is set.
        If Not cbDocAccess1.Visible Or SettingAccess Then Return

        ' This guard recurs in the edit handlers: a change marks the attachment as user-modified
        ' only on tab 1, outside template application and initialization, and not while
        ' DG_Attachements_SelectionChanged is loading a row.
        If Not SkipTemplateApply And Not isInitializing And TabControl1.SelectedIndex = 1 And Not DocSelctionChanging Then
            cbUserModified.Checked = True
        End If
        If AttachementCnt > 0 Then
            Dim i As Integer
            Dim chkItems As String = "Checked Items:" & vbCrLf
            Dim userstr As String = ""

            ' Joins the Userid of each checked item with commas, for example users 5 and 12 give
            ' "5,12"; a non-empty list marks the attachment secure and an empty one clears
            ' IsSecure.
            For i = 0 To cbDocAccess1.Items.Count - 1
                If cbDocAccess1.GetItemChecked(i) Then
                    Dim r As DataRowView = cbDocAccess1.Items(i)
                    Dim userid As Integer = r.Item("Userid")
                    If userstr.Length > 0 Then userstr &= ","
                    userstr &= userid.ToString
                End If
            Next

            ' The selected grid index is used as the table row index, which matches only while the
            ' grid shows the table in its own order; with no selected row this raises.
            Dim Row_id As Integer = DG_Attachements.SelectedRows(0).Index

            Dim rAtt As DataSet1.tbAttachementsRow
            rAtt = EmailData.tbAttachements.Rows(Row_id)

            txtDocAccess.Text = userstr
            rAtt.DocAccess = txtDocAccess.Text

            If userstr.Length > 0 Then
                rAtt.IsSecure = True

            Else

                rAtt.IsSecure = False
            End If


        End If
        ' Validate then EndEdit pushes any pending control values into the current bound row;
        ' failures are ignored.
        Try
            Me.Validate()
            TbAttachementsBindingSource.EndEdit()
        Catch ex As Exception

        End Try


    End Sub
    Private Sub cbEmailCompleteTask_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEmailCompleteTask.SelectedIndexChanged
        ' A cleared selection leaves the email row as it is; otherwise the chosen event's id and
        ' title go to the first tbEmail row.
        If cbEmailCompleteTask.SelectedIndex < 0 Then Return
        Dim r As DataSet1.tbEmailRow = EmailData.tbEmail.Rows(0)
        Dim r2 As DataRowView = cbEmailCompleteTask.Items(cbEmailCompleteTask.SelectedIndex)
        r.CompleteTask = r2("Closing_Event_id")
        r.CompleteTaskName = r2("Title")
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        PerformSearch()
    End Sub
    ''' <summary>
    ''' Resets the selected closing and disables the publish buttons before GetClosings reloads the
    ''' list, then re-enables only the search box and button; SelectedClosingChanged is raised so
    ''' the change of closing is flagged.
    ''' </summary>
    Public Sub PerformSearch()

        Me.Cursor = Cursors.WaitCursor

        btnSearch.Enabled = False
        txtSearch.Enabled = False

        ' -1 stands for no closing selected; the label text is later read back as an integer.
        lblClosing_id.Text = -1
        lblSelectedFile.Text = ""

        btnPubEmail.Enabled = False
        btnPubAttachement.Enabled = False
        btnPubBoth.Enabled = False
        Me.Text = "Select File"

        SelectedClosingChanged = True

        GetClosings()

        btnSearch.Enabled = True
        txtSearch.Enabled = True

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub txtAttachTitle1_TextChanged(sender As Object, e As EventArgs) Handles txtAttachTitle1.TextChanged
        Try
            If Not SkipTemplateApply And Not isInitializing And TabControl1.SelectedIndex = 1 And Not DocSelctionChanging Then
                cbUserModified.Checked = True
                ' A user edit of the title also ticks the publish box when AutoPublish is on.
                If Not cb_PubAttachement1.Checked And AutoPublish Then
                    cb_PubAttachement1.Checked = True
                End If
            End If


            Me.Validate()
            ' The binding writes the typed name to the row only after this handler, so it is
            ' written here, and the new name is the one checked below.
            txtAttachTitle1.DataBindings("Text").WriteValue()
            TbAttachementsBindingSource.EndEdit()

        Catch ex As Exception

        End Try
        ' Called after the Try so the Continue button is re-evaluated even when committing the
        ' edit failed.
        EnableAttachContinue()

    End Sub
    ''' <summary>
    ''' Continue stays disabled while any attachment marked for publishing has an empty
    ''' DocumentName; for example two rows where only the published one is blank disable it. The
    ''' rows are read late-bound, and an error part way leaves the result found so far.
    ''' </summary>
    Public Sub EnableAttachContinue()
        btnAttachContinue.Enabled = False
        Dim x As Boolean = False

        Try
            For Each r As Object In EmailData.tbAttachements.Rows
                If r.PublishAttachement Then
                    Dim text As String = r.DocumentName.ToString
                    If text.Length = 0 Then
                        x = True
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

        If x Then
            btnAttachContinue.Enabled = False

        Else

            btnAttachContinue.Enabled = True
        End If

    End Sub
    Private Sub cbConvertPDF_CheckedChanged(sender As Object, e As EventArgs) Handles cbConvertPDF.CheckedChanged
        If Not SkipTemplateApply And Not isInitializing And TabControl1.SelectedIndex = 1 And Not DocSelctionChanging Then
            cbUserModified.Checked = True
        End If
        Me.Validate()
        TbAttachementsBindingSource.EndEdit()

    End Sub
    Private Sub txtNotes1_TextChanged(sender As Object, e As EventArgs) Handles txtNotes1.TextChanged
        If Not SkipTemplateApply And Not isInitializing And TabControl1.SelectedIndex = 1 And Not DocSelctionChanging Then
            cbUserModified.Checked = True
        End If
        Me.Validate()
        TbAttachementsBindingSource.EndEdit()

    End Sub
    Private Sub cbAttachSecure_CheckedChanged(sender As Object, e As EventArgs) Handles cbAttachSecure.CheckedChanged
        Try
            Me.Validate()
            TbAttachementsBindingSource.EndEdit()
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Commits the checkbox value at once on click rather than waiting for focus to leave the
    ''' control.
    ''' </summary>
    Private Sub cb_PubAttachement1_Click(sender As Object, e As EventArgs) Handles cb_PubAttachement1.Click
        Me.Validate()
        TbAttachementsBindingSource.EndEdit()

    End Sub
    Private Sub cbNotify1_Click(sender As Object, e As EventArgs) Handles cbNotify1.Click

        Me.Validate()
        TbAttachementsBindingSource.EndEdit()

    End Sub
    Private Sub cbConvertPDF_Click(sender As Object, e As EventArgs) Handles cbConvertPDF.Click
        Me.Validate()
        TbAttachementsBindingSource.EndEdit()

    End Sub
    ''' <summary>
    ''' Changing either filter reruns the search, except while the form is initializing.
    ''' </summary>
    Private Sub cbShowClosed_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowClosed.CheckedChanged
        If Not isInitializing Then PerformSearch()

    End Sub
    Private Sub cb_OnlyMyClosings_CheckedChanged(sender As Object, e As EventArgs) Handles cb_OnlyMyClosings.CheckedChanged
        If Not isInitializing Then PerformSearch()

    End Sub
    ''' <summary>
    ''' Restores the saved size only when both settings are numeric and positive; otherwise the
    ''' current size stays.
    ''' </summary>
    Public Sub SetWindowSize()
        Try

            If IsNumeric(My.Settings.Publish_h.ToString) And IsNumeric(My.Settings.Publish_w) Then
                Dim h As Integer = My.Settings.Publish_h
                Dim w As Integer = My.Settings.Publish_w
                If h > 0 And w > 0 Then
                    Me.Height = h
                    Me.Width = w
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Saves the size on closing so SetWindowSize can restore it next time; a zero or negative size
    ''' is not stored.
    ''' </summary>
    Private Sub Publish_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try
            Dim h As Integer = Me.Height
            Dim w As Integer = Me.Width
            If h > 0 And w > 0 Then

                My.Settings.Publish_h = h
                My.Settings.Publish_w = w
                My.Settings.Save()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Publish_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        SetSize()
    End Sub
    ''' <summary>
    ''' Each control is stretched to the form width less its left edge and a fixed margin, for
    ''' example a 1000 px form and a grid at left 20 give 1000 − 20 − 50 = 930; heights run down to
    ''' the status strip.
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
            ' The publish grid never shrinks below 400 px wide.
            If DG_Publish.Width < 400 Then DG_Publish.Width = 400

            If txtEmailSubject.Width > 20 Then
                ' A zero height in MaximumSize sets no height limit, so the recipients label wraps
                ' to the subject box's width and grows downward.
                Dim sz As New Drawing.Size(txtEmailSubject.Width - 5, 0)

                lblEmailRecipients.MaximumSize = sz


            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub TbAttachementsBindingSource_DataMemberChanged(sender As Object, e As EventArgs) Handles TbAttachementsBindingSource.DataMemberChanged
        If TabControl1.SelectedIndex = 1 Then

            Dim Row_id As Integer = DG_Attachements.SelectedRows(0).Index
            Dim rAtt As DataSet1.tbAttachementsRow

            rAtt = EmailData.tbAttachements.Rows(Row_id)

        End If
    End Sub
    Private Sub cbReplace_CheckedChanged(sender As Object, e As EventArgs) Handles cbReplace.CheckedChanged
        Try
            Me.Validate()
            TbAttachementsBindingSource.EndEdit()

        Catch ex As Exception

        End Try

    End Sub
    Private Sub cbEmailCompleteTask_LostFocus(sender As Object, e As EventArgs) Handles cbEmailCompleteTask.LostFocus
        ' On the email tab, losing focus writes the selected closing event into the first tbEmail
        ' row again, as the selection handler does.
        If TabControl1.SelectedIndex = 2 AndAlso cbEmailCompleteTask.SelectedIndex >= 0 Then
            Dim r As DataSet1.tbEmailRow = EmailData.tbEmail.Rows(0)
            Dim r2 As DataRowView = cbEmailCompleteTask.Items(cbEmailCompleteTask.SelectedIndex)

            r.CompleteTask = r2("Closing_Event_id")
            r.CompleteTaskName = r2("Title")
        End If
    End Sub
    Private Sub btnAttachContinue_Click(sender As Object, e As EventArgs) Handles btnAttachContinue.Click
        Me.Validate()
        TbAttachementsBindingSource.EndEdit()

        For Each r As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
            ' Any published attachment that is replacing, or has template -1, must have a document
            ' chosen; a Replace_Document_id still at -1 shows a message naming the file and stays
            ' on this page.
            If (r.isReplacing Or r.DocumentTemplate = -1) And r.PublishAttachement Then
                If r.Replace_Document_id = -1 Then
                    MsgBox("Select document to replace with " & r.DocumentName.ToString, MsgBoxStyle.OkOnly, "Select Document To Replace")
                    Exit Sub
                End If
            End If
        Next



        ' The next panel depends on the publish mode: Email when the email is being published,
        ' otherwise straight to Publish.
        If PublishEmail Or PublishBoth Then
            ShowPanel("Email")


        Else
            ShowPanel("Publish")
        End If


    End Sub

    Private Sub DG_Attachements_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Attachements.CellContentClick
        Try
            ' Only clicks in column 3's content commit both the bound row and the grid's pending
            ' edit, then refresh the bound controls with ResetBindings.
            If e.ColumnIndex = 3 Then
                Me.Validate()
                TbAttachementsBindingSource.EndEdit()
                DG_Attachements.EndEdit()
                TbAttachementsBindingSource.ResetBindings(True)

            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DG_Attachements_SelectionChanged(sender As Object, e As EventArgs) Handles DG_Attachements.SelectionChanged
        If DG_Attachements.SelectedRows.Count > 0 And TabControl1.SelectedIndex = 1 Then
            ' The flag stays set while the detail controls are loaded, so the change events this
            ' raises are not taken as user edits.
            DocSelctionChanging = True
            Dim Row_id As Integer = DG_Attachements.SelectedRows(0).Index
            Dim rAtt As DataSet1.tbAttachementsRow


            rAtt = EmailData.tbAttachements.Rows(Row_id)
            dd_DocTemplate.SelectedValue = rAtt.DocumentTemplate
            cbCompleteTask1.SelectedValue = rAtt.CompleteTask

            Dim rep As Integer = rAtt.Replace_Document_id

            ' The replace controls are hidden only when there is no replacement and a template
            ' other than -1 is chosen; rep 0 with template 4 hides them, rep 0 with template -1
            ' shows them.
            If rep <= 0 And dd_DocTemplate.SelectedValue <> -1 Then
                Lbl_Replace.Visible = False
                DD_ExistingDocs.Visible = False

            Else
                If rep > 0 Or dd_DocTemplate.SelectedValue = -1 Then
                    Lbl_Replace.Visible = True
                    DD_ExistingDocs.Visible = True
                End If


            End If

            DD_ExistingDocs.SelectedValue = rep

            SetConvertPDF()
            DocSelctionChanging = False

        End If

    End Sub
    ''' <summary>
    ''' Takes the extension from the last dot of FileName, falling back to lblAttachmentName, and
    ''' allows PDF conversion only for the listed document and image types; for example "Scan.TIFF"
    ''' gives ".tiff" and is enabled.
    ''' </summary>
    Public Sub SetConvertPDF()
        Try
            Dim Row_id As Integer = DG_Attachements.SelectedRows(0).Index

            Dim rAtt As DataSet1.tbAttachementsRow
            rAtt = EmailData.tbAttachements.Rows(Row_id)

            Dim filename As String = rAtt.FileName
            Dim ix As Integer = InStrRev(filename, ".", , CompareMethod.Text)
            If ix > 0 Then
                filename = Mid(filename, ix).ToLower
            Else
                filename = ""
                Dim fn As String = lblAttachmentName.Text
                ix = InStrRev(fn, ".", , CompareMethod.Text)
                If ix > 0 Then
                    filename = Mid(fn, ix).ToLower
                End If
            End If
            Dim doConvert As Boolean = False

            If filename = ".rtf" Then doConvert = True
            If filename = ".png" Then doConvert = True
            If filename = ".jpg" Then doConvert = True
            If filename = ".jpeg" Then doConvert = True
            If filename = ".gif" Then doConvert = True
            If filename = ".docx" Then doConvert = True
            If filename = ".doc" Then doConvert = True
            If filename = ".xls" Then doConvert = True
            If filename = ".xlsx" Then doConvert = True
            If filename = ".tif" Then doConvert = True
            If filename = ".tiff" Then doConvert = True
            If filename = ".msg" Then doConvert = True

            cbConvertPDF.Enabled = doConvert

            ' Unsupported or missing extensions also clear the box, so no stale conversion choice
            ' remains on the row.
            If Not doConvert Then
                cbConvertPDF.Checked = False
            End If


        Catch ex As Exception

        End Try
    End Sub
    Private Sub cbCompleteTask1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbCompleteTask1.SelectionChangeCommitted
        If DG_Attachements.SelectedRows.Count > 0 Then
            ' Choosing a complete task also marks the attachment for publishing.
            If Not cb_PubAttachement1.Checked Then cb_PubAttachement1.Checked = True

            Dim Row_id As Integer = DG_Attachements.SelectedRows(0).Index

            Dim rAtt As DataSet1.tbAttachementsRow

            rAtt = EmailData.tbAttachements.Rows(Row_id)

            rAtt.DocumentTemplate = dd_DocTemplate.SelectedValue
            rAtt.CompleteTaskName = cbCompleteTask1.Items(cbCompleteTask1.SelectedIndex)("Title")
            rAtt.CompleteTask = cbCompleteTask1.SelectedValue
            ' AcceptChanges marks the row unchanged after the template, task name and task id are
            ' written together.
            rAtt.AcceptChanges()

        End If

        Me.Validate()
        TbAttachementsBindingSource.EndEdit()

    End Sub
    Private Sub DD_ExistingDocs_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles DD_ExistingDocs.SelectionChangeCommitted
        If TabControl1.SelectedIndex = 1 And DD_ExistingDocs.SelectedIndex >= 0 Then
            If AttachementCnt > 0 Then
                ' Focus moves to the title box before the row is changed.
                txtAttachTitle1.Focus()
                Dim Row_id As Integer = DG_Attachements.SelectedRows(0).Index

                Dim rAtt As DataSet1.tbAttachementsRow

                rAtt = EmailData.tbAttachements.Rows(Row_id)
                rAtt.Replace_Document_id = DD_ExistingDocs.SelectedValue

                ' A positive id marks the row as replacing and looks the document up in the first
                ' table of OutlookDataDS; zero or below clears isReplacing.
                If rAtt.Replace_Document_id > 0 Then
                    rAtt.isReplacing = True
                    For Each row As Object In OutlookDataDS.Tables(0).Rows
                        If row("CS_Document_id") = DD_ExistingDocs.SelectedValue Then
                            Try
                                ' Setting the title raises txtAttachTitle1_TextChanged, which
                                ' commits it and rechecks the Continue button.
                                txtAttachTitle1.Text = row("DocumentName").ToString
                                ' A numeric template id on the existing document is recorded and
                                ' applied through ApplyTemplateReplace; otherwise -1 is stored,
                                ' and errors for this row are ignored.
                                If IsNumeric(row("Document_Template_id").ToString) Then
                                    rAtt.Replace_Document_Template = row("Document_Template_id")
                                    ApplyTemplateReplace(row("Document_Template_id"))
                                Else
                                    rAtt.Replace_Document_Template = -1
                                End If


                            Catch ex As Exception

                            End Try

                            Exit For

                        End If
                    Next

                Else
                    rAtt.isReplacing = False

                End If

                Me.Validate()
                TbAttachementsBindingSource.EndEdit()

            End If
        End If

    End Sub

End Class
