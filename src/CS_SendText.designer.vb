<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CS_SendText
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CS_SendText))
        Me.TableLayoutTemplate = New System.Windows.Forms.TableLayoutPanel()
        Me.lbTask = New System.Windows.Forms.Label()
        Me.TableFile = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_SelectedFile = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.txtAdditionalEmails = New System.Windows.Forms.TextBox()
        Me.lblAdditionalRecipients = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_EmailTemplates = New System.Windows.Forms.ComboBox()
        Me.DG_PartyList = New System.Windows.Forms.DataGridView()
        Me.Recp_To = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CellPhone = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rtb_TextMsg = New System.Windows.Forms.RichTextBox()
        Me.rtbMSG = New System.Windows.Forms.RichTextBox()
        Me.lblCompleteTask1 = New System.Windows.Forms.Label()
        Me.FlowLayoutAdditionl = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutTemplate.SuspendLayout()
        Me.TableFile.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.DG_PartyList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutTemplate
        '
        Me.TableLayoutTemplate.AutoSize = True
        Me.TableLayoutTemplate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutTemplate.BackColor = System.Drawing.Color.White
        Me.TableLayoutTemplate.ColumnCount = 2
        Me.TableLayoutTemplate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutTemplate.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutTemplate.Controls.Add(Me.lbTask, 0, 5)
        Me.TableLayoutTemplate.Controls.Add(Me.TableFile, 0, 0)
        Me.TableLayoutTemplate.Controls.Add(Me.txtAdditionalEmails, 1, 3)
        Me.TableLayoutTemplate.Controls.Add(Me.lblAdditionalRecipients, 0, 3)
        Me.TableLayoutTemplate.Controls.Add(Me.Label1, 0, 4)
        Me.TableLayoutTemplate.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutTemplate.Controls.Add(Me.cb_EmailTemplates, 1, 1)
        Me.TableLayoutTemplate.Controls.Add(Me.DG_PartyList, 1, 2)
        Me.TableLayoutTemplate.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutTemplate.Controls.Add(Me.rtb_TextMsg, 1, 4)
        Me.TableLayoutTemplate.Controls.Add(Me.rtbMSG, 0, 7)
        Me.TableLayoutTemplate.Controls.Add(Me.lblCompleteTask1, 1, 5)
        Me.TableLayoutTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutTemplate.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutTemplate.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutTemplate.Name = "TableLayoutTemplate"
        Me.TableLayoutTemplate.RowCount = 8
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutTemplate.Size = New System.Drawing.Size(549, 428)
        Me.TableLayoutTemplate.TabIndex = 50
        '
        'lbTask
        '
        Me.lbTask.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTask.AutoSize = True
        Me.lbTask.Location = New System.Drawing.Point(3, 349)
        Me.lbTask.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbTask.Name = "lbTask"
        Me.lbTask.Size = New System.Drawing.Size(54, 13)
        Me.lbTask.TabIndex = 44
        Me.lbTask.Text = "Complete:"
        '
        'TableFile
        '
        Me.TableFile.AutoSize = True
        Me.TableFile.ColumnCount = 2
        Me.TableLayoutTemplate.SetColumnSpan(Me.TableFile, 2)
        Me.TableFile.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableFile.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableFile.Controls.Add(Me.lbl_SelectedFile, 0, 0)
        Me.TableFile.Controls.Add(Me.FlowLayoutPanel1, 1, 0)
        Me.TableFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableFile.Location = New System.Drawing.Point(0, 0)
        Me.TableFile.Margin = New System.Windows.Forms.Padding(0)
        Me.TableFile.Name = "TableFile"
        Me.TableFile.RowCount = 1
        Me.TableFile.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableFile.Size = New System.Drawing.Size(549, 29)
        Me.TableFile.TabIndex = 50
        '
        'lbl_SelectedFile
        '
        Me.lbl_SelectedFile.Location = New System.Drawing.Point(3, 0)
        Me.lbl_SelectedFile.Name = "lbl_SelectedFile"
        Me.lbl_SelectedFile.Size = New System.Drawing.Size(94, 13)
        Me.lbl_SelectedFile.TabIndex = 2
        Me.lbl_SelectedFile.Text = "(SELECTED FILE)"
        Me.lbl_SelectedFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.OK_Button)
        Me.FlowLayoutPanel1.Controls.Add(Me.Cancel_Button)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(406, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(140, 23)
        Me.FlowLayoutPanel1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OK_Button.Location = New System.Drawing.Point(3, 0)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 5
        Me.OK_Button.Text = "Send"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(73, 0)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'txtAdditionalEmails
        '
        Me.txtAdditionalEmails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdditionalEmails.Location = New System.Drawing.Point(60, 223)
        Me.txtAdditionalEmails.Margin = New System.Windows.Forms.Padding(0, 5, 5, 0)
        Me.txtAdditionalEmails.Name = "txtAdditionalEmails"
        Me.txtAdditionalEmails.Size = New System.Drawing.Size(327, 20)
        Me.txtAdditionalEmails.TabIndex = 3
        '
        'lblAdditionalRecipients
        '
        Me.lblAdditionalRecipients.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblAdditionalRecipients.AutoSize = True
        Me.lblAdditionalRecipients.Location = New System.Drawing.Point(17, 226)
        Me.lblAdditionalRecipients.Margin = New System.Windows.Forms.Padding(3, 5, 1, 0)
        Me.lblAdditionalRecipients.Name = "lblAdditionalRecipients"
        Me.lblAdditionalRecipients.Size = New System.Drawing.Size(42, 13)
        Me.lblAdditionalRecipients.TabIndex = 41
        Me.lblAdditionalRecipients.Text = "Cell #s:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 251)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 8, 1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Message:"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(5, 35)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Template:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_EmailTemplates
        '
        Me.cb_EmailTemplates.CausesValidation = False
        Me.cb_EmailTemplates.FormattingEnabled = True
        Me.cb_EmailTemplates.Location = New System.Drawing.Point(60, 34)
        Me.cb_EmailTemplates.Margin = New System.Windows.Forms.Padding(0, 5, 5, 0)
        Me.cb_EmailTemplates.Name = "cb_EmailTemplates"
        Me.cb_EmailTemplates.Size = New System.Drawing.Size(297, 21)
        Me.cb_EmailTemplates.TabIndex = 1
        '
        'DG_PartyList
        '
        Me.DG_PartyList.AllowUserToAddRows = False
        Me.DG_PartyList.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DG_PartyList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DG_PartyList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DG_PartyList.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DG_PartyList.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DG_PartyList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_PartyList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Recp_To, Me.Name2, Me.CellPhone})
        Me.DG_PartyList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG_PartyList.Location = New System.Drawing.Point(60, 60)
        Me.DG_PartyList.Margin = New System.Windows.Forms.Padding(0, 5, 5, 0)
        Me.DG_PartyList.MaximumSize = New System.Drawing.Size(0, 300)
        Me.DG_PartyList.Name = "DG_PartyList"
        Me.DG_PartyList.RowHeadersVisible = False
        Me.DG_PartyList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_PartyList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_PartyList.ShowEditingIcon = False
        Me.DG_PartyList.Size = New System.Drawing.Size(484, 158)
        Me.DG_PartyList.TabIndex = 2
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
        'Name2
        '
        Me.Name2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Name2.DataPropertyName = "Name2"
        Me.Name2.HeaderText = "Recipient"
        Me.Name2.Name = "Name2"
        Me.Name2.ReadOnly = True
        Me.Name2.ToolTipText = "Name2"
        '
        'CellPhone
        '
        Me.CellPhone.DataPropertyName = "CellPhone"
        Me.CellPhone.HeaderText = "Cell"
        Me.CellPhone.Name = "CellPhone"
        Me.CellPhone.ReadOnly = True
        Me.CellPhone.Width = 49
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 63)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 8, 1, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Msg To:"
        '
        'rtb_TextMsg
        '
        Me.rtb_TextMsg.Location = New System.Drawing.Point(60, 248)
        Me.rtb_TextMsg.Margin = New System.Windows.Forms.Padding(0, 5, 5, 0)
        Me.rtb_TextMsg.Name = "rtb_TextMsg"
        Me.rtb_TextMsg.Size = New System.Drawing.Size(327, 96)
        Me.rtb_TextMsg.TabIndex = 4
        Me.rtb_TextMsg.Text = ""
        '
        'rtbMSG
        '
        Me.rtbMSG.BackColor = System.Drawing.Color.White
        Me.rtbMSG.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TableLayoutTemplate.SetColumnSpan(Me.rtbMSG, 2)
        Me.rtbMSG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbMSG.Location = New System.Drawing.Point(3, 365)
        Me.rtbMSG.Name = "rtbMSG"
        Me.rtbMSG.ReadOnly = True
        Me.rtbMSG.Size = New System.Drawing.Size(321, 96)
        Me.rtbMSG.TabIndex = 54
        Me.rtbMSG.Text = ""
        '
        'lblCompleteTask1
        '
        Me.lblCompleteTask1.AutoSize = True
        Me.lblCompleteTask1.Location = New System.Drawing.Point(60, 349)
        Me.lblCompleteTask1.Margin = New System.Windows.Forms.Padding(0, 5, 5, 0)
        Me.lblCompleteTask1.Name = "lblCompleteTask1"
        Me.lblCompleteTask1.Size = New System.Drawing.Size(33, 13)
        Me.lblCompleteTask1.TabIndex = 55
        Me.lblCompleteTask1.Text = "None"
        '
        'FlowLayoutAdditionl
        '
        Me.FlowLayoutAdditionl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.FlowLayoutAdditionl.AutoSize = True
        Me.FlowLayoutAdditionl.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutAdditionl.Location = New System.Drawing.Point(534, 273)
        Me.FlowLayoutAdditionl.Name = "FlowLayoutAdditionl"
        Me.FlowLayoutAdditionl.Size = New System.Drawing.Size(0, 0)
        Me.FlowLayoutAdditionl.TabIndex = 49
        '
        'CS_SendText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 428)
        Me.Controls.Add(Me.TableLayoutTemplate)
        Me.Controls.Add(Me.FlowLayoutAdditionl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(100, 200)
        Me.Name = "CS_SendText"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MiveNix MMS Text "
        Me.TopMost = True
        Me.TableLayoutTemplate.ResumeLayout(False)
        Me.TableLayoutTemplate.PerformLayout()
        Me.TableFile.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.DG_PartyList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableFile As TableLayoutPanel
    Friend WithEvents lbl_SelectedFile As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents TableLayoutTemplate As TableLayoutPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents cb_EmailTemplates As ComboBox
    Friend WithEvents DG_PartyList As DataGridView
    Friend WithEvents FlowLayoutAdditionl As FlowLayoutPanel
    Friend WithEvents lblAdditionalRecipients As Label
    Friend WithEvents txtAdditionalEmails As TextBox
    Friend WithEvents Recp_To As DataGridViewCheckBoxColumn
    Friend WithEvents Name2 As DataGridViewTextBoxColumn
    Friend WithEvents CellPhone As DataGridViewTextBoxColumn
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents rtb_TextMsg As RichTextBox
    Friend WithEvents rtbMSG As RichTextBox
    Friend WithEvents lbTask As Label
    Friend WithEvents lblCompleteTask1 As Label
End Class
