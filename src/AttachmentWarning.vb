''' <summary>
''' Dialog that shows attachment text set through SetAttachementList before display, then closes
''' with OK, Cancel or Yes depending on the button pressed.
''' </summary>
Public Class AttachmentWarning

    Public Sub SetAttachementList(ByVal Attachemnts As String)
        rtb_FileList.Text = Attachemnts
    End Sub
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub btnPublish_Click(sender As Object, e As EventArgs) Handles btnPublish.Click
        ' Yes is a third outcome separate from OK, so callers must test for it on its own.
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub
End Class
