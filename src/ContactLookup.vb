Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Dialog that shows one contact's details and a grid of related records. SetFields fills it before
''' it is displayed, and double-clicking a grid row starts the publish flow for the mail item that
''' SetFields stored.
''' </summary>
Public Class ContactLookup
    ''' <summary>
    ''' Mail item handed in through SetFields; ShowPublish returns at once while this is Nothing.
    ''' </summary>
    Public SetCurMailItem As Microsoft.Office.Interop.Outlook.MailItem

    ''' <summary>
    ''' Closing with DialogResult.OK lets the code that called ShowDialog see that the dialog was
    ''' confirmed.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Table 0 of DS supplies the contact row and table 1 supplies the grid rows. Every label is
    ''' overwritten on each pass, so when table 0 has several rows the last one is what shows, and
    ''' when it has none the labels keep their designer values.
    ''' </summary>
    Public Sub SetFields(ByVal DS As DataSet, ByVal CurMail As Microsoft.Office.Interop.Outlook.MailItem)
        Try : SetCurMailItem = CurMail : Catch ex As Exception : End Try
        For Each row In DS.Tables(0).Rows()
            lbl_ContactName.Text = row("FirstName").ToString() & " " & row("LastName").ToString()
            Me.Text = "Identify Sender - " & lbl_ContactName.Text

            lbl_Company.Text = row("Company_Name").ToString()
            lbl_Email.Text = row("Email").ToString()
            ' Trim drops the joining space when Street or Unit is empty, so an address with
            ' neither part comes out empty and its label is hidden.
            lbl_Address.Text = Trim(row("Street").ToString() & " " & row("Unit").ToString())
            If (lbl_Address.Text.Length = 0) Then lbl_Address.Visible = False
            ' Separators are added only between parts that are present: City "Springfield", empty
            ' Region and PostalCode "12345" give "Springfield 12345".
            Dim CSZ As String = ""
            If row("City").ToString().Length > 0 Then CSZ += row("City").ToString()
            If row("Region").ToString().Length > 0 Then
                If CSZ.Length > 0 Then CSZ += ", "
                CSZ += row("Region").ToString()
            End If
            If row("PostalCode").ToString().Length > 0 Then
                If CSZ.Length > 0 Then CSZ += " "
                CSZ += row("PostalCode").ToString()
            End If
            lbl_CSZ.Text = CSZ
            If (CSZ.Length = 0) Then lbl_CSZ.Visible = False
            lbl_Role.Text = row("RoleName").ToString()

            lbl_Cell.Text = row("CellPhone").ToString()
            lbl_Direct.Text = row("DirectPhone").ToString()
            lbl_Phone.Text = row("Telephone").ToString()

            lblRep.Text = row("RepName").ToString()
            ' lbl_MktRep is hidden only when the rep name is empty; lblRep itself stays visible.
            If lblRep.Text.Length = 0 Then lbl_MktRep.Visible = False

            ' The grid stays hidden unless table 1 has rows; if DS has no second table, the lookup
            ' throws and the empty Catch keeps the grid hidden.
            DG_ContactClosing.Visible = False
            Try
                If DS.Tables(1).Rows.Count > 0 Then
                    For Each r As DataRow In DS.Tables(1).Rows
                        ' A value that parses as a date is replaced in place by its MM/dd/yy text,
                        ' so the grid shows a short date; values that do not parse are left as
                        ' they are.
                        If IsDate(r.Item("CreatedDate").ToString()) Then Dim dtCD As Date = r.Item("CreatedDate").ToString() : r.Item("CreatedDate") = Format(dtCD, "MM/dd/yy")
                        If IsDate(r.Item("ClosingDate").ToString()) Then Dim dtCD As Date = r.Item("ClosingDate").ToString() : r.Item("ClosingDate") = Format(dtCD, "MM/dd/yy")
                        ' AcceptChanges after each row commits the reformatted values, so the
                        ' table is bound to the grid with no pending modifications.
                        DS.Tables(1).AcceptChanges()
                    Next
                    DG_ContactClosing.DataSource = DS.Tables(1)
                    DG_ContactClosing.Visible = True
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Column 0 of the clicked row is used as the search file. A header click, or a cell with no
    ''' value, raises an exception that the empty Catch ignores.
    ''' </summary>
    Private Sub DG_ContactClosing_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_ContactClosing.CellDoubleClick
        Try
            Dim SetFile As String = DG_ContactClosing.Rows(e.RowIndex).Cells(0).Value
            If SetFile.Length > 0 Then ShowPublish(SetFile)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads the stored credentials and site settings and fills any empty setting with a
    ''' placeholder. It then counts the configured sites to decide whether to open Publish directly
    ''' or to ask for a site first.
    ''' </summary>
    Public Sub ShowPublish(ByVal SetFile As String)
        Try
            If SetCurMailItem Is Nothing Then Exit Sub

            Dim UserN As String = My.Settings.UserName
            Dim PassW As String = My.Settings.Password
            ' When passencrypted is set, the stored password is decrypted through CS_Encryption
            ' before it is checked for emptiness.
            If My.Settings.passencrypted = True Then
                Dim CSEncrypt As New CS_Encryption
                PassW = CSEncrypt.CSDecrypt(My.Settings.Password)
            End If
            Dim WebU As String = My.Settings.WebsiteURL
            Dim TempDir As String = My.Settings.TempDir

            Dim setval As Boolean = False
            ' Placeholders go into the settings, which are saved once if any were applied; the
            ' local variables keep their empty values.
            If UserN.Length = 0 Then My.Settings.UserName = "USERNAME" : setval = True
            If PassW.Length = 0 Then My.Settings.Password = "PASSWORD" : setval = True
            If WebU.Length = 0 Then My.Settings.WebsiteURL = "https://" : setval = True
            If TempDir.Length = 0 Then My.Settings.TempDir = "C:\CS_Temp" : setval = True
            If setval = True Then My.Settings.Save()

            Dim NumWeb As Integer = 1
            Try
                If My.Settings.WebsiteURL2.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL2.ToString().ToLower().Contains("https://") Then NumWeb += 1
                If My.Settings.WebsiteURL3.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL3.ToString().ToLower().Contains("https://") Then NumWeb += 1
                If My.Settings.WebsiteURL4.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL4.ToString().ToLower().Contains("https://") Then NumWeb += 1
                If My.Settings.WebsiteURL5.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL5.ToString().ToLower().Contains("https://") Then NumWeb += 1
                If My.Settings.WebsiteURL6.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL6.ToString().ToLower().Contains("https://") Then NumWeb += 1
                If My.Settings.WebsiteURL7.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL7.ToString().ToLower().Contains("https://") Then NumWeb += 1
                If My.Settings.WebsiteURL8.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL8.ToString().ToLower().Contains("https://") Then NumWeb += 1
                If My.Settings.WebsiteURL9.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL9.ToString().ToLower().Contains("https://") Then NumWeb += 1
                If My.Settings.WebsiteURL10.ToString().ToLower().Length > 0 Then If My.Settings.WebsiteURL10.ToString().ToLower().Contains("https://") Then NumWeb += 1
            Catch ex As Exception
            End Try

            ' With only the primary site, Publish opens without SetWebsite being assigned.
            If NumWeb = 1 Then
                Dim Pub As New Publish
                Pub.CurMail = SetCurMailItem
                Pub.SetSearchFile = SetFile
                Pub.ShowDialog()
                Pub.BringToFront()
                Pub.Dispose()
            Else
                Dim SelW As New Select_Website
                SelW.ShowDialog()
                Dim SelectedW As String = SelW.SelectedSite
                Dim SelectedText As String = "Publish: " & SelW.SelectedSiteName
                SelW.Dispose()
                ' An empty SelectedSite from the chooser means nothing is published.
                If SelectedW.Length > 0 Then
                    Dim Pub As New Publish
                    Pub.SetWebsite = SelectedW
                    Pub.Text = SelectedText
                    Pub.CurMail = SetCurMailItem
                    Pub.SetSearchFile = SetFile
                    Pub.ShowDialog()
                    Pub.BringToFront()
                    Pub.Dispose()
                End If
            End If
        Catch ex As Exception
            ' Errors are shown in a message box titled with the dialog's caption.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ContactLookup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' A custom font is applied only when fontfamily is longer than three characters.
            ' fontstyle is parsed case-insensitively, and a failed parse or font creation leaves
            ' the default font in place.
            If (My.Settings.fontfamily.ToString().Length > 3) Then
                Dim CurFontStyle As FontStyle = DirectCast(System.[Enum].Parse(GetType(FontStyle), My.Settings.fontstyle, True), FontStyle)
                Dim newfont As New Font(My.Settings.fontfamily.ToString(), My.Settings.fontsize, CurFontStyle)
                Me.Font = newfont
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
