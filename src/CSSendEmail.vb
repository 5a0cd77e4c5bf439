' Drives an Outlook ribbon that links the open mail to a file on a configured website, opens
' publish and order forms for one chosen mail, looks up a mail's sender against the site's
' contacts, and opens a form for sending text. SetVisible reads My.Settings flags to decide which
' groups and buttons appear; it runs on load and again after the settings form closes. Linking
' goes from cb_SendMiveNix_Click to the CS_SetupEmail dialog to SetEmailSettings, which writes
' template text, documents and party recipients into the mail. The first check snapshots the mail
' into the OE_ fields, and later checks and btnFile_Click restore the mail from that snapshot
' before they link it again. The CSEmail_ string fields hold the chosen link state, and WSURL,
' WSUsername and WSPassword hold the site credentials picked by GetSiteSettings or SetSite.
Option Compare Text
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class CSSendEmail

    ''' <summary>
    ''' When the primary WebsiteURL is empty, GetUpgradeSettings runs first so that the stored
    ''' values are in place before SetVisible reads them. The order matters because SetVisible keeps
    ''' nearly every site feature hidden while WebsiteURL is empty. Errors from the settings read
    ''' are swallowed, so the ribbon still finishes loading and SetVisible still runs.
    ''' </summary>
    Private Sub CSSendEmail_Load(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonUIEventArgs) Handles MyBase.Load
        Try
            If My.Settings.WebsiteURL.Length = 0 Then
                GetUpgradeSettings()
            End If
        Catch ex As Exception
            '
        End Try
        SetVisible()
    End Sub
    ''' <summary>
    ''' Recomputes control visibility from My.Settings and may be called repeatedly, as ShowSettings
    ''' does after the settings form closes. The groups and site buttons are hidden first, so a
    ''' feature switched off in settings disappears. Each flag below then turns its own controls
    ''' back on. Under Option Compare Text, the string tests here and in the rest of the class
    ''' ignore case.
    ''' </summary>
    Public Sub SetVisible()
        Me.CS_Email.Visible = False
        Me.CSPublish1.Visible = False
        Me.CSPublish2.Visible = False

        Me.btnPublish.Visible = False
        Me.bntContactLookup.Visible = False
        Me.btn_SenderID.Visible = False
        Me.bntContactLookup2.Visible = False
        Me.btn_SendText.Visible = False
        Me.btn_TabMailSendText.Visible = False

        Try
            ' CS_TLSCheck is matched against three fixed mode strings. Any other value leaves the
            ' TLS checkbox as it was, and a failing settings read is caught so the remaining steps
            ' still run.
            Select Case My.Settings.CS_TLSCheck
                Case Is = "Disabled"
                    Me.cb_MiveNix_TLS.Visible = False
                Case Is = "Enabled - Default Checked"
                    Me.cb_MiveNix_TLS.Visible = True
                    Me.cb_MiveNix_TLS.Checked = True
                Case Is = "Enabled - Default Not Checked"
                    Me.cb_MiveNix_TLS.Visible = True
                    Me.cb_MiveNix_TLS.Checked = False
            End Select
        Catch ex As Exception
            '
        End Try

        Try
            ' When sending through the site is allowed, the TLS box is first cleared and then
            ' checked again only in the default-checked mode. Both mail checkbox and file button
            ' are hidden when the setting is off, and also when reading it throws.
            If My.Settings.CS_SendEmail = True Then
                CS_Email.Visible = False
                cb_MiveNix_TLS.Checked = False
                cb_SendMiveNix.Visible = True
                btnFile.Visible = True
                If My.Settings.CS_TLSCheck = "Enabled - Default Checked" Then
                    cb_MiveNix_TLS.Checked = True
                End If
            Else
                cb_SendMiveNix.Visible = False
                btnFile.Visible = False
            End If
        Catch ex As Exception
            cb_SendMiveNix.Visible = False
            btnFile.Visible = False
        End Try
        btn_Browser.Visible = False
        btn_OpenSite2.Visible = False

        ' Everything below needs a primary site. With an empty WebsiteURL, the groups and site
        ' buttons hidden above stay hidden. The order buttons and btnPublish1 are only set inside
        ' this branch.
        If (My.Settings.WebsiteURL.Length > 0) Then


            ' CS_Email is shown when either checkbox is visible at this point. The host test near
            ' the end can later hide both checkboxes without hiding the group.
            If Me.cb_MiveNix_TLS.Visible = True Or Me.cb_SendMiveNix.Visible = True Then
                Me.CS_Email.Visible = True
            End If


            btn_Browser.ScreenTip = "Open " & Replace(My.Settings.WebsiteURL.ToString, "https://", "")
            btn_Browser.Visible = True

            btn_OpenSite2.Visible = True
            btn_OpenSite2.ScreenTip = btn_Browser.ScreenTip



            ' CheckTLS and CSEMail start from the checkbox states worked out above. From then on,
            ' the two click handlers keep them in step with the boxes.
            Me.CheckTLS = cb_MiveNix_TLS.Checked
            Me.CSEMail = cb_SendMiveNix.Checked

            ' CSPublish2 starts out visible and CSPublish1 hidden. CSPublish1 is turned on when
            ' sender lookup is allowed, when text sending is allowed, or when publishing is
            ' allowed. For example, with AllowIdentifySender False, EnableMMS False and
            ' AllowPublish True, both publish groups end up visible while the lookup and text
            ' buttons stay hidden.
            CSPublish1.Visible = False
            CSPublish2.Visible = True

            btnPublish1.Visible = True

            Me.btnPublish.Visible = True

            Me.btn_SendText.Visible = True
            btn_TabMailSendText.Visible = True

            Me.bntContactLookup.Visible = True
            Me.btn_SenderID.Visible = True
            Me.bntContactLookup2.Visible = True

            ' All three sender-lookup buttons follow the single AllowIdentifySender flag together.
            If Not My.Settings.AllowIdentifySender Then
                Me.bntContactLookup.Visible = False
                Me.btn_SenderID.Visible = False
                Me.bntContactLookup2.Visible = False

            Else
                CSPublish1.Visible = True
            End If

            ' The text buttons stay visible only when both EnableMMS and AllowMMS are true; either
            ' one false hides both buttons.
            If Not My.Settings.EnableMMS Then
                Me.btn_SendText.Visible = False
                Me.btn_TabMailSendText.Visible = False
            Else
                If Not My.Settings.AllowMMS Then
                    Me.btn_SendText.Visible = False
                    Me.btn_TabMailSendText.Visible = False
                Else
                    If Not My.Settings.AllowMMS Then
                        Me.btn_SendText.Visible = False
                        Me.btn_TabMailSendText.Visible = False
                    Else
                        CSPublish1.Visible = True
                    End If
                End If

                If Not CBool(My.Settings.AllowPublish) Then
                    Me.btnPublish1.Visible = False
                    CSPublish2.Visible = False
                    Me.btnPublish.Visible = False
                Else
                    CSPublish1.Visible = True
                End If
            End If

            ' AllowPublish goes through CBool, so it may be stored as a Boolean or as a
            ' convertible string. When it is false, both publish buttons and CSPublish2 are hidden
            ' whatever the MMS settings are.
            If Not CBool(My.Settings.AllowPublish) Then
                Me.btnPublish1.Visible = False
                CSPublish2.Visible = False
                Me.btnPublish.Visible = False
            Else
                CSPublish1.Visible = True
            End If

            ' The three order buttons are shown or hidden together from AllowOrders alone.
            If Not My.Settings.AllowOrders Then
                Me.btnOrder.Visible = False
                Me.btnOrder2.Visible = False
                Me.btnOrder3.Visible = False
            Else
                Me.btnOrder.Visible = True
                Me.btnOrder2.Visible = True
                Me.btnOrder3.Visible = True
            End If

            ' Matching is by substring on the lowercased URL. For the listed hosts, text sending
            ' and both mail checkboxes are hidden, overriding the flags above. Publish, order,
            ' lookup and site buttons are not affected.
            If My.Settings.WebsiteURL.ToString.ToLower.Contains("mivenix.ixlanor.com") Or My.Settings.WebsiteURL.ToString.ToLower.Contains("ixlanor") Or My.Settings.WebsiteURL.ToString.ToLower.Contains("lannolor.mivenix.com") Then
                Me.btn_SendText.Visible = False
                Me.btn_TabMailSendText.Visible = False
                Me.cb_SendMiveNix.Visible = False
                Me.cb_MiveNix_TLS.Visible = False
            End If
        End If


    End Sub
    ''' <summary>
    ''' Loads the primary site's credentials into WSUsername, WSPassword and WSURL, then lets the
    ''' user pick a site when more than one is configured. cb_SendMiveNix_Click and SendText call it
    ''' before opening their forms, and those forms are given WSURL.
    ''' </summary>
    Public Sub GetSiteSettings()
        Try
            ' Only UserName is checked for Nothing. The password is decrypted with CS_Encryption
            ' when passencrypted is set, so WSPassword always holds plain text.
            If My.Settings.UserName IsNot Nothing Then
                WSUsername = My.Settings.UserName
                WSPassword = My.Settings.Password
                If My.Settings.passencrypted Then
                    Dim CSEncrypt As New CS_Encryption
                    WSPassword = CSEncrypt.CSDecrypt(WSPassword)
                End If

                WSURL = My.Settings.WebsiteURL

            End If
            Try
                ' And binds tighter than Or, so this reads as "both placeholders" or "empty URL".
                ' USERNAME and PASSWORD are the values ShowPublish and ShowOrder save when
                ' settings are blank. If WSURL is Nothing, the ToString call throws and the inner
                ' Catch skips the upgrade.
                If WSUsername = "USERNAME" And WSPassword = "PASSWORD" Or WSURL.ToString.Length = 0 Then
                    GetUpgradeSettings()
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try

        Dim SiteCount As Integer
        SiteCount = 1
        Try

            If My.Settings.WebsiteURL2.ToString.Length > 0 Then
                If My.Settings.WebsiteURL2.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            If My.Settings.WebsiteURL3.ToString.Length > 0 Then
                If My.Settings.WebsiteURL3.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            If My.Settings.WebsiteURL4.ToString.Length > 0 Then
                If My.Settings.WebsiteURL4.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            If My.Settings.WebsiteURL5.ToString.Length > 0 Then
                If My.Settings.WebsiteURL5.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            If My.Settings.WebsiteURL6.ToString.Length > 0 Then
                If My.Settings.WebsiteURL6.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            If My.Settings.WebsiteURL7.ToString.Length > 0 Then
                If My.Settings.WebsiteURL7.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            If My.Settings.WebsiteURL8.ToString.Length > 0 Then
                If My.Settings.WebsiteURL8.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            If My.Settings.WebsiteURL9.ToString.Length > 0 Then
                If My.Settings.WebsiteURL9.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            If My.Settings.WebsiteURL10.ToString.Length > 0 Then
                If My.Settings.WebsiteURL10.ToString.ToLower.Contains("https://") Then
                    SiteCount += 1
                End If
            End If

            ' With one site the primary URL is used. Otherwise Select_Website is shown modally. An
            ' empty SelectedSite keeps the WSURL already loaded, so closing the picker without a
            ' choice falls back to the primary site.
            If SiteCount = 1 Then
                WSURL = My.Settings.WebsiteURL
            Else
                Dim frmSelectWebsite As New Select_Website
                frmSelectWebsite.ShowDialog()
                Dim SelectedWebsite As String = frmSelectWebsite.SelectedSite
                If SelectedWebsite.Length > 0 Then
                    WSURL = SelectedWebsite
                End If
            End If

        Catch ex As Exception
            '
        End Try

    End Sub
    ''' <summary>
    ''' Calls My.Settings.Upgrade. If that leaves a non-empty UserName, loads the credentials into
    ''' the WS fields, decrypting the password when passencrypted is set, and saves the settings so
    ''' the values persist. With no user name, nothing is saved and the WS fields are left alone.
    ''' Every error is swallowed.
    ''' </summary>
    Public Sub GetUpgradeSettings()
        Try
            My.Settings.Upgrade()
            If My.Settings.UserName IsNot Nothing Then
                If My.Settings.UserName.ToString.Length > 0 Then
                    WSUsername = My.Settings.UserName
                    WSPassword = My.Settings.Password
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
                    End If

                    If My.Settings.WebsiteURL IsNot Nothing Then
                        WSURL = My.Settings.WebsiteURL
                    End If

                    My.Settings.Save()

                End If

            End If
        Catch ex As Exception
            '
        End Try
    End Sub


    ''' <summary>
    ''' Checking the box starts linking the open mail to a file; unchecking it marks the mail as not
    ''' linked. The Boolean and string copies of the state are written first, so they match the box
    ''' even if a later step fails.
    ''' </summary>
    Private Sub cb_SendMiveNix_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles cb_SendMiveNix.Click
        Me.CSEMail = Me.cb_SendMiveNix.Checked
        Me.CSEmail_CSEmail = Me.cb_SendMiveNix.Checked.ToString
        If cb_SendMiveNix.Checked Then
            ' GetSiteSettings runs before the setup form is built because that form is given
            ' WSURL, which the site picker may change.
            Me.GetSiteSettings()
            Dim OutlookApp As Outlook.Inspector
            Dim omsg As Outlook.MailItem
            ' On the first check, OE_Set is False and the mail's subject, HTML body, attachments
            ' and recipients are captured into the OE_ fields. Nothing in this class sets OE_Set
            ' back to False, so every later check restores the mail from that first capture
            ' instead of capturing it again.
            If Not Me.OE_Set Then
                Me.OE_Set = True
                ' Only an Inspector holding a MailItem is captured. From any other context OE_Set
                ' is still set to True, and the OE_ fields keep their empty defaults.
                If TypeOf e.Control.Context Is Outlook.Inspector Then
                    OutlookApp = CType(e.Control.Context, Outlook.Inspector)
                    omsg = TryCast(OutlookApp.CurrentItem, Outlook.MailItem)
                    If TypeOf OutlookApp.CurrentItem Is Outlook.MailItem Then
                        Me.CSEmail_CheckTLS = "True"
                        Me.CSEmail_CSEmail = "True"
                        Me.OE_Subject = omsg.Subject
                        Me.OE_Body = omsg.HTMLBody

                        'attachments
                        For Each attach In omsg.Attachments
                            ' An attachment whose file name appears after "cid:" in the HTML body
                            ' is treated as an inline image and left off the list. The others are
                            ' joined with ";". For example, logo.png referenced as cid:logo.png
                            ' plus a.pdf and b.pdf gives "a.pdf;b.pdf".
                            If omsg.HTMLBody.ToLower.Contains("cid:" & attach.FileName.ToLower) Then
                                'title logo image
                            Else
                                If Me.OE_Attachments.Length > 0 Then
                                    Me.OE_Attachments &= ";"
                                End If
                                Me.OE_Attachments += attach.filename
                            End If
                        Next

                        'recipients
                        For Each oRecip As Outlook.Recipient In omsg.Recipients
                            Dim sAddress As String = ""
                            ' Each recipient is reduced to an address through the add-in's
                            ' GetSMTPAddressForRecipient, falling back to the display name when
                            ' that returns empty. CC and BCC entries go to their own lists; To
                            ' entries, other types, and a CC or BCC entry that is still empty go
                            ' to OE_RecipTo. Each list is ";"-joined.
                            sAddress = Globals.ThisAddIn.GetSMTPAddressForRecipient(oRecip)
                            If sAddress.Length = 0 Then sAddress = oRecip.Name
                            If oRecip.Type = Outlook.OlMailRecipientType.olCC And sAddress.Length > 0 Then
                                If Me.OE_RecipCC.Length > 0 Then
                                    Me.OE_RecipCC &= ";"
                                End If
                                Me.OE_RecipCC &= sAddress
                            ElseIf oRecip.Type = Outlook.OlMailRecipientType.olBCC And sAddress.Length > 0 Then
                                If Me.OE_RecipBCC.Length > 0 Then
                                    Me.OE_RecipBCC &= ";"
                                End If
                                Me.OE_RecipBCC &= sAddress
                            Else
                                If Me.OE_RecipTo.Length > 0 Then
                                    Me.OE_RecipTo &= ";"
                                End If
                                Me.OE_RecipTo &= sAddress
                            End If
                        Next
                    End If
                End If
            Else
                ' Later checks clear the previous link's closing id, file number and document
                ' list. They then rebuild the mail from the snapshot, so the next SetEmailSettings
                ' starts from the message as it first was.
                CSEmail_ClosingId = ""
                CSEmail_FileNbr = ""
                CSEmail_AttachedDocs = ""

                If TypeOf e.Control.Context Is Outlook.Inspector Then
                    OutlookApp = CType(e.Control.Context, Outlook.Inspector)
                    omsg = TryCast(OutlookApp.CurrentItem, Outlook.MailItem)
                    If TypeOf OutlookApp.CurrentItem Is Outlook.MailItem Then

                        Try

                            With omsg
                                .Subject = Me.OE_Subject
                                .HTMLBody = Me.OE_Body
                                ' The body format is set to HTML after the body is restored,
                                ' because the snapshot holds HTMLBody text.
                                .BodyFormat = Outlook.OlBodyFormat.olFormatHTML
                                Me.CSEmail_CSEmail = "True"
                                Me.CSEmail_CheckTLS = "True"


                                'attachments

                                'remove any attachmnets that aren't listed or default attachments

                                Dim bRemoveAttach As Boolean
                                ' Attachments are removed one at a time. Each pass counts a
                                ' 1-based index alongside the For Each, removes the first
                                ' attachment that is neither inline nor in OE_Attachments, and
                                ' restarts because the collection has just changed. For example,
                                ' with a.pdf kept and x.pdf and y.pdf not kept, pass one removes
                                ' index 2 (x.pdf), pass two removes index 2 again (y.pdf), and
                                ' pass three removes nothing and ends the loop.
                                bRemoveAttach = True
                                Dim bAttach1 As Integer
                                While bRemoveAttach
                                    bAttach1 = 0
                                    bRemoveAttach = False
                                    For Each attach In .Attachments
                                        bAttach1 = bAttach1 + 1
                                        If .HTMLBody.ToLower.Contains("cid:" & attach.FileName.ToLower) Then
                                            'title logo image
                                        Else
                                            ' An attachment is kept if its name is one of the
                                            ' names in the ";"-joined snapshot list.
                                            If Array.IndexOf(Me.OE_Attachments.Split(";"c), CStr(attach.FileName)) >= 0 Then

                                            Else
                                                .Attachments.Remove(bAttach1)
                                                bRemoveAttach = True
                                                Exit For
                                            End If
                                        End If

                                    Next
                                End While

                                'recipients

                                'remove current recipients


                                Dim bRemoveRecips As Boolean = True

                                ' Always removing index 1 until Count reaches 0 empties the
                                ' collection without tracking indices that shift after each
                                ' removal.
                                While .Recipients.Count > 0
                                    .Recipients.Remove(1)
                                End While


                                Dim emailarry() As String
                                ' Recipients are rebuilt in To, CC, BCC order from the snapshot
                                ' lists. Recipients.Add creates a To recipient, so CC and BCC
                                ' entries have their Type set on the Recipient it returns.
                                emailarry = Me.OE_RecipTo.Split(";")
                                For Each nemail In emailarry
                                    ' Split on an empty snapshot gives one empty entry. That
                                    ' entry is skipped rather than added as a recipient.
                                    If nemail.Length > 0 Then
                                        .Recipients.Add(nemail)
                                    End If
                                Next
                                emailarry = Me.OE_RecipCC.Split(";")
                                For Each nemail In emailarry
                                    If nemail.Length > 0 Then
                                        Dim outRecipCC As Outlook.Recipient
                                        outRecipCC = .Recipients.Add(nemail)
                                        outRecipCC.Type = Outlook.OlMailRecipientType.olCC
                                    End If

                                Next
                                emailarry = Me.OE_RecipBCC.Split(";")
                                For Each nemail In emailarry
                                    If nemail.Length > 0 Then
                                        Dim outRecipBCC As Outlook.Recipient
                                        outRecipBCC = .Recipients.Add(nemail)
                                        outRecipBCC.Type = Outlook.OlMailRecipientType.olBCC
                                    End If
                                Next


                            End With

                        Catch exApp As Exception
                            ' A restore error is shown in a message box only when WebsiteName is
                            ' "debug", and is always reported through ErrorNotify. The setup form
                            ' still opens afterwards.
                            If My.Settings.WebsiteName.ToLower = "debug" Then
                                MsgBox("Settings (2) Error Occured: " + exApp.Message)
                            End If
                            Dim errnotify As New ErrorNotify
                            errnotify.SendError(exApp, "")
                        End Try

                    End If
                End If

            End If
            ' The setup form gets the site URL and the snapshot subject and body. After a first
            ' check in a mail window these are the mail's own values; otherwise they are the empty
            ' defaults.
            Dim frmSetupEmail As New CS_SetupEmail
            With frmSetupEmail
                .SiteURL = Me.WSURL
                Try
                    If Me.OE_Subject IsNot Nothing Then
                        .CurMailSubect = Me.OE_Subject

                    End If
                    If Me.OE_Body IsNot Nothing Then
                        .CurMailBody = Me.OE_Body
                    End If

                Catch ex As Exception

                End Try

            End With
            Try
                Dim olWindow As Object
                Dim current_width As Integer
                Dim current_height As Integer

                ' The form is enlarged to 80% of the active Outlook window when that is bigger,
                ' and never shrunk. The width and height variables are Integer, so each product is
                ' rounded when it is stored: a 1000 by 701 window gives 800 by 561 (560.8
                ' rounded). Any failure, such as no active window, is reported, and the form keeps
                ' its own size.
                olWindow = Globals.ThisAddIn.Application.ActiveWindow
                current_width = (olWindow.Width)
                current_width = CDbl(current_width * 0.8)

                current_height = (olWindow.Height)
                current_height = CDbl(current_height * 0.8)
                If current_width > frmSetupEmail.Width Then
                    frmSetupEmail.Width = current_width
                End If
                If current_height > frmSetupEmail.Height Then
                    frmSetupEmail.Height = current_height
                End If

            Catch exsize As Exception
                If My.Settings.WebsiteName.ToLower = "debug" Then
                    MsgBox("Error Occured: " + exsize.Message)
                End If
                Dim errnotify As New ErrorNotify
                errnotify.SendError(exsize, "")
            End Try

            ' OK checks the TLS box and passes the form to SetEmailSettings, which applies the
            ' choices to the mail. Any other result unchecks the send box and leaves the mail as
            ' restored above.
            If frmSetupEmail.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.cb_MiveNix_TLS.Checked = True 'if sending email - make sure TLS is set
                Me.SetEmailSettings(frmSetupEmail, e)
            Else
                Me.cb_SendMiveNix.Checked = False
            End If
        Else

            ' Unchecking disables the file button, relabels it, clears the closing id, marks the
            ' mail as not sent through the site and records the TLS box as it is now. CS_Email is
            ' then shown and the ribbon is invalidated so Office redraws its controls.
            btnFile.Enabled = False
            btnFile.Label = "Not Publishing"
            Dim OutlookApp As Outlook.Inspector
            Dim omsg As Outlook.MailItem

            If TypeOf e.Control.Context Is Outlook.Inspector Then
                OutlookApp = CType(e.Control.Context, Outlook.Inspector)
                omsg = TryCast(OutlookApp.CurrentItem, Outlook.MailItem)
                If TypeOf OutlookApp.CurrentItem Is Outlook.MailItem Then

                    Me.CSEmail_ClosingId = ""
                    Me.CSEmail_CSEmail = "False"
                    Me.CSEmail_CheckTLS = cb_MiveNix_TLS.Checked.ToString

                End If

            End If
            Me.CS_Email.Visible = True
            Me.RibbonUI.Invalidate()

        End If

    End Sub
    ''' <summary>
    ''' Returns CurrentBodyHTML with AddBodyHTML placed right after the opening body tag, or put in
    ''' front when there is no body tag. An empty return means both attempts failed;
    ''' SetEmailSettings then leaves the body unchanged.
    ''' </summary>
    Public Function InsertBodyHTML(ByVal AddBodyHTML As String, ByVal CurrentBodyHTML As String) As String
        Dim StartPos As Integer
        Dim EndPos As Integer
        Dim newBody As String
        Dim bodySet As Boolean
        bodySet = False
        Try
            StartPos = 0
            EndPos = 0
            ' InStr is 1-based and returns 0 when nothing is found. The search for ">" starts 5
            ' characters after "<body", just past the tag name, so attributes stay in part1. For
            ' example, with "<body>Hi</body>", StartPos is 1 and EndPos is 6, so part1 is "<body>"
            ' and part2 is "Hi</body>", and the added HTML goes between them.
            StartPos = InStr(1, CurrentBodyHTML, "<body", CompareMethod.Text)
            EndPos = InStr(StartPos + 5, CurrentBodyHTML, ">", CompareMethod.Text)
            If StartPos > 0 And EndPos > StartPos Then
                Dim part1 As String
                Dim part2 As String
                part1 = Mid(CurrentBodyHTML, 1, EndPos)
                part2 = Mid(CurrentBodyHTML, EndPos + 1)
                newBody = part1 & AddBodyHTML & part2
                bodySet = True
            Else
                newBody = AddBodyHTML + CurrentBodyHTML
                bodySet = True
            End If
        Catch ex As Exception
            ' On an exception newBody is cleared but bodySet stays False, so the second block
            ' still returns the plain front-insertion. An empty string comes back only if that
            ' also fails.
            newBody = ""
            If My.Settings.WebsiteName.ToLower = "debug" Then
                MsgBox("Insert Body: " + ex.Message)
            End If
            Dim errnotify As New ErrorNotify
            errnotify.SendError(ex, "")
        End Try
        Try
            If bodySet = False Then
                newBody = AddBodyHTML & CurrentBodyHTML
            End If
        Catch ex As Exception

            If My.Settings.WebsiteName.ToLower = "debug" Then
                MsgBox("Insert Body 2: " + ex.Message)
            End If
            newBody = ""
            Dim errnotify As New ErrorNotify
            errnotify.SendError(ex, "")
        End Try

        InsertBodyHTML = newBody
    End Function
    ''' <summary>
    ''' Applies a confirmed CS_SetupEmail result to the Inspector's mail: link fields, the file
    ''' button, template body and subject, selected documents, party and extra recipients, and
    ''' finally recipient resolution. cb_SendMiveNix_Click and btnFile_Click call it after restoring
    ''' the snapshot. The form is passed ByRef, but only its properties are read here.
    ''' </summary>
    Public Sub SetEmailSettings(ByRef CS_SetupEmail As CS_SetupEmail, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ' btnFile is disabled here and enabled again only once a mail is actually linked. An empty
        ' file number or a context that is not a mail window leaves it disabled.
        btnFile.Enabled = False

        ' An empty FileNbr means no closing file was chosen. The MiveNix checkbox is then cleared
        ' instead of linking the mail.
        If CS_SetupEmail.FileNbr.Length > 0 Then
            Dim OutlookApp As Outlook.Inspector
            Dim omsg As Outlook.MailItem
            If TypeOf e.Control.Context Is Outlook.Inspector Then
                OutlookApp = CType(e.Control.Context, Outlook.Inspector)
                If TypeOf OutlookApp.CurrentItem Is Outlook.MailItem Then
                    omsg = TryCast(OutlookApp.CurrentItem, Outlook.MailItem)

                    ' The link state is stored as strings: the TLS and send flags as "True", the
                    ' closing id and file number from the form, and the site URL in
                    ' CSEmail_MiveNix.
                    Me.CSEmail_CheckTLS = "True"
                    Me.CSEmail_CSEmail = "True"
                    Me.CSEmail_ClosingId = CS_SetupEmail.Selected_Closing_id
                    Me.CSEmail_FileNbr = CS_SetupEmail.FileNbr
                    Me.CSEmail_MiveNix = Me.WSURL

                    Me.btnFile.Label = CS_SetupEmail.FileNbr
                    btnFile.Enabled = True



                    Dim EmailBody As String
                    EmailBody = ""
                    Dim EmailSubject As String
                    EmailSubject = ""
                    ' The form's body and subject are taken only when non-empty; otherwise both
                    ' stay empty and are skipped below.
                    If CS_SetupEmail.EMailBody.Length > 0 Or CS_SetupEmail.EmailSubject.Length > 0 Then
                        If CS_SetupEmail.EMailBody.Length > 0 Then
                            EmailBody = CS_SetupEmail.EMailBody
                        End If
                        If CS_SetupEmail.EmailSubject.Length > 0 Then
                            EmailSubject = CS_SetupEmail.EmailSubject
                        End If


                    End If

                    ' When the form reports missing merge values, EmailTemplateMissingFill is
                    ' placed over the setup form and sized to its table plus 20 pixels each way.
                    ' It is given the current subject and body and the missing-value data. Only on
                    ' OK does FillData run and replace the subject and body; Cancel keeps the
                    ' unfilled text.
                    If CS_SetupEmail.MisssingMerge Then
                        Dim frmEmailTemplateFill As New EmailTemplateMissingFill
                        frmEmailTemplateFill.Top = CS_SetupEmail.Top
                        frmEmailTemplateFill.Left = CS_SetupEmail.Left


                        frmEmailTemplateFill.MailSubject = EmailSubject
                        frmEmailTemplateFill.MailBody = EmailBody
                        frmEmailTemplateFill.SetMissing(CS_SetupEmail.MissingMergeDS)
                        frmEmailTemplateFill.Height = frmEmailTemplateFill.GetTableSizeh() + 20
                        frmEmailTemplateFill.Width = frmEmailTemplateFill.GetTableSizew() + 20

                        If frmEmailTemplateFill.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            frmEmailTemplateFill.FillData()
                            EmailBody = frmEmailTemplateFill.MailBody
                            EmailSubject = frmEmailTemplateFill.MailSubject
                        End If
                    End If

                    ' Template HTML is placed after the mail's opening body tag, so the existing
                    ' body text follows it. An empty result from InsertBodyHTML leaves the body as
                    ' it was.
                    If EmailBody.Length > 0 Then
                        Dim NewEMailBody As String
                        NewEMailBody = Me.InsertBodyHTML(EmailBody, omsg.HTMLBody)
                        If NewEMailBody.Length > 0 Then
                            omsg.HTMLBody = NewEMailBody
                        End If

                    End If

                    ' Reading Subject may throw; any failure counts as the mail having no subject.
                    Dim bHasSubject As String
                    bHasSubject = ""
                    Try
                        If omsg.Subject IsNot Nothing Then
                            bHasSubject = omsg.Subject.ToString
                        End If
                    Catch ex As Exception

                    End Try

                    ' The template subject is used only for a mail with no subject, so a subject
                    ' the user typed wins. With no mail subject and no form subject, the file
                    ' number becomes the subject; for example, FileNbr "1234" gives subject
                    ' "1234".
                    If EmailSubject.Length > 0 And bHasSubject.Length = 0 Then
                        omsg.Subject = EmailSubject
                    Else
                        If bHasSubject.Length = 0 And CS_SetupEmail.EmailSubject.Length = 0 Then
                            omsg.Subject = CS_SetupEmail.FileNbr
                        End If
                    End If

                    ' CompletedTasks is copied as is, and an empty value is stored as "".
                    Me.CSEmail_Template_id = CS_SetupEmail.Email_Template_id
                    If CS_SetupEmail.CompletedTasks.Length > 0 Then
                        Me.CSEmail_CompleteTasks = CS_SetupEmail.CompletedTasks
                    Else
                        Me.CSEmail_CompleteTasks = ""
                    End If


                    Dim strDocs As String
                    strDocs = ""
                    ' Each Documents row with SelectDoc = 1 whose LocalFile exists under
                    ' FileDirectory is attached and recorded as "CS_Document_Id|LocalFile", joined
                    ' with ";". For example, rows 12/a.pdf and 15/b.pdf give "12|a.pdf;15|b.pdf".
                    ' If nothing is attached, CSEmail_AttachedDocs keeps its earlier value, which
                    ' the restore paths clear.
                    For Each dRow In CS_SetupEmail.OutlookDataDS.Tables("Documents").Rows
                        If dRow("SelectDoc") = 1 Then
                            Dim sdoc As String
                            sdoc = IO.Path.Combine(CS_SetupEmail.FileDirectory, dRow("LocalFile").ToString)
                            If IO.File.Exists(sdoc) Then
                                omsg.Attachments.Add(sdoc)
                                If strDocs.Length > 0 Then
                                    strDocs = strDocs & ";"
                                End If
                                strDocs = strDocs & dRow("CS_Document_Id").ToString & "|" & dRow("LocalFile").ToString
                            End If
                        End If
                    Next
                    If strDocs.Length > 0 Then
                        Me.CSEmail_AttachedDocs = strDocs
                    End If

                    ' The folder is deleted with all its contents only after every attachment is
                    ' added. Attachments.Add copies the file into the item, so the mail no longer
                    ' needs it. Deleting the folder earlier would make every File.Exists check
                    ' above fail.
                    If IO.Directory.Exists(CS_SetupEmail.FileDirectory) Then
                        IO.Directory.Delete(CS_SetupEmail.FileDirectory, True)
                    End If

                    ' Parties rows with Recp_To = 1 are added as To, and rows with Recp_CC = 1 as
                    ' CC. Each is added only if no current recipient matches it by Name, Address
                    ' or AddressEntry.Address, compared case-insensitively. A property that throws
                    ' during the match is skipped. A row that fails is reported, and the loop goes
                    ' on to the next row.
                    For Each drParty As DataRow In CS_SetupEmail.OutlookDataDS.Tables("Parties").Rows
                        Try
                            If drParty("Recp_To") = 1 Then


                                Dim bEmail As String
                                bEmail = drParty("Email").ToString

                                Dim bFound As Boolean

                                bFound = False
                                For Each rEmail As Outlook.Recipient In omsg.Recipients
                                    Try
                                        If rEmail.Name = bEmail Then
                                            bFound = True
                                        End If


                                        If rEmail.Address = bEmail Then
                                            bFound = True
                                        End If
                                        If rEmail.AddressEntry.Address = bEmail Then
                                            bFound = True
                                        End If
                                    Catch ex As Exception

                                    End Try

                                Next
                                If Not bFound Then
                                    omsg.Recipients.Add(bEmail)
                                End If
                            End If
                        Catch ex As Exception
                            If My.Settings.WebsiteName.ToLower = "debug" Then
                                MsgBox("Email Set (570): " + ex.Message)
                            End If
                            Dim errnotify As New ErrorNotify
                            errnotify.SendError(ex, "")
                        End Try
                        Try
                            If drParty("Recp_CC") = 1 Then

                                Dim bEmail As String
                                bEmail = drParty("Email").ToString
                                Dim bFound As Boolean

                                bFound = False
                                For Each rEmail As Outlook.Recipient In omsg.Recipients
                                    Try
                                        If rEmail.Name = bEmail Then
                                            bFound = True
                                        End If

                                        If rEmail.Address = bEmail Then
                                            bFound = True
                                        End If
                                        If rEmail.AddressEntry.Address = bEmail Then
                                            bFound = True
                                        End If
                                    Catch ex As Exception

                                    End Try
                                Next
                                If Not bFound Then
                                    Dim onrecp As Outlook.Recipient
                                    onrecp = omsg.Recipients.Add(bEmail)
                                    onrecp.Type = Outlook.OlMailRecipientType.olCC
                                End If
                            End If
                        Catch ex As Exception
                            If My.Settings.WebsiteName.ToLower = "debug" Then
                                MsgBox("Email Set (595): " + ex.Message)
                            End If
                            Dim errnotify As New ErrorNotify
                            errnotify.SendError(ex, "")
                        End Try
                    Next
                    'see if additional emails were set

                    Try
                        ' AdditionalEmails is split on ";", and each piece is added as a To
                        ' recipient unless the same three-way match finds it already present. An
                        ' error is reported and stops only the remaining extra addresses.
                        If CS_SetupEmail.AdditionalEmails.Length > 0 Then


                            Dim AdditionalEmails() As String
                            AdditionalEmails = CS_SetupEmail.AdditionalEmails.Split(";")
                            Dim iEmail As Integer
                            iEmail = 0
                            While iEmail < AdditionalEmails.Length
                                Dim bEmail As String
                                bEmail = AdditionalEmails(iEmail)

                                Dim bAddRecip = bEmail


                                Dim bFound As Boolean

                                bFound = False
                                For Each rEmail As Outlook.Recipient In omsg.Recipients
                                    Try
                                        If rEmail.Name = bAddRecip Then
                                            bFound = True
                                        End If


                                        If rEmail.Address = bAddRecip Then
                                            bFound = True
                                        End If
                                        If rEmail.AddressEntry.Address = bAddRecip Then
                                            bFound = True
                                        End If
                                    Catch ex As Exception

                                    End Try

                                Next
                                If Not bFound Then
                                    omsg.Recipients.Add(bAddRecip)
                                End If


                                iEmail += 1
                            End While
                        End If
                    Catch ex As Exception
                        If My.Settings.WebsiteName.ToLower = "debug" Then
                            MsgBox("Email Set (621): " + ex.Message)
                        End If
                        Dim errnotify As New ErrorNotify
                        errnotify.SendError(ex, "")
                    End Try

                    ' ResolveAll checks every recipient against the address books. Its Boolean
                    ' result is not read, so names that do not resolve still stay in the mail.
                    Dim allRecip As Outlook.Recipients
                    allRecip = omsg.Recipients
                    allRecip.ResolveAll()


                End If
            End If

        Else
            Me.cb_SendMiveNix.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Keeps the Boolean CheckTLS and its "True"/"False" string copy in step with the TLS box.
    ''' </summary>
    Private Sub cb_MiveNix_TLS_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles cb_MiveNix_TLS.Click
        Me.CheckTLS = Me.cb_MiveNix_TLS.Checked
        Me.CSEmail_CheckTLS = Me.cb_MiveNix_TLS.Checked.ToString
    End Sub
    ''' <summary>
    ''' Boolean copies of the TLS and send checkboxes, set by SetVisible and by the click handlers.
    ''' </summary>
    Public CheckTLS As Boolean = False
    Public CSEMail As Boolean = False
    ''' <summary>
    ''' Set to True the first time the send box is checked. It decides between capturing the
    ''' snapshot and restoring the mail from it.
    ''' </summary>
    Public OE_Set As Boolean = False
    ''' <summary>
    ''' Snapshot of the mail before the first link: the To, CC and BCC lists and the non-inline
    ''' attachment names are ";"-joined strings; the subject and HTML body are stored as they were.
    ''' </summary>
    Public OE_RecipTo As String = ""
    Public OE_RecipCC As String = ""
    Public OE_RecipBCC As String = ""
    Public OE_Subject As String = ""
    Public OE_Attachments As String = ""
    Public OE_Body As String = ""
    Public OE_BodyType As String = ""
    ''' <summary>
    ''' Site URL and credentials for the current operation; WSPassword holds the decrypted password.
    ''' </summary>
    Public WSURL As String = ""
    Public WSUsername As String = ""
    Public WSPassword As String = ""

    ''' <summary>
    ''' Selects credentials for the site whose stored URL equals SiteURL, checking WebsiteURL and
    ''' then WebsiteURL2 to WebsiteURL10, and stopping at the first match. Slot n pairs with
    ''' UserName n and Password n, and all slots are decrypted by the single passencrypted flag.
    ''' With no match the WS fields are left unchanged. Each slot has its own Try, so a slot whose
    ''' setting is Nothing fails its Length check and the search moves on.
    ''' </summary>
    Public Sub SetSite(ByVal SiteURL As String)
        Try
            If My.Settings.WebsiteURL.Length > 0 Then
                If My.Settings.WebsiteURL.ToString = SiteURL Then
                    WSUsername = My.Settings.UserName
                    WSPassword = My.Settings.Password
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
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
                    If My.Settings.passencrypted Then
                        Dim CSEncrypt As New CS_Encryption
                        WSPassword = CSEncrypt.CSDecrypt(WSPassword)
                    End If

                    WSURL = My.Settings.WebsiteURL10

                    Exit Sub
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Link state kept as strings; the flags hold "True" or "False". btnFile_Click parses
    ''' CSEmail_ClosingId back into a number.
    ''' </summary>
    Public CSEmail_CheckTLS As String = "False"
    Public CSEmail_CSEmail As String = "False"
    Public CSEmail_ClosingId As String = ""
    Public CSEmail_MiveNix As String = ""
    Public CSEmail_FileNbr As String = ""
    Public CSEmail_CompleteTasks As String = ""
    ''' <summary>
    ''' Pairs of "document id|file name" joined with ";", built by SetEmailSettings.
    ''' </summary>
    Public CSEmail_AttachedDocs As String = ""
    ''' <summary>
    ''' Stays -1 until SetEmailSettings copies the template id from the form.
    ''' </summary>
    Public CSEmail_Template_id As Integer = -1

    ''' <summary>
    ''' Links the mail again to its current closing. A numeric CSEmail_ClosingId above 0 reopens
    ''' CS_SetupEmail with the stored file number and closing id. An empty or non-numeric id, such
    ''' as after unchecking the box, parses as 0 and the click does nothing.
    ''' </summary>
    Private Sub btnFile_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btnFile.Click
        Dim iClosingID As Integer
        iClosingID = 0
        If IsNumeric(CSEmail_ClosingId) Then
            iClosingID = CInt(CSEmail_ClosingId)
        End If
        If iClosingID > 0 Then


            Dim frmSetupEmail As New CS_SetupEmail
            With frmSetupEmail
                .SiteURL = Me.WSURL
                .FileNbr = Me.CSEmail_FileNbr
                .Selected_Closing_id = iClosingID
                .Closing_id = iClosingID

            End With
            ' As on the checkbox path, the mail is put back to its snapshot before SetEmailSettings
            ' runs again, so the earlier link's template text, documents and parties are not added
            ' a second time. A cancelled form leaves the mail as it is.
            If frmSetupEmail.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If TypeOf e.Control.Context Is Outlook.Inspector AndAlso TypeOf CType(e.Control.Context, Outlook.Inspector).CurrentItem Is Outlook.MailItem Then
                    Dim omsg As Outlook.MailItem = CType(e.Control.Context, Outlook.Inspector).CurrentItem
                    Me.CSEmail_AttachedDocs = ""
                    omsg.Subject = Me.OE_Subject
                    omsg.HTMLBody = Me.OE_Body
                    ' Attachments are walked from the last index down, so removing one does not
                    ' shift the ones still to be checked. For example, with 3 attachments where 1
                    ' and 3 are not in the snapshot, index 3 is removed first and then index 1,
                    ' and index 2 is left.
                    For iAttach = omsg.Attachments.Count To 1 Step -1
                        Dim sName As String = omsg.Attachments(iAttach).FileName
                        If Not omsg.HTMLBody.ToLower.Contains("cid:" & sName.ToLower) And Array.IndexOf(Me.OE_Attachments.Split(";"c), sName) < 0 Then
                            omsg.Attachments.Remove(iAttach)
                        End If
                    Next
                    While omsg.Recipients.Count > 0
                        omsg.Recipients.Remove(1)
                    End While
                    For Each nemail In Me.OE_RecipTo.Split(";")
                        If nemail.Length > 0 Then omsg.Recipients.Add(nemail)
                    Next
                    For Each nemail In Me.OE_RecipCC.Split(";")
                        If nemail.Length > 0 Then omsg.Recipients.Add(nemail).Type = Outlook.OlMailRecipientType.olCC
                    Next
                    For Each nemail In Me.OE_RecipBCC.Split(";")
                        If nemail.Length > 0 Then omsg.Recipients.Add(nemail).Type = Outlook.OlMailRecipientType.olBCC
                    Next
                End If
                Me.SetEmailSettings(frmSetupEmail, e)

                ' The box is checked so the ribbon shows the mail as linked; SetEmailSettings has
                ' already set CSEmail_CSEmail to "True" when a mail was linked.
                Me.cb_SendMiveNix.Checked = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' SetVisible runs after the settings form closes, so changed flags show on the ribbon right
    ''' away.
    ''' </summary>
    Public Sub ShowSettings()
        Dim frmSettings As New CS_Settings()
        frmSettings.ShowDialog()
        Me.SetVisible()
    End Sub
    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btnSettings.Click
        ShowSettings()
    End Sub
    ''' <summary>
    ''' btnPublish1, Button3 and btnPublish all open the same publish flow.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btnPublish1.Click
        ShowPublish()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button3.Click
        ShowPublish()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btnPublish.Click
        ShowPublish()
    End Sub
    ''' <summary>
    ''' Opens the Publish form for one mail: the open mail window's item, or otherwise a single
    ''' selected item in the explorer. Blank settings are first replaced with placeholders and
    ''' saved. When more than one site is configured, the user picks a site first. Every error ends
    ''' the method silently.
    ''' </summary>
    Public Sub ShowPublish()
        Try
            Dim UserName As String
            Dim Pwd As String
            Dim WebSiteURL As String
            Dim TempDir As String

            UserName = My.Settings.UserName
            Pwd = My.Settings.Password

            If My.Settings.passencrypted Then
                Dim CSEncrypt As New CS_Encryption
                Pwd = CSEncrypt.CSDecrypt(Pwd)
            End If
            WebSiteURL = My.Settings.WebsiteURL
            TempDir = My.Settings.TempDir
            Dim bCheckSettings As Boolean
            bCheckSettings = False
            If UserName.Length = 0 Then
                My.Settings.UserName = "USERNAME"
                bCheckSettings = True
            End If
            If Pwd.Length = 0 Then
                My.Settings.Password = "PASSWORD"
                bCheckSettings = True
            End If
            If WebSiteURL.Length = 0 Then
                My.Settings.WebsiteURL = "https://"
                bCheckSettings = True
            End If
            If TempDir.Length = 0 Then
                My.Settings.TempDir = "C:\CS_Temp"
                bCheckSettings = True
            End If
            If bCheckSettings Then
                My.Settings.Save()
            End If
            Dim SiteCount As Integer
            SiteCount = 1
            Try

                If My.Settings.WebsiteURL2.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL2.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL3.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL3.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL4.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL4.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL5.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL5.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL6.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL6.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL7.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL7.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL8.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL8.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL9.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL9.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL10.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL10.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

            Catch ex As Exception

            End Try

            Dim olExp As Outlook.Explorer
            olExp = Globals.ThisAddIn.Application.ActiveExplorer()
            ' The selection is read before the window type is checked. Without an active explorer
            ' it is Nothing, which only the selection path uses. Any exception in this method is
            ' caught by the outer Catch with no message.
            Dim explSelection = If(olExp IsNot Nothing, olExp.Selection, Nothing)
            ' An open mail window takes priority. Its current item is used, and the method returns
            ' after this block whether or not that item is a MailItem.
            If TypeName(Globals.ThisAddIn.Application.ActiveWindow) = "Inspector" Then
                Dim InspectorItem As Object = Globals.ThisAddIn.Application.ActiveInspector.CurrentItem
                If TypeOf InspectorItem Is Outlook.MailItem Then
                    Dim EmailItem As Outlook.MailItem = TryCast(InspectorItem, Outlook.MailItem)
                    ' With one site, Publish gets only the mail. With several, the picker's choice
                    ' is passed as SetWebsite and shown in the title after "Publish: ", and an
                    ' empty choice opens nothing.
                    If SiteCount = 1 Then
                        Dim frmPublish As New Publish()
                        frmPublish.CurMail = EmailItem
                        frmPublish.ShowDialog()
                    Else
                        Dim frmSelectWebsite As New Select_Website
                        frmSelectWebsite.ShowDialog()
                        Dim SelectedWebsite As String = frmSelectWebsite.SelectedSite
                        Dim SelectedName As String = "Publish: " & frmSelectWebsite.SelectedSiteName

                        If SelectedWebsite.Length > 0 Then
                            Dim frmPublish As New Publish()
                            frmPublish.SetWebsite = SelectedWebsite
                            frmPublish.Text = SelectedName
                            frmPublish.CurMail = EmailItem
                            frmPublish.ShowDialog()
                        End If
                    End If


                End If
                Exit Sub
            End If
            ' In an explorer the selection must hold exactly one item. Any other count, zero
            ' included, shows the multiple-items message, and a single item that is not a mail
            ' does nothing.
            If explSelection.Count = 1 Then
                Dim SelectedItem As Object = olExp.Selection.Item(1)
                If TypeOf SelectedItem Is Outlook.MailItem Then
                    If SiteCount = 1 Then
                        Dim frmPublish As New Publish()
                        Dim EmailItem As Outlook.MailItem = TryCast(SelectedItem, Outlook.MailItem)
                        frmPublish.CurMail = EmailItem
                        frmPublish.ShowDialog()

                    Else
                        Dim frmSelectWebsite As New Select_Website
                        frmSelectWebsite.ShowDialog()
                        Dim SelectedWebsite As String = frmSelectWebsite.SelectedSite
                        Dim SelectedName As String = "Publish: " & frmSelectWebsite.SelectedSiteName

                        If SelectedWebsite.Length > 0 Then
                            Dim frmPublish As New Publish()
                            frmPublish.SetWebsite = SelectedWebsite
                            frmPublish.Text = SelectedName
                            Dim EmailItem As Outlook.MailItem = TryCast(SelectedItem, Outlook.MailItem)
                            frmPublish.CurMail = EmailItem
                            frmPublish.ShowDialog()
                        End If
                    End If


                End If
            Else
                MsgBox("Multiple Mail Items Selected.  CS Outlook Add-in requires only one mail item selected.")
            End If
        Catch ex As Exception
            '
        End Try


    End Sub
    ''' <summary>
    ''' Returns the first of five values that contains both "@" and ".": a MAPI property read
    ''' through PropertyAccessor, the Exchange user's PrimarySmtpAddress, AddressEntry.Address,
    ''' Recipient.Address, and then Name. Each source has its own Try, so a missing property moves
    ''' on to the next; so does an entry that is not an Exchange user, for which GetExchangeUser
    ''' returns Nothing and the call throws. If none qualifies, the result is "".
    ''' </summary>
    Public Function GetSMTPAddressForRecipient(ByVal Recpient As Outlook.Recipient) As String
        Dim sHold As String
        sHold = ""
        Try
            Dim PA As Outlook.PropertyAccessor
            PA = Recpient.PropertyAccessor
            Dim SMTP_Address As String
            SMTP_Address = PA.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x39FE001E").ToString
            If SMTP_Address.Contains("@") And SMTP_Address.Contains(".") Then
                sHold = SMTP_Address
                Return sHold
            End If

        Catch ex As Exception
            '
        End Try
        Try
            If Recpient.AddressEntry.GetExchangeUser().PrimarySmtpAddress.ToString.Contains("@") And Recpient.AddressEntry.GetExchangeUser().PrimarySmtpAddress.ToString.Contains(".") Then
                sHold = Recpient.AddressEntry.GetExchangeUser().PrimarySmtpAddress
                Return sHold
            End If
        Catch ex As Exception
            '
        End Try
        Try
            If Recpient.AddressEntry.Address.ToString.Contains("@") And Recpient.AddressEntry.Address.ToString.Contains(".") Then
                sHold = Recpient.AddressEntry.Address
                Return sHold
            End If
        Catch ex As Exception
            '
        End Try
        Try
            If Recpient.Address.ToString.Contains("@") And Recpient.Address.ToString.Contains(".") Then
                sHold = Recpient.Address
                Return sHold
            End If
        Catch ex As Exception
            '
        End Try
        Try
            If Recpient.Name.ToString.Contains("@") And Recpient.Name.ToString.Contains(".") Then
                sHold = Recpient.Name
                Return sHold
            End If
        Catch ex As Exception
            '
        End Try


        Return sHold
    End Function

    ''' <summary>
    ''' The three sender-lookup buttons share ContactLookup; SetVisible shows them only when
    ''' AllowIdentifySender is on.
    ''' </summary>
    Private Sub bntContactLookup_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles bntContactLookup.Click
        Me.ContactLookup()
    End Sub
    Private Sub bntContactLookup2_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles bntContactLookup2.Click
        Me.ContactLookup()
    End Sub
    ''' <summary>
    ''' Works on one mail, and its result goes to a form rather than back to the caller. The sender
    ''' is reduced to an SMTP address, the primary site's login is checked, and the site's
    ''' ContactLookup call decides whether the result form or the not-found form opens.
    ''' </summary>
    Public Sub ContactLookup()
        'this function will get the sender info and compare it to the site contacts
        Dim olMail As Outlook.MailItem = Nothing
        Try
            Dim olExp As Outlook.Explorer
            olExp = Globals.ThisAddIn.Application.ActiveExplorer()
            Dim explSelection = If(olExp IsNot Nothing, olExp.Selection, Nothing)
            ' Here the mail-window and explorer paths exclude each other. A non-mail item leaves
            ' olMail as Nothing, and the second block then does nothing.
            If TypeName(Globals.ThisAddIn.Application.ActiveWindow) = "Inspector" Then
                Dim InspectorItem As Object = Globals.ThisAddIn.Application.ActiveInspector.CurrentItem
                If TypeOf InspectorItem Is Outlook.MailItem Then
                    Dim EmailItem As Outlook.MailItem = TryCast(InspectorItem, Outlook.MailItem)
                    olMail = EmailItem
                End If
            Else
                If explSelection.Count = 1 Then
                    Dim SelectedItem As Object = olExp.Selection.Item(1)
                    If TypeOf SelectedItem Is Outlook.MailItem Then
                        Dim EmailItem As Outlook.MailItem = TryCast(SelectedItem, Outlook.MailItem)
                        olMail = EmailItem
                    End If
                Else
                    MsgBox("Multiple Mail Items Selected.  CS Outlook Add-in Contact Lookup requires only one mail item selected.")
                End If
            End If
        Catch ex As Exception
            '
        End Try
        Try


            If olMail IsNot Nothing Then
                Dim bFromEmail As String
                bFromEmail = olMail.SenderEmailAddress

                Dim cRibbon As New CSSendEmail

                Dim bExchange As Boolean = False
                bExchange = False
                Try
                    ' For a sender of type "EX", SenderEmailAddress is not an SMTP address, so the
                    ' sender's PrimarySmtpAddress replaces it. If that fails, the original value
                    ' is kept.
                    If UCase(olMail.SenderEmailType) = "EX" Then

                        bFromEmail = olMail.Sender.GetExchangeUser.PrimarySmtpAddress

                    End If
                Catch ex As Exception

                End Try
                ' A value that still holds an "/O=EXCHANGE" path gets a second try, and the
                ' primary SMTP address is used only if it contains "@". Without an "@" after both
                ' steps, the lookup stops with no message.
                If bFromEmail.ToUpper.Contains("/O=EXCHANGE") Then
                    Try
                        Dim bPrimarySMTP As String

                        bPrimarySMTP = olMail.Sender.GetExchangeUser.PrimarySmtpAddress
                        If bPrimarySMTP.Contains("@") Then
                            bFromEmail = bPrimarySMTP
                        End If

                    Catch ex As Exception

                    End Try
                End If

                If bFromEmail.Contains("@") Then

                    ' Only the primary site's stored credentials are used here, not the WS fields
                    ' or the site picker. A missing URL, user name or password skips the service
                    ' and shows the not-found form for the address.
                    Dim cWebSiteURL As String = My.Settings.WebsiteURL
                    Dim cUsername As String = My.Settings.UserName
                    Dim cPassword As String = My.Settings.Password
                    If My.Settings.passencrypted Then
                        Dim cEncrypt As New CS_Encryption
                        cPassword = cEncrypt.CSDecrypt(cPassword)
                    End If
                    If cWebSiteURL.Length > 0 And cUsername.Length > 0 And cPassword.Length > 0 Then

                        Dim CSWebEscrow As New CS_WebService.CS_Outlook2019
                        ' The service endpoint is the site URL with "/CS_Outlook2019.asmx"
                        ' appended.
                        CSWebEscrow.Url = cWebSiteURL & "/CS_Outlook2019.asmx"
                        Dim UserAccess As Boolean = False
                        ' UserAccess starts out False, so the login check runs on every lookup. A
                        ' failed login shows the access message and returns before any contact
                        ' query is made.
                        If Not UserAccess Then

                            Dim ckError As String = ""
                            Dim ckLogin As Boolean = CSWebEscrow.ckUserLogin(cUsername, cPassword, ckError)
                            If Not ckLogin Then
                                MsgBox("User account is invalid or not authorized - update your Addin account settings", MsgBoxStyle.OkOnly, "Access Denied")
                                UserAccess = False
                                Exit Sub
                            Else
                                UserAccess = True
                            End If

                        End If
                        Dim ds As DataSet = Nothing
                        Dim outPublic_Closing_id As Integer = -1
                        Dim outScreenMessage As String = ""
                        Dim outDS As New DataSet
                        ' ContactLookup returns success plus out values. A False result, or a
                        ' DataSet with no tables, shows the service's screen message. Rows in the
                        ' first table open the ContactLookup form with the mail; an empty table
                        ' opens the not-found form.
                        Dim queryResult As Boolean = CSWebEscrow.ContactLookup(cUsername, cPassword, bFromEmail, "", outPublic_Closing_id, outScreenMessage, outDS)
                        If Not queryResult OrElse outDS.Tables.Count = 0 Then
                            MsgBox("Contact lookup could not be completed. " & outScreenMessage, MsgBoxStyle.OkOnly, "Contact Lookup")
                            Exit Sub
                        End If

                        If outDS.Tables(0).Rows.Count > 0 Then


                            Dim frm As New Global.OutlookAddIn2.ContactLookup
                            frm.SetFields(outDS, olMail)
                            frm.ShowDialog()
                        Else
                            Dim frmNotFound As New ContactLookupNotFound
                            frmNotFound.SetLookupResult(bFromEmail)
                            frmNotFound.ShowDialog()
                        End If

                    Else
                        Dim frmNotFound As New ContactLookupNotFound
                        frmNotFound.SetLookupResult(bFromEmail)
                        frmNotFound.ShowDialog()

                    End If
                End If
            End If


        Catch ex As Exception
            ' Unlike the other handlers, this one always shows its error message, whatever
            ' WebsiteName is, and it also reports the error through ErrorNotify.
            MsgBox("Contact Lookup Error: " + ex.Message, MsgBoxStyle.OkOnly, "Contact Lookup")
            Dim errnotify As New ErrorNotify
            errnotify.SendError(ex, "")
        End Try

    End Sub

    Private Sub btn_SenderID_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btn_SenderID.Click
        Me.ContactLookup()
    End Sub

    ''' <summary>
    ''' Both text buttons share SendText; SetVisible shows them only when EnableMMS and AllowMMS are
    ''' on and the site is not one of the listed hosts.
    ''' </summary>
    Private Sub btn_SendText_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btn_SendText.Click
        SendText()
    End Sub

    Private Sub btn_TabMailSendText_1(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btn_TabMailSendText.Click
        SendText()
    End Sub
    ''' <summary>
    ''' Refreshes the send flags from the checkbox and runs GetSiteSettings, which may show the site
    ''' picker. It then opens CS_SendText for WSURL, sized like the setup form to 80% of the active
    ''' window when that is larger. Show is modeless, so the method returns at once while the form
    ''' stays open.
    ''' </summary>
    Public Sub SendText()
        Me.CSEMail = Me.cb_SendMiveNix.Checked
        Me.CSEmail_CSEmail = Me.cb_SendMiveNix.Checked.ToString
        Me.GetSiteSettings()

        Dim frmSendText As New CS_SendText
        frmSendText.SiteURL = Me.WSURL
        Try
            Dim olWindow As Object
            Dim current_width As Integer
            Dim current_height As Integer

            olWindow = Globals.ThisAddIn.Application.ActiveWindow
            current_width = (olWindow.Width)
            current_width = CDbl(current_width * 0.8)

            current_height = (olWindow.Height)
            current_height = CDbl(current_height * 0.8)
            If current_width > frmSendText.Width Then
                frmSendText.Width = current_width
            End If
            If current_height > frmSendText.Height Then
                frmSendText.Height = current_height
            End If

        Catch exsize As Exception
            If My.Settings.WebsiteName.ToLower = "debug" Then
                MsgBox("Error Occured: " + exsize.Message)
            End If
            Dim errnotify As New ErrorNotify
            errnotify.SendError(exsize, "")
        End Try


        Try
            frmSendText.Show()
        Catch ex As Exception

        End Try


    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ShowSettings()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ShowPublish()
    End Sub
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        SendText()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        Me.ContactLookup()
    End Sub

    ''' <summary>
    ''' Follows the same settings defaults, site count and mail selection rules as ShowPublish, but
    ''' opens Order_Submit with Show. The order form is therefore modeless, and the method returns
    ''' right away. With several sites, the picker's choice is passed as SetWebsite and used in the
    ''' form title.
    ''' </summary>
    Public Sub ShowOrder()
        Try
            Dim UserName As String
            Dim Pwd As String
            Dim WebSiteURL As String
            Dim TempDir As String

            UserName = My.Settings.UserName
            Pwd = My.Settings.Password

            If My.Settings.passencrypted Then
                Dim CSEncrypt As New CS_Encryption
                Pwd = CSEncrypt.CSDecrypt(Pwd)
            End If
            WebSiteURL = My.Settings.WebsiteURL
            TempDir = My.Settings.TempDir
            Dim bCheckSettings As Boolean
            bCheckSettings = False
            If UserName.Length = 0 Then
                My.Settings.UserName = "USERNAME"
                bCheckSettings = True
            End If
            If Pwd.Length = 0 Then
                My.Settings.Password = "PASSWORD"
                bCheckSettings = True
            End If
            If WebSiteURL.Length = 0 Then
                My.Settings.WebsiteURL = "https://"
                bCheckSettings = True
            End If
            If TempDir.Length = 0 Then
                My.Settings.TempDir = "C:\CS_Temp"
                bCheckSettings = True
            End If
            If bCheckSettings Then
                My.Settings.Save()
            End If

            Dim SiteCount As Integer
            SiteCount = 1
            Try

                If My.Settings.WebsiteURL2.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL2.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL3.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL3.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL4.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL4.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL5.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL5.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL6.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL6.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL7.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL7.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL8.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL8.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL9.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL9.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

                If My.Settings.WebsiteURL10.ToString.ToLower.Length > 0 Then
                    If My.Settings.WebsiteURL10.ToString.ToLower.Contains("https://") Then
                        SiteCount += 1
                    End If
                End If

            Catch ex As Exception

            End Try

            Dim olExp As Outlook.Explorer
            olExp = Globals.ThisAddIn.Application.ActiveExplorer()
            Dim explSelection = If(olExp IsNot Nothing, olExp.Selection, Nothing)
            ' As in ShowPublish, an open mail window is handled first, and the method then returns
            ' without looking at the explorer selection.
            If TypeName(Globals.ThisAddIn.Application.ActiveWindow) = "Inspector" Then
                Dim InspectorItem As Object = Globals.ThisAddIn.Application.ActiveInspector.CurrentItem
                If TypeOf InspectorItem Is Outlook.MailItem Then
                    Dim EmailItem As Outlook.MailItem = TryCast(InspectorItem, Outlook.MailItem)
                    If SiteCount = 1 Then
                        If WebSiteURL.ToLower.Contains("lormevik") Or WebSiteURL.ToLower.Contains("localhost") Then
                            Dim frmOrder As New Order_Submit()
                            frmOrder.CurMail = EmailItem
                            frmOrder.Show()
                        Else
                            Dim frmOrder As New Order_Submit()
                            frmOrder.CurMail = EmailItem
                            frmOrder.Show()
                        End If

                    Else
                        Dim frmSelectWebsite As New Select_Website
                        frmSelectWebsite.ShowDialog()
                        Dim SelectedWebsite As String = frmSelectWebsite.SelectedSite
                        Dim SelectedName As String = "Publish: " & frmSelectWebsite.SelectedSiteName

                        If SelectedWebsite.Length > 0 Then
                            Dim frmOrder As New Order_Submit()
                            frmOrder.SetWebsite = SelectedWebsite
                            frmOrder.Text = SelectedName
                            frmOrder.CurMail = EmailItem
                            frmOrder.Show()
                        End If
                    End If


                End If
                Exit Sub
            End If
            ' Any selection count other than one shows the message, and a single item that is not
            ' a mail opens nothing.
            If explSelection.Count = 1 Then
                Dim SelectedItem As Object = olExp.Selection.Item(1)
                If TypeOf SelectedItem Is Outlook.MailItem Then
                    If SiteCount = 1 Then
                        If WebSiteURL.ToLower.Contains("lormevik") Or WebSiteURL.ToLower.Contains("mmgtest.mivenix.com") Or WebSiteURL.ToLower.Contains("localhost") Then
                            Dim frmOrder As New Order_Submit()
                            Dim EmailItem As Outlook.MailItem = TryCast(SelectedItem, Outlook.MailItem)
                            frmOrder.CurMail = EmailItem
                            frmOrder.Show()
                        Else
                            Dim frmOrder As New Order_Submit()
                            Dim EmailItem As Outlook.MailItem = TryCast(SelectedItem, Outlook.MailItem)
                            frmOrder.CurMail = EmailItem
                            frmOrder.Show()
                        End If

                    Else
                        Dim frmSelectWebsite As New Select_Website
                        frmSelectWebsite.ShowDialog()
                        Dim SelectedWebsite As String = frmSelectWebsite.SelectedSite
                        Dim SelectedName As String = "Publish: " & frmSelectWebsite.SelectedSiteName

                        If SelectedWebsite.Length > 0 Then
                            Dim frmOrder As New Order_Submit()
                            frmOrder.SetWebsite = SelectedWebsite
                            frmOrder.Text = SelectedName
                            Dim EmailItem As Outlook.MailItem = TryCast(SelectedItem, Outlook.MailItem)
                            frmOrder.CurMail = EmailItem
                            frmOrder.Show()
                        End If
                    End If


                End If

            Else
                MsgBox("Multiple Mail Items Selected.  CS Outlook Add-in requires only one mail item selected.")
            End If
        Catch ex As Exception
            '
        End Try
    End Sub
    ''' <summary>
    ''' All three order buttons open ShowOrder; SetVisible shows them together when AllowOrders is
    ''' on.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btnOrder3.Click
        ShowOrder()
    End Sub

    Private Sub btnOrder_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btnOrder.Click
        ShowOrder()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        ShowOrder()
    End Sub
    Private Sub btnSendOrder2_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btnOrder2.Click
        ShowOrder()
    End Sub


    ''' <summary>
    ''' Both site buttons hand off to CS_SSO.LaunchWebsite; SetVisible shows them only when
    ''' WebsiteURL is set.
    ''' </summary>
    Private Sub btn_Browser_Click(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btn_Browser.Click
        Dim CS_LaunchSite As New CS_SSO
        CS_LaunchSite.LaunchWebsite()

    End Sub

    Private Sub btn_OpenSite2_Click(sender As Object, e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles btn_OpenSite2.Click
        Dim CS_LaunchSite As New CS_SSO
        CS_LaunchSite.LaunchWebsite()

    End Sub


End Class
