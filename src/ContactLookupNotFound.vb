' Shows a message that no contact was found for an email lookup, and closes with an OK result. On
' load it applies the font saved in the user settings.
Imports System.Windows.Forms

Public Class ContactLookupNotFound
    Public LookupEmail As String
    Public LookupEmail2 As String

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    Public Sub SetLookupResult(Email As String)
        lbl_Result.Text = "Unable to find contact with email " & Email
    End Sub

    Private Sub ContactLookupNotFound_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The saved font is applied only when the font family setting is longer than three
        ' characters. Any failure while parsing the style or building the font is swallowed, so
        ' the form keeps its default font.
        Try
            If My.Settings.fontfamily.ToString.Length > 3 Then
                Dim fntStyle As FontStyle = System.Enum.Parse(GetType(FontStyle), My.Settings.fontstyle, True)
                Dim FNT As Font = New Font(My.Settings.fontfamily.ToString(), My.Settings.fontsize, fntStyle)
                Me.Font = FNT
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
