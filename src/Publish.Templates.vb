' Applies document templates to the attachment row selected in DG_Attachements and keeps the
' template dropdown in step with what the user types and picks. Each change goes to the
' tbAttachements row at the grid's selected index, and AcceptChanges is then called so no edit
' stays pending. ApplyTemplateReplace sets notify, notes, completion task and security from one
' DocumentTemplates row. The TextUpdate, SelectedIndexChanged and Leave handlers filter, apply and
' reset the dropdown, and ResetDocumentTemplatedropDown rebuilds the full list for them. Option
' Compare Text makes the plain string comparisons here case-insensitive, so "y" and "n" match "Y"
' and "N".
Option Compare Text

Partial Public Class Publish
    Inherits System.Windows.Forms.Form

    Public Sub ApplyTemplateReplace(Document_Template_id As Integer)
        ' The flag is set before the id check, so an id of zero or below still marks a template as
        ' chosen while changing nothing else.
        DocTemplateSelected = True
        If Document_Template_id <= 0 Then Exit Sub
        For Each row As DataRow In DocumentTemplates.Tables(0).Rows
            ' Only the first row whose id matches is applied, because the loop exits after it at
            ' the end of this block.
            If row("Document_Template_Id") = Document_Template_id Then

                Dim Notify As String = Trim(row("Fax_Notify").ToString)
                If Notify = "Y" Then
                    cbNotify1.Checked = True
                Else
                    cbNotify1.Checked = False
                End If

                If row("Category").ToString.Length > 0 Then
                    txtNotes1.Text = row("Category").ToString
                End If

                If row("LinkEvent").ToString.Length > 0 Then
                    Dim Title As String = row("LinkEvent").ToString
                    Dim I As Integer
                    ' Each pass first selects the last item, so if no Title matches, the combobox
                    ' is left on the last item and the attachment row is not updated.
                    For I = 0 To cbCompleteTask1.Items.Count - 1
                        cbCompleteTask1.SelectedIndex = cbCompleteTask1.Items.Count - 1
                        Dim drv As DataRowView = cbCompleteTask1.Items.Item(I)
                        Dim xTitle As String = drv.Item("Title")
                        If xTitle.ToString.ToLower = Title.ToString.ToLower Then
                            cbCompleteTask1.SelectedIndex = I
                            ' The grid's selected index is used directly as the index into
                            ' tbAttachements, so the grid must list that table's rows in the same
                            ' order, and a row must be selected.
                            Dim Selected_Row As Integer = DG_Attachements.SelectedRows(0).Index
                            Dim MyCurrentRow As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(Selected_Row)
                            MyCurrentRow.CompleteTaskName = cbCompleteTask1.Items.Item(cbCompleteTask1.SelectedIndex)("Title")
                            MyCurrentRow.CompleteTask = cbCompleteTask1.SelectedValue
                            MyCurrentRow.AcceptChanges()
                            Exit For
                        End If
                    Next
                End If

                Dim xSecure As String = row("Secure").ToString
                ' Template access is set only when the closing id label holds a number. Security
                ' below is set either way.
                If IsNumeric(lblClosing_id.Text) = True Then
                    SetTemplateAccess(row("Document_Template_Id"), lblClosing_id.Text, xSecure)
                End If
                ' Only "N" (any case) clears security. Any other value, including an empty column,
                ' marks the attachment secure.
                If xSecure = "N" Then
                    Dim Selected_Row As Integer = DG_Attachements.SelectedRows(0).Index
                    Dim MyCurrentRow As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(Selected_Row)
                    MyCurrentRow.IsSecure = False
                    cbAttachSecure.Checked = False
                Else
                    Dim Selected_Row As Integer = DG_Attachements.SelectedRows(0).Index
                    Dim MyCurrentRow As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(Selected_Row)
                    MyCurrentRow.IsSecure = True
                    cbAttachSecure.Checked = True
                End If

                Exit For
            End If
        Next
    End Sub

    Private Sub dd_DocTemplate_TextUpdate(sender As Object, e As EventArgs) Handles dd_DocTemplate.TextUpdate
        Dim currtext As String = dd_DocTemplate.Text
        Dim strArr As String() = arrDocumentTemplates.ToArray(Type.GetType("System.String"))
        Dim myarr As String() = Array.FindAll(Of String)(strArr,
                                         Function(s) s.ToLower().Contains(currtext.ToLower()))
        If Not String.IsNullOrWhiteSpace(currtext) Then

            Dim dataTableSource As DataTableCollection = DocumentTemplates.Tables
            ' A new view over the first table is filtered, so the template data itself is never
            ' filtered.
            Dim dataViewSource As New DataView(dataTableSource(0))

            ' A temporary grid is added to the form and bound to the same source. Disposing it
            ' after the combobox is bound also takes it off the form.
            Dim reportGrid As New DataGridView()
            reportGrid.AutoGenerateColumns = True
            Me.Controls.Add(reportGrid)
            Dim MySource As New BindingSource()
            MySource.DataSource = dataViewSource
            reportGrid.DataSource = MySource
            ' Single quotes are doubled before the text goes into the LIKE filter. For example,
            ' o'neil becomes like '%o''neil%' before EscapeLikeValue runs.
            MySource.Filter = "DocumentTemplate like '%" & EscapeLikeValue(currtext.Replace("'", "''")) & "%' "
            ' These two fixed entries stay in the list whatever the user types.
            MySource.Filter &= " or DocumentTemplate = 'Select Document Template' "
            MySource.Filter &= " or DocumentTemplate = 'REPLACE EXISTING DOCUMENT' "
            MySource.Sort = "Sort,  DocumentTemplate "
            dd_DocTemplate.DataSource = MySource
            reportGrid.Dispose()

        Else
            ResetDocumentTemplatedropDown()
            dd_DocTemplate.SelectedValue = 0
        End If
        ' If the filter leaves nothing to show, the full list is restored so the dropdown is never
        ' empty.
        If dd_DocTemplate.Items.Count = 0 Then
            ResetDocumentTemplatedropDown()
        End If
        ' Rebinding can change the shown text and selection. So no item is selected, the typed
        ' text is put back and the caret goes after it, letting typing go on.
        dd_DocTemplate.DroppedDown = True
        dd_DocTemplate.IntegralHeight = True
        dd_DocTemplate.SelectedIndex = -1
        dd_DocTemplate.Text = currtext
        dd_DocTemplate.SelectionStart = currtext.Length
        dd_DocTemplate.SelectionLength = 0
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub dd_DocTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dd_DocTemplate.SelectedIndexChanged

        ' This acts only on the second tab and not while DocSelctionChanging is set. And does not
        ' short-circuit, so both sides are always evaluated.
        If TabControl1.SelectedIndex = 1 And Me.DocSelctionChanging = False Then
            If Me.DG_Attachements.SelectedRows.Count > 0 And dd_DocTemplate.SelectedIndex >= 0 Then
                If Me.cb_PubAttachement1.Checked = False Then
                    cb_PubAttachement1.Checked = True
                End If
                Dim Selected_Row As Integer = Me.DG_Attachements.SelectedRows(0).Index
                Dim MyCurrentRow As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(Selected_Row)

                Dim AttachmentName As String = ""
                ' The title comes from the template text only if the user has not edited it, the
                ' attachment has a positive id and the selected value is 1 or more.
                If Me.cbUserModified.Checked = False And MyCurrentRow.Attachement_id > 0 _
                      And dd_DocTemplate.SelectedValue >= 1 Then
                    Me.txtAttachTitle1.Text = dd_DocTemplate.Text
                End If
                ' AttachmentName falls back to the file name and uses the mail subject for the
                ' Outlook email entry. An exception leaves whichever value was set last.
                Try
                    AttachmentName = MyCurrentRow.FileName
                    If MyCurrentRow.DisplayName = "Email (Outlook Email)" Then
                        AttachmentName = CurMail.Subject.ToString
                    End If


                Catch ex As Exception

                End Try
                MyCurrentRow.DocumentTemplate = dd_DocTemplate.SelectedValue
                ' Choosing a template clears any completion task already set on the row.
                MyCurrentRow.CompleteTask = -1
                MyCurrentRow.CompleteTaskName = ""
                ' A value of -1 shows the existing-document picker instead of applying a template.
                If dd_DocTemplate.SelectedValue = -1 Then
                    DD_ExistingDocs.Visible = True
                    Lbl_Replace.Visible = True
                    MyCurrentRow.TemplateName = "NO TEMPLATE"
                Else

                    DD_ExistingDocs.Visible = False
                    DD_ExistingDocs.SelectedValue = -1
                    Lbl_Replace.Visible = False
                    MyCurrentRow.Replace_Document_id = -1
                    MyCurrentRow.isReplacing = False
                    ' Only positive template ids are applied, so a value of 0 just leaves the
                    ' cleared replace state.
                    If MyCurrentRow.DocumentTemplate > 0 Then
                        ApplyTemplate1(AttachmentName)
                    End If
                End If


                MyCurrentRow.AcceptChanges()
            Else
                DD_ExistingDocs.Visible = False
                Lbl_Replace.Visible = False
            End If
        End If

    End Sub

    Private Sub dd_DocTemplate_Leave(sender As Object, e As EventArgs) Handles dd_DocTemplate.Leave
        ' When the typed text matches no item, leaving resets the full list and selects value 0.
        If dd_DocTemplate.SelectedIndex = -1 Then
            ResetDocumentTemplatedropDown()
            dd_DocTemplate.SelectedValue = 0
            If Me.DG_Attachements.SelectedRows.Count > 0 Then
                Dim Selected_Row As Integer = Me.DG_Attachements.SelectedRows(0).Index
                Dim MyCurrentRow As DataSet1.tbAttachementsRow = EmailData.tbAttachements.Rows(Selected_Row)
            End If
            dd_DocTemplate.SelectedValue = 0

            Me.Validate()
        Else
        End If
        Try

            ' Closing the dropdown is wrapped so that any exception here is ignored.
            dd_DocTemplate.DroppedDown = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds the unfiltered list, sorted the same way as the filtered one, bound through the same
    ''' temporary-grid steps.
    ''' </summary>
    Public Sub ResetDocumentTemplatedropDown()
        Dim reportGrid As New DataGridView()
        reportGrid.AutoGenerateColumns = True
        Me.Controls.Add(reportGrid)
        Dim dataViewSource As New DataView(DocumentTemplates.Tables(0))
        Dim MySource As New BindingSource()
        MySource.DataSource = dataViewSource
        reportGrid.DataSource = MySource
        MySource.Sort = "Sort,  DocumentTemplate "

        dd_DocTemplate.DataSource = MySource
        reportGrid.Dispose()
    End Sub

    Private Sub cbDocAccess1_LostFocus(sender As Object, e As EventArgs) Handles cbDocAccess1.LostFocus
        cbDocAccess1.SelectedIndices.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles bntUncheckAll.Click

        ' Clears AutoPublish and unmarks every attachment row for publishing.
        AutoPublish = False
        For Each Myrow As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
            Myrow.PublishAttachement = False
        Next
    End Sub

    Private Sub lblSelectedFile_TextChanged(sender As Object, e As EventArgs) Handles lblSelectedFile.TextChanged
        ' This only disables the buttons. A non-empty label does not turn them back on here.
        If lblSelectedFile.Text.Length = 0 Then
            btnPubAttachement.Enabled = False
            btnPubEmail.Enabled = False
            btnPubBoth.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Late-bound on sender, so it works for both text boxes. The text is trimmed and then all tabs
    ''' and line breaks are removed, inner ones too, so "Q1&lt;tab&gt;Report" becomes "Q1Report".
    ''' </summary>
    Private Sub CleanTextBox(sender As Object, e As EventArgs) Handles txtSearch.Leave, txtAttachTitle1.Leave
        With sender
            .Text = Trim(.Text)
            If .Text.Contains(vbTab) Then
                .Text = Replace(.Text, vbTab, "")
            End If
            If .Text.Contains(vbCrLf) Then
                .Text = Replace(.Text, vbCrLf, "")
            End If
            If .Text.Contains(vbCr) Then
                .Text = Replace(.Text, vbCr, "")
            End If
            If .Text.Contains(vbLf) Then
                .Text = Replace(.Text, vbLf, "")
            End If
        End With
    End Sub
End Class
