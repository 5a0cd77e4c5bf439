Option Compare Text

Public Class CS_Functions
    'CONVERT EMBEDDED CID IMAGES TO INLINE BASE64

    ' Regular expression to find CID references in img tags
    Public Function ReplaceEmbeddedImages(htmlBody As String, ByRef CurMail As Microsoft.Office.Interop.Outlook.MailItem) As String
        Dim cidPattern As String = "(?<=<img.+?src=[""'])(.+?)(?=[""'].*?>)"

        ' List to store the images
        Dim images As New List(Of String)

        ' Find all matching image tags, extract the CID, and add them to a list
        Dim matches As System.Text.RegularExpressions.MatchCollection = System.Text.RegularExpressions.Regex.Matches(htmlBody, cidPattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        For Each m As System.Text.RegularExpressions.Match In matches.Cast(Of System.Text.RegularExpressions.Match).Reverse
            Dim URImatch As String = m.Value
            Dim img As String = URImatch.Replace("cid:", "")
            images.Add(img)
        Next

        'Loop through each name and replace the Embedded static image with a dynamic Base64 image. This allows the images to display in Web popups
        If images.Count > 0 Then

            For Each img In images 'Cycle through all images found
                'Search for the intended image
                For Each attachment As Microsoft.Office.Interop.Outlook.Attachment In CurMail.Attachments
                    Try
                        Dim imgCID As Object = attachment.PropertyAccessor.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x3712001E")

                        'If the intended attachment image is found
                        If imgCID.ToLower = img.ToLower Then
                            Dim ContentType As String = If(attachment.PropertyAccessor.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x370E001E") IsNot Nothing, attachment.PropertyAccessor.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x370E001E").ToString, "")
                            If ContentType.ToLower.Contains("image") Then
                                Dim imgFile As Object = attachment.PropertyAccessor.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x37010102")
                                'Convert the image to Base64
                                Dim NewImgAttachment As String = System.Convert.ToBase64String(imgFile, 0, imgFile.Length)
                                If imgFile.Length > 0 And imgFile.Length < 1000001 Then
                                    'If the attachment is between 1 bytes and 1 Megabyte (1,000,000 bytes) then create and substitute the data string for the image link.
                                    Dim ImgData As String = "data:" & ContentType & ";base64," & NewImgAttachment
                                    htmlBody = Replace(htmlBody, "cid:" & imgCID, ImgData, , , vbTextCompare)
                                End If
                            End If
                            Exit For
                        End If
                    Catch
                    End Try
                Next
            Next

        End If

        Return htmlBody

    End Function

End Class
