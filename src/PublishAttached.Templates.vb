' Links the template drop-down to the attachment currently selected in DG_Attachements, writing
' each choice into the matching EmailData.tbAttachements row, which is found by that grid row's
' index. Typing in dd_DocTemplate filters the template list through a BindingSource over
' DocumentTemplates.Tables(0). Leaving the box with nothing chosen restores the full list.
' Choosing a template updates the row and may call ApplyTemplate1. ApplyTemplateReplace copies a
' template's notify, category, linked task and secure settings into the form and the row. Option
' Compare Text makes the string = tests here case-insensitive, so "n" matches "N".
Option Compare Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Web.Services
Imports System.Web.Services.Protocols

Partial Public Class PublishAttached
    Inherits System.Windows.Forms.Form

    Sub ApplyTemplateReplace(Document_Template_id As Integer)
        ' The flag is set even when the id is rejected just below.
        DocTemplateSelected = True
        ' Zero or negative ids leave every control and row untouched.
        If IsNothing(Document_Template_id) OrElse Document_Template_id <= 0 Then Exit Sub
        Dim row As DataRow
        For Each row In DocumentTemplates.Tables(0).Rows

            ' Exit For at the end means the first row with this id wins if ids repeat.
            If row.Item("Document_Template_Id") = Document_Template_id Then

                Dim sFax_Notify As String = Trim(row.Item("Fax_Notify").ToString)

                ' After Trim, " y " also checks the notify box.
                If sFax_Notify = "Y" Then
                    cbNotify1.Checked = True
                Else
                    cbNotify1.Checked = False
                End If

                ' An empty Category keeps whatever notes were already typed.
                If CStr(row.Item("Category").ToString).Length > 0 Then
                    txtNotes1.Text = CStr(row.Item("Category").ToString)
                End If


                Dim sLinkEvent As String
                Dim bFound As Boolean
                If (row.Item("LinkEvent").ToString.Length > 0) Then
                    sLinkEvent = row.Item("LinkEvent").ToString

                    Dim i As Integer
                    ' Matches the template's LinkEvent against the Title of each task item,
                    ' ignoring case. If nothing matches, the combo is left on its last item.
                    For i = 0 To cbCompleteTask1.Items.Count - 1

                        Me.cbCompleteTask1.SelectedIndex = Me.cbCompleteTask1.Items.Count - 1

                        Dim rowView As DataRowView = cbCompleteTask1.Items(i)
                        Dim sEvent As String
                        sEvent = rowView.Item("Title")
                        If sEvent.ToString.ToLower = sLinkEvent.ToString.ToLower Then
                            cbCompleteTask1.SelectedIndex = i
                            ' Needs at least one selected grid row, whose index must line up with
                            ' tbAttachements. AcceptChanges marks the edit as unchanged rather
                            ' than pending.
                            With CType(EmailData.tbAttachements.Rows(DG_Attachements.SelectedRows(0).Index), DataSet1.tbAttachementsRow)
                                .CompleteTaskName = Me.cbCompleteTask1.Items.Item(Me.cbCompleteTask1.SelectedIndex).Item("Title")
                                .CompleteTask = Me.cbCompleteTask1.SelectedValue
                                .AcceptChanges()
                            End With
                            Exit For
                        End If
                    Next
                End If


                Dim sSecure As String = row.Item("Secure").ToString
                ' Template access is set only when the closing id label holds a number.
                If IsNumeric(lblClosing_id.Text) Then
                    SetTemplateAccess(row.Item("Document_Template_Id"), lblClosing_id.Text, sSecure)
                End If

                ' Only "N" turns security off. Any other value, including an empty one, makes the
                ' attachment secure.
                If sSecure = "N" Then
                    CType(EmailData.tbAttachements.Rows(DG_Attachements.SelectedRows(0).Index), DataSet1.tbAttachementsRow).IsSecure = False
                    cbAttachSecure.Checked = False
                Else
                    CType(EmailData.tbAttachements.Rows(DG_Attachements.SelectedRows(0).Index), DataSet1.tbAttachementsRow).IsSecure = True
                    cbAttachSecure.Checked = True
                End If

                Exit For

            End If

        Next

    End Sub
    Private Sub dd_DocTemplate_TextUpdate(sender As Object, e As EventArgs) Handles dd_DocTemplate.TextUpdate


        Dim sSearchString As String = dd_DocTemplate.Text
        Dim strArray() As String

        ' Copies the template names into a string array for the case-insensitive search below.
        strArray = arrDocumentTemplates.ToArray(Type.GetType("System.String"))

        Dim result0() As String = Array.FindAll(strArray, Function(x) x.ToLower.Contains(sSearchString.ToLower))

        ' A blank search shows the full list again, with value 0 selected.
        If String.IsNullOrWhiteSpace(sSearchString) Then
            ResetDocumentTemplatedropDown()
            dd_DocTemplate.SelectedValue = 0
        Else
            Dim dataTableCollection As DataTableCollection = DocumentTemplates.Tables

            Dim dataView As DataView = New DataView(dataTableCollection(0))

            Dim myDataGridView As New DataGridView
            myDataGridView.AutoGenerateColumns = True
            Me.Controls.Add(myDataGridView)


            Dim bindingSrc As BindingSource = New BindingSource()

            bindingSrc.DataSource = dataView

            myDataGridView.DataSource = bindingSrc

            ' The LIKE text is escaped, so typing 50% becomes the filter "DocumentTemplate like
            ' '%50[%]%'". The two placeholder entries always stay visible.
            bindingSrc.Filter = "DocumentTemplate like '%" & EscapeLikeValue(sSearchString) & "%' "
            bindingSrc.Filter += " or DocumentTemplate = 'Select Document Template' "
            bindingSrc.Filter += " or DocumentTemplate = 'REPLACE EXISTING DOCUMENT' "

            ' Orders by the Sort column first, so entries with a lower Sort value stay on top,
            ' then by name.
            bindingSrc.Sort = "Sort,  DocumentTemplate "

            dd_DocTemplate.DataSource = bindingSrc
            Me.Controls.Remove(myDataGridView)
            myDataGridView.Dispose()

        End If

        ' If the filter leaves nothing, the full list is shown rather than an empty drop-down.
        If dd_DocTemplate.Items.Count = 0 Then
            ResetDocumentTemplatedropDown()
        End If
        dd_DocTemplate.DroppedDown = True
        dd_DocTemplate.IntegralHeight = True

        ' Clearing the selection means typed text counts as no choice. The Leave handler relies on
        ' index -1 to reset the list.
        dd_DocTemplate.SelectedIndex = -1

        ' Rebinding and clearing the selection can change Text, so the typed text is put back and
        ' the caret moved to its end.
        dd_DocTemplate.Text = sSearchString
        dd_DocTemplate.SelectionStart = sSearchString.Length
        dd_DocTemplate.SelectionLength = 0
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Builds a string literal for a DataView filter. [, ], * and % are wrapped in brackets so LIKE
    ''' reads them literally, and ' is doubled, so O'Neil becomes O''Neil. Empty input returns "".
    ''' </summary>
    Private Function EscapeLikeValue(sValue As String) As String
        Dim sResult As String = ""
        For Each c As Char In sValue
            Select Case c
                Case "["c, "]"c, "*"c, "%"c
                    sResult &= "[" & c & "]"
                Case "'"c
                    sResult &= "''"
                Case Else
                    sResult &= c
            End Select
        Next
        Return sResult
    End Function

    Private Sub dd_DocTemplate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dd_DocTemplate.SelectedIndexChanged
        ' This only acts while the second tab is showing, and not while DocSelctionChanging is set,
        ' so that code changing the selection can stop this handler from writing to the row.
        If TabControl1.SelectedIndex = 1 And Me.DocSelctionChanging = False Then

            ' Needs both a selected attachment and a chosen template. Otherwise the replace
            ' controls are hidden.
            If (Me.DG_Attachements.SelectedRows.Count > 0 And dd_DocTemplate.SelectedIndex >= 0) Then
                If cb_PubAttachement1.Checked = False Then
                    cb_PubAttachement1.Checked = True
                End If
                Dim DocRow As DataSet1.tbAttachementsRow = CType(EmailData.tbAttachements.Rows(DG_Attachements.SelectedRows(0).Index), DataSet1.tbAttachementsRow)
                ' The template name becomes the title only if the user has not edited the title,
                ' the attachment has an id, and a real template (value 1 or more) is chosen.
                If (cbUserModified.Checked = False And DocRow.Attachement_id > 0 And dd_DocTemplate.SelectedValue >= 1) Then
                    txtAttachTitle1.Text = dd_DocTemplate.Text
                End If
                Dim sTemplateName As String = ""

                ' Strips the file name's last extension, so report.final.pdf gives report.final.
                ' Any error leaves the name as far as it got, possibly "".
                Try
                    sTemplateName = DocRow.FileName()
                    If sTemplateName.Contains(".") = True Then
                        Try
                            sTemplateName = Mid(sTemplateName, 1, InStrRev(sTemplateName, ".") - 1)
                        Catch ex As Exception

                        End Try
                    End If
                Catch ex As Exception

                End Try

                DocRow.DocumentTemplate = dd_DocTemplate.SelectedValue
                ' Any completion task from an earlier template is cleared.
                DocRow.CompleteTask = -1
                DocRow.CompleteTaskName = ""
                ' Value -1 is the replace entry. It shows the existing-document picker and stores
                ' "NO TEMPLATE".
                If dd_DocTemplate.SelectedValue = -1 Then  'replace existing document selected
                    DD_ExistingDocs.Visible = True
                    Lbl_Replace.Visible = True
                    DocRow.TemplateName = "NO TEMPLATE"
                Else
                    DD_ExistingDocs.Visible = False
                    DD_ExistingDocs.SelectedValue = -1
                    Lbl_Replace.Visible = False
                    DocRow.Replace_Document_id = -1
                    DocRow.isReplacing = False

                    ' The placeholder value 0 clears the replace fields but applies no template.
                    If DocRow.DocumentTemplate > 0 Then
                        ApplyTemplate1(sTemplateName)
                    End If

                End If
                DocRow.AcceptChanges()

            Else
                DD_ExistingDocs.Visible = False
                Lbl_Replace.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebinds the combo to an unfiltered view with the same sort as the filtered search, so every
    ''' template is listed again.
    ''' </summary>
    Public Sub ResetDocumentTemplatedropDown()


        Dim myDataGridView As New DataGridView
        myDataGridView.AutoGenerateColumns = True
        Me.Controls.Add(myDataGridView)

        Dim dataTableCollection As DataTableCollection = DocumentTemplates.Tables

        Dim dataView As DataView = New DataView(dataTableCollection(0))

        Dim bindingSrc As BindingSource = New BindingSource()

        bindingSrc.DataSource = dataView

        myDataGridView.DataSource = bindingSrc

        bindingSrc.Sort = "Sort,  DocumentTemplate "

        dd_DocTemplate.DataSource = bindingSrc
        Me.Controls.Remove(myDataGridView)
        myDataGridView.Dispose()
    End Sub

    Private Sub cbDocAccess1_LostFocus(sender As Object, e As EventArgs) Handles cbDocAccess1.LostFocus
        ' Deselects all items whenever the list loses focus.
        cbDocAccess1.SelectedIndices.Clear()
    End Sub

    Private Sub dd_DocTemplate_Leave(sender As Object, e As EventArgs) Handles dd_DocTemplate.Leave

        ' Index -1 means the user typed text without choosing an item, so the full list is
        ' restored and value 0 selected.
        If dd_DocTemplate.SelectedIndex = -1 Then

            ResetDocumentTemplatedropDown()
            dd_DocTemplate.SelectedValue = 0
            If DG_Attachements.SelectedRows.Count > 0 Then
                Dim index As Integer = DG_Attachements.SelectedRows(0).Index

                Dim DocRow As DataSet1.tbAttachementsRow = CType(EmailData.tbAttachements.Rows(index), DataSet1.tbAttachementsRow)
            End If
            dd_DocTemplate.SelectedValue = 0
            Me.Validate()

        End If
        ' Any error from closing the drop-down is ignored.
        Try
            dd_DocTemplate.DroppedDown = False
        Catch ex As Exception

        End Try

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles bntUncheckAll.Click
        ' Turns off automatic publishing and clears the publish flag on every attachment row.
        AutoPublish = False
        For Each row As DataSet1.tbAttachementsRow In EmailData.tbAttachements.Rows
            row.PublishAttachement = False
        Next

    End Sub

    Private Sub lblSelectedFile_TextChanged(sender As Object, e As EventArgs) Handles lblSelectedFile.TextChanged

        ' An empty label disables publishing. A non-empty label does not re-enable it here.
        If lblSelectedFile.Text.Length = 0 Then
            btnPubAttachement.Enabled = False
        End If

    End Sub
    Private Sub PublishAttached_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        Dim MyFiles() As String

        ' Assign the files to an array.
        MyFiles = e.Data.GetData(DataFormats.FileDrop)
        ' Show each file of the array.
        For Each file In MyFiles
            ' The FileDrop data is an array of dropped paths, each shown in its own message box.
            MsgBox(file)
        Next



    End Sub
    Private Sub Docs_DragDrop(sender As Object, e As DragEventArgs)
        Dim MyFiles() As String

        ' Assign the files to an array.
        MyFiles = e.Data.GetData(DataFormats.FileDrop)
        ' Show each file of the array.
        For Each file In MyFiles
            ' Shows each dropped path the same way as the form's own drop handler.
            MsgBox(file)
        Next
    End Sub

End Class
