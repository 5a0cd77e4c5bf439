' Lets the user filter a grid of document templates by name. SetDocumentTemplates must be called
' first: it stores the data set, binds the first table to the grid and caches the template names.
' Each change to the filter text then rebinds the grid to a new view of that table, filtered and
' sorted.
Imports System.Windows.Forms

Public Class DocumentTemplateSearch

    Dim arrDocumentTemplates As New ArrayList
    Dim DocumentTemplates As DataSet

    Public Sub SetDocumentTemplates(ByVal DocTemplates As DataSet)
        DocumentTemplates = DocTemplates
        Me.DV_Document_Templates.DataSource = DocTemplates.Tables(0)
        Dim strTemplateName As String

        ' The list is cleared first so that repeated calls do not pile up names from earlier data
        ' sets.
        arrDocumentTemplates.Clear()
        For Each dr As Object In DocTemplates.Tables(0).Rows
            strTemplateName = dr("DocumentTemplate").ToString
            arrDocumentTemplates.Add(strTemplateName)
        Next
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_TemplateFilter.TextChanged

        Dim SearchString As String

        Dim tempArray As String()

        SearchString = txt_TemplateFilter.Text

        tempArray = CType(arrDocumentTemplates.ToArray(Type.GetType("System.String")), String())

        'Find all items in tempArray that contain SearchString, ignoring case
        Dim results() As String = Array.FindAll(tempArray, Function(x) x.ToLower().Contains(SearchString.ToLower()))

        If Not String.IsNullOrWhiteSpace(SearchString) Then

            Dim Tablecollection As System.Data.DataTableCollection = DocumentTemplates.Tables
            Dim DV As New DataView(Tablecollection(0))
            Dim BS As New BindingSource
            BS.DataSource = DV

            ' This escapes the text for a DataView LIKE filter. Wrapping [, ], * and % in brackets
            ' makes them literal, and doubling ' keeps the quoted literal intact. For example,
            ' "50%" becomes "50[%]", which gives DocumentTemplate like '%50[%]%'.
            Dim EscapedSearch As New System.Text.StringBuilder
            For Each ch As Char In SearchString
                Select Case ch
                    Case "["c, "]"c, "*"c, "%"c
                        EscapedSearch.Append("[").Append(ch).Append("]")
                    Case "'"c
                        EscapedSearch.Append("''")
                    Case Else
                        EscapedSearch.Append(ch)
                End Select
            Next

            ' Wildcards on both sides give a substring match.
            BS.Filter = "DocumentTemplate like '%" & EscapedSearch.ToString() & "%' "
            ' Rows sort by the Sort column, then by name.
            BS.Sort = "Sort,  DocumentTemplate "
            DV_Document_Templates.DataSource = BS

        Else


            ' Blank or whitespace-only text shows all rows, in the same order as the filtered
            ' case.
            Dim Tablecollection As System.Data.DataTableCollection = DocumentTemplates.Tables
            Dim DV As New DataView(Tablecollection(0))
            Dim BS As New BindingSource
            BS.DataSource = DV


            BS.Sort = "Sort,  DocumentTemplate "
            DV_Document_Templates.DataSource = BS
        End If

    End Sub

End Class
