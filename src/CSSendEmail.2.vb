' Links an outgoing Outlook message to a closing on a configured web portal and drives the other
' portal buttons on the ribbon: publishing, orders, texting, sender lookup and opening the site.
' Load tries to recover settings through GetUpgradeSettings and then calls SetVisible, which shows
' controls according to My.Settings. When MiveNix Email is checked, the compose item is
' snapshotted into the OE_ fields the first time. On later checks the mail is restored from that
' snapshot. CS_SetupEmail is then shown, and a confirmed dialog goes to SetEmailSettings, which
' writes template text, documents and recipients into the mail and records the link in the
' CSEmail_ fields. btnFile reopens the dialog on the recorded closing in the same
' restore-then-apply order. Credentials are read from settings on each call and decrypted when
' passencrypted is set.
Option Compare Text
Imports System.IO
Imports Microsoft.Office.Tools.Ribbon
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports OutlookAddIn2.CS_WebService
Imports System.Windows.Forms


Public Class CSSendEmail
    ''' <summary>
    ''' Mirrors cb_MiveNix_TLS.Checked. It is resynced by the TLS click handler, and by SetVisible
    ''' only when a primary site URL exists.
    ''' </summary>
    Public CheckTLS As Boolean = False
    ''' <summary>
    ''' Mirrors cb_SendMiveNix.Checked. It is set on each checkbox click and again by SendText.
    ''' </summary>
    Public CSEMail As Boolean = False
    ''' <summary>
    ''' OE_ fields hold the snapshot of the compose message taken on the first MiveNix check, and
    ''' OE_Set marks that it exists. Lists are joined by ;.
    ''' </summary>
    Public OE_Set As Boolean = False
    ''' <summary>
    ''' Holds every recipient that is neither CC nor BCC, so any other recipient type is restored
    ''' later as a plain To recipient.
    ''' </summary>
    Public OE_RecipTo As String = ""
    Public OE_RecipCC As String = ""
    ''' <summary>
    ''' Private unlike its siblings, so it is read only by the restore paths in this class.
    ''' </summary>
    Private OE_RecipBCC As String = ""
    Public OE_Subject As String = ""
    ''' <summary>
    ''' Lists only attachments whose file name is not referenced as cid:name in the HTML body.
    ''' Inline images are therefore never listed, and the restore paths keep them by the same cid
    ''' test.
    ''' </summary>
    Public OE_Attachments As String = ""
    ''' <summary>
    ''' Holds HTMLBody whatever the original format was, which is why the restore paths also force
    ''' the body format to HTML.
    ''' </summary>
    Public OE_Body As String = ""
    Public OE_BodyType As String = ""
    ''' <summary>
    ''' WSURL, WSUsername and WSPassword are filled by GetSiteSettings, GetUpgradeSettings or
    ''' SetSite. WSPassword holds the decrypted value whenever passencrypted is set.
    ''' </summary>
    Public WSURL As String = ""
    Public WSUsername As String = ""
    Public WSPassword As String = ""
    ''' <summary>
    ''' The string flags below carry Boolean state as "True"/"False" text made with ToString, so
    ''' anything reading them compares strings rather than Booleans.
    ''' </summary>
    Public CSEmail_CheckTLS As String = "False"
    Public CSEmail_CSEmail As String = "False"
    ''' <summary>
    ''' Empty means no closing is linked. btnFile_Click acts only when this value is numeric and
    ''' greater than zero.
    ''' </summary>
    Public CSEmail_ClosingId As String = ""
    ''' <summary>
    ''' Records the site URL that was in WSURL when the link was applied, which may be a secondary
    ''' site picked in the site dialog.
    ''' </summary>
    Public CSEmail_MiveNix As String = ""
    Public CSEmail_FileNbr As String = ""
    Public CSEmail_CompleteTasks As String = ""
    ''' <summary>
    ''' Holds attached portal documents as "id|LocalFile" pairs joined by ";", for example
    ''' 12|deed.pdf;15|note.pdf.
    ''' </summary>
    Public CSEmail_AttachedDocs As String = ""
    ''' <summary>
    ''' Stays -1 until a confirmed setup dialog supplies a template id.
    ''' </summary>
    Public CSEmail_Template_id As Integer = -1

    ''' <summary>
    ''' Hides every MiveNix control, then reveals each one its settings allow, so it can be rerun
    ''' after the settings change.
    ''' </summary>
    Public Sub SetVisible()
        ' Starting from all hidden means later steps only need to turn controls on, and any
        ' control whose setting read throws stays hidden.
        Me.CS_Email.Visible = False
        Me.CSPublish1.Visible = False
        Me.CSPublish2.Visible = False
        Me.btnPublish.Visible = False
        Me.bntContactLookup.Visible = False
        Me.btn_SenderID.Visible = False
        Me.bntContactLookup2.Visible = False
        Me.btn_SendText.Visible = False
        Me.btn_TabMailSendText.Visible = False

        Dim strTLS As String
        Try
            ' Only three setting values are recognised. Any other value leaves the checkbox's
            ' visibility and check state as they already were. Under Option Compare Text the =
            ' comparisons ignore case.
            strTLS = My.Settings.CS_TLSCheck
            If strTLS = "Disabled" Then
                cb_MiveNix_TLS.Visible = False
            ElseIf strTLS = "Enabled - Default Checked" Then
                cb_MiveNix_TLS.Visible = True
                Me.cb_MiveNix_TLS.Checked = True
            ElseIf strTLS = "Enabled - Default Not Checked" Then
                cb_MiveNix_TLS.Visible = True
                Me.cb_MiveNix_TLS.Checked = False
            End If
        Catch ex As Exception

        End Try
        Try
            ' The TLS box is first unchecked and then checked again only for the default-checked
            ' mode. A rerun therefore resets it: "Enabled - Default Not Checked" comes back
            ' unchecked even if an earlier pass or the user had checked it.
            If My.Settings.CS_SendEmail = True Then
                Me.CS_Email.Visible = False
                cb_MiveNix_TLS.Checked = False
                Me.cb_SendMiveNix.Visible = True
                Me.btnFile.Visible = True
                If My.Settings.CS_TLSCheck = "Enabled - Default Checked" Then Me.cb_MiveNix_TLS.Checked = True
            Else
                Me.cb_SendMiveNix.Visible = False
                Me.btnFile.Visible = False
            End If
        Catch ex As Exception
            ' If the setting cannot be read, both the checkbox and the file button are hidden,
            ' matching the disabled case.
            Me.cb_SendMiveNix.Visible = False
            Me.btnFile.Visible = False
        End Try
        ' The two open-site buttons stay hidden unless the primary URL check below succeeds.
        Me.btn_Browser.Visible = False
        Me.btn_OpenSite2.Visible = False
        ' Every portal button depends on a primary site URL. With none, the MiveNix compose group
        ' stays hidden and only the states set above remain.
        If My.Settings.WebsiteURL.Length > 0 Then
            ' The compose group appears only if at least one of its two checkboxes survived the
            ' steps above.
            If Me.cb_MiveNix_TLS.Visible = True Or Me.cb_SendMiveNix.Visible = True Then Me.CS_Email.Visible = True
            Me.btn_Browser.ScreenTip = "Open " & Replace(My.Settings.WebsiteURL.ToString, "https://", "")
            Me.btn_Browser.Visible = True
            Me.btn_OpenSite2.Visible = True
            Me.btn_OpenSite2.ScreenTip = Me.btn_Browser.ScreenTip
            ' The Booleans resync from the checkboxes only in this branch. With no site URL they
            ' keep their previous values.
            Me.CheckTLS = Me.cb_MiveNix_TLS.Checked
            Me.CSEMail = Me.cb_SendMiveNix.Checked
            ' Every portal button is first switched on, and each permission below may switch its
            ' own buttons off. CSPublish1 ends up visible when sender ID, texting or publishing is
            ' allowed. CSPublish2 depends only on AllowPublish.
            Me.CSPublish1.Visible = False
            Me.CSPublish2.Visible = True
            Me.btnPublish1.Visible = True
            Me.btnPublish.Visible = True
            Me.btn_SendText.Visible = True
            Me.btn_TabMailSendText.Visible = True
            Me.bntContactLookup.Visible = True
            Me.btn_SenderID.Visible = True
            Me.bntContactLookup2.Visible = True

            If My.Settings.AllowIdentifySender = False Then
                Me.bntContactLookup.Visible = False
                Me.btn_SenderID.Visible = False
                Me.bntContactLookup2.Visible = False
            Else
                Me.CSPublish1.Visible = True
            End If

            ' Texting needs both EnableMMS and AllowMMS. If either is false, both text buttons
            ' stay hidden.
            If My.Settings.EnableMMS = False Then
                Me.btn_SendText.Visible = False
                Me.btn_TabMailSendText.Visible = False
            Else
                If My.Settings.AllowMMS = False Then
                    Me.btn_SendText.Visible = False
                    Me.btn_TabMailSendText.Visible = False
                Else
                    Me.CSPublish1.Visible = True
                End If
            End If

            If My.Settings.AllowPublish = False Then
                Me.btnPublish1.Visible = False
                Me.CSPublish2.Visible = False
                Me.btnPublish.Visible = False
            Else
                Me.CSPublish1.Visible = True
            End If

            ' The order buttons are set both ways here because they are not in the initial hide
            ' list. With no site URL they keep whatever state they had.
            If My.Settings.AllowOrders = False Then
                Me.btnOrder.Visible = False
                Me.btnOrder2.Visible = False
                Me.btnOrder3.Visible = False
            Else
                Me.btnOrder.Visible = True
                Me.btnOrder2.Visible = True
                Me.btnOrder3.Visible = True

            End If
        End If


    End Sub
    Private Sub CSSendEmail_Load(ByVal sender As System.Object, ByVal e As RibbonUIEventArgs) Handles MyBase.Load
        ' An empty primary URL usually means the settings file is fresh, so an upgrade from stored
        ' settings is attempted before visibility is worked out. Any failure is ignored so the
        ' ribbon still loads.
        Try
            If My.Settings.WebsiteURL.Length = 0 Then
                GetUpgradeSettings()
            End If
        Catch ex As Exception

        End Try
        SetVisible()
    End Sub
    ''' <summary>
    ''' Loads the primary site's credentials, tries an upgrade if only placeholders or no URL are
    ''' present, then counts extra https sites and lets the user pick one when there are more.
    ''' Picking a site changes WSURL only; the credentials stay those of the primary site.
    ''' </summary>
    Public Sub GetSiteSettings()
        Dim sURL_Count As Integer
        Try

            If My.Settings.UserName IsNot Nothing Then
                WSUsername = My.Settings.UserName
                WSPassword = My.Settings.Password
                If My.Settings.passencrypted = True Then
                    Dim Encrypt As New CS_Encryption
                    WSPassword = Encrypt.CSDecrypt(WSPassword)
                End If
                WSURL = My.Settings.WebsiteURL
            End If

            Try
                ' And binds tighter than Or, so this reads as (both placeholders) Or (empty URL).
                ' The placeholder pair is exactly what ShowPublish and ShowOrder write for empty
                ' settings.
                If WSUsername = "USERNAME" And WSPassword = "PASSWORD" Or WSURL.ToString.Length = 0 Then
                    GetUpgradeSettings()
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try


        ''Check for multiple URLS
        sURL_Count = 1
        Try

            If My.Settings.WebsiteURL2.ToString.Length > 0 Then
                If My.Settings.WebsiteURL2.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If
            If My.Settings.WebsiteURL3.ToString.Length > 0 Then
                If My.Settings.WebsiteURL3.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If
            If My.Settings.WebsiteURL4.ToString.Length > 0 Then
                If My.Settings.WebsiteURL4.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If

            If My.Settings.WebsiteURL5.ToString.Length > 0 Then
                If My.Settings.WebsiteURL5.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If

            If My.Settings.WebsiteURL6.ToString.Length > 0 Then
                If My.Settings.WebsiteURL6.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If
            If My.Settings.WebsiteURL7.ToString.Length > 0 Then
                If My.Settings.WebsiteURL7.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If
            If My.Settings.WebsiteURL8.ToString.Length > 0 Then
                If My.Settings.WebsiteURL8.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If
            If My.Settings.WebsiteURL9.ToString.Length > 0 Then
                If My.Settings.WebsiteURL9.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If
            If My.Settings.WebsiteURL10.ToString.Length > 0 Then
                If My.Settings.WebsiteURL10.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
            End If


            If sURL_Count = 1 Then
                WSURL = My.Settings.WebsiteURL
            Else
                Dim Select_Website As New Select_Website
                Select_Website.ShowDialog()
                Dim SelectedSite As String = Select_Website.SelectedSite
                ' An empty choice, such as a cancelled picker, keeps the WSURL set above.
                If SelectedSite.Length > 0 Then
                    WSURL = SelectedSite
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub GetUpgradeSettings()
        Try


            ' Upgrade copies values from a previous application version's settings into the
            ' current ones. The result is saved only when a non-empty user name came across, so an
            ' empty upgrade is not persisted.
            My.Settings.Upgrade()
            If Not My.Settings.UserName Is Nothing Then
                If My.Settings.UserName.ToString.Length > 0 Then
                    WSUsername = My.Settings.UserName
                    WSPassword = My.Settings.Password
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    If Not My.Settings.WebsiteURL Is Nothing Then WSURL = My.Settings.WebsiteURL
                    My.Settings.Save()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cb_SendMiveNix_Click(sender As Object, e As RibbonControlEventArgs) Handles cb_SendMiveNix.Click

        ' Both flags follow the checkbox before any dialog opens, so they already reflect the
        ' user's click even if the dialog is later cancelled.
        CSEMail = Me.cb_SendMiveNix.Checked
        CSEmail_CSEmail = Me.cb_SendMiveNix.Checked.ToString
        If Me.cb_SendMiveNix.Checked = True Then
            ' This may open the site picker, and runs before the snapshot so WSURL is settled for
            ' the setup dialog.
            GetSiteSettings()

            ' OE_Set is raised before the context is tested, so the snapshot counts as taken even
            ' when the click came from something other than a mail inspector, and the OE_ fields
            ' then stay empty.
            If OE_Set = False Then
                OE_Set = True
                If TypeOf e.Control.Context Is Microsoft.Office.Interop.Outlook.Inspector Then

                    Dim oInsp As Microsoft.Office.Interop.Outlook.Inspector = e.Control.Context
                    ' TryCast gives Nothing for a non-mail item, which is why every use is behind
                    ' the TypeOf test on the next line.
                    Dim oItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(oInsp.CurrentItem, Microsoft.Office.Interop.Outlook.MailItem)
                    If TypeOf oInsp.CurrentItem Is Microsoft.Office.Interop.Outlook.MailItem Then
                        CSEmail_CheckTLS = "True"
                        CSEmail_CSEmail = "True"
                        OE_Subject = oItem.Subject
                        OE_Body = oItem.HTMLBody

                        ' Attachments used as inline images appear in the HTML as cid:filename.
                        ' For example, a body containing cid:logo.png keeps logo.png out of the
                        ' list, so only real file attachments are snapshotted.
                        For Each Att In oItem.Attachments
                            If oItem.HTMLBody.ToLower().Contains("cid:" & Att.FileName.ToLower()) = False Then
                                If OE_Attachments.Length > 0 Then OE_Attachments &= ";"
                                OE_Attachments += Att.filename
                            End If

                        Next

                        For Each Recip As Outlook.Recipient In oItem.Recipients
                            Dim ResEmail As String = ""
                            ' When no SMTP-like address is found, an empty result falls back to
                            ' the recipient's display name.
                            ResEmail = Globals.ThisAddIn.GetSMTPAddressForRecipient(Recip)
                            If ResEmail.Length = 0 Then ResEmail = Recip.Name

                            ' CC and BCC recipients go to their own lists and all others to the To
                            ' list. A recipient with no SMTP address is recorded by its display name.
                            If Recip.Type = Outlook.OlMailRecipientType.olCC And ResEmail.Length > 0 Then
                                If OE_RecipCC.Length > 0 Then OE_RecipCC &= ";"
                                OE_RecipCC &= ResEmail
                            ElseIf Recip.Type = Outlook.OlMailRecipientType.olBCC And ResEmail.Length > 0 Then
                                If OE_RecipBCC.Length > 0 Then OE_RecipBCC &= ";"
                                OE_RecipBCC &= ResEmail
                            Else
                                If OE_RecipTo.Length > 0 Then OE_RecipTo &= ";"
                                OE_RecipTo &= ResEmail
                            End If
                        Next
                    End If
                End If
            Else

                ' The restore path clears the previous link, because the setup dialog that follows
                ' chooses a new one.
                CSEmail_ClosingId = ""
                CSEmail_FileNbr = ""
                CSEmail_AttachedDocs = ""
                If TypeOf e.Control.Context Is Microsoft.Office.Interop.Outlook.Inspector Then
                    Dim oInsp As Microsoft.Office.Interop.Outlook.Inspector = e.Control.Context
                    Dim oItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(oInsp.CurrentItem, Microsoft.Office.Interop.Outlook.MailItem)
                    If TypeOf oInsp.CurrentItem Is Microsoft.Office.Interop.Outlook.MailItem Then

                        Try
                            ' Subject and body go back to the snapshot. The format is forced to
                            ' HTML because OE_Body was taken from HTMLBody.
                            oItem.Subject = OE_Subject
                            oItem.HTMLBody = OE_Body
                            oItem.BodyFormat = Outlook.OlBodyFormat.olFormatHTML
                            CSEmail_CSEmail = "True"
                            CSEmail_CheckTLS = "True"

                            ' Removing an attachment shifts the 1-based indexes and breaks the
                            ' running For Each. So after each removal the scan restarts from index
                            ' 1. For example, with three attachments where the second is new,
                            ' index 2 is removed and the remaining two are scanned again.
                            Dim boolRestart As Boolean = True
                            While boolRestart
                                Dim I As Integer = 0
                                boolRestart = False
                                For Each Att In oItem.Attachments
                                    I = I + 1
                                    If oItem.HTMLBody.ToLower().Contains("cid:" & Att.FileName.ToLower()) = False Then
                                        ' Array.IndexOf uses exact, case-sensitive equality,
                                        ' unlike the = operator under Option Compare Text. An
                                        ' attachment is kept if it is inline or if its name is
                                        ' exactly in the snapshot list.
                                        If Array.IndexOf(OE_Attachments.Split(";"c), CStr(Att.FileName)) = -1 Then
                                            oItem.Attachments.Remove(I)
                                            boolRestart = True
                                            Exit For
                                        End If
                                    End If
                                Next
                            End While


                            ' Recipients is 1-based, so removing index 1 until the count reaches
                            ' zero empties the list.
                            While oItem.Recipients.Count() > 0
                                oItem.Recipients.Remove(1)
                            End While

                            ' Empty pieces are skipped, including the single empty piece that
                            ' Split returns for an empty list.
                            Dim aRecTo() As String = OE_RecipTo.Split(";")
                            For Each R In aRecTo
                                If R.Length > 0 Then oItem.Recipients.Add(R)
                            Next


                            Dim aRecCC() As String = OE_RecipCC.Split(";")
                            For Each R In aRecCC
                                ' Recipients.Add returns the new Recipient, so its type can be set
                                ' in the same statement.
                                If R.Length > 0 Then oItem.Recipients.Add(R).Type = Outlook.OlMailRecipientType.olCC
                            Next

                            Dim aRecBCC() As String = OE_RecipBCC.Split(";")
                            For Each R In aRecBCC
                                If R.Length > 0 Then oItem.Recipients.Add(R).Type = Outlook.OlMailRecipientType.olBCC
                            Next

                        Catch ex As Exception
                            ' The message box appears only when WebsiteName is "debug" in any
                            ' case. Every failure is reported through ErrorNotify either way.
                            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Settings (2) Error Occured: " & ex.Message)
                            Dim ErrNotify As New ErrorNotify
                            ErrNotify.SendError(ex, "")
                        End Try

                    End If
                End If
            End If

            ' The dialog receives the chosen site and the snapshot's subject and body, not the
            ' current mail contents.
            Dim CS_SetupEmail As New CS_SetupEmail
            CS_SetupEmail.SiteURL = WSURL

            Try
                If Not OE_Subject Is Nothing Then CS_SetupEmail.CurMailSubect = OE_Subject
                If Not OE_Body Is Nothing Then CS_SetupEmail.CurMailBody = OE_Body
            Catch ex As Exception

            End Try


            Try
                Dim iAppWidth As Integer

                ' ActiveWindow may be an Explorer or an Inspector, so the Object is late bound and
                ' Width/Height are resolved at run time. A failure leaves the dialog at its own
                ' size.
                Dim oWin As Object = Globals.ThisAddIn.Application.ActiveWindow()
                iAppWidth = oWin.Width
                ' The dialog is grown to 80 percent of the active Outlook window but never shrunk.
                ' For example, a 1500x1000 window gives 1200x800. The Double result is rounded
                ' when stored as Integer, so 1001 × 0.8 = 800.8 becomes 801.
                iAppWidth = iAppWidth * 0.8
                Dim iAppHeight As Integer = oWin.Height
                iAppHeight = iAppHeight * 0.8
                If iAppWidth > CS_SetupEmail.Width Then CS_SetupEmail.Width = iAppWidth
                If iAppHeight > CS_SetupEmail.Height Then CS_SetupEmail.Height = iAppHeight
            Catch ex As Exception
                If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Error Occured: " & ex.Message)
                Dim ErrNotify As New ErrorNotify
                ErrNotify.SendError(ex, "")
            End Try


            ' OK turns TLS checking on and applies the chosen closing. Any other result unchecks
            ' MiveNix Email.
            If CS_SetupEmail.ShowDialog = DialogResult.OK Then
                Me.cb_MiveNix_TLS.Checked = True
                SetEmailSettings(CS_SetupEmail, e)
            Else
                ' A cancelled dialog only unchecks the box. The mail keeps the snapshot contents
                ' restored above.
                Me.cb_SendMiveNix.Checked = False
            End If
        Else
            ' Unchecking disables the file button and clears the link id. The mail's subject,
            ' body, attachments and recipients are left as they are.
            Me.btnFile.Enabled = False
            Me.btnFile.Label = "Not Publishing"
            If TypeOf e.Control.Context Is Microsoft.Office.Interop.Outlook.Inspector Then
                Dim oInsp As Microsoft.Office.Interop.Outlook.Inspector = e.Control.Context
                Dim oItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(oInsp.CurrentItem, Microsoft.Office.Interop.Outlook.MailItem)
                If TypeOf oInsp.CurrentItem Is Microsoft.Office.Interop.Outlook.MailItem Then
                    CSEmail_ClosingId = ""
                    CSEmail_CSEmail = "False"
                    ' The TLS flag keeps the checkbox's current value rather than being forced.
                    CSEmail_CheckTLS = Me.cb_MiveNix_TLS.Checked.ToString
                End If
            End If
            Me.CS_Email.Visible = True
            ' Invalidate makes Office query the ribbon control states again, so the visibility
            ' change takes effect.
            Me.RibbonUI.Invalidate()
        End If


    End Sub
    ''' <summary>
    ''' Places AddBodyHTML just after the opening body tag, or in front of everything when no such
    ''' tag is found. For "&lt;html&gt;&lt;body class=x&gt;Hi&lt;/body&gt;", "&lt;body" is at 7 and
    ''' the search for "&gt;" starts at 12 and finds it at 20. The first 20 characters, then the new
    ''' HTML, then "Hi&lt;/body&gt;" are joined.
    ''' </summary>
    Public Function InsertBodyHTML(AddBodyHTML As String, CurrentBodyHTML As String) As String

        Dim bIns As Boolean = False
        Try
            Dim iStartPos As Integer = 0
            Dim iEndPos As Integer = 0
            ' vbTextCompare makes the tag match case-insensitive, so <BODY> is also found. When
            ' the tag is absent, iStartPos is 0 and the position test below rejects it.
            iStartPos = InStr(1, CurrentBodyHTML, "<body", vbTextCompare)
            iEndPos = InStr(iStartPos + 5, CurrentBodyHTML, ">", vbTextCompare)
            If iStartPos > 0 And iEndPos > iStartPos Then
                Dim NewBody As String = Mid(CurrentBodyHTML, 1, iEndPos)
                Dim OldBody As String = Mid(CurrentBodyHTML, iEndPos + 1)
                InsertBodyHTML = NewBody & AddBodyHTML & OldBody
                bIns = True
            Else
                InsertBodyHTML = AddBodyHTML & CurrentBodyHTML
                bIns = True
            End If
        Catch ex As Exception
            ' A failure sets an empty result, but bIns is still False. The second block then falls
            ' back to prepending.
            InsertBodyHTML = ""
            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Insert Body: " & ex.Message)
            Dim ErrNotify As New ErrorNotify
            ErrNotify.SendError(ex, "")
        End Try
        Try
            ' This runs only when the first block failed. The function returns empty only when
            ' this fallback fails too, and SetEmailSettings treats empty as "leave the body
            ' alone".
            If bIns = False Then InsertBodyHTML = AddBodyHTML & CurrentBodyHTML
        Catch ex As Exception
            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Insert Body 2: " & ex.Message)
            InsertBodyHTML = ""
            Dim ErrNotify As New ErrorNotify
            ErrNotify.SendError(ex, "")
        End Try


    End Function
    ''' <summary>
    ''' Applies a confirmed setup dialog to the message: link fields, template text, subject,
    ''' checked documents and party recipients. A dialog with no file number unchecks MiveNix Email
    ''' and changes nothing else except disabling the file-number button.
    ''' </summary>
    Public Sub SetEmailSettings(ByRef CS_SetupEmail As CS_SetupEmail, ByVal e As RibbonControlEventArgs)
        ' The file button stays disabled unless a link is actually recorded below.
        Me.btnFile.Enabled = False
        If CS_SetupEmail.FileNbr.Length > 0 Then
            If TypeOf e.Control.Context Is Microsoft.Office.Interop.Outlook.Inspector Then
                Dim oInsp As Microsoft.Office.Interop.Outlook.Inspector = e.Control.Context
                If TypeOf oInsp.CurrentItem Is Microsoft.Office.Interop.Outlook.MailItem Then
                    Dim oItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(oInsp.CurrentItem, Microsoft.Office.Interop.Outlook.MailItem)
                    ' These fields record the link. CSEmail_MiveNix takes WSURL as chosen for this
                    ' session.
                    CSEmail_CheckTLS = "True"
                    CSEmail_CSEmail = "True"
                    CSEmail_ClosingId = CS_SetupEmail.Selected_Closing_id
                    CSEmail_FileNbr = CS_SetupEmail.FileNbr
                    CSEmail_MiveNix = WSURL
                    btnFile.Label = CS_SetupEmail.FileNbr
                    Me.btnFile.Enabled = True

                    Dim sEmailBody As String = ""
                    Dim sEmailSubject As String = ""

                    If CS_SetupEmail.EMailBody.Length > 0 Or CS_SetupEmail.EmailSubject.Length > 0 Then
                        If CS_SetupEmail.EMailBody.Length > 0 Then sEmailBody = CS_SetupEmail.EMailBody
                        If CS_SetupEmail.EmailSubject.Length > 0 Then sEmailSubject = CS_SetupEmail.EmailSubject
                    End If

                    ' The missing-merge dialog opens at the setup dialog's position, sized to its
                    ' table plus a 20-pixel margin. Only OK runs FillData. A cancel keeps the
                    ' template text with its gaps unfilled.
                    If CS_SetupEmail.MisssingMerge = True Then
                        Dim EmailTemplateMissingFill As New EmailTemplateMissingFill
                        EmailTemplateMissingFill.Top = CS_SetupEmail.Top
                        EmailTemplateMissingFill.Left = CS_SetupEmail.Left
                        EmailTemplateMissingFill.MailSubject = sEmailSubject
                        EmailTemplateMissingFill.MailBody = sEmailBody

                        EmailTemplateMissingFill.SetMissing(CS_SetupEmail.MissingMergeDS)
                        EmailTemplateMissingFill.Height = EmailTemplateMissingFill.GetTableSizeh + 20
                        EmailTemplateMissingFill.Width = EmailTemplateMissingFill.GetTableSizew + 20

                        If EmailTemplateMissingFill.ShowDialog = DialogResult.OK Then
                            EmailTemplateMissingFill.FillData()
                            sEmailBody = EmailTemplateMissingFill.MailBody
                            sEmailSubject = EmailTemplateMissingFill.MailSubject
                        End If
                    End If

                    If sEmailBody.Length > 0 Then
                        ' The template body is inserted after the mail's body tag, so existing
                        ' content follows it. An empty return leaves HTMLBody unchanged.
                        Dim sHTML As String = InsertBodyHTML(sEmailBody, oItem.HTMLBody)
                        If sHTML.Length > 0 Then
                            oItem.HTMLBody = sHTML
                        End If
                    End If
                    Dim CompSubject As String = ""
                    Try
                        ' Reading Subject is guarded, so a failure leaves CompSubject empty and
                        ' the mail is treated as having no subject.
                        If Not oItem.Subject Is Nothing Then CompSubject = oItem.Subject.ToString
                    Catch ex As Exception

                    End Try
                    ' An existing subject is never replaced. With none, the template subject is
                    ' used. If there is also no dialog subject, the file number becomes the
                    ' subject. When a dialog subject existed but filling left it empty, the
                    ' subject stays blank.
                    If sEmailSubject.Length > 0 And CompSubject.Length = 0 Then
                        oItem.Subject = sEmailSubject
                    ElseIf CompSubject.Length = 0 And CS_SetupEmail.EmailSubject.Length = 0 Then
                        oItem.Subject = CS_SetupEmail.FileNbr
                    End If

                    CSEmail_Template_id = CS_SetupEmail.Email_Template_id
                    If CS_SetupEmail.CompletedTasks.Length > 0 Then
                        CSEmail_CompleteTasks = CS_SetupEmail.CompletedTasks
                    Else
                        CSEmail_CompleteTasks = ""
                    End If

                    ' Only rows with SelectDoc = 1 whose file exists under FileDirectory are
                    ' attached and recorded. Missing files are skipped without a message.
                    Dim sAttachDocs As String = ""
                    For Each Row In CS_SetupEmail.OutlookDataDS.Tables("Documents").Rows
                        If Row("SelectDoc") = 1 Then
                            Dim Attach As String = CS_SetupEmail.FileDirectory & "\" & Row("LocalFile")
                            If File.Exists(Attach) Then
                                oItem.Attachments.Add(Attach)
                                If sAttachDocs.Length > 0 Then sAttachDocs &= ";"
                                sAttachDocs &= Row("CS_Document_Id").ToString & "|" & Row("LocalFile").ToString
                            End If
                        End If
                    Next
                    ' When nothing was attached, the previous value is kept. The restore paths
                    ' clear it beforehand.
                    If sAttachDocs.Length > 0 Then CSEmail_AttachedDocs = sAttachDocs
                    ' The download folder and everything in it are removed after all attachments
                    ' have been added.
                    If Directory.Exists(CS_SetupEmail.FileDirectory) Then Directory.Delete(CS_SetupEmail.FileDirectory, True)


                    ' Each party row can add a To and a CC recipient. Duplicates are detected
                    ' against the display name, the address and the address entry's address, all
                    ' case-insensitive under Option Compare Text. A party flagged for both To and
                    ' CC therefore ends up as To only, because the CC check finds it already
                    ' present.
                    For Each Recip As System.Data.DataRow In CS_SetupEmail.OutlookDataDS.Tables("Parties").Rows
                        Try

                            If Recip("Recp_To") = 1 Then
                                Dim RecipEmail As String = Recip("Email").ToString
                                Dim bExists As Boolean = False
                                For Each R As Outlook.Recipient In oItem.Recipients
                                    ' A recipient whose properties throw, such as one without an
                                    ' address entry, is simply skipped in the duplicate check.
                                    Try
                                        If R.Name = RecipEmail Then bExists = True
                                        If R.Address = RecipEmail Then bExists = True
                                        If R.AddressEntry.Address = RecipEmail Then bExists = True

                                    Catch ex As Exception

                                    End Try
                                Next
                                If bExists = False Then oItem.Recipients.Add(RecipEmail)
                            End If
                        Catch ex As Exception
                            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Email Set (570): " & ex.Message)
                            Dim ErrNotify As New ErrorNotify
                            ErrNotify.SendError(ex, "")
                        End Try
                        Try
                            If Recip("Recp_CC") = 1 Then
                                Dim RecipEmail As String = Recip("Email").ToString
                                Dim bExists As Boolean = False
                                For Each R As Outlook.Recipient In oItem.Recipients
                                    Try
                                        If R.Name = RecipEmail Then bExists = True
                                        If R.Address = RecipEmail Then bExists = True
                                        If R.AddressEntry.Address = RecipEmail Then bExists = True

                                    Catch ex As Exception

                                    End Try
                                Next
                                If bExists = False Then oItem.Recipients.Add(RecipEmail).Type = Outlook.OlMailRecipientType.olCC
                            End If
                        Catch ex As Exception
                            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Email Set (595): " & ex.Message)
                            Dim ErrNotify As New ErrorNotify
                            ErrNotify.SendError(ex, "")
                        End Try
                    Next
                    Try
                        If CS_SetupEmail.AdditionalEmails.Length > 0 Then
                            ' Extra addresses are split on ";" without trimming and added as To
                            ' recipients unless already present. A failure stops the remaining
                            ' extras but is reported.
                            Dim aAddEm As String() = CS_SetupEmail.AdditionalEmails.Split(";")
                            For Each RecipEmail In aAddEm
                                Dim bExists As Boolean = False
                                For Each R As Outlook.Recipient In oItem.Recipients
                                    Try
                                        If R.Name = RecipEmail Then bExists = True
                                        If R.Address = RecipEmail Then bExists = True
                                        If R.AddressEntry.Address = RecipEmail Then bExists = True

                                    Catch ex As Exception

                                    End Try
                                Next
                                If bExists = False Then oItem.Recipients.Add(RecipEmail)
                            Next
                        End If
                    Catch ex As Exception
                        If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Email Set (621): " & ex.Message)
                        Dim ErrNotify As New ErrorNotify
                        ErrNotify.SendError(ex, "")
                    End Try

                    Dim Recipients As Outlook.Recipients = oItem.Recipients
                    ' ResolveAll returns False when any recipient stays unresolved. Unresolved
                    ' recipients are left on the message.
                    If Recipients.ResolveAll() = False Then
                        For Each Recip As Outlook.Recipient In Recipients
                            Dim bR As Boolean = Recip.Resolved
                        Next
                    End If

                End If

            End If
        Else
            Me.cb_SendMiveNix.Checked = False
        End If
    End Sub

    Private Sub cb_MiveNix_TLS_Click(sender As Object, e As RibbonControlEventArgs) Handles cb_MiveNix_TLS.Click
        ' Keeps the Boolean and string forms of the TLS flag in step with the checkbox.
        CheckTLS = Me.cb_MiveNix_TLS.Checked
        CSEmail_CheckTLS = Me.cb_MiveNix_TLS.Checked.ToString

    End Sub
    ''' <summary>
    ''' Looks SiteURL up across the ten site slots in order and loads the first matching slot's user
    ''' name and password, decrypted when passencrypted is set. The flag is shared by all slots.
    ''' Matching uses = under Option Compare Text, so case is ignored. With no match, WSURL and the
    ''' credentials keep their previous values. A slot whose setting read throws is skipped.
    ''' </summary>
    Public Sub SetSite(ByVal SiteURL As String)
        Try
            If My.Settings.WebsiteURL.Length > 0 Then
                If My.Settings.WebsiteURL.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName
                    WSPassword = My.Settings.Password
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            If My.Settings.WebsiteURL2.Length > 0 Then
                If My.Settings.WebsiteURL2.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName2
                    WSPassword = My.Settings.Password2
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL2
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL3.Length > 0 Then
                If My.Settings.WebsiteURL3.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName3
                    WSPassword = My.Settings.Password3
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL3
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL4.Length > 0 Then
                If My.Settings.WebsiteURL4.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName4
                    WSPassword = My.Settings.Password4
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL4
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL5.Length > 0 Then
                If My.Settings.WebsiteURL5.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName5
                    WSPassword = My.Settings.Password5
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL5
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL6.Length > 0 Then
                If My.Settings.WebsiteURL6.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName6
                    WSPassword = My.Settings.Password6
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL6
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL7.Length > 0 Then
                If My.Settings.WebsiteURL7.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName7
                    WSPassword = My.Settings.Password7
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL7
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL8.Length > 0 Then
                If My.Settings.WebsiteURL8.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName8
                    WSPassword = My.Settings.Password8
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL8
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL9.Length > 0 Then
                If My.Settings.WebsiteURL9.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName9
                    WSPassword = My.Settings.Password9
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL9
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL10.Length > 0 Then
                If My.Settings.WebsiteURL10.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName10
                    WSPassword = My.Settings.Password10
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        WSPassword = Encrypt.CSDecrypt(WSPassword)
                    End If
                    WSURL = My.Settings.WebsiteURL10
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Reopens the setup dialog on the linked closing, and does nothing unless CSEmail_ClosingId is
    ''' a positive number. OK reapplies the settings and checks MiveNix Email again.
    ''' </summary>
    Private Sub btnFile_Click(sender As Object, e As RibbonControlEventArgs) Handles btnFile.Click
        Dim iClosing_id As Integer = 0
        ' Non-numeric or empty ids leave iClosing_id at 0, so the click does nothing. "42"
        ' converts to 42 and proceeds.
        If IsNumeric(CSEmail_ClosingId) Then iClosing_id = CSEmail_ClosingId
        If iClosing_id > 0 Then
            Dim Closing As New CS_SetupEmail

            Closing.SiteURL = WSURL
            Closing.FileNbr = CSEmail_FileNbr
            ' Both the selected and the current closing id are set, so the dialog opens positioned
            ' on the linked closing.
            Closing.Selected_Closing_id = iClosing_id
            Closing.Closing_id = iClosing_id

            ' The mail goes back to its snapshot first, as on the checkbox path, so the earlier
            ' link's template text, documents and parties are not added a second time.
            If Closing.ShowDialog = DialogResult.OK Then
                ' The null-conditional chain yields Nothing when the context is not an inspector
                ' or the item is not mail. In that case the restore is skipped.
                Dim oItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(TryCast(e.Control.Context, Microsoft.Office.Interop.Outlook.Inspector)?.CurrentItem, Microsoft.Office.Interop.Outlook.MailItem)
                If oItem IsNot Nothing Then
                    CSEmail_AttachedDocs = ""
                    oItem.Subject = OE_Subject
                    oItem.HTMLBody = OE_Body
                    ' Walking backwards means a removal only shifts indexes that have already been
                    ' visited. For example, with three attachments, removing 3 and then 1 stays
                    ' valid.
                    For I As Integer = oItem.Attachments.Count To 1 Step -1
                        Dim sName As String = oItem.Attachments(I).FileName
                        If oItem.HTMLBody.ToLower().Contains("cid:" & sName.ToLower()) = False And Array.IndexOf(OE_Attachments.Split(";"c), sName) = -1 Then oItem.Attachments.Remove(I)
                    Next
                    While oItem.Recipients.Count() > 0
                        oItem.Recipients.Remove(1)
                    End While
                    For Each R In OE_RecipTo.Split(";")
                        If R.Length > 0 Then oItem.Recipients.Add(R)
                    Next
                    For Each R In OE_RecipCC.Split(";")
                        If R.Length > 0 Then oItem.Recipients.Add(R).Type = Outlook.OlMailRecipientType.olCC
                    Next
                    For Each R In OE_RecipBCC.Split(";")
                        If R.Length > 0 Then oItem.Recipients.Add(R).Type = Outlook.OlMailRecipientType.olBCC
                    Next
                End If
                SetEmailSettings(Closing, e)
                ' The checkbox is set checked after applying, whatever SetEmailSettings did to it.
                Me.cb_SendMiveNix.Checked = True
            End If
        End If
    End Sub
    Public Sub ShowSettings()
        Dim Settings As New CS_Settings
        ' The settings dialog is modal, so SetVisible runs only after it closes and then reflects
        ' any changed permissions or URLs.
        Settings.ShowDialog()
        SetVisible()
    End Sub
    Private Sub btnSettings_Click(sender As Object, e As RibbonControlEventArgs)
        ShowSettings()

    End Sub

    Private Sub Button1_Click(sender As Object, e As RibbonControlEventArgs)

        ShowPublish()

    End Sub

    Private Sub Button3_Click(sender As Object, e As RibbonControlEventArgs)
        ShowPublish()
    End Sub

    Private Sub Button2_Click(sender As Object, e As RibbonControlEventArgs)
        ShowPublish()

    End Sub
    Public Sub ShowPublish()
        Try

            ' Empty settings are seeded with placeholders and saved, and GetSiteSettings later
            ' recognises that pair. A Nothing setting makes .Length throw, and the outer Try then
            ' ends the method without opening any dialog.
            Dim sUsername As String = My.Settings.UserName
            Dim sPassword As String = My.Settings.Password
            If My.Settings.passencrypted = True Then
                Dim Encrypt As New CS_Encryption
                sPassword = Encrypt.CSDecrypt(sPassword)
            End If
            Dim sURL As String = My.Settings.WebsiteURL
            Dim TempDir As String = My.Settings.TempDir
            Dim bSave As Boolean = False
            If sUsername.Length = 0 Then
                My.Settings.UserName = "USERNAME"
                bSave = True
            End If
            If sPassword.Length = 0 Then
                My.Settings.Password = "PASSWORD"
                bSave = True
            End If
            If sURL.Length = 0 Then
                My.Settings.WebsiteURL = "https://"
                bSave = True
            End If
            If TempDir.Length = 0 Then
                My.Settings.TempDir = "C:\CS_Temp"
                bSave = True
            End If
            If bSave = True Then
                My.Settings.Save()
            End If

            Dim sURL_Count As Integer = 1
            Try


                If My.Settings.WebsiteURL2.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL2.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL3.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL3.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL4.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL4.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL5.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL5.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL6.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL6.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL7.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL7.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL8.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL8.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL9.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL9.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL10.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL10.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
            Catch ex As Exception

            End Try

            Dim oExp As Microsoft.Office.Interop.Outlook.Explorer
            Dim oSel As Microsoft.Office.Interop.Outlook.Selection
            oExp = Globals.ThisAddIn.Application.ActiveExplorer
            If oExp IsNot Nothing Then oSel = oExp.Selection
            ' TypeName gives the COM class name. An active inspector supplies its current item,
            ' and otherwise the explorer's selection is used.
            If TypeName(Globals.ThisAddIn.Application.ActiveWindow) = "Inspector" Then
                Dim obj As Object = Globals.ThisAddIn.Application.ActiveInspector.CurrentItem
                If TypeOf obj Is Microsoft.Office.Interop.Outlook.MailItem Then

                    Dim mItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)

                    ' With one site, Publish opens on the default site. Otherwise the picker
                    ' chooses the site and the title becomes "Publish: " plus the site name. An
                    ' empty choice opens nothing.
                    If sURL_Count = 1 Then
                        Dim Publish As New Publish
                        Publish.CurMail = mItem
                        Publish.ShowDialog()
                    Else
                        Dim Select_Website As New Select_Website
                        Select_Website.ShowDialog()
                        Dim SelectedSite As String = Select_Website.SelectedSite
                        Dim sTempName As String = "Publish: " & Select_Website.SelectedSiteName

                        If SelectedSite.Length > 0 Then
                            Dim Publish As New Publish
                            Publish.SetWebsite = SelectedSite
                            Publish.Text = sTempName
                            Publish.CurMail = mItem
                            Publish.ShowDialog()
                        End If
                    End If
                End If
            Else

                ' Any count other than one, including none selected, shows the single-item
                ' message.
                If oSel.Count = 1 Then
                    Dim obj As Object = oExp.Selection().Item(1)
                    If TypeOf obj Is Microsoft.Office.Interop.Outlook.MailItem Then
                        If sURL_Count = 1 Then
                            Dim Publish As New Publish
                            Dim mItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)
                            Publish.CurMail = mItem
                            Publish.ShowDialog()
                        Else
                            Dim Select_Website As New Select_Website
                            Select_Website.ShowDialog()
                            Dim SelectedSite As String = Select_Website.SelectedSite
                            Dim sTempName As String = "Publish: " & Select_Website.SelectedSiteName
                            If SelectedSite.Length > 0 Then
                                Dim Publish As New Publish
                                Publish.SetWebsite = SelectedSite
                                Publish.Text = sTempName
                                Dim mItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)
                                Publish.CurMail = mItem
                                Publish.ShowDialog()
                            End If
                        End If


                    End If
                Else
                    MsgBox("Multiple Mail Items Selected.  CS Outlook Add-in requires only one mail item selected.")
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Tries five sources in order and returns the first that contains both "@" and ".": the MAPI
    ''' SMTP property, the Exchange user's primary SMTP address, the address entry's address, the
    ''' recipient's address, and the display name. An Exchange-style address without "@" falls
    ''' through to later sources. The result is empty when none match.
    ''' </summary>
    Public Function GetSMTPAddressForRecipient(Recpient As Microsoft.Office.Interop.Outlook.Recipient) As String
        GetSMTPAddressForRecipient = ""
        Const PR_SMTP_ADDRESS As String = "http://schemas.microsoft.com/mapi/proptag/0x39FE001E"
        Try
            ' PropertyAccessor.GetProperty reads the property named by the schema string above. It
            ' throws when the property is absent, which moves on to the next source.
            Dim SMTP_Name As String = Recpient.PropertyAccessor.GetProperty(PR_SMTP_ADDRESS).ToString
            If SMTP_Name.Contains("@") = True And SMTP_Name.Contains(".") = True Then
                GetSMTPAddressForRecipient = SMTP_Name
                Exit Function
            End If
        Catch ex As Exception

        End Try

        Try
            ' GetExchangeUser returns Nothing for non-Exchange entries, so reading
            ' PrimarySmtpAddress throws and falls through.
            If Recpient.AddressEntry.GetExchangeUser().PrimarySmtpAddress.ToString.Contains("@") = True And Recpient.AddressEntry.GetExchangeUser().PrimarySmtpAddress.ToString.Contains(".") = True Then
                GetSMTPAddressForRecipient = Recpient.AddressEntry.GetExchangeUser().PrimarySmtpAddress
                Exit Function
            End If
        Catch ex As Exception

        End Try
        Try
            If Recpient.AddressEntry.Address.ToString.Contains("@") = True And Recpient.AddressEntry.Address.ToString.Contains(".") = True Then
                GetSMTPAddressForRecipient = Recpient.AddressEntry.Address
                Exit Function
            End If
        Catch ex As Exception

        End Try
        Try
            If Recpient.Address.ToString.Contains("@") = True And Recpient.Address.ToString.Contains(".") = True Then
                GetSMTPAddressForRecipient = Recpient.Address
                Exit Function
            End If
        Catch ex As Exception

        End Try
        Try
            If Recpient.Name.ToString.Contains("@") = True And Recpient.Name.ToString.Contains(".") = True Then
                GetSMTPAddressForRecipient = Recpient.Name
                Exit Function
            End If
        Catch ex As Exception

        End Try
    End Function

    Private Sub bntContactLookup_Click(sender As Object, e As RibbonControlEventArgs) Handles bntContactLookup.Click
        ContactLookup()
    End Sub

    Private Sub bntContactLookup2_Click(sender As Object, e As RibbonControlEventArgs) Handles bntContactLookup2.Click
        ContactLookup()
    End Sub
    ''' <summary>
    ''' Takes the mail from the active inspector or the single explorer selection, works out the
    ''' sender's SMTP address, and checks the primary site's login through the web service. It then
    ''' shows the contact found, or the not-found form when there is no row or no stored
    ''' credentials.
    ''' </summary>
    Public Sub ContactLookup()
        Dim oMail1 As Microsoft.Office.Interop.Outlook.MailItem = Nothing
        Try
            Dim oExp As Microsoft.Office.Interop.Outlook.Explorer
            Dim oSel As Microsoft.Office.Interop.Outlook.Selection
            oExp = Globals.ThisAddIn.Application.ActiveExplorer
            If oExp IsNot Nothing Then oSel = oExp.Selection
            If TypeName(Globals.ThisAddIn.Application.ActiveWindow) = "Inspector" Then
                Dim obj As Object = Globals.ThisAddIn.Application.ActiveInspector.CurrentItem
                If TypeOf obj Is Microsoft.Office.Interop.Outlook.MailItem Then
                    oMail1 = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)
                End If
            Else

                If oSel.Count = 1 Then
                    Dim obj As Object = oExp.Selection().Item(1)
                    If TypeOf obj Is Microsoft.Office.Interop.Outlook.MailItem Then
                        oMail1 = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)
                    End If
                Else
                    MsgBox("Multiple Mail Items Selected.  CS Outlook Add-in Contact Lookup requires only one mail item selected.")
                End If
            End If
        Catch ex As Exception

        End Try
        Dim sMailAddress As String
        Try
            If Not oMail1 Is Nothing Then

                sMailAddress = oMail1.SenderEmailAddress
                Dim OL As New OutlookFunction
                Try
                    ' Exchange senders report their address type as EX, so their primary SMTP
                    ' address replaces the Exchange-style one.
                    If UCase(oMail1.SenderEmailType) = "EX" Then
                        sMailAddress = oMail1.Sender.GetExchangeUser().PrimarySmtpAddress
                    End If
                Catch ex As Exception

                End Try
                ' A second attempt covers Exchange-style addresses whose type was not reported as
                ' EX. The result is used only if it contains "@".
                If sMailAddress.ToUpper.Contains("/O=EXCHANGE") Then
                    Try
                        Dim sMail As String = oMail1.Sender.GetExchangeUser.PrimarySmtpAddress
                        If sMail.Contains("@") Then sMailAddress = sMail
                    Catch ex As Exception
                    End Try
                End If
                ' Without "@" in the address, no lookup or form happens at all.
                If sMailAddress.Contains("@") Then

                    Dim oWebsiteURL As String = My.Settings.WebsiteURL
                    Dim oUserName As String = My.Settings.UserName
                    Dim oPassword As String = My.Settings.Password
                    If My.Settings.passencrypted = True Then
                        Dim Encrypt As New CS_Encryption
                        oPassword = Encrypt.CSDecrypt(oPassword)
                    End If

                    If oWebsiteURL.Length > 0 And oUserName.Length > 0 And oPassword.Length > 0 Then

                        Dim CS_Outlook2019 As New CS_WebService.CS_Outlook2019
                        ' The service endpoint is the primary site URL with the service file name
                        ' appended, so WebsiteURL is expected to have no trailing slash.
                        CS_Outlook2019.Url = oWebsiteURL & "/CS_Outlook2019.asmx"

                        Dim sErr As String = ""
                        ' sErr is filled by reference with the service's failure reason.
                        Dim IsValiduser As Boolean = CS_Outlook2019.ckUserLogin(oUserName, oPassword, sErr)

                        If IsValiduser = False Then
                            If sErr = "pwd" Then
                                MsgBox("User account is invalid or not authorized - update your Addin account settings", 0 + 0, "Access Denied")
                            Else
                                MsgBox("User account is invalid or not authorized - update your Addin account settings", 0 + 0, "Access Denied")
                            End If
                        Else
                            Dim iRecOut As Integer = -1
                            Dim sErrOut As String = ""
                            Dim dtsReturned As New DataSet

                            ' iRecOut, sErrOut and dtsReturned are filled by reference. Only the
                            ' row count of the first returned table decides which form opens.
                            CS_Outlook2019.ContactLookup(oUserName, oPassword, sMailAddress, "", iRecOut, sErrOut, dtsReturned)

                            If dtsReturned.Tables(0).Rows.Count > 0 Then
                                Dim ContactLookup As New ContactLookup()
                                ContactLookup.SetFields(dtsReturned, oMail1)
                                ContactLookup.ShowDialog()
                            Else
                                Dim ContactLookupNotFound As New ContactLookupNotFound()
                                ContactLookupNotFound.SetLookupResult(sMailAddress)
                                ContactLookupNotFound.ShowDialog()

                            End If
                        End If

                    Else

                        ' Missing credentials skip the service and go straight to the not-found
                        ' form for the address.
                        Dim ContactLookupNotFound As New ContactLookupNotFound()
                        ContactLookupNotFound.SetLookupResult(sMailAddress)
                        ContactLookupNotFound.ShowDialog()

                    End If
                End If

            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_SenderID_Click(sender As Object, e As RibbonControlEventArgs) Handles btn_SenderID.Click
        ContactLookup()
    End Sub

    Private Sub btn_SendText_Click(sender As Object, e As RibbonControlEventArgs) Handles btn_SendText.Click
        SendText()
    End Sub

    Private Sub btn_TabMailSendText_1(sender As Object, e As RibbonControlEventArgs) Handles btn_TabMailSendText.Click
        SendText()
    End Sub
    ''' <summary>
    ''' Syncs the MiveNix flags, settles WSURL through GetSiteSettings, which may open the site
    ''' picker, and then opens the text form.
    ''' </summary>
    Public Sub SendText()
        CSEMail = Me.cb_SendMiveNix.Checked
        CSEmail_CSEmail = Me.cb_SendMiveNix.Checked.ToString
        GetSiteSettings()

        Dim frmSendText As New CS_SendText
        frmSendText.SiteURL = WSURL


        Try
            Dim iAppWidth As Integer

            Dim oWin As Object = Globals.ThisAddIn.Application.ActiveWindow()
            iAppWidth = oWin.Width
            ' Same 80-percent sizing as the setup dialog: the form only grows, never shrinks.
            iAppWidth = iAppWidth * 0.8
            Dim iAppHeight As Integer = oWin.Height
            iAppHeight = iAppHeight * 0.8
            If iAppWidth > frmSendText.Width Then frmSendText.Width = iAppWidth
            If iAppHeight > frmSendText.Height Then frmSendText.Height = iAppHeight
        Catch ex As Exception
            If My.Settings.WebsiteName.ToLower = "debug" Then MsgBox("Error Occured: " & ex.Message)
            Dim ErrNotify As New ErrorNotify
            ErrNotify.SendError(ex, "")
        End Try
        Try
            ' Show is modeless, so this returns at once and the text form stays open alongside
            ' Outlook.
            frmSendText.Show()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button6_Click(sender As Object, e As RibbonControlEventArgs)
        ShowSettings()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As RibbonControlEventArgs)
        ShowPublish()
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As RibbonControlEventArgs)
        SendText()
    End Sub

    Private Sub Button4_Click(sender As Object, e As RibbonControlEventArgs)
        ContactLookup()
    End Sub
    ''' <summary>
    ''' Follows the same settings seeding, site counting and mail selection as ShowPublish, but
    ''' opens the order form modelessly. With one site, the form type depends on substrings found in
    ''' the primary URL. With several sites, Order_Submit is always used, targeted at the picked
    ''' site.
    ''' </summary>
    Public Sub ShowOrder()
        Try
            Dim sUsername As String = My.Settings.UserName
            Dim sPassword As String = My.Settings.Password
            If My.Settings.passencrypted = True Then
                Dim Encrypt As New CS_Encryption
                sPassword = Encrypt.CSDecrypt(sPassword)
            End If
            Dim sURL As String = My.Settings.WebsiteURL
            Dim TempDir As String = My.Settings.TempDir
            Dim bSave As Boolean = False
            If sUsername.Length = 0 Then
                My.Settings.UserName = "USERNAME"
                bSave = True
            End If
            If sPassword.Length = 0 Then
                My.Settings.Password = "PASSWORD"
                bSave = True
            End If
            If sURL.Length = 0 Then
                My.Settings.WebsiteURL = "https://"
                bSave = True
            End If
            If TempDir.Length = 0 Then
                My.Settings.TempDir = "C:\CS_Temp"
                bSave = True
            End If
            If bSave = True Then
                My.Settings.Save()
            End If

            Dim sURL_Count As Integer = 1
            Try
                If My.Settings.WebsiteURL2.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL2.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL3.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL3.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL4.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL4.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL5.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL5.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL6.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL6.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL7.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL7.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL8.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL8.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL9.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL9.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
                If My.Settings.WebsiteURL10.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL10.ToString.ToLower.Contains("https://") Then sURL_Count = sURL_Count + 1
                End If
            Catch ex As Exception

            End Try

            Dim oExp As Microsoft.Office.Interop.Outlook.Explorer
            Dim oSel As Microsoft.Office.Interop.Outlook.Selection
            oExp = Globals.ThisAddIn.Application.ActiveExplorer
            If oExp IsNot Nothing Then oSel = oExp.Selection
            If TypeName(Globals.ThisAddIn.Application.ActiveWindow) = "Inspector" Then
                Dim obj As Object = Globals.ThisAddIn.Application.ActiveInspector.CurrentItem
                If TypeOf obj Is Microsoft.Office.Interop.Outlook.MailItem Then
                    Dim mItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)
                    If sURL_Count = 1 Then
                        ' The check is case-insensitive because the URL is lowercased first, and
                        ' it chooses which order form class handles the single-site case.
                        If sURL.ToLower.Contains("examplecustomer") = True Or sURL.ToLower.Contains("localhost") Then
                            Dim Publish As New OrderSubmit
                            Publish.CurMail = mItem
                            Publish.Show()
                        Else
                            Dim Publish As New Order_Submit
                            Publish.CurMail = mItem
                            Publish.Show()
                        End If
                    Else
                        Dim Select_Website As New Select_Website
                        Select_Website.ShowDialog()
                        Dim SelectedSite As String = Select_Website.SelectedSite
                        Dim sTempName As String = "Publish: " & Select_Website.SelectedSiteName
                        If SelectedSite.Length > 0 Then
                            Dim Publish As New Order_Submit
                            Publish.SetWebsite = SelectedSite
                            Publish.Text = sTempName
                            Publish.CurMail = mItem
                            Publish.Show()
                        End If
                    End If
                End If
            Else

                ' Any selection count other than one shows the single-item message, as in
                ' ShowPublish.
                If oSel.Count = 1 Then
                    Dim obj As Object = oExp.Selection().Item(1)
                    If TypeOf obj Is Microsoft.Office.Interop.Outlook.MailItem Then
                        If sURL_Count = 1 Then
                            If sURL.ToLower.Contains("examplecustomer") = True Or sURL.ToLower.Contains("customertest.example") = True Or sURL.ToLower.Contains("localhost") Then
                                Dim Publish As New OrderSubmit
                                Dim mItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)
                                Publish.CurMail = mItem
                                Publish.Show()
                            Else
                                Dim Publish As New Order_Submit
                                Dim mItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)
                                Publish.CurMail = mItem
                                Publish.Show()
                            End If

                        Else
                            Dim Select_Website As New Select_Website
                            Select_Website.ShowDialog()
                            Dim SelectedSite As String = Select_Website.SelectedSite
                            Dim sTempName As String = "Publish: " & Select_Website.SelectedSiteName

                            If SelectedSite.Length > 0 Then
                                Dim Publish As New Order_Submit
                                Publish.SetWebsite = SelectedSite
                                Publish.Text = sTempName
                                Dim mItem As Microsoft.Office.Interop.Outlook.MailItem = TryCast(obj, Microsoft.Office.Interop.Outlook.MailItem)
                                Publish.CurMail = mItem
                                Publish.Show()
                            End If
                        End If

                    End If
                Else
                    MsgBox("Multiple Mail Items Selected.  CS Outlook Add-in requires only one mail item selected.")
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button5_Click(sender As Object, e As RibbonControlEventArgs)
        ShowOrder()
    End Sub

    Private Sub btnOrder_Click(sender As Object, e As RibbonControlEventArgs) Handles btnOrder.Click
        ShowOrder()
    End Sub

    Private Sub Button7_Click(sender As Object, e As RibbonControlEventArgs)
        ShowOrder()
    End Sub

    Private Sub btnSendOrder2_Click(sender As Object, e As RibbonControlEventArgs)
        ShowOrder()
    End Sub
    Private Sub btn_Browser_Click(sender As Object, e As RibbonControlEventArgs) Handles btn_Browser.Click
        ' Both open-site buttons make the same call, so they behave the same.
        Dim LaunchSite As New OutlookAddIn2.CS_SSO
        LaunchSite.LaunchWebsite()
    End Sub

    Private Sub btn_OpenSite2_Click(sender As Object, e As RibbonControlEventArgs) Handles btn_OpenSite2.Click
        Dim LaunchSite As New CS_SSO
        LaunchSite.LaunchWebsite()
    End Sub


End Class
