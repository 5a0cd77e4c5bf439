<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblShowPassword = New System.Windows.Forms.Label()
        Me.txtSiteName = New System.Windows.Forms.TextBox()
        Me.lblSitename = New System.Windows.Forms.Label()
        Me.btnRemoveSite = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSiteURL = New System.Windows.Forms.TextBox()
        Me.cbx_website = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowPassword = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblSelectSite = New System.Windows.Forms.Label()
        Me.FlowWebsiteSelect = New System.Windows.Forms.FlowLayoutPanel()
        Me.cb_MultiSite = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowPassword.SuspendLayout()
        Me.FlowWebsiteSelect.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblShowPassword
        '
        Me.lblShowPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblShowPassword.AutoSize = True
        Me.lblShowPassword.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblShowPassword.Location = New System.Drawing.Point(231, 6)
        Me.lblShowPassword.Name = "lblShowPassword"
        Me.lblShowPassword.Size = New System.Drawing.Size(83, 13)
        Me.lblShowPassword.TabIndex = 32
        Me.lblShowPassword.Text = "Show Password"
        '
        'txtSiteName
        '
        Me.txtSiteName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtSiteName.Location = New System.Drawing.Point(88, 58)
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.Size = New System.Drawing.Size(222, 20)
        Me.txtSiteName.TabIndex = 1
        '
        'lblSitename
        '
        Me.lblSitename.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblSitename.AutoSize = True
        Me.lblSitename.ForeColor = System.Drawing.Color.Black
        Me.lblSitename.Location = New System.Drawing.Point(7, 61)
        Me.lblSitename.Name = "lblSitename"
        Me.lblSitename.Size = New System.Drawing.Size(75, 13)
        Me.lblSitename.TabIndex = 30
        Me.lblSitename.Text = "Display Name:"
        '
        'btnRemoveSite
        '
        Me.btnRemoveSite.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnRemoveSite.Location = New System.Drawing.Point(298, 3)
        Me.btnRemoveSite.Name = "btnRemoveSite"
        Me.btnRemoveSite.Size = New System.Drawing.Size(52, 23)
        Me.btnRemoveSite.TabIndex = 29
        Me.btnRemoveSite.TabStop = False
        Me.btnRemoveSite.Text = "remove"
        Me.btnRemoveSite.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(29, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Site URL:"
        '
        'txtSiteURL
        '
        Me.txtSiteURL.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtSiteURL.Location = New System.Drawing.Point(88, 32)
        Me.txtSiteURL.Name = "txtSiteURL"
        Me.txtSiteURL.Size = New System.Drawing.Size(347, 20)
        Me.txtSiteURL.TabIndex = 0
        '
        'cbx_website
        '
        Me.cbx_website.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbx_website.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_website.FormattingEnabled = True
        Me.cbx_website.Location = New System.Drawing.Point(3, 4)
        Me.cbx_website.Name = "cbx_website"
        Me.cbx_website.Size = New System.Drawing.Size(289, 21)
        Me.cbx_website.TabIndex = 0
        Me.cbx_website.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(3, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Site Username:"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(5, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Site Password:"
        '
        'txtUsername
        '
        Me.txtUsername.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtUsername.Location = New System.Drawing.Point(88, 84)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(221, 20)
        Me.txtUsername.TabIndex = 2
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtPassword.Location = New System.Drawing.Point(3, 3)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(222, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.FlowPassword, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSelectSite, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowWebsiteSelect, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtUsername, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSiteURL, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSitename, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSiteName, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cb_MultiSite, 1, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(438, 156)
        Me.TableLayoutPanel1.TabIndex = 21
        '
        'FlowPassword
        '
        Me.FlowPassword.AutoSize = True
        Me.FlowPassword.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowPassword.Controls.Add(Me.txtPassword)
        Me.FlowPassword.Controls.Add(Me.lblShowPassword)
        Me.FlowPassword.Location = New System.Drawing.Point(85, 107)
        Me.FlowPassword.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowPassword.Name = "FlowPassword"
        Me.FlowPassword.Size = New System.Drawing.Size(317, 26)
        Me.FlowPassword.TabIndex = 23
        '
        'lblSelectSite
        '
        Me.lblSelectSite.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblSelectSite.AutoSize = True
        Me.lblSelectSite.ForeColor = System.Drawing.Color.Black
        Me.lblSelectSite.Location = New System.Drawing.Point(54, 8)
        Me.lblSelectSite.Name = "lblSelectSite"
        Me.lblSelectSite.Size = New System.Drawing.Size(28, 13)
        Me.lblSelectSite.TabIndex = 29
        Me.lblSelectSite.Text = "Site:"
        '
        'FlowWebsiteSelect
        '
        Me.FlowWebsiteSelect.AutoSize = True
        Me.FlowWebsiteSelect.Controls.Add(Me.cbx_website)
        Me.FlowWebsiteSelect.Controls.Add(Me.btnRemoveSite)
        Me.FlowWebsiteSelect.Location = New System.Drawing.Point(85, 0)
        Me.FlowWebsiteSelect.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowWebsiteSelect.Name = "FlowWebsiteSelect"
        Me.FlowWebsiteSelect.Size = New System.Drawing.Size(353, 29)
        Me.FlowWebsiteSelect.TabIndex = 22
        '
        'cb_MultiSite
        '
        Me.cb_MultiSite.AutoSize = True
        Me.cb_MultiSite.Location = New System.Drawing.Point(88, 136)
        Me.cb_MultiSite.Name = "cb_MultiSite"
        Me.cb_MultiSite.Size = New System.Drawing.Size(118, 17)
        Me.cb_MultiSite.TabIndex = 4
        Me.cb_MultiSite.TabStop = False
        Me.cb_MultiSite.Text = "I have multiple sites"
        Me.cb_MultiSite.UseVisualStyleBackColor = True
        '
        'UserSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "UserSettings"
        Me.Size = New System.Drawing.Size(456, 170)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowPassword.ResumeLayout(False)
        Me.FlowPassword.PerformLayout()
        Me.FlowWebsiteSelect.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cbx_website As System.Windows.Forms.ComboBox
    Friend WithEvents txtSiteURL As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRemoveSite As System.Windows.Forms.Button
    Friend WithEvents txtSiteName As System.Windows.Forms.TextBox
    Friend WithEvents lblSitename As System.Windows.Forms.Label
    Friend WithEvents lblShowPassword As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblSelectSite As Label
    Friend WithEvents FlowPassword As FlowLayoutPanel
    Friend WithEvents FlowWebsiteSelect As FlowLayoutPanel
    Friend WithEvents cb_MultiSite As CheckBox
End Class
