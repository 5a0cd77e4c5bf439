''' <summary>Send: the TLS check and the publishing of a linked mail when it is sent.</summary>
<Collection("AddIn")>
Public Class SendTests

    ''' <summary>A new mail to alice, linked to the closing found by search through MiveNix Email, with a file attached.</summary>
    Private Shared Function LinkedMail(search As String, ByRef compose As OutlookAddIn2.CSSendEmail) As MailItem
        ' Links the mail to a closing, and the order of steps matters. Settings are set first,
        ' then the compose window is opened. Both dialog actions are armed before the send
        ' checkbox is clicked, because that click shows the file picker and then the setup form
        ' and waits on them. CheckDialogs rethrows anything that failed in either dialog.
        UseSite()
        Settings().CS_SendEmail = True
        ' The TLS setting is text. This value makes the check available but leaves it unchecked in
        ' a new mail.
        Settings().CS_TLSCheck = "Enabled - Default Not Checked"
        Settings().TempDir = Path.Combine(Mailbox, "temp")
        Dim mail = NewMail()
        mail.Subject = "Appraisal for " & search
        mail.Recipients.Add("alice.walker@home.example")
        Dim file = Path.Combine(Mailbox, "Appraisal " & search & ".txt")
        System.IO.File.WriteAllText(file, "appraisal of " & search)
        ' The file is attached before the link is made, so it is already on the mail when the send
        ' later asks about attachments.
        mail.Attachments.Add(file)
        compose = OpenInspector(mail, "Microsoft.Outlook.Mail.Compose")
        WhenShown(Of OutlookAddIn2.SelectFile)(Sub(f) PickClosing(f, search))
        ' The ready predicate holds OK back until OutlookDataDS is filled, so the form is not
        ' confirmed while still loading.
        WhenShown(Of OutlookAddIn2.CS_SetupEmail)(Sub(f) f.OK_Button.PerformClick(), Function(f) f.OutlookDataDS IsNot Nothing)
        compose.cb_SendMiveNix.PerformClick()
        CheckDialogs()
        Return mail
    End Function

    Private Shared Sub CloseStatus()
        ' Sends can leave ProcessingSend status windows open. ToList copies OpenForms first,
        ' because closing a form while enumerating the live collection would change it.
        System.Windows.Forms.Application.OpenForms.OfType(Of OutlookAddIn2.ProcessingSend)().ToList().ForEach(Sub(f) f.Close())
    End Sub

    <Fact>
    Public Sub Publish_Attachments_at_send_adds_the_attachment_and_logs_the_mail_naming_it()
        Dim compose As OutlookAddIn2.CSSendEmail = Nothing
        Dim mail = LinkedMail("Elm", compose)
        Dim notes = Path.Combine(Mailbox, "Notes.txt")
        File.WriteAllText(notes, "notes")
        ' A second file is added after linking and becomes row 1 in the publishing grid.
        mail.Attachments.Add(notes)
        ' A send with attachments shows the attachment warning. Its Publish choice leads on to the
        ' PublishAttached form handled next.
        WhenShown(Of OutlookAddIn2.AttachmentWarning)(Sub(f) f.btnPublish.PerformClick())
        WhenShown(Of OutlookAddIn2.PublishAttached)(
            Sub(f)
                Dim col = f.DG_Attachements.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index
                f.DG_Attachements.CurrentCell = f.DG_Attachements.Rows(0).Cells(col)
                f.dd_DocTemplate.SelectedValue = 2
                ' The notes are left unpublished; coming back to the first row keeps its task.
                f.DG_Attachements.CurrentCell = f.DG_Attachements.Rows(1).Cells(col)
                ' Row 1 is unpublished through the form's bound data rather than a grid cell.
                f.EmailData.tbAttachements(1).PublishAttachement = False
                f.DG_Attachements.CurrentCell = f.DG_Attachements.Rows(0).Cells(col)
                f.btnAttachContinue.PerformClick()
                f.btnConfirmPublish.PerformClick()
                ' bntPubComplete ends the publishing, letting the held send go on.
                f.bntPubComplete.PerformClick()
            End Sub)

        ' Send returns True when the mail goes out and False when a dialog holds it.
        Assert.True(mail.Send())
        CheckDialogs()
        CloseStatus()

        ' Last() gives the rows this send added, since test parallelization is disabled and
        ' nothing else writes meanwhile.
        Dim doc = Data("Documents").AsEnumerable().Last()
        Assert.Equal("Title Commitment", doc("DocumentName"))
        Assert.Equal(102, CInt(doc("Closing_id")))
        Assert.Equal(2, CInt(doc("Document_Template_id")))
        Assert.True(CBool(Data("Tasks").AsEnumerable().Single(Function(t) CInt(t("Closing_id")) = 102 AndAlso t("Title").ToString() = "Title Commitment Received")("Completed")))
        Dim comm = Data("Communications").AsEnumerable().Last()
        Assert.Equal("Appraisal for Elm", comm("Subject"))
        ' DocList carries only the one published id. The Body still names Notes.txt, so
        ' unpublished attachments are listed in the log.
        Assert.Equal(doc("CS_Document_id").ToString(), comm("DocList"))
        Assert.Contains("Notes.txt", comm("Body").ToString())
        Dim filed = MailItem.Load(mail.FilePath)
        ' The TLS result is written into the saved mail as the X-CSTLS header. With every
        ' recipient passing, it records that all passed.
        Assert.Equal("TLS - All Recipients Passed TLS check.", filed.Headers("X-CSTLS"))
        ' After the send, the mail file has moved into the Sent folder given to the Outlook
        ' application at startup.
        Assert.Equal(Path.Combine(Mailbox, "Sent"), Path.GetDirectoryName(mail.FilePath))
    End Sub

    <Fact>
    Public Sub Rules_TLS_failure_holds_the_mail_unless_sent_unsecure_and_the_attachment_warning_choices()
        ' A recipient whose domain fails TLS: Cancel holds the mail, Send Unsecure lets it go.
        Dim compose As OutlookAddIn2.CSSendEmail = Nothing
        Dim mail = NewMail()
        mail.Recipients.Add("bob.jones@mail.example")
        compose = OpenInspector(mail, "Microsoft.Outlook.Mail.Compose")
        ' The TLS check is ticked on this mail's own compose ribbon before the send.
        compose.cb_MiveNix_TLS.Checked = True
        UseSite()
        ' Another mail opened before the send leaves the check to the sent mail's own window.
        OpenInspector(NewMail(), "Microsoft.Outlook.Mail.Read")
        Dim listed As String = Nothing
        WhenShown(Of OutlookAddIn2.TLSWarning)(Sub(f)
                                                    listed = f.EmailList
                                                    ' Setting DialogResult closes the modal warning with
                                                    ' that result. EmailList is read first to check
                                                    ' which recipients it named.
                                                    f.DialogResult = DialogResult.Cancel
                                                End Sub)
        ' Cancel holds the mail, so Send returns False.
        Assert.False(mail.Send())
        CheckDialogs()
        CloseStatus()
        Assert.Contains("bob.jones@mail.example", listed)
        ' Ignore is the warning's result for Send Unsecure.
        WhenShown(Of OutlookAddIn2.TLSWarning)(Sub(f) f.DialogResult = DialogResult.Ignore)
        Assert.True(mail.Send())
        CheckDialogs()
        CloseStatus()
        ' When sent unsecure, the header names the recipient that failed.
        Assert.Contains("bob.jones@mail.example", MailItem.Load(mail.FilePath).Headers("X-CSTLS"))

        ' Cancel on the attachment warning holds the mail; OK sends it without publishing. The log
        ' keeps a plain-text mail as text, with the attachment names added to it.
        Dim held = LinkedMail("Oak", compose)
        held.BodyFormat = OlBodyFormat.olFormatPlain
        ' A plain body containing angle brackets. The log is expected to escape them and wrap the
        ' text in pre tags.
        held.Body = "Reply to <carol.lee@bank.example>"
        ' The row count is taken so the test can show a cancelled send logs nothing.
        Dim before = Data("Communications").Rows.Count
        WhenShown(Of OutlookAddIn2.AttachmentWarning)(Sub(f) f.Cancel_Button.PerformClick())
        Assert.False(held.Send())
        CheckDialogs()
        CloseStatus()
        Assert.Equal(before, Data("Communications").Rows.Count)
        WhenShown(Of OutlookAddIn2.AttachmentWarning)(Sub(f) f.OK_Button.PerformClick())
        Assert.True(held.Send())
        CheckDialogs()
        CloseStatus()
        Dim comm = Data("Communications").AsEnumerable().Last()
        Assert.Equal("Appraisal for Oak", comm("Subject"))
        ' OK sends without publishing, so DocList is empty. ToString turns a null cell into "" as
        ' well.
        Assert.Equal("", comm("DocList").ToString())
        Assert.StartsWith("<pre>Reply to &lt;carol.lee@bank.example&gt;</pre>", comm("Body").ToString())
        Assert.Contains("Appraisal Oak.txt", comm("Body").ToString())
    End Sub

End Class
