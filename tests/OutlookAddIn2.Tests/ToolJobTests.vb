''' <summary>Settings, Identify Sender, MMS Text, Open Site and Submit Order, each from its ribbon button.</summary>
<Collection("AddIn")>
Public Class ToolJobTests

    <Fact>
    Public Sub Submit_Order_uploads_the_mail_and_gets_its_order_page()
        UseSite()
        Settings().AllowOrders = True
        Settings().TempDir = Path.Combine(Mailbox, "temp")
        Dim mail = ReceivedMail("Order for 9 Birch Ln")
        Dim explorer = OpenExplorer(mail)
        ' The upload count is recorded so the row this order adds can be told from older ones.
        Dim before = Data("OrderUploads").Rows.Count

        ' The click returns with Order_Submit open, and the upload carries on while PumpUntil
        ' pumps messages.
        explorer.btnOrder.PerformClick()
        Dim order = System.Windows.Forms.Application.OpenForms.OfType(Of OutlookAddIn2.Order_Submit)().Last()
        ' Waits for a new upload row and for the window title to move past "Loading Email".
        ' PumpUntil gives up after 20 s, and the asserts below then fail.
        PumpUntil(Function() Data("OrderUploads").Rows.Count > before AndAlso order.Text <> "Loading Email")
        order.Close()

        Dim upload = Data("OrderUploads").AsEnumerable().Last()
        Assert.Equal(before + 1, Data("OrderUploads").Rows.Count)
        ' Msg holds the uploaded mail's bytes, and the subject must appear in them as UTF-8 text.
        Assert.Contains("Order for 9 Birch Ln", Text.Encoding.UTF8.GetString(CType(upload("Msg"), Byte())))
        Assert.Equal("Order Entry", order.Text)
        Using web As New Net.WebClient
            ' The order page for the new UploadId is fetched from the service, and its title must
            ' match the title the window took.
            Assert.Contains("<title>Order Entry</title>", web.DownloadString(Url & "/order/" & upload("UploadId").ToString()))
        End Using
    End Sub

    <Fact>
    Public Sub With_two_sites_each_is_listed_once_and_the_chosen_one_takes_the_order_with_its_user()
        UseSite()
        Settings().AllowOrders = True
        Settings().TempDir = Path.Combine(Mailbox, "temp")
        ' The second site: the same stand-in under another address (the port written with a leading zero), with its other user.
        Settings().WebsiteURL2 = Url.Replace("localhost:", "localhost:0")
        Settings().UserName2 = "mbrown"
        Settings().Password2 = "Brown#2"
        Settings().WebsiteName2 = "Shelbyville Title"
        Dim explorer = OpenExplorer(ReceivedMail("Order for 3 Pine Ct"))
        Dim before = Data("OrderUploads").Rows.Count
        Dim names As String() = Nothing
        WhenShown(Of OutlookAddIn2.Select_Website)(
            Sub(f)
                ' Column 1 of the site list holds the site names. Row 1 is the second site.
                names = f.DG_SiteList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString()).ToArray()
                f.DG_SiteList.CurrentCell = f.DG_SiteList.Rows(1).Cells(1)
                ' Raise calls the protected OnDoubleClick, since a DataGridView has no way to
                ' perform a double-click. This picks the current row as the user would.
                Raise(f.DG_SiteList, "OnDoubleClick")
            End Sub)

        explorer.btnOrder.PerformClick()
        CheckDialogs()
        Dim order = System.Windows.Forms.Application.OpenForms.OfType(Of OutlookAddIn2.Order_Submit)().Last()
        ' Only the new upload row is waited for here. The chosen site is checked through the user
        ' id stored on that row.
        PumpUntil(Function() Data("OrderUploads").Rows.Count > before)
        ' Closing the order window saves the settings: no later run may meet this run's second site.
        Settings().WebsiteURL2 = ""
        order.Close()

        Assert.Equal({"Springfield Title", "Shelbyville Title"}, names)
        ' The upload is stored under the second site's user rather than the primary one.
        Assert.Equal(2, CInt(Data("OrderUploads").AsEnumerable().Last()("Userid")))
    End Sub

    <Fact>
    Public Sub Settings_saves_a_site_that_survives_a_restart_of_the_settings()
        UseSite()
        ' The primary site is blanked, so the values checked later can only have come from the
        ' form.
        Settings().WebsiteURL = ""
        Settings().UserName = ""
        Settings().Password = ""
        ' No mail is selected, since Settings does not need one.
        Dim explorer = OpenExplorer()
        Dim msg As String = Nothing
        WhenShown(Of OutlookAddIn2.CS_Settings)(
            Sub(f)
                Assert.Matches("^Version: \d+\.\d+", f.lblVersion.Text)
                ' TypeInto also raises Leave and LostFocus, so handlers tied to leaving the box
                ' run as they would for a user.
                TypeInto(f.UserSettings1.txtSiteURL, Url)
                TypeInto(f.UserSettings1.txtUsername, "jsmith")
                TypeInto(f.UserSettings1.txtPassword, "Closing#1")
                f.txtTempDir.Text = Path.Combine(Mailbox, "temp")
                f.btnSaveSettings.PerformClick()
                msg = f.StatusLabel.Text
                ' btnSettingReturn closes the form, letting the modal button click return.
                f.btnSettingReturn.PerformClick()
            End Sub)

        explorer.btnSettings.PerformClick()
        CheckDialogs()

        Assert.Equal("Settings Saved", msg)
        Assert.True(explorer.btnPublish.Visible)
        ' Reload drops the in-memory values and reads the saved ones, so these checks prove the
        ' settings were saved.
        Settings().Reload()
        Assert.Equal(Url, Settings().WebsiteURL)
        ' The password is stored encrypted. CSDecrypt must give back the typed one.
        Assert.True(Settings().passencrypted)
        Assert.NotEqual("Closing#1", Settings().Password)
        Assert.Equal("Closing#1", New OutlookAddIn2.CS_Encryption().CSDecrypt(Settings().Password))
        ' Saving also filled the service address and the publish permission for the site.
        Assert.NotEqual("", Settings().CS_WebService)
        Assert.True(CBool(Settings().AllowPublish))
    End Sub

    <Fact>
    Public Sub Identify_Sender_shows_the_contact_and_their_closings_or_that_none_was_found()
        UseSite()
        Settings().AllowIdentifySender = True
        Dim known = ReceivedMail("From Alice")
        ' The sender address is set with capitals. The contact is still expected to be found, so
        ' the lookup does not depend on case.
        known.SenderEmailAddress = "Alice.Walker@home.example"
        Dim unknown = ReceivedMail("From a stranger")
        unknown.SenderEmailAddress = "stranger@nowhere.example"
        Dim name As String = Nothing, files As String() = Nothing, notFound As String = Nothing
        WhenShown(Of OutlookAddIn2.ContactLookup)(
            Sub(f)
                name = f.lbl_ContactName.Text
                ' Column 0 holds the file numbers. Both lists are sorted before comparing, since
                ' the grid's order is not fixed.
                files = f.DG_ContactClosing.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()).ToArray()
                f.Close()
            End Sub)
        OpenExplorer(known).bntContactLookup2.PerformClick()
        CheckDialogs()
        WhenShown(Of OutlookAddIn2.ContactLookupNotFound)(
            Sub(f)
                ' The text of every top-level control is gathered, so the check does not depend on
                ' which label shows the address.
                notFound = String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text))
                f.Close()
            End Sub)
        ' The explorer's lookup button was used for the known sender. The read window's button is
        ' used here for the unknown one.
        OpenInspector(unknown, "Microsoft.Outlook.Mail.Read").bntContactLookup.PerformClick()
        CheckDialogs()

        Assert.Equal("Alice Walker", name)
        Assert.Equal({"F-1001", "F-0999"}.OrderBy(Function(x) x), files.OrderBy(Function(x) x))
        Assert.Contains("stranger@nowhere.example", notFound)
    End Sub

    <Fact>
    Public Sub MMS_Text_sends_the_template_to_the_parties_cell_phones()
        UseSite()
        Settings().EnableMMS = True
        Settings().AllowMMS = True
        Dim explorer = OpenExplorer(ReceivedMail("Texting"))
        ' Only communications of kind "text" are counted. Skip(before) later leaves just the ones
        ' this run adds.
        Dim before = Data("Communications").AsEnumerable().Count(Function(c) c("Kind").ToString() = "text")
        WhenShown(Of OutlookAddIn2.SelectFile)(Sub(f) PickClosing(f, "Oak"))

        ' The button first shows the file picker, answered by the "Oak" search. CS_SendText is
        ' still open when the click returns.
        explorer.btn_TabMailSendText.PerformClick()
        CheckDialogs()
        Dim form = System.Windows.Forms.Application.OpenForms.OfType(Of OutlookAddIn2.CS_SendText)().Single()
        ' FindStringExact picks the template by its exact display text.
        form.cb_EmailTemplates.SelectedIndex = form.cb_EmailTemplates.FindStringExact("Closing Reminder")
        form.OK_Button.PerformClick()
        ' The form disposing marks that the send finished and the form closed.
        PumpUntil(Function() form.IsDisposed)

        Dim texts = Data("Communications").AsEnumerable().Where(Function(c) c("Kind").ToString() = "text").Skip(before).ToList()
        ' Two parties are texted, one stored as a plain number and one as a mail-style address.
        ' Both lists are compared sorted.
        Assert.Equal({"555-201-0002", "5552010001@vtext.example"}.OrderBy(Function(x) x), texts.Select(Function(t) t("Recipients").ToString()).OrderBy(Function(x) x))
        ' Every text carries the same filled-in template and belongs to closing 101.
        Assert.All(texts, Sub(t) Assert.Equal("Reminder: closing for 12 Oak St on 01/15/2027.", t("Body")))
        Assert.All(texts, Sub(t) Assert.Equal(101, CInt(t("Closing_id"))))
    End Sub

    <Fact>
    Public Sub Open_Site_opens_the_site_with_the_token_the_service_issued()
        UseSite()
        ' The browser: an xdg-open on PATH that writes down the address it is given.
        Dim bin = Path.Combine(Mailbox, "bin")
        Directory.CreateDirectory(bin)
        Dim opened = Path.Combine(Mailbox, "opened.txt")
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & opened & """" & vbLf)
        ' The script must be executable before the click. WaitForExit ensures chmod has finished.
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        ' Prepending the folder makes this script win over any xdg-open already on PATH. The
        ' change lasts for the rest of the process.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))

        OpenExplorer().btn_Browser.PerformClick()
        ' The browser is started without waiting, so the test polls until the script has written
        ' the address.
        PumpUntil(Function() File.Exists(opened))

        ' The newest SsoTokens row is the token issued for this click. The opened address must
        ' carry it as csid.
        Dim token = Data("SsoTokens").AsEnumerable().Last()("Token").ToString()
        Assert.Equal(Url & "/default.aspx?tabname=Summary&security=token&app=CSOUT&csid=" & token, File.ReadAllText(opened).Trim())
    End Sub

End Class
