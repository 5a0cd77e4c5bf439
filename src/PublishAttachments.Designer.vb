<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PublishAttachments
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PublishAttachments))
        Me.PanelPublish = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnConfirmPublish = New System.Windows.Forms.Button()
        Me.btnPublishBack = New System.Windows.Forms.Button()
        Me.bntPubComplete = New System.Windows.Forms.Button()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPublishFile = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPublishResults = New System.Windows.Forms.Label()
        Me.lblPublishInfo = New System.Windows.Forms.Label()
        Me.lblPublish1 = New System.Windows.Forms.Label()
        Me.lbDP = New System.Windows.Forms.Label()
        Me.lblPublishDocs = New System.Windows.Forms.Label()
        Me.lblPubMsg = New System.Windows.Forms.Label()
        Me.PanelAttachements = New System.Windows.Forms.Panel()
        Me.TableAttachements = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnAttachContinue = New System.Windows.Forms.Button()
        Me.btnViewFile = New System.Windows.Forms.Button()
        Me.btnClose1 = New System.Windows.Forms.Button()
        Me.cbDocAccess1 = New System.Windows.Forms.CheckedListBox()
        Me.cbConvertPDF = New System.Windows.Forms.CheckBox()
        Me.txtAttachTitle1 = New System.Windows.Forms.TextBox()
        Me.txtNotes1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dd_DocTemplate = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbCompleteTask1 = New System.Windows.Forms.ComboBox()
        Me.cbNotify1 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbAttachSecure = New System.Windows.Forms.CheckBox()
        Me.txtDocAccess = New System.Windows.Forms.TextBox()
        Me.txtDocTemplate = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelPublish.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.PanelAttachements.SuspendLayout()
        Me.TableAttachements.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelPublish
        '
        Me.PanelPublish.AutoScroll = True
        Me.PanelPublish.AutoSize = True
        Me.PanelPublish.Controls.Add(Me.FlowLayoutPanel2)
        Me.PanelPublish.Controls.Add(Me.TableLayoutPanel3)
        Me.PanelPublish.Controls.Add(Me.lblPubMsg)
        Me.PanelPublish.Location = New System.Drawing.Point(0, 0)
        Me.PanelPublish.Name = "PanelPublish"
        Me.PanelPublish.Size = New System.Drawing.Size(531, 545)
        Me.PanelPublish.TabIndex = 39
        Me.PanelPublish.Visible = False
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.btnConfirmPublish)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnPublishBack)
        Me.FlowLayoutPanel2.Controls.Add(Me.bntPubComplete)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(10, 5)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(505, 32)
        Me.FlowLayoutPanel2.TabIndex = 47
        '
        'btnConfirmPublish
        '
        Me.btnConfirmPublish.AutoSize = True
        Me.btnConfirmPublish.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConfirmPublish.ForeColor = System.Drawing.Color.Black
        Me.btnConfirmPublish.Location = New System.Drawing.Point(3, 3)
        Me.btnConfirmPublish.Name = "btnConfirmPublish"
        Me.btnConfirmPublish.Size = New System.Drawing.Size(95, 23)
        Me.btnConfirmPublish.TabIndex = 0
        Me.btnConfirmPublish.Text = "Confirm - Publish"
        Me.btnConfirmPublish.UseVisualStyleBackColor = False
        '
        'btnPublishBack
        '
        Me.btnPublishBack.AutoSize = True
        Me.btnPublishBack.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPublishBack.ForeColor = System.Drawing.Color.Black
        Me.btnPublishBack.Location = New System.Drawing.Point(104, 3)
        Me.btnPublishBack.Name = "btnPublishBack"
        Me.btnPublishBack.Size = New System.Drawing.Size(42, 23)
        Me.btnPublishBack.TabIndex = 0
        Me.btnPublishBack.Text = "Back"
        Me.btnPublishBack.UseVisualStyleBackColor = False
        '
        'bntPubComplete
        '
        Me.bntPubComplete.AutoSize = True
        Me.bntPubComplete.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bntPubComplete.ForeColor = System.Drawing.Color.Black
        Me.bntPubComplete.Location = New System.Drawing.Point(152, 3)
        Me.bntPubComplete.Name = "bntPubComplete"
        Me.bntPubComplete.Size = New System.Drawing.Size(79, 23)
        Me.bntPubComplete.TabIndex = 0
        Me.bntPubComplete.Text = "Don't Publish"
        Me.bntPubComplete.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.lblPublishFile, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPublishResults, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPublishInfo, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPublish1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lbDP, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPublishDocs, 1, 3)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(9, 73)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 7
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(500, 418)
        Me.TableLayoutPanel3.TabIndex = 46
        '
        'lblPublishFile
        '
        Me.lblPublishFile.AutoSize = True
        Me.lblPublishFile.CausesValidation = False
        Me.lblPublishFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublishFile.Location = New System.Drawing.Point(128, 0)
        Me.lblPublishFile.MaximumSize = New System.Drawing.Size(467, 0)
        Me.lblPublishFile.Name = "lblPublishFile"
        Me.lblPublishFile.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblPublishFile.Size = New System.Drawing.Size(97, 20)
        Me.lblPublishFile.TabIndex = 51
        Me.lblPublishFile.Text = "Document/File"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.CausesValidation = False
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label2.Size = New System.Drawing.Size(101, 20)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Document/File:"
        '
        'lblPublishResults
        '
        Me.lblPublishResults.AutoSize = True
        Me.lblPublishResults.CausesValidation = False
        Me.TableLayoutPanel3.SetColumnSpan(Me.lblPublishResults, 2)
        Me.lblPublishResults.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublishResults.Location = New System.Drawing.Point(3, 60)
        Me.lblPublishResults.Name = "lblPublishResults"
        Me.lblPublishResults.Size = New System.Drawing.Size(51, 16)
        Me.lblPublishResults.TabIndex = 47
        Me.lblPublishResults.Text = "Results"
        '
        'lblPublishInfo
        '
        Me.lblPublishInfo.AutoSize = True
        Me.lblPublishInfo.CausesValidation = False
        Me.lblPublishInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublishInfo.Location = New System.Drawing.Point(128, 20)
        Me.lblPublishInfo.MaximumSize = New System.Drawing.Size(467, 0)
        Me.lblPublishInfo.Name = "lblPublishInfo"
        Me.lblPublishInfo.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblPublishInfo.Size = New System.Drawing.Size(102, 20)
        Me.lblPublishInfo.TabIndex = 41
        Me.lblPublishInfo.Text = "PUBLISH INFO"
        '
        'lblPublish1
        '
        Me.lblPublish1.AutoSize = True
        Me.lblPublish1.CausesValidation = False
        Me.lblPublish1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublish1.Location = New System.Drawing.Point(3, 20)
        Me.lblPublish1.Name = "lblPublish1"
        Me.lblPublish1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblPublish1.Size = New System.Drawing.Size(77, 20)
        Me.lblPublish1.TabIndex = 46
        Me.lblPublish1.Text = "Publish To:"
        '
        'lbDP
        '
        Me.lbDP.AutoSize = True
        Me.lbDP.CausesValidation = False
        Me.lbDP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDP.Location = New System.Drawing.Point(3, 40)
        Me.lbDP.Name = "lbDP"
        Me.lbDP.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lbDP.Size = New System.Drawing.Size(114, 20)
        Me.lbDP.TabIndex = 49
        Me.lbDP.Text = "Document Name:"
        '
        'lblPublishDocs
        '
        Me.lblPublishDocs.AutoSize = True
        Me.lblPublishDocs.CausesValidation = False
        Me.lblPublishDocs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPublishDocs.Location = New System.Drawing.Point(128, 40)
        Me.lblPublishDocs.MaximumSize = New System.Drawing.Size(467, 0)
        Me.lblPublishDocs.Name = "lblPublishDocs"
        Me.lblPublishDocs.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lblPublishDocs.Size = New System.Drawing.Size(126, 20)
        Me.lblPublishDocs.TabIndex = 48
        Me.lblPublishDocs.Text = "Publish Documents"
        '
        'lblPubMsg
        '
        Me.lblPubMsg.AutoSize = True
        Me.lblPubMsg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPubMsg.Location = New System.Drawing.Point(12, 40)
        Me.lblPubMsg.Name = "lblPubMsg"
        Me.lblPubMsg.Padding = New System.Windows.Forms.Padding(0, 7, 6, 7)
        Me.lblPubMsg.Size = New System.Drawing.Size(281, 30)
        Me.lblPubMsg.TabIndex = 44
        Me.lblPubMsg.Text = "Please review and click Confirm - Publish."
        '
        'PanelAttachements
        '
        Me.PanelAttachements.BackColor = System.Drawing.SystemColors.Control
        Me.PanelAttachements.Controls.Add(Me.TableAttachements)
        Me.PanelAttachements.Controls.Add(Me.txtDocAccess)
        Me.PanelAttachements.Controls.Add(Me.txtDocTemplate)
        Me.PanelAttachements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAttachements.Location = New System.Drawing.Point(0, 0)
        Me.PanelAttachements.MaximumSize = New System.Drawing.Size(519, 527)
        Me.PanelAttachements.MinimumSize = New System.Drawing.Size(519, 527)
        Me.PanelAttachements.Name = "PanelAttachements"
        Me.PanelAttachements.Size = New System.Drawing.Size(519, 527)
        Me.PanelAttachements.TabIndex = 40
        Me.PanelAttachements.Visible = False
        '
        'TableAttachements
        '
        Me.TableAttachements.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableAttachements.BackColor = System.Drawing.SystemColors.Control
        Me.TableAttachements.ColumnCount = 2
        Me.TableAttachements.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableAttachements.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableAttachements.Controls.Add(Me.FlowLayoutPanel1, 0, 7)
        Me.TableAttachements.Controls.Add(Me.cbDocAccess1, 1, 15)
        Me.TableAttachements.Controls.Add(Me.cbConvertPDF, 1, 12)
        Me.TableAttachements.Controls.Add(Me.txtAttachTitle1, 1, 9)
        Me.TableAttachements.Controls.Add(Me.txtNotes1, 1, 13)
        Me.TableAttachements.Controls.Add(Me.Label18, 0, 12)
        Me.TableAttachements.Controls.Add(Me.Label16, 0, 13)
        Me.TableAttachements.Controls.Add(Me.Label12, 0, 9)
        Me.TableAttachements.Controls.Add(Me.dd_DocTemplate, 1, 8)
        Me.TableAttachements.Controls.Add(Me.Label1, 0, 8)
        Me.TableAttachements.Controls.Add(Me.Label14, 0, 10)
        Me.TableAttachements.Controls.Add(Me.cbCompleteTask1, 1, 10)
        Me.TableAttachements.Controls.Add(Me.cbNotify1, 1, 11)
        Me.TableAttachements.Controls.Add(Me.Label15, 0, 11)
        Me.TableAttachements.Controls.Add(Me.Label13, 0, 14)
        Me.TableAttachements.Controls.Add(Me.Panel1, 1, 5)
        Me.TableAttachements.Controls.Add(Me.cbAttachSecure, 0, 15)
        Me.TableAttachements.Location = New System.Drawing.Point(0, 0)
        Me.TableAttachements.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableAttachements.Name = "TableAttachements"
        Me.TableAttachements.RowCount = 8
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.Size = New System.Drawing.Size(510, 487)
        Me.TableAttachements.TabIndex = 42
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.TableAttachements.SetColumnSpan(Me.FlowLayoutPanel1, 2)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnAttachContinue)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnViewFile)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnClose1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 7)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(504, 23)
        Me.FlowLayoutPanel1.TabIndex = 43
        '
        'btnAttachContinue
        '
        Me.btnAttachContinue.AutoSize = True
        Me.btnAttachContinue.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAttachContinue.Enabled = False
        Me.btnAttachContinue.ForeColor = System.Drawing.Color.Black
        Me.btnAttachContinue.Location = New System.Drawing.Point(0, 0)
        Me.btnAttachContinue.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnAttachContinue.Name = "btnAttachContinue"
        Me.btnAttachContinue.Size = New System.Drawing.Size(59, 23)
        Me.btnAttachContinue.TabIndex = 0
        Me.btnAttachContinue.Text = "Continue"
        Me.btnAttachContinue.UseVisualStyleBackColor = False
        '
        'btnViewFile
        '
        Me.btnViewFile.AutoSize = True
        Me.btnViewFile.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnViewFile.ForeColor = System.Drawing.Color.Black
        Me.btnViewFile.Location = New System.Drawing.Point(62, 0)
        Me.btnViewFile.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnViewFile.Name = "btnViewFile"
        Me.btnViewFile.Size = New System.Drawing.Size(95, 23)
        Me.btnViewFile.TabIndex = 0
        Me.btnViewFile.Text = "Open Document"
        Me.btnViewFile.UseVisualStyleBackColor = False
        '
        'btnClose1
        '
        Me.btnClose1.AutoSize = True
        Me.btnClose1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose1.ForeColor = System.Drawing.Color.Black
        Me.btnClose1.Location = New System.Drawing.Point(160, 0)
        Me.btnClose1.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnClose1.Name = "btnClose1"
        Me.btnClose1.Size = New System.Drawing.Size(79, 23)
        Me.btnClose1.TabIndex = 0
        Me.btnClose1.Text = "Don't Publish"
        Me.btnClose1.UseVisualStyleBackColor = False
        '
        'cbDocAccess1
        '
        Me.cbDocAccess1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbDocAccess1.CheckOnClick = True
        Me.cbDocAccess1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDocAccess1.ForeColor = System.Drawing.Color.Black
        Me.cbDocAccess1.FormattingEnabled = True
        Me.cbDocAccess1.Location = New System.Drawing.Point(97, 222)
        Me.cbDocAccess1.Margin = New System.Windows.Forms.Padding(0)
        Me.cbDocAccess1.Name = "cbDocAccess1"
        Me.cbDocAccess1.Size = New System.Drawing.Size(366, 272)
        Me.cbDocAccess1.TabIndex = 0
        '
        'cbConvertPDF
        '
        Me.cbConvertPDF.AutoSize = True
        Me.cbConvertPDF.Location = New System.Drawing.Point(100, 139)
        Me.cbConvertPDF.Name = "cbConvertPDF"
        Me.cbConvertPDF.Size = New System.Drawing.Size(171, 17)
        Me.cbConvertPDF.TabIndex = 0
        Me.cbConvertPDF.Text = "Yes (Check to Publish as PDF)"
        Me.cbConvertPDF.UseVisualStyleBackColor = True
        '
        'txtAttachTitle1
        '
        Me.txtAttachTitle1.Location = New System.Drawing.Point(100, 63)
        Me.txtAttachTitle1.MaxLength = 150
        Me.txtAttachTitle1.Name = "txtAttachTitle1"
        Me.txtAttachTitle1.Size = New System.Drawing.Size(363, 20)
        Me.txtAttachTitle1.TabIndex = 0
        '
        'txtNotes1
        '
        Me.txtNotes1.ForeColor = System.Drawing.Color.Black
        Me.txtNotes1.Location = New System.Drawing.Point(97, 159)
        Me.txtNotes1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNotes1.Multiline = True
        Me.txtNotes1.Name = "txtNotes1"
        Me.txtNotes1.Size = New System.Drawing.Size(366, 44)
        Me.txtNotes1.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 139)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Convert to PDF?"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 162)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Document Notes:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 68)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Document Name:"
        '
        'dd_DocTemplate
        '
        Me.dd_DocTemplate.DisplayMember = "DocumentTemplate"
        Me.dd_DocTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_DocTemplate.FormattingEnabled = True
        Me.dd_DocTemplate.Location = New System.Drawing.Point(100, 36)
        Me.dd_DocTemplate.Name = "dd_DocTemplate"
        Me.dd_DocTemplate.Size = New System.Drawing.Size(363, 21)
        Me.dd_DocTemplate.TabIndex = 0
        Me.dd_DocTemplate.ValueMember = "Document_Template_Id"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Template:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(3, 94)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Complete Task:"
        '
        'cbCompleteTask1
        '
        Me.cbCompleteTask1.AllowDrop = True
        Me.cbCompleteTask1.CausesValidation = False
        Me.cbCompleteTask1.DisplayMember = "Title"
        Me.cbCompleteTask1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCompleteTask1.FormattingEnabled = True
        Me.cbCompleteTask1.Location = New System.Drawing.Point(100, 89)
        Me.cbCompleteTask1.Name = "cbCompleteTask1"
        Me.cbCompleteTask1.Size = New System.Drawing.Size(363, 21)
        Me.cbCompleteTask1.TabIndex = 0
        Me.cbCompleteTask1.ValueMember = "Closing_Event_id"
        '
        'cbNotify1
        '
        Me.cbNotify1.AutoSize = True
        Me.cbNotify1.Location = New System.Drawing.Point(100, 116)
        Me.cbNotify1.Name = "cbNotify1"
        Me.cbNotify1.Size = New System.Drawing.Size(275, 17)
        Me.cbNotify1.TabIndex = 0
        Me.cbNotify1.Text = "Email selected parties that the document is available."
        Me.cbNotify1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbNotify1.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 116)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Email Notification:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.TableAttachements.SetColumnSpan(Me.Label13, 2)
        Me.Label13.Location = New System.Drawing.Point(3, 206)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Document Security: (Limit Access to)"
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Location = New System.Drawing.Point(100, 2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(0, 0)
        Me.Panel1.TabIndex = 40
        '
        'cbAttachSecure
        '
        Me.cbAttachSecure.AutoSize = True
        Me.cbAttachSecure.Checked = True
        Me.cbAttachSecure.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAttachSecure.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAttachSecure.Location = New System.Drawing.Point(3, 225)
        Me.cbAttachSecure.Name = "cbAttachSecure"
        Me.cbAttachSecure.Size = New System.Drawing.Size(74, 20)
        Me.cbAttachSecure.TabIndex = 0
        Me.cbAttachSecure.Text = "Secured"
        Me.cbAttachSecure.UseVisualStyleBackColor = True
        '
        'txtDocAccess
        '
        Me.txtDocAccess.Location = New System.Drawing.Point(131, 0)
        Me.txtDocAccess.Name = "txtDocAccess"
        Me.txtDocAccess.Size = New System.Drawing.Size(56, 20)
        Me.txtDocAccess.TabIndex = 24
        Me.txtDocAccess.Tag = ""
        Me.txtDocAccess.Visible = False
        '
        'txtDocTemplate
        '
        Me.txtDocTemplate.Location = New System.Drawing.Point(10, 5)
        Me.txtDocTemplate.Name = "txtDocTemplate"
        Me.txtDocTemplate.Size = New System.Drawing.Size(67, 20)
        Me.txtDocTemplate.TabIndex = 23
        Me.txtDocTemplate.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 540)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 20, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(527, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 41
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'PublishAttachments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 562)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelAttachements)
        Me.Controls.Add(Me.PanelPublish)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PublishAttachments"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Publish Attachments"
        Me.PanelPublish.ResumeLayout(False)
        Me.PanelPublish.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.PanelAttachements.ResumeLayout(False)
        Me.PanelAttachements.PerformLayout()
        Me.TableAttachements.ResumeLayout(False)
        Me.TableAttachements.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelPublish As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPublishFile As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPublishResults As System.Windows.Forms.Label
    Friend WithEvents lblPublishInfo As System.Windows.Forms.Label
    Friend WithEvents lblPublish1 As System.Windows.Forms.Label
    Friend WithEvents lbDP As System.Windows.Forms.Label
    Friend WithEvents lblPublishDocs As System.Windows.Forms.Label
    Friend WithEvents lblPubMsg As System.Windows.Forms.Label
    Friend WithEvents bntPubComplete As System.Windows.Forms.Button
    Friend WithEvents btnConfirmPublish As System.Windows.Forms.Button
    Friend WithEvents btnPublishBack As System.Windows.Forms.Button
    Friend WithEvents PanelAttachements As System.Windows.Forms.Panel
    Friend WithEvents btnViewFile As System.Windows.Forms.Button
    Friend WithEvents btnClose1 As System.Windows.Forms.Button
    Friend WithEvents btnAttachContinue As System.Windows.Forms.Button
    Friend WithEvents txtDocAccess As System.Windows.Forms.TextBox
    Friend WithEvents txtDocTemplate As System.Windows.Forms.TextBox
    Friend WithEvents TableAttachements As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cbDocAccess1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents cbConvertPDF As System.Windows.Forms.CheckBox
    Friend WithEvents txtAttachTitle1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNotes1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dd_DocTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbCompleteTask1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbNotify1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbAttachSecure As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
End Class
