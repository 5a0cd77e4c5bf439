Imports Microsoft.Office.Tools.Ribbon

''' <summary>
''' xUnit runs the tests of one collection one at a time; these share the loaded add-in, its
''' Settings() and the mailbox folder.
''' </summary>
<Collection("AddIn")>
Public Class AddInStartTests

    <Fact>
    Public Sub Startup_gives_each_window_its_ribbon_and_Load_applies_the_settings()
        ' These are set before any inspector opens, since the ribbons' Load is expected to apply
        ' them to the controls checked below.
        Settings().WebsiteURL = "https://closings.example"
        Settings().CS_SendEmail = True
        Settings().CS_TLSCheck = "Enabled - Default Checked"
        Settings().EnableMMS = True
        Settings().AllowMMS = True
        Settings().AllowOrders = False
        Assert.Same(AddIn, OutlookAddIn2.Globals.ThisAddIn)
        Assert.NotNull(AddIn.Application)

        Dim compose = OpenInspector(NewMail(), "Microsoft.Outlook.Mail.Compose")
        Dim read = OpenInspector(NewMail(), "Microsoft.Outlook.Mail.Read")
        Assert.NotSame(compose, read)
        Dim window = CType(compose.Context, Inspector)
        ' The ribbon the add-in keeps for this inspector must be the very instance OpenInspector
        ' returned.
        Assert.Same(compose, OutlookAddIn2.Globals.Ribbons(window).GetRibbon(Of OutlookAddIn2.CSSendEmail)())

        Assert.True(compose.cb_SendMiveNix.Visible)
        Assert.True(compose.cb_MiveNix_TLS.Checked)
        Assert.True(compose.CS_Email.Visible)
        Assert.True(read.btn_SendText.Visible)
        Assert.False(read.btnOrder3.Visible)

        Settings().CS_TLSCheck = "Disabled"
        ' The test reapplies the changed setting by calling SetVisible, after which "Disabled"
        ' hides the TLS box.
        read.SetVisible()
        Assert.False(read.cb_MiveNix_TLS.Visible)
    End Sub

    <Fact>
    Public Sub A_send_raises_ItemSend_and_files_the_mail_in_Sent()
        Settings().WebsiteURL = "https://closings.example"
        Settings().CS_TLSCheck = "Enabled - Default Not Checked"
        Dim mail = NewMail()
        mail.Subject = "Plain send"
        mail.Recipients.Add("buyer@home.example")
        Dim compose = OpenInspector(mail, "Microsoft.Outlook.Mail.Compose")
        Dim raised As Boolean = False
        ' The handler leaves cancel untouched; raised records whether ItemSend was given this very
        ' mail.
        AddHandler App.ItemSend, Sub(item, ByRef cancel) raised = item Is mail

        Assert.True(mail.Send())

        Assert.True(raised)
        Dim filed = MailItem.Load(mail.FilePath)
        Assert.Equal("Plain send", filed.Subject)
        Assert.StartsWith(Path.Combine(Mailbox, "Sent"), mail.FilePath)
    End Sub

End Class
