''' <summary>
''' The modeless status window of a send. Each step adds a line to the log; the Close button stays
''' disabled until the send's work is done (EnableClose).
''' </summary>
Public Class ProcessingSend

    Public Sub AddStatus(ByVal status As String)
        If txtStatus.TextLength > 0 Then txtStatus.AppendText(vbCrLf)
        txtStatus.AppendText(status)
        Application.DoEvents()
    End Sub

    Public Function GetStatus() As String
        Return txtStatus.Text
    End Function

    Public Sub EnableClose()
        btnClose.Enabled = True
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
