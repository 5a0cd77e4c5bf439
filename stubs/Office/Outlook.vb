' Stand-in for Outlook's object model (Microsoft.Office.Interop.Outlook): only the members the
' add-in calls. A MailItem is a real message, read from and written to MIME with MimeKit.
Imports System.Text
Imports MimeKit

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlBodyFormat
        olFormatUnspecified = 0
        olFormatPlain = 1
        olFormatHTML = 2
        olFormatRichText = 3
    End Enum

    Public Enum OlSaveAsType
        olRTF = 1
        olMSG = 3
        olHTML = 5
    End Enum

    Public Enum OlMailRecipientType
        olOriginator = 0
        olTo = 1
        olCC = 2
        olBCC = 3
    End Enum

    Public Enum OlAddressEntryUserType
        olExchangeUserAddressEntry = 0
        olExchangeRemoteUserAddressEntry = 5
        olSmtpAddressEntry = 30
    End Enum

    Public Enum OlAttachmentType
        olByValue = 1
    End Enum

    Public Enum OlCategoryColor
        olCategoryColorNone = -1
        olCategoryColorDarkBlue = 23
    End Enum

    Public Enum OlCategoryShortcutKey
        olCategoryShortcutKeyNone = 0
    End Enum

    ''' <summary>The running host. The host program sets the windows; Send raises ItemSend.</summary>
    Public Class Application
        Public Event ItemSend(ByVal Item As Object, ByRef Cancel As Boolean)

        ''' <summary>The focused window: an Inspector or an Explorer (set by the host).</summary>
        Public Property CurrentWindow As Object
        Public Property MainExplorer As Explorer
        Public ReadOnly Property Session As New [NameSpace]
        ''' <summary>Folder where sent mail is filed (Sent/ of the mailbox).</summary>
        Public Property SentFolder As String

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Function ActiveInspector() As Inspector
            Return TryCast(CurrentWindow, Inspector)
        End Function

        Public Function ActiveExplorer() As Explorer
            Return MainExplorer
        End Function

        Public Function ActiveWindow() As Object
            Return If(CurrentWindow, MainExplorer)
        End Function

        ''' <summary>Raises ItemSend; returns False when a handler cancelled the send.</summary>
        Friend Function RaiseItemSend(ByVal item As Object) As Boolean
            Dim cancel As Boolean = False
            RaiseEvent ItemSend(item, cancel)
            Return Not cancel
        End Function
    End Class

    Public Class [NameSpace]
        Public ReadOnly Property Categories As New Categories
    End Class

    Public Class Category
        Public Property Name As String
        Public Property Color As OlCategoryColor
    End Class

    ''' <summary>The mailbox's categories, kept in a text file when FilePath is set.</summary>
    Public Class Categories
        Implements IEnumerable
        Private ReadOnly list As New List(Of Category)
        Private _path As String

        Public Property FilePath As String
            Get
                Return _path
            End Get
            Set(value As String)
                _path = value
                list.Clear()
                If File.Exists(value) Then
                    For Each line In File.ReadAllLines(value)
                        If line.Length > 0 Then list.Add(New Category With {.Name = line})
                    Next
                End If
            End Set
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Object) As Category
            Get
                If TypeOf index Is String AndAlso Not IsNumeric(index) Then
                    Return list.FirstOrDefault(Function(c) String.Equals(c.Name, CStr(index), StringComparison.OrdinalIgnoreCase))
                End If
                Return list(CInt(index) - 1)
            End Get
        End Property

        Public Function Add(ByVal Name As String, Optional ByVal Color As Object = Nothing, Optional ByVal ShortcutKey As Object = Nothing) As Category
            Dim c As New Category With {.Name = Name}
            If Color IsNot Nothing Then c.Color = CType(Color, OlCategoryColor)
            list.Add(c)
            If _path IsNot Nothing Then File.WriteAllLines(_path, list.Select(Function(x) x.Name).ToArray())
            Return c
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function
    End Class

    ''' <summary>A mail window.</summary>
    Public Class Inspector
        Private _item As Object

        ''' <summary>The mail shown; the mail's GetInspector then returns this window.</summary>
        Public Property CurrentItem As Object
            Get
                Return _item
            End Get
            Set(value As Object)
                _item = value
                If TypeOf value Is MailItem Then DirectCast(value, MailItem).Inspector = Me
            End Set
        End Property
        Public Property Width As Integer = 900
        Public Property Height As Integer = 700
    End Class

    ''' <summary>The main window with the mail list.</summary>
    Public Class Explorer
        Public ReadOnly Property Selection As New Selection
        Public Property Width As Integer = 1000
        Public Property Height As Integer = 700
    End Class

    Public Class Selection
        Implements IEnumerable
        Public ReadOnly Items As New List(Of Object)

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function Item(ByVal index As Object) As Object
            Return Items(CInt(index) - 1)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    Public Class ExchangeUser
        Public Property PrimarySmtpAddress As String
        Public Property Address As String
        Public Property Name As String
    End Class

    ''' <summary>An SMTP address entry (no Exchange directory here).</summary>
    Public Class AddressEntry
        Public Property Address As String
        Public Property Name As String
        Public ReadOnly Property AddressEntryUserType As OlAddressEntryUserType = OlAddressEntryUserType.olSmtpAddressEntry
        Public ReadOnly Property PropertyAccessor As PropertyAccessor

        Public Sub New()
            PropertyAccessor = New PropertyAccessor(Function(tag) If(tag = PropertyAccessor.PR_SMTP_ADDRESS, CObj(Address), Nothing), Nothing)
        End Sub

        Public Function GetExchangeUser() As ExchangeUser
            Return Nothing
        End Function
    End Class

    ''' <summary>MAPI properties by their schema name; what the stand-in knows is read from its owner.</summary>
    Public Class PropertyAccessor
        Public Const PR_SMTP_ADDRESS As String = "http://schemas.microsoft.com/mapi/proptag/0x39FE001E"
        Public Const PR_ATTACH_CONTENT_ID As String = "http://schemas.microsoft.com/mapi/proptag/0x3712001E"
        Public Const PR_ATTACH_MIME_TAG As String = "http://schemas.microsoft.com/mapi/proptag/0x370E001E"
        Public Const PR_ATTACH_DATA_BIN As String = "http://schemas.microsoft.com/mapi/proptag/0x37010102"
        Public Const PS_INTERNET_HEADERS As String = "http://schemas.microsoft.com/mapi/string/{00020386-0000-0000-C000-000000000046}/"

        Private ReadOnly getter As Func(Of String, Object)
        Private ReadOnly setter As Action(Of String, Object)

        Friend Sub New(getter As Func(Of String, Object), setter As Action(Of String, Object))
            Me.getter = getter
            Me.setter = setter
        End Sub

        Public Function GetProperty(ByVal SchemaName As String) As Object
            ' A tag that the owner does not supply gives Nothing in this stub, unlike Outlook,
            ' whose GetProperty raises an error when the property cannot be found.
            Return getter(SchemaName)
        End Function

        Public Sub SetProperty(ByVal SchemaName As String, ByVal Value As Object)
            If setter Is Nothing Then Throw New InvalidOperationException("The property is read-only: " & SchemaName)
            setter(SchemaName, Value)
        End Sub
    End Class

    Public Class Recipient
        Public Property Type As Integer = OlMailRecipientType.olTo
        Public Property Name As String
        Public Property Address As String
        Public ReadOnly Property AddressEntry As AddressEntry
            Get
                Return New AddressEntry With {.Address = Address, .Name = Name}
            End Get
        End Property
        Public ReadOnly Property PropertyAccessor As PropertyAccessor
            Get
                Return New PropertyAccessor(Function(tag) If(tag = PropertyAccessor.PR_SMTP_ADDRESS AndAlso Resolved, CObj(Address), Nothing), Nothing)
            End Get
        End Property

        Public ReadOnly Property Resolved As Boolean
            Get
                Return Address IsNot Nothing AndAlso MailboxAddress.TryParse(Address, Nothing)
            End Get
        End Property
    End Class

    Public Class Recipients
        Implements IEnumerable
        Friend ReadOnly List As New List(Of Recipient)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Object) As Recipient
            Get
                Return List(CInt(index) - 1)
            End Get
        End Property

        ''' <summary>Adds "name &lt;address&gt;" or a plain address.</summary>
        Public Function Add(ByVal Name As String) As Recipient
            Dim r As New Recipient With {.Name = Name, .Address = Name}
            Dim parsed As MailboxAddress = Nothing
            If MailboxAddress.TryParse(Name, parsed) Then
                r.Address = parsed.Address
                r.Name = If(String.IsNullOrEmpty(parsed.Name), parsed.Address, parsed.Name)
            End If
            List.Add(r)
            Return r
        End Function

        Public Sub Remove(ByVal Index As Integer)
            List.RemoveAt(Index - 1)
        End Sub

        Public Function ResolveAll() As Boolean
            ' Here a recipient counts as resolved only when its address parses as a mailbox,
            ' whereas Outlook's ResolveAll looks each name up in the address books.
            Return List.All(Function(r) r.Resolved)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class Attachment
        Public Property FileName As String
        Public Property DisplayName As String
        Public Property ContentId As String
        Public Property MimeType As String = "application/octet-stream"
        Public Property Data As Byte()
        Friend Parent As Attachments

        Public ReadOnly Property Index As Integer
            Get
                Return Parent.List.IndexOf(Me) + 1
            End Get
        End Property

        Public ReadOnly Property Type As OlAttachmentType = OlAttachmentType.olByValue

        Public ReadOnly Property Size As Integer
            Get
                Return Data.Length
            End Get
        End Property

        Public ReadOnly Property PropertyAccessor As PropertyAccessor
            Get
                Return New PropertyAccessor(
                    Function(tag)
                        Select Case tag
                            Case PropertyAccessor.PR_ATTACH_CONTENT_ID : Return ContentId
                            Case PropertyAccessor.PR_ATTACH_MIME_TAG : Return MimeType
                            Case PropertyAccessor.PR_ATTACH_DATA_BIN : Return Data
                        End Select
                        Return Nothing
                    End Function, Nothing)
            End Get
        End Property

        Public Sub SaveAsFile(ByVal Path As String)
            File.WriteAllBytes(Path, Data)
        End Sub
    End Class

    Public Class Attachments
        Implements IEnumerable
        Friend ReadOnly List As New List(Of Attachment)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>1-based; takes numbers and numeric strings.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Attachment
            Get
                Return List(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>
        ''' Only a file path is taken here, and Outlook's optional Type, Position and DisplayName
        ''' arguments are absent; Outlook also accepts an Outlook item as Source.
        ''' </summary>
        Public Function Add(ByVal Source As Object) As Attachment
            Dim path As String = CStr(Source)
            Dim a As New Attachment With {.FileName = System.IO.Path.GetFileName(path), .DisplayName = System.IO.Path.GetFileName(path),
                                          .Data = File.ReadAllBytes(path), .MimeType = MimeTypes.GetMimeType(path)}
            Return Append(a)
        End Function

        Friend Function Append(a As Attachment) As Attachment
            a.Parent = Me
            List.Add(a)
            Return a
        End Function

        Public Sub Remove(ByVal Index As Integer)
            List.RemoveAt(Index - 1)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>A mail: loaded from and written to a MIME message (.eml).</summary>
    Public Class MailItem
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property BodyFormat As OlBodyFormat = OlBodyFormat.olFormatHTML
        Public Property SenderEmailAddress As String = ""
        Public Property SenderName As String = ""
        ''' <summary>
        ''' Always SMTP in this stub, whereas Outlook gives EX for a sender from an Exchange
        ''' directory.
        ''' </summary>
        Public ReadOnly Property SenderEmailType As String = "SMTP"
        ''' <summary>
        ''' A new mail gets a random ID at once in this stub, while Outlook leaves EntryID empty
        ''' until the item is first saved in a store.
        ''' </summary>
        Public Property EntryID As String = Guid.NewGuid().ToString("N")
        Public Property CreationTime As Date = Now
        Public Property ReceivedTime As Date = Now
        Public Property Categories As String = ""
        ''' <summary>The .eml file this mail is kept in (Save writes there).</summary>
        Public Property FilePath As String
        Public ReadOnly Property Recipients As New Recipients
        Public ReadOnly Property Attachments As New Attachments
        ''' <summary>Internet headers set through the PropertyAccessor.</summary>
        Public ReadOnly Headers As New Dictionary(Of String, String)
        Friend App As Application
        Friend Inspector As Inspector
        Private _html As String = ""

        Public Sub New()
        End Sub

        ''' <summary>A mail of the host; Send raises app's ItemSend.</summary>
        Public Sub New(app As Application)
            Me.App = app
        End Sub

        ''' <summary>The window that shows this mail, or a new one when none does (as Outlook makes one).</summary>
        Public ReadOnly Property GetInspector As Inspector
            Get
                Return If(Inspector, New Inspector With {.CurrentItem = Me})
            End Get
        End Property

        Public Property HTMLBody As String
            Get
                If String.IsNullOrEmpty(_html) AndAlso Not String.IsNullOrEmpty(Body) Then
                    Return "<html><body><pre>" & Net.WebUtility.HtmlEncode(Body) & "</pre></body></html>"
                End If
                Return _html
            End Get
            Set(value As String)
                _html = value
                Body = HtmlToText(value)
            End Set
        End Property

        ''' <summary>The body as RTF bytes (plain text in an RTF shell).</summary>
        Public ReadOnly Property RTFBody As Byte()
            Get
                Dim sb As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\f0\fs20 ")
                For Each ch In Body
                    Select Case ch
                        Case "\"c, "{"c, "}"c : sb.Append("\" & ch)
                        Case ControlChars.Lf : sb.Append("\par" & vbCrLf)
                        Case ControlChars.Cr
                        Case Else
                            If AscW(ch) > 127 Then sb.Append("\u" & AscW(ch) & "?") Else sb.Append(ch)
                    End Select
                Next
                sb.Append("}")
                Return Encoding.ASCII.GetBytes(sb.ToString())
            End Get
        End Property

        Public ReadOnly Property Size As Integer
            Get
                Using ms As New MemoryStream
                    ' Counts the bytes of the MIME text built at this moment, not the size the
                    ' item takes in a store, which is what Outlook reports.
                    ToMime().WriteTo(ms)
                    Return CInt(ms.Length)
                End Using
            End Get
        End Property

        Public ReadOnly Property Sender As AddressEntry
            Get
                Return New AddressEntry With {.Address = SenderEmailAddress, .Name = SenderName}
            End Get
        End Property

        Public ReadOnly Property PropertyAccessor As PropertyAccessor
            Get
                Return New PropertyAccessor(
                    Function(tag)
                        If tag.StartsWith(PropertyAccessor.PS_INTERNET_HEADERS) Then
                            Dim v As String = Nothing
                            Headers.TryGetValue(tag.Substring(PropertyAccessor.PS_INTERNET_HEADERS.Length), v)
                            Return v
                        End If
                        Return Nothing
                    End Function,
                    Sub(tag, value)
                        If Not tag.StartsWith(PropertyAccessor.PS_INTERNET_HEADERS) Then Throw New NotSupportedException(tag)
                        Headers(tag.Substring(PropertyAccessor.PS_INTERNET_HEADERS.Length)) = CStr(value)
                    End Sub)
            End Get
        End Property

        Friend Shared Function HtmlToText(html As String) As String
            If html Is Nothing Then Return ""
            Dim t = System.Text.RegularExpressions.Regex.Replace(html, "<(script|style|head)[^>]*>.*?</\1>", "", System.Text.RegularExpressions.RegexOptions.Singleline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            t = System.Text.RegularExpressions.Regex.Replace(t, "<(br|/p|/div|/tr|/h\d|/li)[^>]*>", vbCrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            t = System.Text.RegularExpressions.Regex.Replace(t, "<[^>]+>", "")
            Return Net.WebUtility.HtmlDecode(t).Trim()
        End Function

        Public Shared Function Load(path As String, Optional app As Application = Nothing) As MailItem
            Dim msg = MimeMessage.Load(path)
            Dim m As New MailItem(app) With {.FilePath = path, .Subject = If(msg.Subject, "")}
            m.EntryID = If(msg.MessageId, m.EntryID)
            Dim from = msg.From.Mailboxes.FirstOrDefault()
            If from IsNot Nothing Then
                m.SenderEmailAddress = from.Address
                m.SenderName = If(String.IsNullOrEmpty(from.Name), from.Address, from.Name)
            End If
            m.ReceivedTime = msg.Date.LocalDateTime
            m.CreationTime = msg.Date.LocalDateTime
            For Each mb In msg.To.Mailboxes
                m.Recipients.List.Add(New Recipient With {.Address = mb.Address, .Name = If(String.IsNullOrEmpty(mb.Name), mb.Address, mb.Name), .Type = OlMailRecipientType.olTo})
            Next
            For Each mb In msg.Cc.Mailboxes
                m.Recipients.List.Add(New Recipient With {.Address = mb.Address, .Name = If(String.IsNullOrEmpty(mb.Name), mb.Address, mb.Name), .Type = OlMailRecipientType.olCC})
            Next
            If msg.HtmlBody IsNot Nothing Then
                m.HTMLBody = msg.HtmlBody
            Else
                m.Body = If(msg.TextBody, "")
                m.BodyFormat = OlBodyFormat.olFormatPlain
            End If
            For Each part In msg.BodyParts.OfType(Of MimePart)()
                If part.IsAttachment OrElse (part.ContentId IsNot Nothing AndAlso Not part.ContentType.IsMimeType("text", "*")) Then
                    Using ms As New MemoryStream
                        part.Content.DecodeTo(ms)
                        Dim name = If(part.FileName, part.ContentId)
                        m.Attachments.Append(New Attachment With {.FileName = name, .DisplayName = name, .Data = ms.ToArray(),
                                             .ContentId = part.ContentId, .MimeType = part.ContentType.MimeType})
                    End Using
                End If
            Next
            Dim cats = msg.Headers("Keywords")
            If cats IsNot Nothing Then m.Categories = cats.Trim()
            For Each h In msg.Headers
                If h.Field.StartsWith("X-") Then m.Headers(h.Field) = h.Value.Trim()
            Next
            Return m
        End Function

        ''' <summary>The mail as a MIME message.</summary>
        Public Function ToMime() As MimeMessage
            Dim msg As New MimeMessage
            msg.Subject = Subject
            If SenderEmailAddress <> "" Then msg.From.Add(New MailboxAddress(SenderName, SenderEmailAddress))
            For Each r In Recipients.List
                Dim mb As New MailboxAddress(If(r.Name = r.Address, "", r.Name), r.Address)
                If r.Type = OlMailRecipientType.olCC Then msg.Cc.Add(mb) Else msg.To.Add(mb)
            Next
            msg.Date = New DateTimeOffset(ReceivedTime)
            If EntryID.Contains("@") Then msg.MessageId = EntryID
            Dim builder As New BodyBuilder
            If BodyFormat = OlBodyFormat.olFormatPlain Then builder.TextBody = Body Else builder.HtmlBody = HTMLBody
            For Each a In Attachments.List
                Dim ent As MimeEntity
                If a.ContentId IsNot Nothing Then
                    ent = builder.LinkedResources.Add(a.FileName, a.Data, ContentType.Parse(a.MimeType))
                    ent.ContentId = a.ContentId
                Else
                    ent = builder.Attachments.Add(a.FileName, a.Data, ContentType.Parse(a.MimeType))
                End If
            Next
            msg.Body = builder.ToMessageBody()
            If Categories <> "" Then msg.Headers.Add("Keywords", Categories)
            For Each h In Headers
                msg.Headers.Add(h.Key, h.Value)
            Next
            Return msg
        End Function

        Public Sub Save()
            ' A mail with no FilePath is stored nowhere in this stub, unlike Outlook, where Save
            ' always files the item in a folder (Drafts for a new mail).
            If FilePath IsNot Nothing Then ToMime().WriteTo(FilePath)
        End Sub

        ''' <summary>olMSG (default): an Outlook .msg (MsgKit), or the MIME text where MsgKit cannot run;
        ''' olHTML: HTMLBody; olRTF: RTFBody.</summary>
        Public Sub SaveAs(ByVal Path As String, Optional ByVal Type As Object = OlSaveAsType.olMSG)
            Select Case CType(Type, OlSaveAsType)
                Case OlSaveAsType.olHTML
                    File.WriteAllText(Path, HTMLBody)
                Case OlSaveAsType.olRTF
                    File.WriteAllBytes(Path, RTFBody)
                Case Else
                    Dim eml = Path & ".eml"
                    ToMime().WriteTo(eml)
                    Try
                        Global.MsgKit.Converter.ConvertEmlToMsg(eml, Path)
                    Catch ex As Exception
                        File.Copy(eml, Path, True)
                    End Try
                    File.Delete(eml)
            End Select
        End Sub

        ''' <summary>Raises the application's ItemSend; unless cancelled, files the mail in Sent/.</summary>
        Public Function Send() As Boolean
            ' Unlike Outlook's Send, which returns no value, this one reports a cancel by an
            ' ItemSend handler as False and then leaves the mail unfiled.
            If App IsNot Nothing AndAlso Not App.RaiseItemSend(Me) Then Return False
            If App IsNot Nothing AndAlso App.SentFolder IsNot Nothing Then
                Directory.CreateDirectory(App.SentFolder)
                ReceivedTime = Now
                FilePath = System.IO.Path.Combine(App.SentFolder, Now.ToString("yyyyMMdd-HHmmss-fff") & ".eml")
                Save()
            End If
            Return True
        End Function
    End Class

End Namespace
