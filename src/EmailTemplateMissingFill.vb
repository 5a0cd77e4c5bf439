''' <summary>
''' Lists the merge fields an e-mail template could not fill (the one table of
''' CS_SetupEmail.MissingMergeDS: MergeField, the token as it stands in the text, and Label) with a
''' value column to type in. FillData puts each value in place of its token in MailSubject and
''' MailBody.
''' </summary>
Public Class EmailTemplateMissingFill

    Public MailSubject As String = ""
    Public MailBody As String = ""
    Private MissingTable As DataTable

    Public Sub SetMissing(ByVal MissingMergeDS As DataSet)
        MissingTable = MissingMergeDS.Tables(0).Copy()
        If Not MissingTable.Columns.Contains("Value") Then MissingTable.Columns.Add("Value", GetType(String))
        DG_MissingFields.AutoGenerateColumns = False
        DG_MissingFields.Columns.Clear()
        DG_MissingFields.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Label", .DataPropertyName = "Label", .HeaderText = "Merge Field", .ReadOnly = True, .Width = 200})
        DG_MissingFields.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Value", .DataPropertyName = "Value", .HeaderText = "Value", .Width = 250})
        DG_MissingFields.DataSource = MissingTable
    End Sub

    ''' <summary>The height the form needs to show every row and the buttons.</summary>
    Public Function GetTableSizeh() As Integer
        Dim rows As Integer = If(MissingTable Is Nothing, 0, MissingTable.Rows.Count)
        Return DG_MissingFields.ColumnHeadersHeight + (rows + 1) * DG_MissingFields.RowTemplate.Height + TableLayoutPanel1.Height + 60
    End Function

    ''' <summary>The width the form needs to show the visible columns.</summary>
    Public Function GetTableSizew() As Integer
        Dim w As Integer = DG_MissingFields.RowHeadersWidth + 30
        For Each col As DataGridViewColumn In DG_MissingFields.Columns
            If col.Visible Then w += col.Width
        Next
        Return w
    End Function

    Public Sub FillData()
        For Each row As DataRow In MissingTable.Rows
            Dim token As String = row("MergeField").ToString
            If token.Length > 0 Then
                Dim value As String = If(IsDBNull(row("Value")), "", row("Value").ToString)
                MailSubject = Replace(MailSubject, token, value)
                MailBody = Replace(MailBody, token, value)
            End If
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DG_MissingFields.EndEdit()
        Me.BindingContext(MissingTable).EndCurrentEdit()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
