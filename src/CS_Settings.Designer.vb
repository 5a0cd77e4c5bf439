<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CS_Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CS_Settings))
        Me.btnSettingReturn = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnSaveSettings = New System.Windows.Forms.Button()
        Me.cbSettingShowClosed = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTempDir = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnTestSettings = New System.Windows.Forms.Button()
        Me.SettingStatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbClosingSiteSendEmail = New System.Windows.Forms.CheckBox()
        Me.lbl_TLS = New System.Windows.Forms.Label()
        Me.cbxTLS = New System.Windows.Forms.ComboBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.cb_CS_Publish = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbSettingOnlyMyClosings = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbSettingPublishMsg = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cb_OrderSubmit = New System.Windows.Forms.CheckBox()
        Me.cb_EnableIdentifySender = New System.Windows.Forms.CheckBox()
        Me.cb_EnableText = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.lblSetDefault = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnCatCreate = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lb_UpdateAddin = New System.Windows.Forms.LinkLabel()
        Me.UserSettings1 = New OutlookAddIn2.UserSettings()
        Me.SettingStatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSettingReturn
        '
        Me.btnSettingReturn.AutoSize = True
        Me.btnSettingReturn.Location = New System.Drawing.Point(12, 0)
        Me.btnSettingReturn.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.btnSettingReturn.Name = "btnSettingReturn"
        Me.btnSettingReturn.Size = New System.Drawing.Size(88, 26)
        Me.btnSettingReturn.TabIndex = 12
        Me.btnSettingReturn.Text = "Close"
        Me.btnSettingReturn.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 137)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(445, 39)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.AutoSize = True
        Me.btnSaveSettings.Location = New System.Drawing.Point(104, 0)
        Me.btnSaveSettings.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(106, 26)
        Me.btnSaveSettings.TabIndex = 26
        Me.btnSaveSettings.Text = "Save Settings"
        Me.btnSaveSettings.UseVisualStyleBackColor = False
        '
        'cbSettingShowClosed
        '
        Me.cbSettingShowClosed.CausesValidation = False
        Me.cbSettingShowClosed.FormattingEnabled = True
        Me.cbSettingShowClosed.Items.AddRange(New Object() {"Not Checked", "Checked (Show Closed)"})
        Me.cbSettingShowClosed.Location = New System.Drawing.Point(136, 24)
        Me.cbSettingShowClosed.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cbSettingShowClosed.Name = "cbSettingShowClosed"
        Me.cbSettingShowClosed.Size = New System.Drawing.Size(214, 21)
        Me.cbSettingShowClosed.TabIndex = 22
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(22, 26)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(109, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Default Show Closed:"
        '
        'cbCategory
        '
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(136, 111)
        Me.cbCategory.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(214, 21)
        Me.cbCategory.TabIndex = 25
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 113)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "*On Publish Category:"
        '
        'txtTempDir
        '
        Me.txtTempDir.Location = New System.Drawing.Point(136, 184)
        Me.txtTempDir.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.txtTempDir.Name = "txtTempDir"
        Me.txtTempDir.Size = New System.Drawing.Size(326, 20)
        Me.txtTempDir.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(48, 189)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(82, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Temp Directory:"
        '
        'btnTestSettings
        '
        Me.FlowLayoutPanel1.SetFlowBreak(Me.btnTestSettings, True)
        Me.btnTestSettings.Location = New System.Drawing.Point(116, 168)
        Me.btnTestSettings.Margin = New System.Windows.Forms.Padding(116, 2, 4, 2)
        Me.btnTestSettings.Name = "btnTestSettings"
        Me.btnTestSettings.Size = New System.Drawing.Size(106, 26)
        Me.btnTestSettings.TabIndex = 25
        Me.btnTestSettings.Text = "Test Settings"
        Me.btnTestSettings.UseVisualStyleBackColor = False
        '
        'SettingStatusStrip1
        '
        Me.SettingStatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.SettingStatusStrip1.Location = New System.Drawing.Point(0, 327)
        Me.SettingStatusStrip1.Name = "SettingStatusStrip1"
        Me.SettingStatusStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 14, 0)
        Me.SettingStatusStrip1.Size = New System.Drawing.Size(564, 22)
        Me.SettingStatusStrip1.TabIndex = 27
        Me.SettingStatusStrip1.Text = "StatusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "The following settings will be used for all sites:"
        '
        'cbClosingSiteSendEmail
        '
        Me.cbClosingSiteSendEmail.AutoSize = True
        Me.cbClosingSiteSendEmail.Checked = True
        Me.cbClosingSiteSendEmail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbClosingSiteSendEmail.Location = New System.Drawing.Point(36, 62)
        Me.cbClosingSiteSendEmail.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cbClosingSiteSendEmail.Name = "cbClosingSiteSendEmail"
        Me.cbClosingSiteSendEmail.Size = New System.Drawing.Size(170, 17)
        Me.cbClosingSiteSendEmail.TabIndex = 40
        Me.cbClosingSiteSendEmail.Text = "Enable ClosingSite Send Email"
        Me.cbClosingSiteSendEmail.UseVisualStyleBackColor = True
        '
        'lbl_TLS
        '
        Me.lbl_TLS.AutoSize = True
        Me.lbl_TLS.ForeColor = System.Drawing.Color.Black
        Me.lbl_TLS.Location = New System.Drawing.Point(18, 134)
        Me.lbl_TLS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_TLS.Name = "lbl_TLS"
        Me.lbl_TLS.Size = New System.Drawing.Size(230, 13)
        Me.lbl_TLS.TabIndex = 30
        Me.lbl_TLS.Text = "Secure/Encrypted(TLS) Email Check On Send:"
        '
        'cbxTLS
        '
        Me.cbxTLS.FormattingEnabled = True
        Me.cbxTLS.Items.AddRange(New Object() {"Enabled - Default Checked", "Enabled - Default Not Checked", "Disabled"})
        Me.cbxTLS.Location = New System.Drawing.Point(254, 130)
        Me.cbxTLS.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cbxTLS.Name = "cbxTLS"
        Me.cbxTLS.Size = New System.Drawing.Size(214, 21)
        Me.cbxTLS.TabIndex = 41
        Me.cbxTLS.Text = "Enabled - Default Checked"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(4, 0)
        Me.lblVersion.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(53, 13)
        Me.lblVersion.TabIndex = 37
        Me.lblVersion.Text = "Version:"
        '
        'cb_CS_Publish
        '
        Me.cb_CS_Publish.AutoSize = True
        Me.cb_CS_Publish.Checked = True
        Me.cb_CS_Publish.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_CS_Publish.Location = New System.Drawing.Point(36, 30)
        Me.cb_CS_Publish.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cb_CS_Publish.Name = "cb_CS_Publish"
        Me.cb_CS_Publish.Size = New System.Drawing.Size(173, 17)
        Me.cb_CS_Publish.TabIndex = 39
        Me.cb_CS_Publish.Text = "Enable Publish Recieved Email"
        Me.cb_CS_Publish.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(4, 56)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Default Only My Closings:"
        '
        'cbSettingOnlyMyClosings
        '
        Me.cbSettingOnlyMyClosings.CausesValidation = False
        Me.cbSettingOnlyMyClosings.FormattingEnabled = True
        Me.cbSettingOnlyMyClosings.Items.AddRange(New Object() {"Not Checked", "Checked (Only My Closings)"})
        Me.cbSettingOnlyMyClosings.Location = New System.Drawing.Point(136, 54)
        Me.cbSettingOnlyMyClosings.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cbSettingOnlyMyClosings.Name = "cbSettingOnlyMyClosings"
        Me.cbSettingOnlyMyClosings.Size = New System.Drawing.Size(214, 21)
        Me.cbSettingOnlyMyClosings.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(32, 85)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Publish Email (msg):"
        '
        'cbSettingPublishMsg
        '
        Me.cbSettingPublishMsg.CausesValidation = False
        Me.cbSettingPublishMsg.FormattingEnabled = True
        Me.cbSettingPublishMsg.Items.AddRange(New Object() {"No - Do not publish Email (msg)", "Yes - Include Email (msg) in Attachments (Selected)", "Yes - Include Email (msg) in Attachments (Not Selected)"})
        Me.cbSettingPublishMsg.Location = New System.Drawing.Point(136, 80)
        Me.cbSettingPublishMsg.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cbSettingPublishMsg.Name = "cbSettingPublishMsg"
        Me.cbSettingPublishMsg.Size = New System.Drawing.Size(300, 21)
        Me.cbSettingPublishMsg.TabIndex = 24
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 37)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(536, 260)
        Me.TabControl1.TabIndex = 44
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.TabPage1.Size = New System.Drawing.Size(528, 234)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Site Settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.UserSettings1)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnTestSettings)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(4, 2)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(520, 230)
        Me.FlowLayoutPanel1.TabIndex = 26
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cb_OrderSubmit)
        Me.TabPage3.Controls.Add(Me.cb_EnableIdentifySender)
        Me.TabPage3.Controls.Add(Me.cb_EnableText)
        Me.TabPage3.Controls.Add(Me.cbxTLS)
        Me.TabPage3.Controls.Add(Me.lbl_TLS)
        Me.TabPage3.Controls.Add(Me.cb_CS_Publish)
        Me.TabPage3.Controls.Add(Me.cbClosingSiteSendEmail)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.TabPage3.Size = New System.Drawing.Size(528, 234)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Enable Features"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cb_OrderSubmit
        '
        Me.cb_OrderSubmit.AutoSize = True
        Me.cb_OrderSubmit.Location = New System.Drawing.Point(36, 96)
        Me.cb_OrderSubmit.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cb_OrderSubmit.Name = "cb_OrderSubmit"
        Me.cb_OrderSubmit.Size = New System.Drawing.Size(144, 17)
        Me.cb_OrderSubmit.TabIndex = 44
        Me.cb_OrderSubmit.Text = "Enable Order Submission"
        Me.cb_OrderSubmit.UseVisualStyleBackColor = True
        '
        'cb_EnableIdentifySender
        '
        Me.cb_EnableIdentifySender.AutoSize = True
        Me.cb_EnableIdentifySender.Checked = True
        Me.cb_EnableIdentifySender.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_EnableIdentifySender.Location = New System.Drawing.Point(254, 30)
        Me.cb_EnableIdentifySender.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cb_EnableIdentifySender.Name = "cb_EnableIdentifySender"
        Me.cb_EnableIdentifySender.Size = New System.Drawing.Size(133, 17)
        Me.cb_EnableIdentifySender.TabIndex = 43
        Me.cb_EnableIdentifySender.Text = "Enable Identify Sender"
        Me.cb_EnableIdentifySender.UseVisualStyleBackColor = True
        '
        'cb_EnableText
        '
        Me.cb_EnableText.AutoSize = True
        Me.cb_EnableText.Checked = True
        Me.cb_EnableText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_EnableText.Location = New System.Drawing.Point(254, 62)
        Me.cb_EnableText.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cb_EnableText.Name = "cb_EnableText"
        Me.cb_EnableText.Size = New System.Drawing.Size(125, 17)
        Me.cb_EnableText.TabIndex = 42
        Me.cb_EnableText.Text = "Enable MMS Texting"
        Me.cb_EnableText.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FlowLayoutPanel3)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.cbSettingPublishMsg)
        Me.TabPage2.Controls.Add(Me.cbCategory)
        Me.TabPage2.Controls.Add(Me.cbSettingOnlyMyClosings)
        Me.TabPage2.Controls.Add(Me.cbSettingShowClosed)
        Me.TabPage2.Controls.Add(Me.btnCatCreate)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtTempDir)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.TabPage2.Size = New System.Drawing.Size(528, 234)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Advanced Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.lblFont)
        Me.FlowLayoutPanel3.Controls.Add(Me.lblSetDefault)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(136, 210)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(388, 22)
        Me.FlowLayoutPanel3.TabIndex = 47
        '
        'lblFont
        '
        Me.lblFont.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFont.AutoSize = True
        Me.lblFont.ForeColor = System.Drawing.Color.Black
        Me.lblFont.Location = New System.Drawing.Point(0, 2)
        Me.lblFont.Margin = New System.Windows.Forms.Padding(0, 2, 4, 0)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(70, 13)
        Me.lblFont.TabIndex = 46
        Me.lblFont.Text = "SelectedFont"
        '
        'lblSetDefault
        '
        Me.lblSetDefault.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSetDefault.AutoSize = True
        Me.lblSetDefault.ForeColor = System.Drawing.Color.Blue
        Me.lblSetDefault.Location = New System.Drawing.Point(74, 2)
        Me.lblSetDefault.Margin = New System.Windows.Forms.Padding(0, 2, 4, 0)
        Me.lblSetDefault.Name = "lblSetDefault"
        Me.lblSetDefault.Size = New System.Drawing.Size(30, 13)
        Me.lblSetDefault.TabIndex = 47
        Me.lblSetDefault.Text = "reset"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(96, 210)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Font:"
        '
        'btnCatCreate
        '
        Me.btnCatCreate.Location = New System.Drawing.Point(356, 111)
        Me.btnCatCreate.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.btnCatCreate.Name = "btnCatCreate"
        Me.btnCatCreate.Size = New System.Drawing.Size(112, 24)
        Me.btnCatCreate.TabIndex = 44
        Me.btnCatCreate.Text = "Create ClosingSite"
        Me.btnCatCreate.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(216, 7)
        Me.lblMsg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(328, 17)
        Me.lblMsg.TabIndex = 45
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.lblVersion)
        Me.FlowLayoutPanel2.Controls.Add(Me.lb_UpdateAddin)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(12, 301)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(528, 17)
        Me.FlowLayoutPanel2.TabIndex = 46
        '
        'lb_UpdateAddin
        '
        Me.lb_UpdateAddin.AutoSize = True
        Me.lb_UpdateAddin.Location = New System.Drawing.Point(65, 0)
        Me.lb_UpdateAddin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lb_UpdateAddin.Name = "lb_UpdateAddin"
        Me.lb_UpdateAddin.Size = New System.Drawing.Size(72, 13)
        Me.lb_UpdateAddin.TabIndex = 38
        Me.lb_UpdateAddin.TabStop = True
        Me.lb_UpdateAddin.Text = "Update Addin"
        Me.lb_UpdateAddin.Visible = False
        '
        'UserSettings1
        '
        Me.UserSettings1.AutoSize = True
        Me.UserSettings1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UserSettings1.Location = New System.Drawing.Point(4, 2)
        Me.UserSettings1.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.UserSettings1.Name = "UserSettings1"
        Me.UserSettings1.Size = New System.Drawing.Size(444, 162)
        Me.UserSettings1.TabIndex = 1
        '
        'CS_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(564, 349)
        Me.Controls.Add(Me.SettingStatusStrip1)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSaveSettings)
        Me.Controls.Add(Me.btnSettingReturn)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.MinimizeBox = False
        Me.Name = "CS_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ClosingSite Outlook Addin - Settings"
        Me.SettingStatusStrip1.ResumeLayout(False)
        Me.SettingStatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents UserSettings1 As UserSettings
    Friend WithEvents btnSettingReturn As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents btnSaveSettings As Button
    Friend WithEvents cbSettingShowClosed As ComboBox
    Friend WithEvents Label22 As Label
    Friend WithEvents cbCategory As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtTempDir As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents btnTestSettings As Button
    Friend WithEvents SettingStatusStrip1 As StatusStrip
    Friend WithEvents StatusLabel As ToolStripStatusLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents cbClosingSiteSendEmail As CheckBox
    Friend WithEvents lbl_TLS As Label
    Friend WithEvents cbxTLS As ComboBox
    Friend WithEvents lblVersion As Label
    Friend WithEvents cb_CS_Publish As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbSettingOnlyMyClosings As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents cbSettingPublishMsg As ComboBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents lblMsg As Label
    Friend WithEvents btnCatCreate As Button
    Friend WithEvents lblFont As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents cb_EnableIdentifySender As CheckBox
    Friend WithEvents cb_EnableText As CheckBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents lb_UpdateAddin As LinkLabel
    Friend WithEvents FlowLayoutPanel3 As FlowLayoutPanel
    Friend WithEvents lblSetDefault As Label
    Friend WithEvents cb_OrderSubmit As CheckBox
End Class
