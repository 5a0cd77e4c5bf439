' Hands the selected Outlook mail item to a web service for order entry and shows the resulting
' page in an embedded WebView2 browser. On Load the form forces TLS 1.2, starts a dot-animating
' timer and begins browser setup, keeping that task in BrowserReady. On Shown it reads credentials
' and the site URL from settings, asks the service whether order entry is allowed, and calls
' LoadEmail, which uploads the saved mail and either navigates to a returned URL or shows the
' returned text. Username, Password, WSUrl and TempDir are filled by GetSettings, SetSite and
' GetUpgradeSettings and read by Shown and LoadEmail, so CurMail and any SetWebsite value must be
' assigned before the form is shown. Option Compare Text makes every = and <> string comparison
' here case-insensitive, while String methods such as StartsWith and Contains keep their own
' rules.
Option Compare Text
Imports System.ComponentModel
Imports System.Net
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms

Public Class Order_Submit
    ''' <summary>
    ''' Mail item to upload; LoadEmail calls SaveAs on it, so the caller must assign it before the
    ''' form is shown.
    ''' </summary>
    Public CurMail As Microsoft.Office.Interop.Outlook.MailItem
    ''' <summary>
    ''' When non-empty, GetSettings passes it to SetSite, which replaces the primary credentials
    ''' with those of the stored site whose URL matches it.
    ''' </summary>
    Public SetWebsite As String = ""
    ''' <summary>
    ''' Starting value only; GetSettings replaces it with the TempDir setting and falls back to this
    ''' path only when that setting is empty.
    ''' </summary>
    Private TempDir As String = "C:\CS_Temp"
    Private Username As String
    Private WSUrl As String
    Private Password As String
    Private PublishCategory As String
    Private WSSettingsValid As Boolean = False
    Private OrderDS3, OrderDS2, OrderDS As DataSet
    Private isLoading As Boolean = True
    ''' <summary>
    ''' Set by Order_Submit_Load and awaited by NavigateToPage, so navigation cannot run before the
    ''' WebView2 core exists.
    ''' </summary>
    Private BrowserReady As Task
    ''' <summary>
    ''' Web service proxy; its Url is only assigned in Order_Submit_Shown after GetSettings has set
    ''' WSUrl, so no call may be made on it before then.
    ''' </summary>
    Dim oWS As New CS_WebService.CS_Outlook2019
    Private Email_Attachments As New DataTable("Attachments")
    Public Sub SetMsgLabel(ByVal Msg As String)
        Me.lbl_Message.Text = Msg
    End Sub

    Private Sub Order_Submit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CS_WebBrowser.Dock = DockStyle.Fill
        SetMsgLabel("Loading Acccount Settings")
        Me.Text = "Loading Acccount Settings"
        ' Must run before the Url assignment below, because WSUrl and the credentials are empty
        ' until the settings are read.
        GetSettings(True)
        SetMsgLabel("Loaded Acccount Settings")
        ' The service path is appended directly, so WSUrl is expected to be stored without a
        ' trailing slash.
        oWS.Url = WSUrl + "/CS_Outlook2019.asmx"
        Dim ProdMessage As String = ""
        If oWS.OrderEntry_Allowed(ProdMessage) = False Then
            Me.Text = "Submit Order  - Not configured for your MiveNix"
            lbl_Message.Text = "Submit Order - Not configured for your MiveNix"
        Else
            Me.Text = "Loading Email"
            SetMsgLabel("Loading Email")
            If WSUrl.Length > 0 And Username.Length > 0 And Password.Length > 0 Then
                If LoadEmail() = False Then
                    ' When the label holds exactly this text (case-insensitively) or contains this
                    ' phrase, the failure is reported as unavailability and the label is left as
                    ' is; any other text is replaced by the generic failure message.
                    If Me.lbl_Message.Text <> "Order Entry is not available at this time." And Not Me.lbl_Message.Text.Contains("This feature has not been configured") Then
                        SetMsgLabel("Loading Email Failed")
                        Me.Text = "Order Entry - Error"
                    Else
                        Me.Text = "Order Entry - Not Available"
                    End If
                Else
                    SetMsgLabel("Loaded Email")
                    Me.Text = "Order Entry"
                    lbl_Message.Visible = False
                    CS_WebBrowser.BringToFront()
                    CS_WebBrowser.Visible = True
                End If
            Else
                SetMsgLabel("Unable to connect to MiveNix. Please check CS Settings (website url, username and password are correct)")
            End If
        End If
        ' Stops the dot animation started in Order_Submit_Load, whatever branch was taken above.
        TimerLoad.Enabled = False
    End Sub

    Public Function LoadEmail() As Boolean
        ' Default result, so every path that never reaches the upload call returns False.
        LoadEmail = False
        With CurMail
            Dim FileType As String = ".msg"
            Dim FileName As String = "Email.msg"
            If IO.Directory.Exists(TempDir) = False Then
                IO.Directory.CreateDirectory(TempDir)
            End If
            ' The millisecond part of the timestamp keeps names distinct for calls made within the
            ' same second; any leftover file with the same name is removed before SaveAs writes
            ' it.
            Dim tempFile As String = TempDir + "\" + Format(Now(), "yyyMMddhhmmssfff") + ".msg"
            If IO.File.Exists(tempFile) Then IO.File.Delete(tempFile)
            .SaveAs(tempFile)

            Dim PDF_Data() As Byte = Nothing
            If IO.File.Exists(tempFile) Then PDF_Data = IO.File.ReadAllBytes(tempFile)
            ' The temp copy is removed as soon as its bytes are in memory, and a failed delete is
            ' ignored so the upload still goes ahead.
            Try
                If IO.File.Exists(tempFile) Then IO.File.Delete(tempFile)
            Catch ex As Exception

            End Try
            If PDF_Data.Length > 0 Then
                Dim rtnMsg As String = ""
                Try
                    ' The result of the service call becomes the function result, and rtnMsg is
                    ' filled by reference with either a page address or a text message.
                    LoadEmail = oWS.Order_UploadEmail(Username, Password, PDF_Data, rtnMsg)
                    If rtnMsg.Length > 0 Then
                        ' StartsWith is case-sensitive, while the lowercase check matches
                        ' localhost in any case; a matching reply loads the page in the embedded
                        ' browser, and any other text is shown on the label.
                        If rtnMsg.StartsWith("https:") Or rtnMsg.ToLower.Contains("localhost") Then
                            NavigateToPage(rtnMsg)
                        Else
                            SetMsgLabel(rtnMsg)
                        End If
                    End If
                Catch ex As Exception
                    lbl_Message.Text = "Order Entry is not available."
                    LoadEmail = False
                End Try
            End If
        End With
    End Function
    ''' <summary>
    ''' Reads the primary credentials first, then lets SetSite override them, so the last source
    ''' that matches wins.
    ''' </summary>
    Public Sub GetSettings(Optional ByVal Test As Boolean = True)
        If My.Settings.UserName IsNot Nothing Then
            Username = My.Settings.UserName
            Password = My.Settings.Password
            If My.Settings.passencrypted = True Then
                Dim myencrypt As New CS_Encryption
                Password = myencrypt.CSDecrypt(Password)
            End If
            WSUrl = My.Settings.WebsiteURL
        End If

        If SetWebsite.Length > 0 Then
            Try
                ' The literal placeholders (matched case-insensitively) trigger
                ' GetUpgradeSettings, which can bring real values across from earlier settings.
                If Username = "USERNAME" And Password = "PASSWORD" Then
                    GetUpgradeSettings()
                End If
            Catch ex As Exception

            End Try
            SetSite(SetWebsite)
        Else
            Try
                If Username = "USERNAME" And Password = "PASSWORD" Then
                    GetUpgradeSettings()
                End If
            Catch ex As Exception

            End Try

        End If
        ' Read after any upgrade, so a TempDir carried across by GetUpgradeSettings is the value
        ' used here.
        TempDir = My.Settings.TempDir
        If TempDir.ToString.Length = 0 Then
            TempDir = "C:\CS_Temp"
        End If
        PublishCategory = My.Settings.PublishCategory
    End Sub

    ''' <summary>
    ''' Upgrade pulls settings across from an earlier stored version; values are only taken and
    ''' saved when a non-empty user name comes through, and any exception leaves the fields as they
    ''' were.
    ''' </summary>
    Public Sub GetUpgradeSettings()
        Try
            My.Settings.Upgrade()
            If My.Settings.UserName IsNot Nothing Then
                If My.Settings.UserName.ToString.Length > 0 Then
                    Username = My.Settings.UserName
                    Password = My.Settings.Password
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    If My.Settings.WebsiteURL IsNot Nothing Then WSUrl = My.Settings.WebsiteURL
                    If My.Settings.TempDir IsNot Nothing Then TempDir = My.Settings.TempDir
                    My.Settings.Save()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks stored site slots 1 to 10 in order, and the first slot whose URL equals SiteURL
    ''' (case-insensitively) supplies the user name, password and URL. Each slot has its own Try, so
    ''' an unset slot whose URL is Nothing throws and is skipped. If no slot matches, the fields
    ''' keep the values set by GetSettings. One passencrypted flag controls decryption for every
    ''' slot.
    ''' </summary>
    Public Sub SetSite(ByVal SiteURL As String)
        Try
            If My.Settings.WebsiteURL.Length > 0 Then
                If My.Settings.WebsiteURL.ToString = SiteURL Then
                    Username = My.Settings.UserName
                    Password = My.Settings.Password
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL2.Length > 0 Then
                If My.Settings.WebsiteURL2.ToString = SiteURL Then
                    Username = My.Settings.UserName2
                    Password = My.Settings.Password2
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL2
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL3.Length > 0 Then
                If My.Settings.WebsiteURL3.ToString = SiteURL Then
                    Username = My.Settings.UserName3
                    Password = My.Settings.Password3
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL3
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL4.Length > 0 Then
                If My.Settings.WebsiteURL4.ToString = SiteURL Then
                    Username = My.Settings.UserName4
                    Password = My.Settings.Password4
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL4
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL5.Length > 0 Then
                If My.Settings.WebsiteURL5.ToString = SiteURL Then
                    Username = My.Settings.UserName5
                    Password = My.Settings.Password5
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL5
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL6.Length > 0 Then
                If My.Settings.WebsiteURL6.ToString = SiteURL Then
                    Username = My.Settings.UserName6
                    Password = My.Settings.Password6
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL6
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL7.Length > 0 Then
                If My.Settings.WebsiteURL7.ToString = SiteURL Then
                    Username = My.Settings.UserName7
                    Password = My.Settings.Password7
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL7
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL8.Length > 0 Then
                If My.Settings.WebsiteURL8.ToString = SiteURL Then
                    Username = My.Settings.UserName8
                    Password = My.Settings.Password8
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL8
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL9.Length > 0 Then
                If My.Settings.WebsiteURL9.ToString = SiteURL Then
                    Username = My.Settings.UserName9
                    Password = My.Settings.Password9
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL9
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.WebsiteURL10.Length > 0 Then
                If My.Settings.WebsiteURL10.ToString = SiteURL Then
                    Username = My.Settings.UserName10
                    Password = My.Settings.Password10
                    If My.Settings.passencrypted = True Then
                        Dim myencrypt As New CS_Encryption
                        Password = myencrypt.CSDecrypt(Password)
                    End If
                    WSUrl = My.Settings.WebsiteURL10
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Appends one dot per tick as a progress sign, and DoEvents processes pending messages so the
    ''' label repaints.
    ''' </summary>
    Private Sub TimerLoad_Tick(sender As Object, e As EventArgs) Handles TimerLoad.Tick
        lbl_Message.Text = lbl_Message.Text + "."
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The window title follows the page title, and a page titled Cancel (in any case) closes the
    ''' form, which lets the web page end the dialog.
    ''' </summary>
    Private Sub WebPageLoaded(sender As Object, e As CoreWebView2NavigationCompletedEventArgs) Handles CS_WebBrowser.NavigationCompleted
        Me.Text = CS_WebBrowser.CoreWebView2.DocumentTitle
        If CS_WebBrowser.CoreWebView2.DocumentTitle = "Cancel" Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The saved size is applied only when both values are numeric, positive and no larger than the
    ''' primary screen. For example, a saved height of 1200 on a screen 1080 high exits early and
    ''' keeps the designer size.
    ''' </summary>
    Public Sub SetWindowSize()
        Try
            If IsNumeric(My.Settings.Order_h.ToString) And IsNumeric(My.Settings.Order_w) Then
                Dim tmpH As Integer = My.Settings.Order_h
                If tmpH > Screen.PrimaryScreen.Bounds.Height Then Exit Sub
                Dim tmpW As Integer = My.Settings.Order_w
                If tmpW > Screen.PrimaryScreen.Bounds.Width Then Exit Sub
                If tmpH > 0 And tmpW > 0 Then
                    Me.Height = tmpH
                    Me.Width = tmpW
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the current size for SetWindowSize on the next open, and swallows any error so
    ''' closing is never blocked.
    ''' </summary>
    Private Sub Order_Submit_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try
            Dim tmpH As Integer = Me.Height
            Dim tmpW As Integer = Me.Width
            If tmpH > 0 And tmpW > 0 Then
                My.Settings.Order_h = tmpH
                My.Settings.Order_w = tmpW
                My.Settings.Save()
            End If
        Catch ex As Exception

        End Try
    End Sub

#Region "URL Publish"

    ' WebView2 browser setup
    Private Async Function InitBrowser() As Task
        ' Keeps the WebView2 profile (cookies, cache) in a fixed folder under
        ' LocalApplicationData, so it persists between openings of the form.
        Dim userDataFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "OutlookAddIn2\WebView2")
        ' Passing Nothing as the browser folder makes WebView2 use the installed runtime.
        Dim webEnvironment As CoreWebView2Environment = Await CoreWebView2Environment.CreateAsync(Nothing, userDataFolder)
        Await Me.CS_WebBrowser.EnsureCoreWebView2Async(webEnvironment)
    End Function

    Private Async Sub Order_Submit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Assigning the property replaces the allowed protocol set with TLS 1.2 alone for the web
        ' service calls made later.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        lbl_Message.Text = ""
        lbl_Message.Text = "Connecting"
        TimerLoad.Enabled = True
        ' The task is stored before awaiting it, because Shown can call NavigateToPage while this
        ' await is still pending.
        BrowserReady = InitBrowser()
        Await BrowserReady
        ' Runs only after browser setup completes, so the restored size is applied after the
        ' control is ready.
        SetWindowSize()
    End Sub


    Private Async Sub NavigateToPage(ByVal rtnMsg As String)
        ' Shown can reach this before InitBrowser completes, so it waits for that setup
        ' before navigating.
        If Me.CS_WebBrowser.CoreWebView2 Is Nothing Then
            Await BrowserReady
        End If
        Me.CS_WebBrowser.CoreWebView2.Navigate(rtnMsg)
    End Sub

#End Region

End Class
