''' <summary>Publish Email: a mail and its attachments published into a closing from the ribbon.</summary>
<Collection("AddIn")>
Public Class PublishTests

    ''' <summary>
    ''' Puts the add-in in the state every test in this class starts from: the primary site via
    ''' UseSite, the category the first test expects on a published mail, a temp folder under the
    ''' mailbox, and publishing allowed. PublishMsg is off, so the mail itself is not published
    ''' unless a test turns it back on. AllowPublish is a string setting, so it takes the text
    ''' "True".
    ''' </summary>
    Private Shared Sub Prepare()
        UseSite()
        Settings().PublishCategory = "ClosingSite"
        Settings().TempDir = Path.Combine(Mailbox, "temp")
        Settings().PublishMsg = False
        Settings().AllowPublish = "True"
    End Sub

    ''' <summary>Picks the file by typing in the search box, then Publish Both.</summary>
    Private Shared Sub PickFile(f As OutlookAddIn2.Publish, search As String)
        ' Typing into the search box is what selects the closing. Publish Both must already be
        ' enabled, so the assert fails early if the search matched nothing.
        f.txtSearch.Text = search
        Assert.True(f.btnPubBoth.Enabled)
        f.btnPubBoth.PerformClick()
        ' Pumps the message queue ten times with 20 ms pauses, about 200 ms in all. This lets
        ' handlers queued by the click run before the caller touches the next page.
        For i = 1 To 10
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    ''' <summary>Selects attachment row i and gives it a template and a name.</summary>
    Private Shared Sub SetRow(f As OutlookAddIn2.Publish, i As Integer, template As Integer, Optional name As String = Nothing)
        ' A row is selected by making one of its cells current. The first visible column is used
        ' because a DataGridView refuses a hidden cell as CurrentCell. The template and name are
        ' set after selecting, so they apply to row i. Passing Nothing for name leaves the title
        ' alone, while "" clears it.
        f.DG_Attachements.CurrentCell = f.DG_Attachements.Rows(i).Cells(f.DG_Attachements.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
        f.dd_DocTemplate.SelectedValue = template
        If name IsNot Nothing Then f.txtAttachTitle1.Text = name
    End Sub

    <Fact>
    Public Sub Publish_Both_from_the_ribbon_adds_the_attachments_and_logs_the_mail_with_their_ids()
        ' WhenShown only arms a timer, so these steps run later, when the ribbon click below shows
        ' the Publish form and waits on it.
        Prepare()
        ' After the subject, ReceivedMail takes name and text pairs. This mail therefore has two
        ' attachments, which become grid rows 0 and 1.
        Dim mail = ReceivedMail("Survey and contract for F-1001", "Survey.txt", "survey of 12 Oak St", "Contract.txt", "contract text")
        Dim ribbon = OpenExplorer(mail)
        Dim published As String = Nothing
        WhenShown(Of OutlookAddIn2.Publish)(
            Sub(f)
                PickFile(f, "Oak")
                ' The template list is loaded without a grid of its own showing on the form.
                Assert.DoesNotContain(f.Controls.OfType(Of DataGridView)(), Function(g) g.Visible)
                ' An attachment to publish needs a name before the pages go on.
                SetRow(f, 0, 3, "")
                ' With the title emptied, Continue must stay disabled. Naming the row afterwards
                ' is what enables it again.
                Assert.False(f.btnAttachContinue.Enabled)
                SetRow(f, 0, 3, "Survey 12 Oak")
                ' Row 1 gets template 2 and no name, so its name and options come from the
                ' template's defaults, checked after the publish.
                SetRow(f, 1, 2)
                f.btnAttachContinue.PerformClick()
                ' The Email page shows the mail, and an edited subject is the one logged.
                Assert.EndsWith("Survey and contract for F-1001", f.txtEmailSubject.Text)
                Assert.NotEqual("", f.lblEmailDate.Text)
                f.txtEmailSubject.Text = "Oak St survey and contract"
                f.btnEmailContinue.PerformClick()
                ' Confirm does the publishing. ClosePublish then closes the form so the ribbon's
                ' waiting click can return.
                f.btnConfirmPublish.PerformClick()
                published = f.lblPubEmail.Text
                f.ClosePublish()
            End Sub)

        ' The Publish form opens during this click, and the armed timer runs the steps above. A
        ' failed assert inside those steps is caught and stored, and CheckDialogs rethrows it here
        ' so the test fails.
        ribbon.btnPublish1.PerformClick()
        CheckDialogs()

        ' The log row is found by the edited subject, so this also proves the edited text was
        ' stored rather than the original.
        Dim comm = Data("Communications").AsEnumerable().Single(Function(c) c("Subject").ToString() = "Oak St survey and contract")
        ' DocList holds the new document ids separated by commas. Exactly two stored documents
        ' must match them, one per attachment.
        Dim ids = comm("DocList").ToString().Split(","c)
        Dim docs = Data("Documents").AsEnumerable().Where(Function(d) ids.Contains(d("CS_Document_id").ToString())).ToList()
        Assert.Equal(2, docs.Count)
        Dim survey = docs.Single(Function(d) d("DocumentName").ToString() = "Survey 12 Oak")
        Assert.Equal(3, CInt(survey("Document_Template_id")))
        ' The template's defaults: its name, notify, and its task completed.
        Dim contract = docs.Single(Function(d) d("DocumentName").ToString() = "Title Commitment")
        Assert.Equal(2, CInt(contract("Document_Template_id")))
        Assert.Equal("Y", contract("Notify"))
        ' Closing 101 is the file the "Oak" search selected. Publishing the template's document is
        ' expected to complete that closing's matching task.
        Assert.True(CBool(Data("Tasks").AsEnumerable().Single(Function(t) CInt(t("Closing_id")) = 101 AndAlso t("Title").ToString() = "Title Commitment Received")("Completed")))
        ' The mail is reloaded from its file, so the category must have been saved to disk, not
        ' only set in memory.
        Assert.Contains("ClosingSite", MailItem.Load(mail.FilePath).Categories)
    End Sub

    <Fact>
    Public Sub The_mail_itself_converted_to_PDF_holds_its_text()
        Prepare()
        ' PublishMsg offers the mail itself for publishing, and PublishMsgChecked presets it as
        ' chosen.
        Settings().PublishMsg = True
        Settings().PublishMsgChecked = True
        Dim mail = ReceivedMail("Wire instructions for F-1002")
        ' The body is replaced and saved so the converted PDF has a known sentence to look for.
        mail.HTMLBody = "<html><body><p>Please confirm the wire for 48 Elm Ave.</p></body></html>"
        mail.Save()
        Dim ribbon = OpenExplorer(mail)
        WhenShown(Of OutlookAddIn2.Publish)(
            Sub(f)
                f.txtSearch.Text = "Elm"
                ' This mail has no attached files, so the item published through Publish
                ' Attachment is the mail itself.
                f.btnPubAttachement.PerformClick()
                f.cbConvertPDF.Checked = True
                f.btnAttachContinue.PerformClick()
                f.btnConfirmPublish.PerformClick()
                f.ClosePublish()
            End Sub)

        ' This test uses btnPublish where the first used btnPublish1. RibbonButtonTests checks
        ' that both open the same form.
        ribbon.btnPublish.PerformClick()
        CheckDialogs()

        ' Closing 102 is the file the "Elm" search selects. The document is found by its closing
        ' and its subject-based name.
        Dim doc = Data("Documents").AsEnumerable().Single(Function(d) CInt(d("Closing_id")) = 102 AndAlso d("DocumentName").ToString().Contains("Wire instructions"))
        Assert.Equal(".pdf", doc("DocumentExtension"))
        ' PdfPig reads the stored bytes directly. The text of every page is joined, so the
        ' sentence is found whichever page holds it.
        Using pdf = UglyToad.PdfPig.PdfDocument.Open(CType(doc("Content"), Byte()))
            Assert.Contains("Please confirm the wire for 48 Elm Ave.", String.Join(" ", pdf.GetPages().Select(Function(p) p.Text)))
        End Using
    End Sub

    <Fact>
    Public Sub Rules_search_filters_the_files_and_a_single_attachment_replaces_an_existing_document()
        Prepare()
        Dim mail = ReceivedMail("Revised commitment", "Commitment rev2.txt", "revised title commitment for 12 Oak St")
        Dim ribbon = OpenExplorer(mail)
        WhenShown(Of OutlookAddIn2.Publish)(
            Sub(f)
                ' Typing filters the list locally and selects the first match.
                f.txtSearch.Text = "elm"
                ' Only F-1002 remains for "elm", although its search text differs in case. Column
                ' 2 of the file list holds the file number.
                Assert.Equal({"F-1002"}, f.DG_FileList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value.ToString()).ToArray())
                f.txtSearch.Text = "F-1001"
                ' Typing the full file number selects closing 101.
                Assert.Equal("101", f.lblClosing_id.Text)
                f.btnPubAttachement.PerformClick()
                ' Template -1 leaves the attachment without a template. The existing document
                ' chosen next is what decides what it becomes.
                f.dd_DocTemplate.SelectedValue = -1
                ' Commit raises SelectionChangeCommitted, which setting SelectedValue in code does
                ' not. Document 4000 is thereby chosen as the one to replace.
                Commit(f.DD_ExistingDocs, 4000)
                f.btnAttachContinue.PerformClick()
                f.btnConfirmPublish.PerformClick()
                f.ClosePublish()
            End Sub)

        ribbon.btnPublish1.PerformClick()
        CheckDialogs()

        Dim docs = Data("Documents").AsEnumerable()
        Dim old = docs.Single(Function(d) CInt(d("CS_Document_id")) = 4000)
        ' The old document stays and points at its successor through SupersededBy. The successor
        ' keeps the old name and holds the attachment's bytes, read back as UTF-8.
        Dim replacement = docs.Single(Function(d) d("CS_Document_id").Equals(old("SupersededBy")))
        Assert.Equal("Title Commitment", replacement("DocumentName"))
        Assert.Equal("revised title commitment for 12 Oak St", Text.Encoding.UTF8.GetString(CType(replacement("Content"), Byte())))
    End Sub

End Class
