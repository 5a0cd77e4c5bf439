' Shows the addresses from EmailList one per line. The dialog closes with DialogResult OK, or with
' Ignore when the send-unsecured button is pressed.
Option Compare Text
Public Class TLSWarning
    Public EmailList As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub TLSWarning_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rtbEmailList.Text = EmailList
        ' With both replacements, "a; b, c" shows as three lines; a separator without a following
        ' space is left in place.
        rtbEmailList.Text = Replace(rtbEmailList.Text, "; ", vbCrLf)
        rtbEmailList.Text = Replace(rtbEmailList.Text, ", ", vbCrLf)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnSendUnsecure.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.Close()
    End Sub
End Class
