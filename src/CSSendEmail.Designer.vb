Partial Class CSSendEmail
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CSSendEmail))
        Me.Tab_CSSendEmail = Me.Factory.CreateRibbonTab
        Me.CS_Email = Me.Factory.CreateRibbonGroup
        Me.cb_MiveNix_TLS = Me.Factory.CreateRibbonCheckBox
        Me.cb_SendMiveNix = Me.Factory.CreateRibbonCheckBox
        Me.btnFile = Me.Factory.CreateRibbonButton
        Me.Tab_CSReadEmail = Me.Factory.CreateRibbonTab
        Me.CSPublish1 = Me.Factory.CreateRibbonGroup
        Me.btnPublish1 = Me.Factory.CreateRibbonButton
        Me.btn_TabMailSendText = Me.Factory.CreateRibbonButton
        Me.bntContactLookup2 = Me.Factory.CreateRibbonButton
        Me.btnOrder = Me.Factory.CreateRibbonButton
        Me.btn_Browser = Me.Factory.CreateRibbonButton
        Me.Tab_CSAddin = Me.Factory.CreateRibbonTab
        Me.Group2 = Me.Factory.CreateRibbonGroup
        Me.btnPublish = Me.Factory.CreateRibbonButton
        Me.btn_SendText = Me.Factory.CreateRibbonButton
        Me.btn_SenderID = Me.Factory.CreateRibbonButton
        Me.btnOrder2 = Me.Factory.CreateRibbonButton
        Me.btn_OpenSite2 = Me.Factory.CreateRibbonButton
        Me.btnSettings = Me.Factory.CreateRibbonButton
        Me.Tab_CSRead = Me.Factory.CreateRibbonTab
        Me.CSPublish2 = Me.Factory.CreateRibbonGroup
        Me.Button3 = Me.Factory.CreateRibbonButton
        Me.bntContactLookup = Me.Factory.CreateRibbonButton
        Me.btnOrder3 = Me.Factory.CreateRibbonButton
        Me.Tab_CSSendEmail.SuspendLayout()
        Me.CS_Email.SuspendLayout()
        Me.Tab_CSReadEmail.SuspendLayout()
        Me.CSPublish1.SuspendLayout()
        Me.Tab_CSAddin.SuspendLayout()
        Me.Group2.SuspendLayout()
        Me.Tab_CSRead.SuspendLayout()
        Me.CSPublish2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_CSSendEmail
        '
        Me.Tab_CSSendEmail.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.Tab_CSSendEmail.ControlId.OfficeId = "TabNewMailMessage"
        Me.Tab_CSSendEmail.Groups.Add(Me.CS_Email)
        Me.Tab_CSSendEmail.Label = "TabNewMailMessage"
        Me.Tab_CSSendEmail.Name = "Tab_CSSendEmail"
        '
        'CS_Email
        '
        Me.CS_Email.Items.Add(Me.cb_MiveNix_TLS)
        Me.CS_Email.Items.Add(Me.cb_SendMiveNix)
        Me.CS_Email.Items.Add(Me.btnFile)
        Me.CS_Email.Label = "MiveNix"
        Me.CS_Email.Name = "CS_Email"
        '
        'cb_MiveNix_TLS
        '
        Me.cb_MiveNix_TLS.Label = "Check Secure/Encrypted(TLS)"
        Me.cb_MiveNix_TLS.Name = "cb_MiveNix_TLS"
        Me.cb_MiveNix_TLS.SuperTip = "When Sending verify all receipients can receive the email securely (via TLS)"
        '
        'cb_SendMiveNix
        '
        Me.cb_SendMiveNix.Label = "MiveNix Email"
        Me.cb_SendMiveNix.Name = "cb_SendMiveNix"
        '
        'btnFile
        '
        Me.btnFile.Label = "Not Publishing"
        Me.btnFile.Name = "btnFile"
        '
        'Tab_CSReadEmail
        '
        Me.Tab_CSReadEmail.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.Tab_CSReadEmail.ControlId.OfficeId = "TabMail"
        Me.Tab_CSReadEmail.Groups.Add(Me.CSPublish1)
        Me.Tab_CSReadEmail.Label = "TabMail"
        Me.Tab_CSReadEmail.Name = "Tab_CSReadEmail"
        '
        'CSPublish1
        '
        Me.CSPublish1.Items.Add(Me.btnPublish1)
        Me.CSPublish1.Items.Add(Me.btn_TabMailSendText)
        Me.CSPublish1.Items.Add(Me.bntContactLookup2)
        Me.CSPublish1.Items.Add(Me.btnOrder)
        Me.CSPublish1.Items.Add(Me.btn_Browser)
        Me.CSPublish1.Label = "MiveNix"
        Me.CSPublish1.Name = "CSPublish1"
        '
        'btnPublish1
        '
        Me.btnPublish1.Description = "CS Publish Email and/or Attachements"
        Me.btnPublish1.Image = CType(resources.GetObject("btnPublish1.Image"), System.Drawing.Image)
        Me.btnPublish1.Label = "Publish Email"
        Me.btnPublish1.Name = "btnPublish1"
        Me.btnPublish1.ScreenTip = "CS Publish Email and/or Attachements"
        Me.btnPublish1.ShowImage = True
        '
        'btn_TabMailSendText
        '
        Me.btn_TabMailSendText.Description = "Send MMS Text Message"
        Me.btn_TabMailSendText.Image = CType(resources.GetObject("btn_TabMailSendText.Image"), System.Drawing.Image)
        Me.btn_TabMailSendText.Label = "MMS Text"
        Me.btn_TabMailSendText.Name = "btn_TabMailSendText"
        Me.btn_TabMailSendText.ScreenTip = "Send MMS Text Message"
        Me.btn_TabMailSendText.ShowImage = True
        Me.btn_TabMailSendText.Visible = False
        '
        'bntContactLookup2
        '
        Me.bntContactLookup2.Description = "CS Publish Email and/or Attachements"
        Me.bntContactLookup2.Image = My.Resources.Resource1.IdentifySender
        Me.bntContactLookup2.Label = "Identify Sender"
        Me.bntContactLookup2.Name = "bntContactLookup2"
        Me.bntContactLookup2.ScreenTip = "Identify Sender from your MiveNix contacts."
        Me.bntContactLookup2.ShowImage = True
        '
        'btnOrder
        '
        Me.btnOrder.Image = CType(resources.GetObject("btnOrder.Image"), System.Drawing.Image)
        Me.btnOrder.Label = "Submit Order"
        Me.btnOrder.Name = "btnOrder"
        Me.btnOrder.ScreenTip = "Submit Order"
        Me.btnOrder.ShowImage = True
        Me.btnOrder.Visible = False
        '
        'btn_Browser
        '
        Me.btn_Browser.Image = My.Resources.Resources.CS_Browser1
        Me.btn_Browser.Label = "Open Site"
        Me.btn_Browser.Name = "btn_Browser"
        Me.btn_Browser.ShowImage = True
        Me.btn_Browser.Visible = False
        '
        'Tab_CSAddin
        '
        Me.Tab_CSAddin.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.Tab_CSAddin.Groups.Add(Me.Group2)
        Me.Tab_CSAddin.Label = "Addin"
        Me.Tab_CSAddin.Name = "Tab_CSAddin"
        '
        'Group2
        '
        Me.Group2.Items.Add(Me.btnPublish)
        Me.Group2.Items.Add(Me.btn_SendText)
        Me.Group2.Items.Add(Me.btn_SenderID)
        Me.Group2.Items.Add(Me.btnOrder2)
        Me.Group2.Items.Add(Me.btn_OpenSite2)
        Me.Group2.Items.Add(Me.btnSettings)
        Me.Group2.Label = "MiveNix"
        Me.Group2.Name = "Group2"
        '
        'btnPublish
        '
        Me.btnPublish.Description = "CS Publish Email and/or Attachements"
        Me.btnPublish.Image = CType(resources.GetObject("btnPublish.Image"), System.Drawing.Image)
        Me.btnPublish.Label = "Publish Email"
        Me.btnPublish.Name = "btnPublish"
        Me.btnPublish.ShowImage = True
        '
        'btn_SendText
        '
        Me.btn_SendText.Description = "CS Publish Email and/or Attachements"
        Me.btn_SendText.Image = CType(resources.GetObject("btn_SendText.Image"), System.Drawing.Image)
        Me.btn_SendText.Label = "MMS Text"
        Me.btn_SendText.Name = "btn_SendText"
        Me.btn_SendText.ShowImage = True
        Me.btn_SendText.SuperTip = "Identify Sender from your MiveNix contacts."
        Me.btn_SendText.Visible = False
        '
        'btn_SenderID
        '
        Me.btn_SenderID.Description = "CS Publish Email and/or Attachements"
        Me.btn_SenderID.Image = CType(resources.GetObject("btn_SenderID.Image"), System.Drawing.Image)
        Me.btn_SenderID.Label = "Identify Sender"
        Me.btn_SenderID.Name = "btn_SenderID"
        Me.btn_SenderID.ShowImage = True
        Me.btn_SenderID.SuperTip = "Identify Sender from your MiveNix contacts."
        '
        'btnOrder2
        '
        Me.btnOrder2.Image = CType(resources.GetObject("btnOrder2.Image"), System.Drawing.Image)
        Me.btnOrder2.Label = "Submit Order"
        Me.btnOrder2.Name = "btnOrder2"
        Me.btnOrder2.ShowImage = True
        Me.btnOrder2.Visible = False
        '
        'btn_OpenSite2
        '
        Me.btn_OpenSite2.Image = My.Resources.Resources.CS_Browser1
        Me.btn_OpenSite2.Label = "Open Site"
        Me.btn_OpenSite2.Name = "btn_OpenSite2"
        Me.btn_OpenSite2.ShowImage = True
        Me.btn_OpenSite2.Visible = False
        '
        'btnSettings
        '
        Me.btnSettings.Image = CType(resources.GetObject("btnSettings.Image"), System.Drawing.Image)
        Me.btnSettings.Label = "Settings"
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.ShowImage = True
        '
        'Tab_CSRead
        '
        Me.Tab_CSRead.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.Tab_CSRead.ControlId.OfficeId = "TabReadMessage"
        Me.Tab_CSRead.Groups.Add(Me.CSPublish2)
        Me.Tab_CSRead.Label = "TabReadMessage"
        Me.Tab_CSRead.Name = "Tab_CSRead"
        '
        'CSPublish2
        '
        Me.CSPublish2.Items.Add(Me.Button3)
        Me.CSPublish2.Items.Add(Me.bntContactLookup)
        Me.CSPublish2.Items.Add(Me.btnOrder3)
        Me.CSPublish2.Label = "MiveNix"
        Me.CSPublish2.Name = "CSPublish2"
        Me.CSPublish2.Tag = "MiveNix"
        '
        'Button3
        '
        Me.Button3.Description = "CS Publish Email and/or Attachements"
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Label = "Publish Email"
        Me.Button3.Name = "Button3"
        Me.Button3.ShowImage = True
        '
        'bntContactLookup
        '
        Me.bntContactLookup.Description = "CS Publish Email and/or Attachements"
        Me.bntContactLookup.Image = My.Resources.Resource1.CSContactLookup
        Me.bntContactLookup.Label = "Identify Sender"
        Me.bntContactLookup.Name = "bntContactLookup"
        Me.bntContactLookup.ShowImage = True
        Me.bntContactLookup.SuperTip = "Identify Sender from your MiveNix contacts."
        '
        'btnOrder3
        '
        Me.btnOrder3.Image = CType(resources.GetObject("btnOrder3.Image"), System.Drawing.Image)
        Me.btnOrder3.Label = "Submit Order"
        Me.btnOrder3.Name = "btnOrder3"
        Me.btnOrder3.ShowImage = True
        Me.btnOrder3.Visible = False
        '
        'CSSendEmail
        '
        Me.Name = "CSSendEmail"
        Me.RibbonType = "Microsoft.Outlook.Explorer, Microsoft.Outlook.Mail.Compose, Microsoft.Outlook.Mail.Read, Microsoft.Outlook.Response.Compose, Microsoft.Outlook.Response.CounterPropose, Microsoft.Outlook.Response.Read"
        Me.Tabs.Add(Me.Tab_CSSendEmail)
        Me.Tabs.Add(Me.Tab_CSReadEmail)
        Me.Tabs.Add(Me.Tab_CSAddin)
        Me.Tabs.Add(Me.Tab_CSRead)
        Me.Tab_CSSendEmail.ResumeLayout(False)
        Me.Tab_CSSendEmail.PerformLayout()
        Me.CS_Email.ResumeLayout(False)
        Me.CS_Email.PerformLayout()
        Me.Tab_CSReadEmail.ResumeLayout(False)
        Me.Tab_CSReadEmail.PerformLayout()
        Me.CSPublish1.ResumeLayout(False)
        Me.CSPublish1.PerformLayout()
        Me.Tab_CSAddin.ResumeLayout(False)
        Me.Tab_CSAddin.PerformLayout()
        Me.Group2.ResumeLayout(False)
        Me.Group2.PerformLayout()
        Me.Tab_CSRead.ResumeLayout(False)
        Me.Tab_CSRead.PerformLayout()
        Me.CSPublish2.ResumeLayout(False)
        Me.CSPublish2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tab_CSSendEmail As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents CS_Email As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents cb_SendMiveNix As Microsoft.Office.Tools.Ribbon.RibbonCheckBox
    Friend WithEvents cb_MiveNix_TLS As Microsoft.Office.Tools.Ribbon.RibbonCheckBox
    Friend WithEvents btnFile As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Tab_CSReadEmail As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents CSPublish1 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents btnPublish1 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Tab_CSAddin As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents Group2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents btnPublish As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btnSettings As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Tab_CSRead As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents CSPublish2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Button3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents bntContactLookup As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents bntContactLookup2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btn_SendText As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btn_SenderID As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btn_TabMailSendText As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btnOrder As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btnOrder2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btnOrder3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btn_Browser As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btn_OpenSite2 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class

