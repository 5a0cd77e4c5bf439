' Stand-in for GemBox.Document: the members GemBoxPDF.vb calls. It loads the HTML or RTF text a
' mail is saved as and writes it as a real PDF (PdfPig, standard fonts). Its licence check stays:
' no key is a paid key, so a document past the free limit raises FreeLimitReached, and only
' ContinueAsTrial lets it be saved (marked as a trial); otherwise saving throws.
Imports System.Text
Imports System.Text.RegularExpressions
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Writer

Namespace GemBox.Document

    Public Enum FreeLimitReachedAction
        ThrowException
        [Stop]
        ContinueAsTrial
    End Enum

    Public Class FreeLimitEventArgs
        Inherits EventArgs
        Public Property FreeLimitReachedAction As FreeLimitReachedAction = FreeLimitReachedAction.ThrowException
    End Class

    Public Class FreeLimitReachedException
        Inherits InvalidOperationException
        Public Sub New()
            MyBase.New("The free limit of " & ComponentInfo.FreeParagraphLimit & " paragraphs was reached.")
        End Sub
    End Class

    Public NotInheritable Class ComponentInfo
        Public Const FreeParagraphLimit As Integer = 20
        Public Shared Event FreeLimitReached As EventHandler(Of FreeLimitEventArgs)

        ''' <summary>Takes the key; none is known as paid, so the free limit applies.</summary>
        Public Shared Sub SetLicense(ByVal serialKey As String)
        End Sub

        Friend Shared Function OnFreeLimitReached() As FreeLimitReachedAction
            Dim e As New FreeLimitEventArgs
            RaiseEvent FreeLimitReached(Nothing, e)
            Return e.FreeLimitReachedAction
        End Function
    End Class

    Public Class PageMargins
        Public Property Left As Double = 72
        Public Property Right As Double = 72
        Public Property Top As Double = 72
        Public Property Bottom As Double = 72
    End Class

    Public Class PageSetup
        Public ReadOnly Property PageMargins As New PageMargins
    End Class

    Public Class Section
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Paragraphs As New List(Of String)
    End Class

    Public Class DocumentModel
        Public ReadOnly Property Sections As New List(Of Section)

        ''' <summary>Loads an HTML, RTF or plain text file as paragraphs.</summary>
        Public Shared Function Load(ByVal path As String) As DocumentModel
            Dim raw = File.ReadAllText(path)
            Dim text As String
            ' The format is picked by sniffing the text, whereas GemBox.Document picks it from the
            ' file extension. Only plain text lines are kept, so the formatting, tables and images
            ' that GemBox.Document would load are dropped.
            If raw.TrimStart().StartsWith("{\rtf") Then
                text = RtfToText(raw)
            ElseIf Regex.IsMatch(raw, "<\s*(html|body|p|div|br|table)\b", RegexOptions.IgnoreCase) Then
                text = HtmlToText(raw)
            Else
                text = raw
            End If
            Dim doc As New DocumentModel
            Dim sec As New Section
            For Each line In text.Replace(vbCr, "").Split(ControlChars.Lf)
                sec.Paragraphs.Add(line.TrimEnd())
            Next
            doc.Sections.Add(sec)
            Return doc
        End Function

        Private Shared Function HtmlToText(html As String) As String
            Dim t = Regex.Replace(html, "<(script|style|head)[^>]*>.*?</\1>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            t = Regex.Replace(t, "\s*[\r\n]+\s*", " ")
            t = Regex.Replace(t, "<(br|/p|/div|/tr|/h\d|/li|/pre)[^>]*>", vbLf, RegexOptions.IgnoreCase)
            t = Regex.Replace(t, "<[^>]+>", "")
            Return Net.WebUtility.HtmlDecode(t).Trim()
        End Function

        Private Shared Function RtfToText(rtf As String) As String
            Dim sb As New StringBuilder
            Dim depth = 0, skipDepth = -1
            Dim i = 0
            While i < rtf.Length
                Dim c = rtf(i)
                If c = "{"c Then
                    depth += 1
                    If skipDepth < 0 AndAlso Regex.IsMatch(rtf.Substring(i), "^\{\\(\*|fonttbl|colortbl|stylesheet|info)") Then skipDepth = depth
                    i += 1
                ElseIf c = "}"c Then
                    If depth = skipDepth Then skipDepth = -1
                    depth -= 1
                    i += 1
                ElseIf c = "\"c Then
                    Dim m = Regex.Match(rtf.Substring(i), "^\\([a-z]+)(-?\d+)? ?|^\\'([0-9a-f]{2})|^\\(.)", RegexOptions.IgnoreCase)
                    i += m.Length
                    If skipDepth >= 0 Then Continue While
                    If m.Groups(3).Success Then
                        sb.Append(ChrW(Convert.ToInt32(m.Groups(3).Value, 16)))
                    ElseIf m.Groups(4).Success Then
                        sb.Append(m.Groups(4).Value)
                    ElseIf m.Groups(1).Value = "par" OrElse m.Groups(1).Value = "line" Then
                        sb.Append(vbLf)
                    ElseIf m.Groups(1).Value = "tab" Then
                        sb.Append(vbTab)
                    ElseIf m.Groups(1).Value = "u" Then
                        sb.Append(ChrW(CInt(m.Groups(2).Value) And &HFFFF))
                        If i < rtf.Length AndAlso rtf(i) = "?"c Then i += 1
                    End If
                Else
                    If skipDepth < 0 AndAlso c <> vbCr AndAlso c <> vbLf Then sb.Append(c)
                    i += 1
                End If
            End While
            Return sb.ToString().Trim()
        End Function

        ''' <summary>Writes the paragraphs as a PDF, wrapped to the first section's margins.</summary>
        Public Sub Save(ByVal path As String)
            Dim sec = Sections(0)
            Dim trial = False
            If Sections.Sum(Function(s) s.Paragraphs.Count) > ComponentInfo.FreeParagraphLimit Then
                If ComponentInfo.OnFreeLimitReached() <> FreeLimitReachedAction.ContinueAsTrial Then Throw New FreeLimitReachedException()
                trial = True
            End If
            Dim m = sec.PageSetup.PageMargins
            Dim builder As New PdfDocumentBuilder
            Dim font = builder.AddStandard14Font(Standard14Font.Helvetica)
            Const size As Double = 10, lead As Double = 13
            Dim pageW = 612.0, pageH = 792.0
            Dim maxChars = CInt(Math.Max(20, (pageW - m.Left - m.Right) / (size * 0.5)))
            Dim lines As New List(Of String)
            If trial Then lines.Add("Created with a trial version; the free limit was reached.")
            For Each p In Sections.SelectMany(Function(s) s.Paragraphs)
                ' Characters outside printable ASCII become spaces, and every page is US Letter
                ' set in 10-point Helvetica. GemBox.Document instead keeps Unicode text and the
                ' document's own page size and fonts.
                Dim rest = Regex.Replace(p, "[^\x20-\x7E]", " ")
                Do
                    If rest.Length <= maxChars Then lines.Add(rest) : Exit Do
                    Dim cut = rest.LastIndexOf(" "c, maxChars)
                    If cut <= 0 Then cut = maxChars
                    lines.Add(rest.Substring(0, cut))
                    rest = rest.Substring(cut).TrimStart()
                Loop
            Next
            Dim page As PdfPageBuilder = Nothing
            Dim y = 0.0
            For Each line In lines
                If page Is Nothing OrElse y < m.Bottom Then
                    page = builder.AddPage(pageW, pageH)
                    y = pageH - m.Top - size
                End If
                If line.Length > 0 Then page.AddText(line, size, New PdfPoint(m.Left, y), font)
                y -= lead
            Next
            If page Is Nothing Then builder.AddPage(pageW, pageH)
            ' This always writes a PDF, whatever the path's extension, whereas GemBox.Document
            ' chooses the output format from the extension, such as .docx or .pdf.
            File.WriteAllBytes(path, builder.Build())
        End Sub
    End Class

End Namespace
