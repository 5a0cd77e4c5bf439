' Rewrites a source file with non-ASCII characters turned into spaces, then loads it with
' GemBox.Document, sets 50-point margins on the first section and saves it to the output path.
' ConvertFile returns True only if the output file exists afterwards.
Imports GemBox.Document
Imports System.IO
Imports System.Text.RegularExpressions

Public Class GemBoxPDF
    ''' <summary>
    ''' Matches every character outside U+0000–U+007F, that is, any non-ASCII character.
    ''' </summary>
    Private _compiledUnicodeRegex As New Regex("[^\u0000-\u007F]", RegexOptions.Compiled)
    Private _compiledUnicodeRegex2 As New Regex("[^\0\v]", RegexOptions.Compiled)

    Public Function StripUnicodeCharactersFromString(ByVal inputValue As String) As String
        Return _compiledUnicodeRegex.Replace(inputValue, String.Empty)
    End Function
    Public Function StripUnicodeCharactersFromString2(ByVal inputValue As String) As String
        ' Replacing with a space keeps word boundaries: "café au" becomes "caf  au".
        Return _compiledUnicodeRegex.Replace(inputValue, " ")
    End Function

    Public Function ConvertFile(ByVal SourceFile As String, ByVal OutFile As String) As Boolean
        Try

            GemBox.Document.ComponentInfo.SetLicense("YOUR-GEMBOX-LICENSE-KEY")

            ' When the free limit is reached, GemBox continues in trial mode rather than throwing.
            AddHandler ComponentInfo.FreeLimitReached,
            Sub(sender, e)
                e.FreeLimitReachedAction = FreeLimitReachedAction.ContinueAsTrial
            End Sub


            Dim writer As StreamWriter = Nothing
            Try
                Dim Input As String = File.ReadAllText(SourceFile)
                Input = StripUnicodeCharactersFromString2(Input)
                ' Overwrites the source file itself, and WriteLine adds a trailing line break.
                writer = New StreamWriter(SourceFile, False)
                writer.WriteLine(Input)
                writer.Close()
            Finally
                If writer IsNot Nothing Then writer.Close()
            End Try


            Dim document As DocumentModel = DocumentModel.Load(SourceFile)

            ' Get the first section of the document.
            Dim section As Section = document.Sections(0)
            ' Get the page setup details of the section.
            Dim pageSetup As PageSetup = section.PageSetup

            ' Use the same margins on all sides.
            Dim pageMargins As PageMargins = pageSetup.PageMargins
            With pageMargins
                .Left = 50
                .Right = 50
                .Top = 50
                .Bottom = 50
            End With
            ' Deleting old output first means the check below reflects only this save.
            If File.Exists(OutFile) Then File.Delete(OutFile)
            document.Save(OutFile)
            If File.Exists(OutFile) Then
                Return True
            Else

                Return False
            End If

        Catch ex As Exception
            ' On any failure a partial output is removed, so the caller gets False and no file.
            If File.Exists(OutFile) Then File.Delete(OutFile)

            Return False
        End Try
    End Function


    Private Function ConvertToASCIIUsingRegex(ByVal inputValue As String) As String
        Return Regex.Replace(inputValue, "[^\u0000-\u007F]", String.Empty)
    End Function

End Class
