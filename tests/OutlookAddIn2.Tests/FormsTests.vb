''' <summary>
''' Checks that every form of the add-in and its ribbon class can be constructed and disposed, with
''' the ribbon's image and a resource present, and that SelectFile ends up with the expected
''' captions, docking and minimum sizes.
''' </summary>
<Collection("AddIn")>
Public Class FormsTests

    <Fact>
    Public Sub Every_form_and_the_ribbon_can_be_created()
        ' The value is discarded; only reading AddIn matters, so whatever that read sets up is in
        ' place before the forms are built.
        Dim unused = AddIn
        Dim forms As New List(Of Form) From {
            New OutlookAddIn2.AttachmentWarning, New OutlookAddIn2.CS_SendText, New OutlookAddIn2.CS_Settings,
            New OutlookAddIn2.CS_SetupEmail, New OutlookAddIn2.ContactLookup, New OutlookAddIn2.ContactLookupNotFound,
            New OutlookAddIn2.Order_Submit, New OutlookAddIn2.Publish, New OutlookAddIn2.PublishAttachments,
            New OutlookAddIn2.Select_Website, New OutlookAddIn2.TLSWarning, New OutlookAddIn2.SelectFile,
            New OutlookAddIn2.PublishAttached, New OutlookAddIn2.UsernamePassword,
            New OutlookAddIn2.ProcessingSend, New OutlookAddIn2.EmailTemplateMissingFill, New OutlookAddIn2.PDFViewer}
        ' The forms are never shown; building and disposing each one is the whole check for them.
        For Each f In forms
            f.Dispose()
        Next
        Dim ribbon As New OutlookAddIn2.CSSendEmail
        Assert.NotNull(ribbon.btnPublish1.Image)
        Assert.NotNull(OutlookAddIn2.My.Resources.Resources.CS)
    End Sub

    <Fact>
    Public Sub SelectFile_lays_out_its_controls_with_their_text()
        Using f As New OutlookAddIn2.SelectFile
            Assert.Equal("Search", f.btnSearch.Text)
            Assert.Equal("Closed", f.cbShowClosed.Text)
            Assert.Equal("My Closings", f.cb_OnlyMyClosings.Text)
            Assert.Equal("OK", f.OK_Button.Text)
            Assert.Equal("Cancel", f.Cancel_Button.Text)
            Assert.Equal(DockStyle.Fill, f.DG_FileList.Dock)
            ' Only lower bounds are checked: a search box wider than 100 pixels and a client area
            ' taller than 300.
            Assert.True(f.txtSearch.Width > 100)
            Assert.True(f.ClientSize.Height > 300)
        End Using
    End Sub

End Class
