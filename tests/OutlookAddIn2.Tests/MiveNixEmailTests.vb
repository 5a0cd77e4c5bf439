''' <summary>MiveNix Email: a new mail linked to a closing from the compose window, then sent.</summary>
<Collection("AddIn")>
Public Class MiveNixEmailTests

    ''' <summary>
    ''' Both tests share UseSite and the two settings; TempDir sits inside the mailbox folder, and
    ''' the second test swaps it for a plain file.
    ''' </summary>
    Private Shared Sub Prepare()
        UseSite()
        Settings().CS_SendEmail = True
        Settings().CS_TLSCheck = "Enabled - Default Not Checked"
        Settings().TempDir = Path.Combine(Mailbox, "temp")
    End Sub

    ''' <summary>Closing Update with the Purchase Contract ticked by a double-click on its name, then OK.</summary>
    Private Shared Sub ChooseTemplateAndContract(f As OutlookAddIn2.CS_SetupEmail)
        f.cb_EmailTemplates.SelectedIndex = f.cb_EmailTemplates.FindStringExact("Closing Update")
        ' Single fails the test unless exactly one row is named Purchase Contract; its index is
        ' the row of the cell events raised below.
        Dim row = f.DG_Attachements.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("DocumentName").Value.ToString() = "Purchase Contract").Index
        ' On the name, a double-click raises both events, as on Windows.
        For Each name In {"OnCellContentDoubleClick", "OnCellDoubleClick"}
            ' The On... methods are protected, so they are reached through reflection; the event
            ' arguments name column 1 of that row.
            GetType(DataGridView).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DG_Attachements, {New DataGridViewCellEventArgs(1, row)})
        Next
        ' This is registered before OK is clicked, as the missing-fill dialog is expected to open
        ' during that click; its first field gets the value the body later shows as the wire
        ' reference.
        WhenShown(Of OutlookAddIn2.EmailTemplateMissingFill)(
            Sub(m)
                m.DG_MissingFields.Rows(0).Cells("Value").Value = "WR-12345"
                m.OK_Button.PerformClick()
            End Sub)
        f.OK_Button.PerformClick()
    End Sub

    <Fact>
    Public Sub A_linked_mail_gets_the_template_parties_and_document_and_its_send_is_logged()
        Prepare()
        Dim mail = NewMail()
        Dim compose = OpenInspector(mail, "Microsoft.Outlook.Mail.Compose")
        WhenShown(Of OutlookAddIn2.SelectFile)(Sub(f) PickClosing(f, "Elm"))
        ' The predicate holds the handler back until the dialog's dataset is loaded; inside, the
        ' label click opens SelectFile again and Oak replaces Elm, which is why the subject below
        ' names Oak St and F-1001.
        WhenShown(Of OutlookAddIn2.CS_SetupEmail)(
            Sub(f)
                ' The closing picked again from the label brings its own templates and documents.
                WhenShown(Of OutlookAddIn2.SelectFile)(Sub(s) PickClosing(s, "Oak"))
                Raise(f.lblSelectedFile, "OnClick")
                ChooseTemplateAndContract(f)
            End Sub, Function(f) f.OutlookDataDS IsNot Nothing)

        compose.cb_SendMiveNix.PerformClick()
        CheckDialogs()
        ' Linked again from the file button with the same choices, the mail holds them once.
        WhenShown(Of OutlookAddIn2.CS_SetupEmail)(AddressOf ChooseTemplateAndContract, Function(f) f.OutlookDataDS IsNot Nothing)
        compose.btnFile.PerformClick()
        CheckDialogs()
        ' A second copy of the template or of the contract would make the count 2 or fail Single.
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(mail.HTMLBody, "Dear Alice Walker,").Count)
        Assert.Single(mail.Attachments.Cast(Of Attachment), Function(a) a.FileName = "Purchase Contract.txt")

        Assert.Equal("Closing update for F-1001 - 12 Oak St", mail.Subject)
        Assert.Contains("Dear Alice Walker,", mail.HTMLBody)
        Assert.Contains("Wire reference: WR-12345", mail.HTMLBody)
        Assert.Equal("alice.walker@home.example", mail.Recipients.Cast(Of Recipient).Single(Function(r) r.Type = OlMailRecipientType.olTo).Address)
        Assert.Equal("carol.lee@bank.example", mail.Recipients.Cast(Of Recipient).Single(Function(r) r.Type = OlMailRecipientType.olCC).Address)
        Assert.Equal("F-1001", compose.btnFile.Label)
        ' Prepare set the TLS default to not checked, yet after linking the box is expected
        ' ticked.
        Assert.True(compose.cb_MiveNix_TLS.Checked)

        Assert.True(mail.Send())
        ' ToList copies the forms first, since closing one removes it from OpenForms while it
        ' would still be enumerated.
        System.Windows.Forms.Application.OpenForms.OfType(Of OutlookAddIn2.ProcessingSend)().ToList().ForEach(Sub(f) f.Close())

        ' The last Communications row is taken as the log of this send; Closing_id 101 goes with
        ' the Oak pick, as 102 goes with Elm in the next test.
        Dim comm = Data("Communications").AsEnumerable().Last()
        Assert.Equal(mail.Subject, comm("Subject"))
        Assert.Equal(101, CInt(comm("Closing_id")))
        Assert.Contains("4001", comm("DocList").ToString().Split(","c))
        ' The header is read back from the file the send wrote, not from the mail object in
        ' memory.
        Assert.Equal("TLS - All Recipients Passed TLS check.", MailItem.Load(mail.FilePath).Headers("X-CSTLS"))
    End Sub

    <Fact>
    Public Sub Cancel_unchecks_the_box_and_unchecking_unlinks_the_mail()
        Prepare()
        Dim mail = NewMail()
        mail.Recipients.Add("carol.lee@bank.example").Type = OlMailRecipientType.olBCC
        Dim compose = OpenInspector(mail, "Microsoft.Outlook.Mail.Compose")
        WhenShown(Of OutlookAddIn2.SelectFile)(Sub(f) f.Cancel_Button.PerformClick())
        compose.cb_SendMiveNix.PerformClick()
        CheckDialogs()
        Assert.False(compose.cb_SendMiveNix.Checked)

        ' A document that cannot be saved is reported, and the link goes on without it.
        Dim blocked = Path.Combine(Mailbox, "blocked")
        ' An empty file named blocked takes the TempDir place, so there is no directory to save
        ' the document into.
        File.WriteAllText(blocked, "")
        Settings().TempDir = blocked
        Dim told = False
        ' The message box is matched by its form's type name; closing it lets the link go on, and
        ' told records that it appeared.
        WhenShown(Of Form)(Sub(m)
                               told = True
                               m.Close()
                           End Sub, Function(m) m.GetType().Name = "MessageBoxForm")
        WhenShown(Of OutlookAddIn2.SelectFile)(Sub(f) PickClosing(f, "Elm"))
        WhenShown(Of OutlookAddIn2.CS_SetupEmail)(Sub(f)
                                                      ' This ticks the first document in the dataset
                                                      ' directly rather than through the grid.
                                                      f.OutlookDataDS.Tables("Documents").Rows(0)("SelectDoc") = 1
                                                      f.OK_Button.PerformClick()
                                                      Assert.DoesNotContain("downloaded", f.rtb_downloadstatus.Text)
                                                  End Sub, Function(f) f.OutlookDataDS IsNot Nothing)
        compose.cb_SendMiveNix.PerformClick()
        CheckDialogs()
        Assert.True(told)
        Assert.Equal("F-1002", compose.btnFile.Label)
        Assert.Equal(0, mail.Attachments.Count)
        ' Checked again, the mail is set back as it was: the blind copy stays blind.
        Assert.Equal(CInt(OlMailRecipientType.olBCC), mail.Recipients(1).Type)
        Assert.Equal("102", compose.CSEmail_ClosingId)

        ' A second click unchecks the box, which unlinks the mail: the closing id is cleared, and
        ' the file button is reset and disabled.
        compose.cb_SendMiveNix.PerformClick()
        Assert.Equal("", compose.CSEmail_ClosingId)
        Assert.Equal("Not Publishing", compose.btnFile.Label)
        Assert.False(compose.btnFile.Enabled)
    End Sub

End Class
