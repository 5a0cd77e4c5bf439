''' <summary>The ribbon's Publish Email and Submit Order buttons reach their jobs.</summary>
<Collection("AddIn")>
Public Class RibbonButtonTests

    <Fact>
    Public Sub Each_Publish_and_Submit_Order_button_opens_its_window_for_the_selected_mail()
        UseSite()
        Settings().AllowOrders = True
        Settings().AllowPublish = "True"
        Settings().TempDir = Path.Combine(Mailbox, "temp")
        Dim mail = ReceivedMail("Buttons")
        Dim explorer = OpenExplorer(mail)
        ' Each publish button gets its own WhenShown, armed before the click. The click returns
        ' only after ClosePublish, so opened is set by then.
        For Each button In {explorer.btnPublish1, explorer.btnPublish}
            Dim opened As MailItem = Nothing
            WhenShown(Of OutlookAddIn2.Publish)(Sub(f)
                                                     opened = f.CurMail
                                                     f.ClosePublish()
                                                 End Sub)
            button.PerformClick()
            CheckDialogs()
            Assert.Same(mail, opened)
        Next

        Dim read = OpenInspector(mail, "Microsoft.Outlook.Mail.Read")
        For Each button In {explorer.btnOrder2, read.btnOrder3}
            ' The current window is switched to the button's own context, so each order button
            ' reads the mail from its window: the explorer selection or the inspector's item.
            App.CurrentWindow = button.Context
            ' The click returns while Order_Submit is still open. Counting the open forms before
            ' and after shows exactly one new order window, which Last() then picks up.
            Dim before = System.Windows.Forms.Application.OpenForms.OfType(Of OutlookAddIn2.Order_Submit)().Count()
            button.PerformClick()
            Dim order = System.Windows.Forms.Application.OpenForms.OfType(Of OutlookAddIn2.Order_Submit)().Last()
            Assert.Equal(before + 1, System.Windows.Forms.Application.OpenForms.OfType(Of OutlookAddIn2.Order_Submit)().Count())
            Assert.Same(mail, order.CurMail)
            order.Close()
        Next
    End Sub

End Class
