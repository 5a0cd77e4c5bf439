Imports UglyToad.PdfPig

''' <summary>
''' Shows a PDF's pages as their text (read with PdfPig), one block per page.
''' </summary>
Public Class PDFViewer

    Public Sub LoadDocumentPDF(ByVal FileName As String)
        Dim sb As New System.Text.StringBuilder
        Using doc As PdfDocument = PdfDocument.Open(FileName)
            For Each page In doc.GetPages()
                sb.AppendLine("--- Page " & page.Number & " of " & doc.NumberOfPages & " ---")
                ' Words are grouped into lines by their rounded bottom edge, and lines run from
                ' highest to lowest because PDF coordinates grow upward. For example, bottoms of
                ' 700.2 and 699.8 both round to 700 and join one line.
                For Each line In page.GetWords().GroupBy(Function(w) Math.Round(w.BoundingBox.Bottom)).OrderByDescending(Function(g) g.Key)
                    ' Words in a line are joined left to right with single spaces.
                    sb.AppendLine(String.Join(" ", line.OrderBy(Function(w) w.BoundingBox.Left).Select(Function(w) w.Text)))
                Next
                sb.AppendLine()
            Next
        End Using
        txtPages.Text = sb.ToString()
        ' Puts the caret at the start with nothing selected.
        txtPages.Select(0, 0)
    End Sub

End Class
