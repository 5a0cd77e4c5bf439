' Stand-in for Outlook's inspector: a read window (TabReadMessage) or a compose window
' (TabNewMailMessage) with To, Cc, Subject, HTML body, Attach and Send, and the add-in's ribbon.
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class MailWindow
    Inherits Form

    Public ReadOnly Inspector As New Outlook.Inspector
    Private ReadOnly mail As Outlook.MailItem
    Private ReadOnly compose As Boolean
    Private ReadOnly ribbon As RibbonBar
    Private ReadOnly toBox As New TextBox With {.Dock = DockStyle.Fill}
    Private ReadOnly ccBox As New TextBox With {.Dock = DockStyle.Fill}
    Private ReadOnly subjectBox As New TextBox With {.Dock = DockStyle.Fill}
    Private ReadOnly body As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Both}
    Private ReadOnly attachList As New ListBox With {.Dock = DockStyle.Bottom, .Height = 60}

    Public Sub New(mail As Outlook.MailItem, compose As Boolean)
        Me.mail = mail
        Me.compose = compose
        Inspector.CurrentItem = mail
        Size = New Size(900, 650)
        Dim fields As New TableLayoutPanel With {.Dock = DockStyle.Top, .ColumnCount = 2, .AutoSize = True}
        fields.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        fields.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        If Not compose Then fields.Controls.AddRange({New Label With {.Text = "From:", .AutoSize = True}, New Label With {.Text = mail.SenderName & " <" & mail.SenderEmailAddress & ">", .AutoSize = True}})
        fields.Controls.AddRange({New Label With {.Text = "To:", .AutoSize = True}, toBox, New Label With {.Text = "Cc:", .AutoSize = True}, ccBox, New Label With {.Text = "Subject:", .AutoSize = True}, subjectBox})
        For Each box In {toBox, ccBox, subjectBox, body}
            box.ReadOnly = Not compose
        Next
        If compose Then
            Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
            Dim send As New Button With {.Text = "Send", .AutoSize = True}
            Dim attach As New Button With {.Text = "Attach", .AutoSize = True}
            AddHandler send.Click, Sub() DoSend()
            AddHandler attach.Click, Sub() DoAttach()
            bar.Controls.AddRange({send, attach})
            Controls.Add(body)
            Controls.Add(attachList)
            Controls.Add(fields)
            Controls.Add(bar)
            ribbon = New RibbonBar(Inspector, "Microsoft.Outlook.Mail.Compose", "TabNewMailMessage")
        Else
            Controls.Add(body)
            Controls.Add(attachList)
            Controls.Add(fields)
            ribbon = New RibbonBar(Inspector, "Microsoft.Outlook.Mail.Read", "TabReadMessage")
        End If
        Controls.Add(ribbon)
        AddHandler ribbon.Clicked, Sub() ShowMail()
        AddHandler Activated, Sub() Program.App.CurrentWindow = Inspector
        AddHandler Shown, Sub() ribbon.LoadRibbons()
        Program.App.CurrentWindow = Inspector
        ShowMail()
    End Sub

    ''' <summary>Shows the mail as it is now (the add-in may have changed it).</summary>
    Private Sub ShowMail()
        Text = If(mail.Subject = "", "Untitled", mail.Subject) & If(compose, " - Message", "")
        toBox.Text = Addresses(Outlook.OlMailRecipientType.olTo)
        ccBox.Text = Addresses(Outlook.OlMailRecipientType.olCC)
        subjectBox.Text = mail.Subject
        ' The compose body is the raw HTML markup in a plain text box and is edited as text,
        ' unlike Outlook's rendered editor; a read window shows the plain Body instead.
        body.Text = If(compose, mail.HTMLBody, mail.Body)
        attachList.Items.Clear()
        For Each a As Outlook.Attachment In mail.Attachments
            If a.ContentId Is Nothing Then attachList.Items.Add(a.FileName & " (" & a.Size & " bytes)")
        Next
    End Sub

    Private Function Addresses(type As Outlook.OlMailRecipientType) As String
        ' There is no Bcc box: any recipient that is not Cc is listed under To, and TakeFields
        ' rebuilds every recipient from the To and Cc boxes, so in a compose window a blind copy
        ' becomes a To recipient, unlike Outlook, which keeps a Bcc line.
        Return String.Join("; ", mail.Recipients.Cast(Of Outlook.Recipient)().Where(Function(r) r.Type = type OrElse (type = Outlook.OlMailRecipientType.olTo AndAlso r.Type <> Outlook.OlMailRecipientType.olCC)).Select(Function(r) r.Address))
    End Function

    ''' <summary>Writes the typed fields into the mail.</summary>
    Private Sub TakeFields()
        For i = mail.Recipients.Count To 1 Step -1
            mail.Recipients.Remove(i)
        Next
        For Each pair In {(toBox.Text, Outlook.OlMailRecipientType.olTo), (ccBox.Text, Outlook.OlMailRecipientType.olCC)}
            For Each address In pair.Item1.Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()).Where(Function(s) s.Length > 0)
                mail.Recipients.Add(address).Type = pair.Item2
            Next
        Next
        mail.Subject = subjectBox.Text
        If body.Text <> mail.HTMLBody Then mail.HTMLBody = body.Text
    End Sub

    Private Sub DoAttach()
        TakeFields()
        Using dlg As New OpenFileDialog
            If dlg.ShowDialog(Me) = DialogResult.OK Then mail.Attachments.Add(dlg.FileName)
        End Using
        ShowMail()
    End Sub

    Private Sub DoSend()
        TakeFields()
        If mail.Recipients.Count = 0 Then
            ' Outlook refuses the send before ItemSend, and the window stays open.
            MessageBox.Show(Me, "There must be at least one name or contact group in the To, Cc, or Bcc box.", "Microsoft Outlook")
        ElseIf mail.Send() Then
            Close()
        Else
            ShowMail()
        End If
    End Sub

    Protected Overrides Sub OnDeactivate(e As EventArgs)
        If compose Then TakeFields()
        MyBase.OnDeactivate(e)
    End Sub
End Class
