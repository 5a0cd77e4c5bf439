<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CS_SetupEmail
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CS_SetupEmail))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_EmailTemplates = New System.Windows.Forms.ComboBox()
        Me.DG_PartyList = New System.Windows.Forms.DataGridView()
        Me.Recp_To = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Recp_CC = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG_Attachements = New System.Windows.Forms.DataGridView()
        Me.SelectDoc = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DocumentName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreatedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblCompleteTask = New System.Windows.Forms.Label()
        Me.txtAdditionalEmails = New System.Windows.Forms.TextBox()
        Me.lblAdditionalRecipients = New System.Windows.Forms.Label()
        Me.TableLayoutTemplate = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutAdditionl = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSelectedFile = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.PanelDownload = New System.Windows.Forms.Panel()
        Me.rtb_downloadstatus = New System.Windows.Forms.RichTextBox()
        CType(Me.DG_PartyList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG_Attachements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutTemplate.SuspendLayout()
        Me.FlowLayoutAdditionl.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelDownload.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.AutoSize = True
        Me.OK_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OK_Button.Location = New System.Drawing.Point(3, 0)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Continue"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.AutoSize = True
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(73, 0)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(3, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Template:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_EmailTemplates
        '
        Me.cb_EmailTemplates.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cb_EmailTemplates.CausesValidation = False
        Me.cb_EmailTemplates.FormattingEnabled = True
        Me.cb_EmailTemplates.Location = New System.Drawing.Point(57, 0)
        Me.cb_EmailTemplates.Margin = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.cb_EmailTemplates.Name = "cb_EmailTemplates"
        Me.cb_EmailTemplates.Size = New System.Drawing.Size(400, 21)
        Me.cb_EmailTemplates.TabIndex = 4
        '
        'DG_PartyList
        '
        Me.DG_PartyList.AllowUserToAddRows = False
        Me.DG_PartyList.AllowUserToDeleteRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DG_PartyList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DG_PartyList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DG_PartyList.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DG_PartyList.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DG_PartyList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_PartyList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Recp_To, Me.Recp_CC, Me.Name2, Me.Email})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DG_PartyList, 2)
        Me.DG_PartyList.Location = New System.Drawing.Point(3, 63)
        Me.DG_PartyList.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.DG_PartyList.Name = "DG_PartyList"
        Me.DG_PartyList.RowHeadersVisible = False
        Me.DG_PartyList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_PartyList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_PartyList.ShowEditingIcon = False
        Me.DG_PartyList.Size = New System.Drawing.Size(465, 158)
        Me.DG_PartyList.TabIndex = 7
        '
        'Recp_To
        '
        Me.Recp_To.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Recp_To.DataPropertyName = "Recp_To"
        Me.Recp_To.FalseValue = "0"
        Me.Recp_To.HeaderText = "TO"
        Me.Recp_To.IndeterminateValue = "0"
        Me.Recp_To.MinimumWidth = 30
        Me.Recp_To.Name = "Recp_To"
        Me.Recp_To.TrueValue = "1"
        Me.Recp_To.Width = 30
        '
        'Recp_CC
        '
        Me.Recp_CC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Recp_CC.DataPropertyName = "Recp_CC"
        Me.Recp_CC.FalseValue = "0"
        Me.Recp_CC.HeaderText = "CC"
        Me.Recp_CC.IndeterminateValue = "0"
        Me.Recp_CC.MinimumWidth = 30
        Me.Recp_CC.Name = "Recp_CC"
        Me.Recp_CC.TrueValue = "1"
        Me.Recp_CC.Width = 30
        '
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Name2.DataPropertyName = "Name2"
        Me.Name2.HeaderText = "Recipient"
        Me.Name2.Name = "Name2"
        Me.Name2.ReadOnly = True
        Me.Name2.ToolTipText = "Name2"
        '
        'Email
        '
        Me.Email.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Email.DataPropertyName = "Email"
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        Me.Email.ToolTipText = "Email"
        Me.Email.Width = 57
        '
        'DG_Attachements
        '
        Me.DG_Attachements.AllowUserToAddRows = False
        Me.DG_Attachements.AllowUserToDeleteRows = False
        Me.DG_Attachements.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DG_Attachements.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DG_Attachements.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DG_Attachements.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DG_Attachements.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DG_Attachements.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DG_Attachements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Attachements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SelectDoc, Me.DocumentName, Me.DocumentType, Me.MB, Me.CreatedDate})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DG_Attachements, 2)
        Me.DG_Attachements.Location = New System.Drawing.Point(3, 224)
        Me.DG_Attachements.Margin = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.DG_Attachements.Name = "DG_Attachements"
        Me.DG_Attachements.RowHeadersVisible = False
        Me.DG_Attachements.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Attachements.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Attachements.ShowEditingIcon = False
        Me.DG_Attachements.Size = New System.Drawing.Size(467, 238)
        Me.DG_Attachements.TabIndex = 40
        '
        'SelectDoc
        '
        Me.SelectDoc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.SelectDoc.DataPropertyName = "SelectDoc"
        Me.SelectDoc.FalseValue = "0"
        Me.SelectDoc.HeaderText = "Attach"
        Me.SelectDoc.IndeterminateValue = "0"
        Me.SelectDoc.MinimumWidth = 40
        Me.SelectDoc.Name = "SelectDoc"
        Me.SelectDoc.TrueValue = "1"
        Me.SelectDoc.Width = 44
        '
        'DocumentName
        '
        Me.DocumentName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DocumentName.DataPropertyName = "DocumentName"
        Me.DocumentName.HeaderText = "Document"
        Me.DocumentName.Name = "DocumentName"
        Me.DocumentName.ReadOnly = True
        '
        'DocumentType
        '
        Me.DocumentType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DocumentType.DataPropertyName = "DocumentExtension"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DocumentType.DefaultCellStyle = DataGridViewCellStyle19
        Me.DocumentType.HeaderText = "Type"
        Me.DocumentType.Name = "DocumentType"
        Me.DocumentType.Width = 56
        '
        'MB
        '
        Me.MB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MB.DataPropertyName = "MB"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MB.DefaultCellStyle = DataGridViewCellStyle20
        Me.MB.HeaderText = "MB"
        Me.MB.Name = "MB"
        Me.MB.ReadOnly = True
        Me.MB.Width = 48
        '
        'CreatedDate
        '
        Me.CreatedDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.CreatedDate.DataPropertyName = "CreatedDate"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "MM/dd/yy hh:mm tt"
        Me.CreatedDate.DefaultCellStyle = DataGridViewCellStyle21
        Me.CreatedDate.HeaderText = "Date"
        Me.CreatedDate.Name = "CreatedDate"
        Me.CreatedDate.ReadOnly = True
        Me.CreatedDate.Width = 55
        '
        'lblCompleteTask
        '
        Me.lblCompleteTask.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblCompleteTask, 2)
        Me.lblCompleteTask.Location = New System.Drawing.Point(3, 488)
        Me.lblCompleteTask.Name = "lblCompleteTask"
        Me.lblCompleteTask.Size = New System.Drawing.Size(115, 13)
        Me.lblCompleteTask.TabIndex = 44
        Me.lblCompleteTask.Text = "Completes Task: None"
        '
        'txtAdditionalEmails
        '
        Me.txtAdditionalEmails.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtAdditionalEmails.Location = New System.Drawing.Point(66, 0)
        Me.txtAdditionalEmails.Margin = New System.Windows.Forms.Padding(0)
        Me.txtAdditionalEmails.Name = "txtAdditionalEmails"
        Me.txtAdditionalEmails.Size = New System.Drawing.Size(400, 20)
        Me.txtAdditionalEmails.TabIndex = 45
        Me.txtAdditionalEmails.Visible = False
        '
        'lblAdditionalRecipients
        '
        Me.lblAdditionalRecipients.AutoSize = True
        Me.lblAdditionalRecipients.Location = New System.Drawing.Point(3, 0)
        Me.lblAdditionalRecipients.Name = "lblAdditionalRecipients"
        Me.lblAdditionalRecipients.Size = New System.Drawing.Size(60, 13)
        Me.lblAdditionalRecipients.TabIndex = 41
        Me.lblAdditionalRecipients.Text = "Recipients:"
        '
        'TableLayoutTemplate
        '
        Me.TableLayoutTemplate.AutoSize = True
        Me.TableLayoutTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutTemplate.ColumnCount = 2
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutTemplate, 2)
        Me.TableLayoutTemplate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutTemplate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutTemplate.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutTemplate.Controls.Add(Me.cb_EmailTemplates, 1, 0)
        Me.TableLayoutTemplate.Location = New System.Drawing.Point(0, 31)
        Me.TableLayoutTemplate.Margin = New System.Windows.Forms.Padding(0, 2, 0, 3)
        Me.TableLayoutTemplate.Name = "TableLayoutTemplate"
        Me.TableLayoutTemplate.RowCount = 1
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.Size = New System.Drawing.Size(457, 26)
        Me.TableLayoutTemplate.TabIndex = 50
        '
        'FlowLayoutAdditionl
        '
        Me.FlowLayoutAdditionl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FlowLayoutAdditionl.AutoSize = True
        Me.FlowLayoutAdditionl.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.SetColumnSpan(Me.FlowLayoutAdditionl, 2)
        Me.FlowLayoutAdditionl.Controls.Add(Me.lblAdditionalRecipients)
        Me.FlowLayoutAdditionl.Controls.Add(Me.txtAdditionalEmails)
        Me.FlowLayoutAdditionl.Location = New System.Drawing.Point(3, 465)
        Me.FlowLayoutAdditionl.Name = "FlowLayoutAdditionl"
        Me.FlowLayoutAdditionl.Size = New System.Drawing.Size(466, 20)
        Me.FlowLayoutAdditionl.TabIndex = 49
        Me.FlowLayoutAdditionl.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 168.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblSelectedFile, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCompleteTask, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutTemplate, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutAdditionl, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.DG_Attachements, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.DG_PartyList, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 6
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(490, 546)
        Me.TableLayoutPanel1.TabIndex = 51
        '
        'lblSelectedFile
        '
        Me.lblSelectedFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelectedFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedFile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSelectedFile.Location = New System.Drawing.Point(6, 0)
        Me.lblSelectedFile.Margin = New System.Windows.Forms.Padding(6, 0, 3, 0)
        Me.lblSelectedFile.Name = "lblSelectedFile"
        Me.lblSelectedFile.Size = New System.Drawing.Size(313, 29)
        Me.lblSelectedFile.TabIndex = 53
        Me.lblSelectedFile.Text = "(SELECTED FILE)"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.OK_Button)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cancel_Button)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(347, 3)
        Me.FlowLayoutPanel1.MinimumSize = New System.Drawing.Size(140, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(140, 23)
        Me.FlowLayoutPanel1.TabIndex = 52
        '
        'PanelDownload
        '
        Me.PanelDownload.BackColor = System.Drawing.Color.White
        Me.PanelDownload.Controls.Add(Me.rtb_downloadstatus)
        Me.PanelDownload.Location = New System.Drawing.Point(667, 555)
        Me.PanelDownload.Name = "PanelDownload"
        Me.PanelDownload.Size = New System.Drawing.Size(501, 534)
        Me.PanelDownload.TabIndex = 48
        Me.PanelDownload.Visible = False
        '
        'rtb_downloadstatus
        '
        Me.rtb_downloadstatus.BackColor = System.Drawing.Color.White
        Me.rtb_downloadstatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_downloadstatus.Location = New System.Drawing.Point(5, 3)
        Me.rtb_downloadstatus.Name = "rtb_downloadstatus"
        Me.rtb_downloadstatus.ReadOnly = True
        Me.rtb_downloadstatus.Size = New System.Drawing.Size(484, 422)
        Me.rtb_downloadstatus.TabIndex = 1
        Me.rtb_downloadstatus.Text = ""
        '
        'CS_SetupEmail
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(490, 546)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.PanelDownload)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CS_SetupEmail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MiveNix"
        Me.TopMost = True
        CType(Me.DG_PartyList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG_Attachements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutTemplate.ResumeLayout(False)
        Me.TableLayoutTemplate.PerformLayout()
        Me.FlowLayoutAdditionl.ResumeLayout(False)
        Me.FlowLayoutAdditionl.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.PanelDownload.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_EmailTemplates As System.Windows.Forms.ComboBox
    Friend WithEvents DG_Attachements As System.Windows.Forms.DataGridView
    Friend WithEvents DG_PartyList As System.Windows.Forms.DataGridView
    Friend WithEvents lblCompleteTask As Label
    Friend WithEvents txtAdditionalEmails As TextBox
    Friend WithEvents lblAdditionalRecipients As Label
    Friend WithEvents FlowLayoutAdditionl As FlowLayoutPanel
    Friend WithEvents TableLayoutTemplate As TableLayoutPanel
    Friend WithEvents SelectDoc As DataGridViewCheckBoxColumn
    Friend WithEvents DocumentName As DataGridViewTextBoxColumn
    Friend WithEvents DocumentType As DataGridViewTextBoxColumn
    Friend WithEvents MB As DataGridViewTextBoxColumn
    Friend WithEvents CreatedDate As DataGridViewTextBoxColumn
    Friend WithEvents Recp_To As DataGridViewCheckBoxColumn
    Friend WithEvents Recp_CC As DataGridViewCheckBoxColumn
    Friend WithEvents Name2 As DataGridViewTextBoxColumn
    Friend WithEvents Email As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PanelDownload As Panel
    Friend WithEvents rtb_downloadstatus As RichTextBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lblSelectedFile As Label
End Class
