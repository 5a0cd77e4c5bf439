Partial Class Publish
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Publish))
        Me.lblClosing_id = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.UserEditedData = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cb_OnlyMyClosings = New System.Windows.Forms.CheckBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.cbShowClosed = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnPubBoth = New System.Windows.Forms.Button()
        Me.btnPubEmail = New System.Windows.Forms.Button()
        Me.btnPubAttachement = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DG_FileList = New System.Windows.Forms.DataGridView()
        Me.Closing_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.General_file_nbr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblSelectedFile = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.TableLayoutEmail = New System.Windows.Forms.TableLayoutPanel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbEmailCompleteTask = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblEmailDate = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblEmailRecipients = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.lblEmailSender = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmailSubject = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnEmailContinue = New System.Windows.Forms.Button()
        Me.BtnEmailBack = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TableAttachements = New System.Windows.Forms.TableLayoutPanel()
        Me.lblAttachmentName = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cbConvertPDF = New System.Windows.Forms.CheckBox()
        Me.txtAttachTitle1 = New System.Windows.Forms.TextBox()
        Me.txtNotes1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblTemplate = New System.Windows.Forms.Label()
        Me.cbNotify1 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb_PubAttachement1 = New System.Windows.Forms.CheckBox()
        Me.cbCompleteTask1 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbAttachSecure = New System.Windows.Forms.CheckBox()
        Me.cbDocAccess1 = New System.Windows.Forms.CheckedListBox()
        Me.DD_ExistingDocs = New System.Windows.Forms.ComboBox()
        Me.Lbl_Replace = New System.Windows.Forms.Label()
        Me.dd_DocTemplate = New System.Windows.Forms.ComboBox()
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnAttachContinue = New System.Windows.Forms.Button()
        Me.btnAttachBack = New System.Windows.Forms.Button()
        Me.btnViewFile = New System.Windows.Forms.Button()
        Me.bntUncheckAll = New System.Windows.Forms.Button()
        Me.btnClose1 = New System.Windows.Forms.Button()
        Me.DG_Attachements = New System.Windows.Forms.DataGridView()
        Me.DocumentName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DocumentTemplate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Replace_Document_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Replace_Document_Template = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtDocAccess = New System.Windows.Forms.TextBox()
        Me.txtDocTemplate = New System.Windows.Forms.TextBox()
        Me.TableLayoutPublish = New System.Windows.Forms.TableLayoutPanel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnConfirmPublish = New System.Windows.Forms.Button()
        Me.btnPublishBack = New System.Windows.Forms.Button()
        Me.bntPubComplete = New System.Windows.Forms.Button()
        Me.lblPubMsg = New System.Windows.Forms.Label()
        Me.DG_Publish = New System.Windows.Forms.DataGridView()
        Me.Attachement_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Template = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsComTask = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.isSecure = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ConvertPDF = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.isReplacing = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PUblishAttachment = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblPublishInfo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPubEmail = New System.Windows.Forms.Label()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.cbUserModified = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabSelectFile = New System.Windows.Forms.TabPage()
        Me.TableLayoutSelectFIle = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabAttachments = New System.Windows.Forms.TabPage()
        Me.cbReplace = New System.Windows.Forms.CheckBox()
        Me.txt_Replace_Doc_id = New System.Windows.Forms.TextBox()
        Me.TabEmail = New System.Windows.Forms.TabPage()
        Me.TabPublish = New System.Windows.Forms.TabPage()
        Me.TbAttachementsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EmailData = New DataSet1()
        Me.AttachementNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PublishAttachementDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.EmailDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EntryIdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreationTimeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SenderEmailAddressDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubjectDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HTMLBodyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BodyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BodyFormatDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RecipientsDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AttachmentCntDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RTFBodyDataGridViewImageColumn = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CompleteTaskDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PublishEmailDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AttachementidDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PublishAttachementDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DocumentTemplateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocumentNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsSecureDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocAccessDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocNotifyDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConvertPDFDataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CompleteTaskDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocNotesDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AttachementNameDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DisplayNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SizeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.CS_Outlook1 = New OutlookAddIn2.CS_WebService.CS_Outlook2019()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG_FileList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutEmail.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.TableAttachements.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        CType(Me.DG_Attachements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPublish.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.DG_Publish, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabSelectFile.SuspendLayout()
        Me.TableLayoutSelectFIle.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.FlowLayoutPanel6.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.TabAttachments.SuspendLayout()
        Me.TabEmail.SuspendLayout()
        Me.TabPublish.SuspendLayout()
        CType(Me.TbAttachementsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmailData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmailDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblClosing_id
        '
        Me.lblClosing_id.AutoSize = True
        Me.lblClosing_id.Location = New System.Drawing.Point(1118, 429)
        Me.lblClosing_id.Name = "lblClosing_id"
        Me.lblClosing_id.Size = New System.Drawing.Size(39, 13)
        Me.lblClosing_id.TabIndex = 21
        Me.lblClosing_id.Text = "Label6"
        Me.lblClosing_id.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EntryIdDataGridViewTextBoxColumn, Me.CreationTimeDataGridViewTextBoxColumn, Me.SenderEmailAddressDataGridViewTextBoxColumn, Me.SubjectDataGridViewTextBoxColumn, Me.HTMLBodyDataGridViewTextBoxColumn, Me.BodyDataGridViewTextBoxColumn, Me.BodyFormatDataGridViewTextBoxColumn, Me.RecipientsDataGridViewTextBoxColumn, Me.AttachmentCntDataGridViewTextBoxColumn, Me.RTFBodyDataGridViewImageColumn, Me.CompleteTaskDataGridViewTextBoxColumn1, Me.PublishEmailDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.EmailDataBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(663, 175)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(458, 153)
        Me.DataGridView1.TabIndex = 22
        Me.DataGridView1.Visible = False
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AutoGenerateColumns = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AttachementidDataGridViewTextBoxColumn, Me.UserEditedData, Me.PublishAttachementDataGridViewCheckBoxColumn1, Me.DocumentTemplateDataGridViewTextBoxColumn, Me.DocumentNameDataGridViewTextBoxColumn, Me.IsSecureDataGridViewTextBoxColumn1, Me.DocAccessDataGridViewTextBoxColumn, Me.DocNotifyDataGridViewTextBoxColumn1, Me.ConvertPDFDataGridViewCheckBoxColumn1, Me.CompleteTaskDataGridViewTextBoxColumn2, Me.DocNotesDataGridViewTextBoxColumn, Me.AttachementNameDataGridViewTextBoxColumn1, Me.DisplayNameDataGridViewTextBoxColumn, Me.FileNameDataGridViewTextBoxColumn, Me.SizeDataGridViewTextBoxColumn, Me.TypeDataGridViewTextBoxColumn})
        Me.DataGridView3.DataSource = Me.TbAttachementsBindingSource
        Me.DataGridView3.Location = New System.Drawing.Point(653, 18)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(463, 149)
        Me.DataGridView3.TabIndex = 23
        Me.DataGridView3.Visible = False
        '
        'UserEditedData
        '
        Me.UserEditedData.DataPropertyName = "UserEditedData"
        Me.UserEditedData.HeaderText = "UserEditedData"
        Me.UserEditedData.Name = "UserEditedData"
        '
        'cb_OnlyMyClosings
        '
        Me.cb_OnlyMyClosings.AutoSize = True
        Me.cb_OnlyMyClosings.Location = New System.Drawing.Point(362, 0)
        Me.cb_OnlyMyClosings.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.cb_OnlyMyClosings.Name = "cb_OnlyMyClosings"
        Me.cb_OnlyMyClosings.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cb_OnlyMyClosings.Size = New System.Drawing.Size(82, 20)
        Me.cb_OnlyMyClosings.TabIndex = 4
        Me.cb_OnlyMyClosings.Text = "My Closings"
        Me.cb_OnlyMyClosings.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.AutoSize = True
        Me.btnSearch.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSearch.Location = New System.Drawing.Point(223, 0)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'cbShowClosed
        '
        Me.cbShowClosed.AutoSize = True
        Me.cbShowClosed.Location = New System.Drawing.Point(301, 0)
        Me.cbShowClosed.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.cbShowClosed.Name = "cbShowClosed"
        Me.cbShowClosed.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.cbShowClosed.Size = New System.Drawing.Size(58, 20)
        Me.cbShowClosed.TabIndex = 3
        Me.cbShowClosed.Text = "Closed"
        Me.cbShowClosed.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(280, 3)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(81, 23)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "Cancel/Close"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btnPubBoth
        '
        Me.btnPubBoth.AutoSize = True
        Me.btnPubBoth.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPubBoth.BackColor = System.Drawing.Color.White
        Me.btnPubBoth.Enabled = False
        Me.btnPubBoth.ForeColor = System.Drawing.Color.Black
        Me.btnPubBoth.Location = New System.Drawing.Point(201, 3)
        Me.btnPubBoth.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnPubBoth.Name = "btnPubBoth"
        Me.btnPubBoth.Size = New System.Drawing.Size(76, 23)
        Me.btnPubBoth.TabIndex = 8
        Me.btnPubBoth.Text = "Publish Both"
        Me.btnPubBoth.UseVisualStyleBackColor = True
        '
        'btnPubEmail
        '
        Me.btnPubEmail.AutoSize = True
        Me.btnPubEmail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPubEmail.BackColor = System.Drawing.Color.White
        Me.btnPubEmail.Enabled = False
        Me.btnPubEmail.ForeColor = System.Drawing.Color.Black
        Me.btnPubEmail.Location = New System.Drawing.Point(3, 3)
        Me.btnPubEmail.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnPubEmail.Name = "btnPubEmail"
        Me.btnPubEmail.Size = New System.Drawing.Size(79, 23)
        Me.btnPubEmail.TabIndex = 6
        Me.btnPubEmail.Text = "Publish Email"
        Me.btnPubEmail.UseVisualStyleBackColor = True
        '
        'btnPubAttachement
        '
        Me.btnPubAttachement.AutoSize = True
        Me.btnPubAttachement.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPubAttachement.BackColor = System.Drawing.Color.White
        Me.btnPubAttachement.Enabled = False
        Me.btnPubAttachement.ForeColor = System.Drawing.Color.Black
        Me.btnPubAttachement.Location = New System.Drawing.Point(85, 3)
        Me.btnPubAttachement.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnPubAttachement.Name = "btnPubAttachement"
        Me.btnPubAttachement.Size = New System.Drawing.Size(113, 23)
        Me.btnPubAttachement.TabIndex = 7
        Me.btnPubAttachement.Text = "Publish Attachments"
        Me.btnPubAttachement.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "File:"
        '
        'DG_FileList
        '
        Me.DG_FileList.AllowUserToAddRows = False
        Me.DG_FileList.AllowUserToDeleteRows = False
        Me.DG_FileList.AllowUserToResizeColumns = False
        Me.DG_FileList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DG_FileList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DG_FileList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DG_FileList.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DG_FileList.BackgroundColor = System.Drawing.Color.White
        Me.DG_FileList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_FileList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DG_FileList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_FileList.ColumnHeadersVisible = False
        Me.DG_FileList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Closing_id, Me.Info, Me.General_file_nbr})
        Me.DG_FileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG_FileList.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DG_FileList.Location = New System.Drawing.Point(3, 65)
        Me.DG_FileList.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.DG_FileList.MultiSelect = False
        Me.DG_FileList.Name = "DG_FileList"
        Me.DG_FileList.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_FileList.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DG_FileList.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        Me.DG_FileList.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DG_FileList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_FileList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_FileList.Size = New System.Drawing.Size(757, 462)
        Me.DG_FileList.TabIndex = 5
        Me.DG_FileList.TabStop = False
        '
        'Closing_id
        '
        Me.Closing_id.DataPropertyName = "Closing_id"
        Me.Closing_id.HeaderText = "Closing_id"
        Me.Closing_id.Name = "Closing_id"
        Me.Closing_id.ReadOnly = True
        Me.Closing_id.Visible = False
        '
        'Info
        '
        Me.Info.DataPropertyName = "PrimaryDisplay"
        Me.Info.HeaderText = "Select"
        Me.Info.Name = "Info"
        Me.Info.ReadOnly = True
        Me.Info.ToolTipText = "Click row to select"
        '
        'General_file_nbr
        '
        Me.General_file_nbr.DataPropertyName = "General_File_Nbr"
        Me.General_file_nbr.HeaderText = "File"
        Me.General_file_nbr.Name = "General_file_nbr"
        Me.General_file_nbr.ReadOnly = True
        Me.General_file_nbr.Visible = False
        '
        'lblSelectedFile
        '
        Me.lblSelectedFile.AutoSize = True
        Me.lblSelectedFile.ForeColor = System.Drawing.Color.Black
        Me.lblSelectedFile.Location = New System.Drawing.Point(35, 0)
        Me.lblSelectedFile.Name = "lblSelectedFile"
        Me.lblSelectedFile.Size = New System.Drawing.Size(56, 13)
        Me.lblSelectedFile.TabIndex = 31
        Me.lblSelectedFile.Text = "Select File"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(3, 2)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(3, 2, 0, 0)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(217, 20)
        Me.txtSearch.TabIndex = 1
        '
        'TableLayoutEmail
        '
        Me.TableLayoutEmail.AutoSize = True
        Me.TableLayoutEmail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutEmail.ColumnCount = 2
        Me.TableLayoutEmail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutEmail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutEmail.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutEmail.Controls.Add(Me.cbEmailCompleteTask, 1, 4)
        Me.TableLayoutEmail.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutEmail.Controls.Add(Me.lblEmailDate, 1, 1)
        Me.TableLayoutEmail.Controls.Add(Me.Label19, 0, 5)
        Me.TableLayoutEmail.Controls.Add(Me.lblEmailRecipients, 1, 5)
        Me.TableLayoutEmail.Controls.Add(Me.WebBrowser1, 0, 6)
        Me.TableLayoutEmail.Controls.Add(Me.lblEmailSender, 1, 2)
        Me.TableLayoutEmail.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutEmail.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutEmail.Controls.Add(Me.txtEmailSubject, 1, 3)
        Me.TableLayoutEmail.Controls.Add(Me.FlowLayoutPanel3, 0, 0)
        Me.TableLayoutEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutEmail.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutEmail.Name = "TableLayoutEmail"
        Me.TableLayoutEmail.RowCount = 7
        Me.TableLayoutEmail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutEmail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutEmail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutEmail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutEmail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutEmail.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutEmail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutEmail.Size = New System.Drawing.Size(523, 466)
        Me.TableLayoutEmail.TabIndex = 45
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.CausesValidation = False
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Location = New System.Drawing.Point(3, 82)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 24)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "Complete:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbEmailCompleteTask
        '
        Me.cbEmailCompleteTask.AllowDrop = True
        Me.cbEmailCompleteTask.DisplayMember = "Title"
        Me.cbEmailCompleteTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEmailCompleteTask.ForeColor = System.Drawing.Color.Black
        Me.cbEmailCompleteTask.FormattingEnabled = True
        Me.cbEmailCompleteTask.Location = New System.Drawing.Point(75, 82)
        Me.cbEmailCompleteTask.Name = "cbEmailCompleteTask"
        Me.cbEmailCompleteTask.Size = New System.Drawing.Size(400, 21)
        Me.cbEmailCompleteTask.TabIndex = 5
        Me.cbEmailCompleteTask.ValueMember = "Closing_Event_id"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.CausesValidation = False
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(3, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Date:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmailDate
        '
        Me.lblEmailDate.AutoSize = True
        Me.lblEmailDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EmailDataBindingSource, "CreationTimeDisplay", True))
        Me.lblEmailDate.Location = New System.Drawing.Point(75, 29)
        Me.lblEmailDate.Name = "lblEmailDate"
        Me.lblEmailDate.Size = New System.Drawing.Size(58, 13)
        Me.lblEmailDate.TabIndex = 30
        Me.lblEmailDate.Text = "Email Date"
        Me.lblEmailDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.CausesValidation = False
        Me.Label19.Location = New System.Drawing.Point(3, 106)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Recipient(s):"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEmailRecipients
        '
        Me.lblEmailRecipients.AutoSize = True
        Me.lblEmailRecipients.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EmailDataBindingSource, "Recipients", True))
        Me.lblEmailRecipients.Location = New System.Drawing.Point(75, 106)
        Me.lblEmailRecipients.Name = "lblEmailRecipients"
        Me.lblEmailRecipients.Size = New System.Drawing.Size(57, 13)
        Me.lblEmailRecipients.TabIndex = 44
        Me.lblEmailRecipients.Text = "Recipients"
        '
        'WebBrowser1
        '
        Me.TableLayoutEmail.SetColumnSpan(Me.WebBrowser1, 2)
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 122)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(24, 23)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(400, 341)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.TabStop = False
        '
        'lblEmailSender
        '
        Me.lblEmailSender.AutoSize = True
        Me.lblEmailSender.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EmailDataBindingSource, "SenderEmailAddress", True))
        Me.lblEmailSender.Location = New System.Drawing.Point(75, 42)
        Me.lblEmailSender.Name = "lblEmailSender"
        Me.lblEmailSender.Size = New System.Drawing.Size(41, 13)
        Me.lblEmailSender.TabIndex = 28
        Me.lblEmailSender.Text = "Sender"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.CausesValidation = False
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(3, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Sender:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.CausesValidation = False
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 24)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Subject:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmailSubject
        '
        Me.txtEmailSubject.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.EmailDataBindingSource, "Subject", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtEmailSubject.ForeColor = System.Drawing.Color.Black
        Me.txtEmailSubject.Location = New System.Drawing.Point(75, 57)
        Me.txtEmailSubject.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtEmailSubject.Name = "txtEmailSubject"
        Me.txtEmailSubject.Size = New System.Drawing.Size(400, 20)
        Me.txtEmailSubject.TabIndex = 4
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.AutoSize = True
        Me.FlowLayoutPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutEmail.SetColumnSpan(Me.FlowLayoutPanel3, 2)
        Me.FlowLayoutPanel3.Controls.Add(Me.btnEmailContinue)
        Me.FlowLayoutPanel3.Controls.Add(Me.BtnEmailBack)
        Me.FlowLayoutPanel3.Controls.Add(Me.Button2)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(191, 29)
        Me.FlowLayoutPanel3.TabIndex = 45
        '
        'btnEmailContinue
        '
        Me.btnEmailContinue.AutoSize = True
        Me.btnEmailContinue.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEmailContinue.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnEmailContinue.ForeColor = System.Drawing.Color.Black
        Me.btnEmailContinue.Location = New System.Drawing.Point(3, 3)
        Me.btnEmailContinue.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnEmailContinue.Name = "btnEmailContinue"
        Me.btnEmailContinue.Size = New System.Drawing.Size(59, 23)
        Me.btnEmailContinue.TabIndex = 1
        Me.btnEmailContinue.Text = "Continue"
        Me.btnEmailContinue.UseVisualStyleBackColor = True
        '
        'BtnEmailBack
        '
        Me.BtnEmailBack.AutoSize = True
        Me.BtnEmailBack.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnEmailBack.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BtnEmailBack.ForeColor = System.Drawing.Color.Black
        Me.BtnEmailBack.Location = New System.Drawing.Point(65, 3)
        Me.BtnEmailBack.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.BtnEmailBack.Name = "BtnEmailBack"
        Me.BtnEmailBack.Size = New System.Drawing.Size(42, 23)
        Me.BtnEmailBack.TabIndex = 2
        Me.BtnEmailBack.Text = "Back"
        Me.BtnEmailBack.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(110, 3)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(81, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Cancel/Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TableAttachements
        '
        Me.TableAttachements.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableAttachements.ColumnCount = 2
        Me.TableAttachements.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableAttachements.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableAttachements.Controls.Add(Me.lblAttachmentName, 1, 6)
        Me.TableAttachements.Controls.Add(Me.FlowLayoutPanel1, 1, 9)
        Me.TableAttachements.Controls.Add(Me.cbConvertPDF, 1, 19)
        Me.TableAttachements.Controls.Add(Me.txtAttachTitle1, 1, 15)
        Me.TableAttachements.Controls.Add(Me.txtNotes1, 1, 20)
        Me.TableAttachements.Controls.Add(Me.Label18, 0, 19)
        Me.TableAttachements.Controls.Add(Me.Label16, 0, 20)
        Me.TableAttachements.Controls.Add(Me.Label12, 0, 15)
        Me.TableAttachements.Controls.Add(Me.lblTemplate, 0, 13)
        Me.TableAttachements.Controls.Add(Me.cbNotify1, 1, 18)
        Me.TableAttachements.Controls.Add(Me.Label15, 0, 18)
        Me.TableAttachements.Controls.Add(Me.Label13, 0, 21)
        Me.TableAttachements.Controls.Add(Me.Panel1, 1, 7)
        Me.TableAttachements.Controls.Add(Me.cb_PubAttachement1, 0, 6)
        Me.TableAttachements.Controls.Add(Me.cbCompleteTask1, 1, 16)
        Me.TableAttachements.Controls.Add(Me.Label14, 0, 16)
        Me.TableAttachements.Controls.Add(Me.cbAttachSecure, 0, 22)
        Me.TableAttachements.Controls.Add(Me.cbDocAccess1, 1, 22)
        Me.TableAttachements.Controls.Add(Me.DD_ExistingDocs, 1, 14)
        Me.TableAttachements.Controls.Add(Me.Lbl_Replace, 0, 14)
        Me.TableAttachements.Controls.Add(Me.dd_DocTemplate, 1, 13)
        Me.TableAttachements.Controls.Add(Me.FlowLayoutPanel4, 0, 4)
        Me.TableAttachements.Controls.Add(Me.DG_Attachements, 0, 5)
        Me.TableAttachements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableAttachements.Location = New System.Drawing.Point(0, 0)
        Me.TableAttachements.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TableAttachements.Name = "TableAttachements"
        Me.TableAttachements.RowCount = 25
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
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableAttachements.Size = New System.Drawing.Size(523, 466)
        Me.TableAttachements.TabIndex = 42
        '
        'lblAttachmentName
        '
        Me.lblAttachmentName.AutoSize = True
        Me.lblAttachmentName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TbAttachementsBindingSource, "Attachement_Name", True))
        Me.lblAttachmentName.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblAttachmentName.Location = New System.Drawing.Point(100, 56)
        Me.lblAttachmentName.Name = "lblAttachmentName"
        Me.lblAttachmentName.Size = New System.Drawing.Size(39, 20)
        Me.lblAttachmentName.TabIndex = 45
        Me.lblAttachmentName.Text = "Label6"
        Me.lblAttachmentName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(97, 80)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(0, 0)
        Me.FlowLayoutPanel1.TabIndex = 43
        '
        'cbConvertPDF
        '
        Me.cbConvertPDF.AutoSize = True
        Me.cbConvertPDF.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.TbAttachementsBindingSource, "ConvertPDF", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbConvertPDF.Location = New System.Drawing.Point(100, 213)
        Me.cbConvertPDF.Name = "cbConvertPDF"
        Me.cbConvertPDF.Size = New System.Drawing.Size(106, 17)
        Me.cbConvertPDF.TabIndex = 6
        Me.cbConvertPDF.Text = "Convert To PDF "
        Me.cbConvertPDF.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbConvertPDF.UseVisualStyleBackColor = True
        '
        'txtAttachTitle1
        '
        Me.txtAttachTitle1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TbAttachementsBindingSource, "DocumentName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtAttachTitle1.Location = New System.Drawing.Point(100, 137)
        Me.txtAttachTitle1.MaxLength = 150
        Me.txtAttachTitle1.Name = "txtAttachTitle1"
        Me.txtAttachTitle1.Size = New System.Drawing.Size(400, 20)
        Me.txtAttachTitle1.TabIndex = 3
        '
        'txtNotes1
        '
        Me.txtNotes1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TbAttachementsBindingSource, "DocNotes", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtNotes1.ForeColor = System.Drawing.Color.Black
        Me.txtNotes1.Location = New System.Drawing.Point(97, 233)
        Me.txtNotes1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNotes1.Multiline = True
        Me.txtNotes1.Name = "txtNotes1"
        Me.txtNotes1.Size = New System.Drawing.Size(400, 37)
        Me.txtNotes1.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label18.Location = New System.Drawing.Point(9, 213)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 17)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Convert To Pdf?"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label16.Location = New System.Drawing.Point(4, 236)
        Me.Label16.Margin = New System.Windows.Forms.Padding(3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 31)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Document Notes:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label12.Location = New System.Drawing.Point(4, 137)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 20)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Document Name:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTemplate
        '
        Me.lblTemplate.AutoSize = True
        Me.lblTemplate.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblTemplate.Location = New System.Drawing.Point(40, 83)
        Me.lblTemplate.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTemplate.Size = New System.Drawing.Size(54, 21)
        Me.lblTemplate.TabIndex = 3
        Me.lblTemplate.Text = "Template:"
        Me.lblTemplate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbNotify1
        '
        Me.cbNotify1.AutoSize = True
        Me.cbNotify1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.TbAttachementsBindingSource, "DocNotify", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbNotify1.Location = New System.Drawing.Point(100, 190)
        Me.cbNotify1.Name = "cbNotify1"
        Me.cbNotify1.Size = New System.Drawing.Size(275, 17)
        Me.cbNotify1.TabIndex = 5
        Me.cbNotify1.Text = "Email selected parties that the document is available."
        Me.cbNotify1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbNotify1.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label15.Location = New System.Drawing.Point(3, 190)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 20)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Email Notification:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.TableAttachements.SetColumnSpan(Me.Label13, 2)
        Me.Label13.Location = New System.Drawing.Point(3, 273)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Document Security: (Limit Access to)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Location = New System.Drawing.Point(100, 78)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(0, 0)
        Me.Panel1.TabIndex = 40
        '
        'cb_PubAttachement1
        '
        Me.cb_PubAttachement1.AutoSize = True
        Me.cb_PubAttachement1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.TbAttachementsBindingSource, "PublishAttachement", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cb_PubAttachement1.Dock = System.Windows.Forms.DockStyle.Right
        Me.cb_PubAttachement1.Location = New System.Drawing.Point(34, 59)
        Me.cb_PubAttachement1.Margin = New System.Windows.Forms.Padding(6, 3, 3, 0)
        Me.cb_PubAttachement1.Name = "cb_PubAttachement1"
        Me.cb_PubAttachement1.Size = New System.Drawing.Size(60, 17)
        Me.cb_PubAttachement1.TabIndex = 5
        Me.cb_PubAttachement1.Text = "Publish"
        Me.cb_PubAttachement1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cb_PubAttachement1.UseVisualStyleBackColor = True
        '
        'cbCompleteTask1
        '
        Me.cbCompleteTask1.AllowDrop = True
        Me.cbCompleteTask1.CausesValidation = False
        Me.cbCompleteTask1.DisplayMember = "Title"
        Me.cbCompleteTask1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCompleteTask1.FormattingEnabled = True
        Me.cbCompleteTask1.Location = New System.Drawing.Point(100, 163)
        Me.cbCompleteTask1.Name = "cbCompleteTask1"
        Me.cbCompleteTask1.Size = New System.Drawing.Size(400, 21)
        Me.cbCompleteTask1.TabIndex = 4
        Me.cbCompleteTask1.ValueMember = "Closing_Event_id"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label14.Location = New System.Drawing.Point(13, 163)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 21)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Complete Task:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbAttachSecure
        '
        Me.cbAttachSecure.AutoSize = True
        Me.cbAttachSecure.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbAttachSecure.Checked = True
        Me.cbAttachSecure.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAttachSecure.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.TbAttachementsBindingSource, "IsSecure", True))
        Me.cbAttachSecure.Dock = System.Windows.Forms.DockStyle.Right
        Me.cbAttachSecure.Enabled = False
        Me.cbAttachSecure.Location = New System.Drawing.Point(31, 289)
        Me.cbAttachSecure.Margin = New System.Windows.Forms.Padding(0)
        Me.cbAttachSecure.Name = "cbAttachSecure"
        Me.cbAttachSecure.Size = New System.Drawing.Size(66, 165)
        Me.cbAttachSecure.TabIndex = 15
        Me.cbAttachSecure.Text = "Secured"
        Me.cbAttachSecure.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cbAttachSecure.UseVisualStyleBackColor = True
        '
        'cbDocAccess1
        '
        Me.cbDocAccess1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cbDocAccess1.CheckOnClick = True
        Me.cbDocAccess1.ForeColor = System.Drawing.Color.Black
        Me.cbDocAccess1.FormattingEnabled = True
        Me.cbDocAccess1.Location = New System.Drawing.Point(97, 289)
        Me.cbDocAccess1.Margin = New System.Windows.Forms.Padding(0)
        Me.cbDocAccess1.Name = "cbDocAccess1"
        Me.cbDocAccess1.Size = New System.Drawing.Size(400, 165)
        Me.cbDocAccess1.TabIndex = 8
        '
        'DD_ExistingDocs
        '
        Me.DD_ExistingDocs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DD_ExistingDocs.FormattingEnabled = True
        Me.DD_ExistingDocs.Location = New System.Drawing.Point(100, 110)
        Me.DD_ExistingDocs.Name = "DD_ExistingDocs"
        Me.DD_ExistingDocs.Size = New System.Drawing.Size(400, 21)
        Me.DD_ExistingDocs.TabIndex = 2
        Me.DD_ExistingDocs.Visible = False
        '
        'Lbl_Replace
        '
        Me.Lbl_Replace.AutoSize = True
        Me.Lbl_Replace.Dock = System.Windows.Forms.DockStyle.Right
        Me.Lbl_Replace.Location = New System.Drawing.Point(5, 110)
        Me.Lbl_Replace.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Lbl_Replace.Name = "Lbl_Replace"
        Me.Lbl_Replace.Size = New System.Drawing.Size(89, 24)
        Me.Lbl_Replace.TabIndex = 62
        Me.Lbl_Replace.Text = "Replace Existing:"
        Me.Lbl_Replace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl_Replace.Visible = False
        '
        'dd_DocTemplate
        '
        Me.dd_DocTemplate.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.dd_DocTemplate.DisplayMember = "DocumentTemplate"
        Me.dd_DocTemplate.DropDownHeight = 400
        Me.dd_DocTemplate.FormattingEnabled = True
        Me.dd_DocTemplate.IntegralHeight = False
        Me.dd_DocTemplate.Location = New System.Drawing.Point(100, 83)
        Me.dd_DocTemplate.MaxDropDownItems = 20
        Me.dd_DocTemplate.Name = "dd_DocTemplate"
        Me.dd_DocTemplate.Size = New System.Drawing.Size(400, 21)
        Me.dd_DocTemplate.TabIndex = 1
        Me.dd_DocTemplate.ValueMember = "Document_Template_Id"
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.AutoSize = True
        Me.FlowLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableAttachements.SetColumnSpan(Me.FlowLayoutPanel4, 2)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnAttachContinue)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnAttachBack)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnViewFile)
        Me.FlowLayoutPanel4.Controls.Add(Me.bntUncheckAll)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnClose1)
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(312, 29)
        Me.FlowLayoutPanel4.TabIndex = 63
        '
        'btnAttachContinue
        '
        Me.btnAttachContinue.AutoSize = True
        Me.btnAttachContinue.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAttachContinue.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAttachContinue.Enabled = False
        Me.btnAttachContinue.ForeColor = System.Drawing.Color.Black
        Me.btnAttachContinue.Location = New System.Drawing.Point(3, 3)
        Me.btnAttachContinue.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnAttachContinue.Name = "btnAttachContinue"
        Me.btnAttachContinue.Size = New System.Drawing.Size(59, 23)
        Me.btnAttachContinue.TabIndex = 9
        Me.btnAttachContinue.Text = "Continue"
        Me.btnAttachContinue.UseVisualStyleBackColor = True
        '
        'btnAttachBack
        '
        Me.btnAttachBack.AutoSize = True
        Me.btnAttachBack.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAttachBack.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnAttachBack.ForeColor = System.Drawing.Color.Black
        Me.btnAttachBack.Location = New System.Drawing.Point(65, 3)
        Me.btnAttachBack.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnAttachBack.Name = "btnAttachBack"
        Me.btnAttachBack.Size = New System.Drawing.Size(42, 23)
        Me.btnAttachBack.TabIndex = 10
        Me.btnAttachBack.Text = "Back"
        Me.btnAttachBack.UseVisualStyleBackColor = True
        '
        'btnViewFile
        '
        Me.btnViewFile.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.btnViewFile.AutoSize = True
        Me.btnViewFile.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnViewFile.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnViewFile.ForeColor = System.Drawing.Color.Black
        Me.btnViewFile.Location = New System.Drawing.Point(110, 3)
        Me.btnViewFile.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnViewFile.Name = "btnViewFile"
        Me.btnViewFile.Size = New System.Drawing.Size(40, 23)
        Me.btnViewFile.TabIndex = 11
        Me.btnViewFile.TabStop = False
        Me.btnViewFile.Text = "View"
        Me.btnViewFile.UseVisualStyleBackColor = True
        '
        'bntUncheckAll
        '
        Me.bntUncheckAll.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.bntUncheckAll.AutoSize = True
        Me.bntUncheckAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bntUncheckAll.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bntUncheckAll.ForeColor = System.Drawing.Color.Black
        Me.bntUncheckAll.Location = New System.Drawing.Point(153, 3)
        Me.bntUncheckAll.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.bntUncheckAll.Name = "bntUncheckAll"
        Me.bntUncheckAll.Size = New System.Drawing.Size(75, 23)
        Me.bntUncheckAll.TabIndex = 13
        Me.bntUncheckAll.TabStop = False
        Me.bntUncheckAll.Text = "Uncheck All"
        Me.bntUncheckAll.UseVisualStyleBackColor = True
        '
        'btnClose1
        '
        Me.btnClose1.AutoSize = True
        Me.btnClose1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnClose1.ForeColor = System.Drawing.Color.Black
        Me.btnClose1.Location = New System.Drawing.Point(231, 3)
        Me.btnClose1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnClose1.Name = "btnClose1"
        Me.btnClose1.Size = New System.Drawing.Size(81, 23)
        Me.btnClose1.TabIndex = 12
        Me.btnClose1.Text = "Cancel/Close"
        Me.btnClose1.UseVisualStyleBackColor = True
        '
        'DG_Attachements
        '
        Me.DG_Attachements.AllowUserToAddRows = False
        Me.DG_Attachements.AllowUserToDeleteRows = False
        Me.DG_Attachements.AllowUserToResizeColumns = False
        Me.DG_Attachements.AllowUserToResizeRows = False
        Me.DG_Attachements.AutoGenerateColumns = False
        Me.DG_Attachements.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DG_Attachements.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DG_Attachements.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DG_Attachements.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DG_Attachements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Attachements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DocumentName, Me.AttachementNameDataGridViewTextBoxColumn, Me.DataGridViewCheckBoxColumn1, Me.PublishAttachementDataGridViewCheckBoxColumn, Me.DocumentTemplate, Me.Replace_Document_id, Me.Replace_Document_Template})
        Me.TableAttachements.SetColumnSpan(Me.DG_Attachements, 5)
        Me.DG_Attachements.DataSource = Me.TbAttachementsBindingSource
        Me.DG_Attachements.Location = New System.Drawing.Point(1, 30)
        Me.DG_Attachements.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.DG_Attachements.MultiSelect = False
        Me.DG_Attachements.Name = "DG_Attachements"
        Me.DG_Attachements.RowHeadersWidth = 25
        Me.DG_Attachements.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DG_Attachements.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Attachements.Size = New System.Drawing.Size(400, 23)
        Me.DG_Attachements.TabIndex = 39
        '
        'DocumentName
        '
        Me.DocumentName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DocumentName.DataPropertyName = "DocumentName"
        Me.DocumentName.HeaderText = "Publish As/Document"
        Me.DocumentName.Name = "DocumentName"
        Me.DocumentName.ReadOnly = True
        Me.DocumentName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "isReplacing"
        Me.DataGridViewCheckBoxColumn1.FalseValue = "False"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Rpl"
        Me.DataGridViewCheckBoxColumn1.IndeterminateValue = "False"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.ToolTipText = "Replacing Existing"
        Me.DataGridViewCheckBoxColumn1.TrueValue = "True"
        Me.DataGridViewCheckBoxColumn1.Width = 29
        '
        'DocumentTemplate
        '
        Me.DocumentTemplate.DataPropertyName = "DocumentTemplate"
        Me.DocumentTemplate.HeaderText = "DocumentTemplate"
        Me.DocumentTemplate.Name = "DocumentTemplate"
        Me.DocumentTemplate.ReadOnly = True
        Me.DocumentTemplate.Visible = False
        Me.DocumentTemplate.Width = 125
        '
        'Replace_Document_id
        '
        Me.Replace_Document_id.DataPropertyName = "Replace_Document_id"
        Me.Replace_Document_id.HeaderText = "Replace_Document_id"
        Me.Replace_Document_id.Name = "Replace_Document_id"
        Me.Replace_Document_id.Visible = False
        Me.Replace_Document_id.Width = 141
        '
        'Replace_Document_Template
        '
        Me.Replace_Document_Template.DataPropertyName = "Replace_Document_Template"
        Me.Replace_Document_Template.HeaderText = "Replace_Document_Template"
        Me.Replace_Document_Template.Name = "Replace_Document_Template"
        Me.Replace_Document_Template.ReadOnly = True
        Me.Replace_Document_Template.Visible = False
        Me.Replace_Document_Template.Width = 177
        '
        'txtDocAccess
        '
        Me.txtDocAccess.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TbAttachementsBindingSource, "DocAccess", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDocAccess.Location = New System.Drawing.Point(0, 0)
        Me.txtDocAccess.Name = "txtDocAccess"
        Me.txtDocAccess.Size = New System.Drawing.Size(49, 20)
        Me.txtDocAccess.TabIndex = 24
        Me.txtDocAccess.Tag = ""
        Me.txtDocAccess.Visible = False
        '
        'txtDocTemplate
        '
        Me.txtDocTemplate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TbAttachementsBindingSource, "DocumentTemplate", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDocTemplate.Location = New System.Drawing.Point(0, 0)
        Me.txtDocTemplate.Name = "txtDocTemplate"
        Me.txtDocTemplate.Size = New System.Drawing.Size(58, 20)
        Me.txtDocTemplate.TabIndex = 23
        Me.txtDocTemplate.Visible = False
        '
        'TableLayoutPublish
        '
        Me.TableLayoutPublish.AutoSize = True
        Me.TableLayoutPublish.ColumnCount = 2
        Me.TableLayoutPublish.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPublish.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPublish.Controls.Add(Me.Label20, 0, 2)
        Me.TableLayoutPublish.Controls.Add(Me.FlowLayoutPanel2, 0, 0)
        Me.TableLayoutPublish.Controls.Add(Me.lblPubMsg, 0, 1)
        Me.TableLayoutPublish.Controls.Add(Me.DG_Publish, 0, 4)
        Me.TableLayoutPublish.Controls.Add(Me.lblPublishInfo, 1, 2)
        Me.TableLayoutPublish.Controls.Add(Me.Label5, 0, 3)
        Me.TableLayoutPublish.Controls.Add(Me.lblPubEmail, 1, 3)
        Me.TableLayoutPublish.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPublish.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPublish.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPublish.Name = "TableLayoutPublish"
        Me.TableLayoutPublish.RowCount = 5
        Me.TableLayoutPublish.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPublish.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPublish.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPublish.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPublish.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPublish.Size = New System.Drawing.Size(523, 466)
        Me.TableLayoutPublish.TabIndex = 55
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.CausesValidation = False
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Location = New System.Drawing.Point(0, 42)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 46
        Me.Label20.Text = "Publish File:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.TableLayoutPublish.SetColumnSpan(Me.FlowLayoutPanel2, 2)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnConfirmPublish)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnPublishBack)
        Me.FlowLayoutPanel2.Controls.Add(Me.bntPubComplete)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(763, 29)
        Me.FlowLayoutPanel2.TabIndex = 56
        '
        'btnConfirmPublish
        '
        Me.btnConfirmPublish.AutoSize = True
        Me.btnConfirmPublish.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConfirmPublish.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnConfirmPublish.ForeColor = System.Drawing.Color.Black
        Me.btnConfirmPublish.Location = New System.Drawing.Point(3, 3)
        Me.btnConfirmPublish.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnConfirmPublish.Name = "btnConfirmPublish"
        Me.btnConfirmPublish.Size = New System.Drawing.Size(95, 23)
        Me.btnConfirmPublish.TabIndex = 1
        Me.btnConfirmPublish.Text = "Confirm - Publish"
        Me.btnConfirmPublish.UseVisualStyleBackColor = True
        '
        'btnPublishBack
        '
        Me.btnPublishBack.AutoSize = True
        Me.btnPublishBack.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnPublishBack.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnPublishBack.ForeColor = System.Drawing.Color.Black
        Me.btnPublishBack.Location = New System.Drawing.Point(101, 3)
        Me.btnPublishBack.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnPublishBack.Name = "btnPublishBack"
        Me.btnPublishBack.Size = New System.Drawing.Size(42, 23)
        Me.btnPublishBack.TabIndex = 2
        Me.btnPublishBack.Text = "Back"
        Me.btnPublishBack.UseVisualStyleBackColor = True
        '
        'bntPubComplete
        '
        Me.bntPubComplete.AutoSize = True
        Me.bntPubComplete.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bntPubComplete.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.bntPubComplete.ForeColor = System.Drawing.Color.Black
        Me.bntPubComplete.Location = New System.Drawing.Point(146, 3)
        Me.bntPubComplete.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.bntPubComplete.Name = "bntPubComplete"
        Me.bntPubComplete.Size = New System.Drawing.Size(81, 23)
        Me.bntPubComplete.TabIndex = 3
        Me.bntPubComplete.Text = "Cancel/Close"
        Me.bntPubComplete.UseVisualStyleBackColor = True
        '
        'lblPubMsg
        '
        Me.lblPubMsg.AutoSize = True
        Me.TableLayoutPublish.SetColumnSpan(Me.lblPubMsg, 2)
        Me.lblPubMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPubMsg.Location = New System.Drawing.Point(3, 29)
        Me.lblPubMsg.Name = "lblPubMsg"
        Me.lblPubMsg.Size = New System.Drawing.Size(757, 13)
        Me.lblPubMsg.TabIndex = 44
        Me.lblPubMsg.Text = "Please review and click Confirm - Publish to complete and publish to your website" &
    "."
        '
        'DG_Publish
        '
        Me.DG_Publish.AllowUserToAddRows = False
        Me.DG_Publish.AllowUserToDeleteRows = False
        Me.DG_Publish.AllowUserToResizeColumns = False
        Me.DG_Publish.AllowUserToResizeRows = False
        Me.DG_Publish.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DG_Publish.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DG_Publish.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DG_Publish.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Publish.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Attachement_id, Me.DataGridViewTextBoxColumn1, Me.Template, Me.IsComTask, Me.isSecure, Me.ConvertPDF, Me.isReplacing, Me.PUblishAttachment})
        Me.TableLayoutPublish.SetColumnSpan(Me.DG_Publish, 2)
        Me.DG_Publish.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG_Publish.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG_Publish.Enabled = False
        Me.DG_Publish.Location = New System.Drawing.Point(1, 69)
        Me.DG_Publish.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.DG_Publish.MultiSelect = False
        Me.DG_Publish.Name = "DG_Publish"
        Me.DG_Publish.ReadOnly = True
        Me.DG_Publish.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DG_Publish.RowHeadersVisible = False
        Me.DG_Publish.RowHeadersWidth = 25
        Me.DG_Publish.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Publish.Size = New System.Drawing.Size(759, 481)
        Me.DG_Publish.TabIndex = 53
        '
        'Attachement_id
        '
        Me.Attachement_id.DataPropertyName = "Attachement_id"
        Me.Attachement_id.HeaderText = "Attachement_id"
        Me.Attachement_id.Name = "Attachement_id"
        Me.Attachement_id.ReadOnly = True
        Me.Attachement_id.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "DocumentName"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Publish As/Document"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 90
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Publish Document Name"
        '
        'Template
        '
        Me.Template.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Template.DataPropertyName = "TemplateName"
        Me.Template.HeaderText = "Template"
        Me.Template.MinimumWidth = 90
        Me.Template.Name = "Template"
        Me.Template.ReadOnly = True
        Me.Template.Width = 90
        '
        'IsComTask
        '
        Me.IsComTask.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.IsComTask.DataPropertyName = "CompleteTaskName"
        Me.IsComTask.HeaderText = "Completes"
        Me.IsComTask.Name = "IsComTask"
        Me.IsComTask.ReadOnly = True
        Me.IsComTask.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IsComTask.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IsComTask.ToolTipText = "Completes a Event/Task"
        Me.IsComTask.Width = 62
        '
        'isSecure
        '
        Me.isSecure.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.isSecure.DataPropertyName = "isSecure"
        Me.isSecure.FalseValue = "False"
        Me.isSecure.HeaderText = "Secure"
        Me.isSecure.MinimumWidth = 10
        Me.isSecure.Name = "isSecure"
        Me.isSecure.ReadOnly = True
        Me.isSecure.ToolTipText = "Security"
        Me.isSecure.TrueValue = "True"
        Me.isSecure.Width = 47
        '
        'ConvertPDF
        '
        Me.ConvertPDF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.ConvertPDF.DataPropertyName = "ConvertPDF"
        Me.ConvertPDF.FalseValue = "False"
        Me.ConvertPDF.HeaderText = "PDF"
        Me.ConvertPDF.MinimumWidth = 10
        Me.ConvertPDF.Name = "ConvertPDF"
        Me.ConvertPDF.ReadOnly = True
        Me.ConvertPDF.ToolTipText = "Convert to PDF"
        Me.ConvertPDF.TrueValue = "True"
        Me.ConvertPDF.Width = 34
        '
        'isReplacing
        '
        Me.isReplacing.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.isReplacing.DataPropertyName = "isReplacing"
        Me.isReplacing.FalseValue = "False"
        Me.isReplacing.FillWeight = 1.0!
        Me.isReplacing.HeaderText = "Rpl"
        Me.isReplacing.MinimumWidth = 10
        Me.isReplacing.Name = "isReplacing"
        Me.isReplacing.ReadOnly = True
        Me.isReplacing.ToolTipText = "Replace Existing"
        Me.isReplacing.TrueValue = "True"
        Me.isReplacing.Width = 29
        '
        'PUblishAttachment
        '
        Me.PUblishAttachment.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.PUblishAttachment.DataPropertyName = "PublishAttachement"
        Me.PUblishAttachment.FalseValue = "False"
        Me.PUblishAttachment.HeaderText = "Pub"
        Me.PUblishAttachment.MinimumWidth = 10
        Me.PUblishAttachment.Name = "PUblishAttachment"
        Me.PUblishAttachment.ReadOnly = True
        Me.PUblishAttachment.ToolTipText = "Publising Attachment"
        Me.PUblishAttachment.TrueValue = "True"
        Me.PUblishAttachment.Width = 32
        '
        'lblPublishInfo
        '
        Me.lblPublishInfo.AutoSize = True
        Me.lblPublishInfo.CausesValidation = False
        Me.lblPublishInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPublishInfo.Location = New System.Drawing.Point(72, 42)
        Me.lblPublishInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPublishInfo.Name = "lblPublishInfo"
        Me.lblPublishInfo.Size = New System.Drawing.Size(691, 13)
        Me.lblPublishInfo.TabIndex = 41
        Me.lblPublishInfo.Text = "PUBLISH INFO"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.CausesValidation = False
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(0, 55)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Publish Email:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPubEmail
        '
        Me.lblPubEmail.AutoSize = True
        Me.lblPubEmail.CausesValidation = False
        Me.lblPubEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPubEmail.Location = New System.Drawing.Point(72, 55)
        Me.lblPubEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPubEmail.Name = "lblPubEmail"
        Me.lblPubEmail.Size = New System.Drawing.Size(691, 13)
        Me.lblPubEmail.TabIndex = 45
        Me.lblPubEmail.Text = "PUBLISH EMAIL"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 492)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 17, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(531, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 15
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'cbUserModified
        '
        Me.cbUserModified.AutoSize = True
        Me.cbUserModified.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.TbAttachementsBindingSource, "UserEditedData", True))
        Me.cbUserModified.Location = New System.Drawing.Point(1087, 407)
        Me.cbUserModified.Name = "cbUserModified"
        Me.cbUserModified.Size = New System.Drawing.Size(66, 17)
        Me.cbUserModified.TabIndex = 43
        Me.cbUserModified.Text = "Modified"
        Me.cbUserModified.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cbUserModified.UseVisualStyleBackColor = True
        Me.cbUserModified.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabSelectFile)
        Me.TabControl1.Controls.Add(Me.TabAttachments)
        Me.TabControl1.Controls.Add(Me.TabEmail)
        Me.TabControl1.Controls.Add(Me.TabPublish)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(531, 492)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'TabSelectFile
        '
        Me.TabSelectFile.AutoScroll = True
        Me.TabSelectFile.BackColor = System.Drawing.Color.White
        Me.TabSelectFile.Controls.Add(Me.TableLayoutSelectFIle)
        Me.TabSelectFile.Location = New System.Drawing.Point(4, 22)
        Me.TabSelectFile.Margin = New System.Windows.Forms.Padding(0)
        Me.TabSelectFile.Name = "TabSelectFile"
        Me.TabSelectFile.Size = New System.Drawing.Size(523, 466)
        Me.TabSelectFile.TabIndex = 0
        Me.TabSelectFile.Text = "Select File"
        '
        'TableLayoutSelectFIle
        '
        Me.TableLayoutSelectFIle.ColumnCount = 1
        Me.TableLayoutSelectFIle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutSelectFIle.Controls.Add(Me.DG_FileList, 0, 6)
        Me.TableLayoutSelectFIle.Controls.Add(Me.FlowLayoutPanel5, 0, 4)
        Me.TableLayoutSelectFIle.Controls.Add(Me.FlowLayoutPanel6, 0, 3)
        Me.TableLayoutSelectFIle.Controls.Add(Me.FlowLayoutPanel7, 0, 2)
        Me.TableLayoutSelectFIle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutSelectFIle.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutSelectFIle.Name = "TableLayoutSelectFIle"
        Me.TableLayoutSelectFIle.RowCount = 7
        Me.TableLayoutSelectFIle.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSelectFIle.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSelectFIle.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSelectFIle.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSelectFIle.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSelectFIle.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSelectFIle.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSelectFIle.Size = New System.Drawing.Size(523, 466)
        Me.TableLayoutSelectFIle.TabIndex = 32
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel5.AutoSize = True
        Me.FlowLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel5.Controls.Add(Me.txtSearch)
        Me.FlowLayoutPanel5.Controls.Add(Me.btnSearch)
        Me.FlowLayoutPanel5.Controls.Add(Me.cbShowClosed)
        Me.FlowLayoutPanel5.Controls.Add(Me.cb_OnlyMyClosings)
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(0, 42)
        Me.FlowLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(763, 23)
        Me.FlowLayoutPanel5.TabIndex = 6
        '
        'FlowLayoutPanel6
        '
        Me.FlowLayoutPanel6.AutoSize = True
        Me.FlowLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel6.Controls.Add(Me.Label10)
        Me.FlowLayoutPanel6.Controls.Add(Me.lblSelectedFile)
        Me.FlowLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel6.Location = New System.Drawing.Point(0, 29)
        Me.FlowLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        Me.FlowLayoutPanel6.Size = New System.Drawing.Size(763, 13)
        Me.FlowLayoutPanel6.TabIndex = 7
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.AutoSize = True
        Me.FlowLayoutPanel7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel7.Controls.Add(Me.btnPubEmail)
        Me.FlowLayoutPanel7.Controls.Add(Me.btnPubAttachement)
        Me.FlowLayoutPanel7.Controls.Add(Me.btnPubBoth)
        Me.FlowLayoutPanel7.Controls.Add(Me.Button4)
        Me.FlowLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(763, 29)
        Me.FlowLayoutPanel7.TabIndex = 8
        '
        'TabAttachments
        '
        Me.TabAttachments.AutoScroll = True
        Me.TabAttachments.BackColor = System.Drawing.Color.White
        Me.TabAttachments.Controls.Add(Me.TableAttachements)
        Me.TabAttachments.Controls.Add(Me.cbReplace)
        Me.TabAttachments.Controls.Add(Me.txt_Replace_Doc_id)
        Me.TabAttachments.Controls.Add(Me.txtDocAccess)
        Me.TabAttachments.Controls.Add(Me.txtDocTemplate)
        Me.TabAttachments.Location = New System.Drawing.Point(4, 22)
        Me.TabAttachments.Margin = New System.Windows.Forms.Padding(0)
        Me.TabAttachments.Name = "TabAttachments"
        Me.TabAttachments.Size = New System.Drawing.Size(523, 466)
        Me.TabAttachments.TabIndex = 1
        Me.TabAttachments.Text = "Attachments"
        '
        'cbReplace
        '
        Me.cbReplace.AutoSize = True
        Me.cbReplace.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.TbAttachementsBindingSource, "isReplacing", True))
        Me.cbReplace.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.cbReplace.Location = New System.Drawing.Point(0, 0)
        Me.cbReplace.Margin = New System.Windows.Forms.Padding(6, 3, 3, 0)
        Me.cbReplace.Name = "cbReplace"
        Me.cbReplace.Size = New System.Drawing.Size(72, 19)
        Me.cbReplace.TabIndex = 44
        Me.cbReplace.Text = "Replace"
        Me.cbReplace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbReplace.UseVisualStyleBackColor = True
        Me.cbReplace.Visible = False
        '
        'txt_Replace_Doc_id
        '
        Me.txt_Replace_Doc_id.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TbAttachementsBindingSource, "Replace_Document_id", True))
        Me.txt_Replace_Doc_id.Location = New System.Drawing.Point(0, 0)
        Me.txt_Replace_Doc_id.Name = "txt_Replace_Doc_id"
        Me.txt_Replace_Doc_id.Size = New System.Drawing.Size(58, 20)
        Me.txt_Replace_Doc_id.TabIndex = 43
        Me.txt_Replace_Doc_id.Visible = False
        '
        'TabEmail
        '
        Me.TabEmail.AutoScroll = True
        Me.TabEmail.BackColor = System.Drawing.Color.White
        Me.TabEmail.Controls.Add(Me.TableLayoutEmail)
        Me.TabEmail.Location = New System.Drawing.Point(4, 22)
        Me.TabEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.TabEmail.Name = "TabEmail"
        Me.TabEmail.Size = New System.Drawing.Size(523, 466)
        Me.TabEmail.TabIndex = 2
        Me.TabEmail.Text = "Email"
        '
        'TabPublish
        '
        Me.TabPublish.AutoScroll = True
        Me.TabPublish.BackColor = System.Drawing.Color.White
        Me.TabPublish.Controls.Add(Me.TableLayoutPublish)
        Me.TabPublish.Location = New System.Drawing.Point(4, 22)
        Me.TabPublish.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPublish.Name = "TabPublish"
        Me.TabPublish.Size = New System.Drawing.Size(523, 466)
        Me.TabPublish.TabIndex = 3
        Me.TabPublish.Text = "Publish"
        '
        'TbAttachementsBindingSource
        '
        Me.TbAttachementsBindingSource.DataMember = "tbAttachements"
        Me.TbAttachementsBindingSource.DataSource = Me.EmailData
        '
        'EmailData
        '
        Me.EmailData.DataSetName = "DS_EmailData"
        Me.EmailData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'AttachementNameDataGridViewTextBoxColumn
        '
        Me.AttachementNameDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.AttachementNameDataGridViewTextBoxColumn.DataPropertyName = "Attachement_Name"
        Me.AttachementNameDataGridViewTextBoxColumn.HeaderText = "Attachment"
        Me.AttachementNameDataGridViewTextBoxColumn.MinimumWidth = 150
        Me.AttachementNameDataGridViewTextBoxColumn.Name = "AttachementNameDataGridViewTextBoxColumn"
        Me.AttachementNameDataGridViewTextBoxColumn.ReadOnly = True
        Me.AttachementNameDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PublishAttachementDataGridViewCheckBoxColumn
        '
        Me.PublishAttachementDataGridViewCheckBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.PublishAttachementDataGridViewCheckBoxColumn.DataPropertyName = "PublishAttachement"
        Me.PublishAttachementDataGridViewCheckBoxColumn.FalseValue = "False"
        Me.PublishAttachementDataGridViewCheckBoxColumn.FillWeight = 50.0!
        Me.PublishAttachementDataGridViewCheckBoxColumn.HeaderText = "Pub"
        Me.PublishAttachementDataGridViewCheckBoxColumn.IndeterminateValue = "False"
        Me.PublishAttachementDataGridViewCheckBoxColumn.Name = "PublishAttachementDataGridViewCheckBoxColumn"
        Me.PublishAttachementDataGridViewCheckBoxColumn.ToolTipText = "Publish Document"
        Me.PublishAttachementDataGridViewCheckBoxColumn.TrueValue = "True"
        Me.PublishAttachementDataGridViewCheckBoxColumn.Width = 32
        '
        'EmailDataBindingSource
        '
        Me.EmailDataBindingSource.DataMember = "tbEmail"
        Me.EmailDataBindingSource.DataSource = Me.EmailData
        '
        'EntryIdDataGridViewTextBoxColumn
        '
        Me.EntryIdDataGridViewTextBoxColumn.DataPropertyName = "EntryId"
        Me.EntryIdDataGridViewTextBoxColumn.HeaderText = "EntryId"
        Me.EntryIdDataGridViewTextBoxColumn.Name = "EntryIdDataGridViewTextBoxColumn"
        '
        'CreationTimeDataGridViewTextBoxColumn
        '
        Me.CreationTimeDataGridViewTextBoxColumn.DataPropertyName = "CreationTime"
        Me.CreationTimeDataGridViewTextBoxColumn.HeaderText = "CreationTime"
        Me.CreationTimeDataGridViewTextBoxColumn.Name = "CreationTimeDataGridViewTextBoxColumn"
        '
        'SenderEmailAddressDataGridViewTextBoxColumn
        '
        Me.SenderEmailAddressDataGridViewTextBoxColumn.DataPropertyName = "SenderEmailAddress"
        Me.SenderEmailAddressDataGridViewTextBoxColumn.HeaderText = "SenderEmailAddress"
        Me.SenderEmailAddressDataGridViewTextBoxColumn.Name = "SenderEmailAddressDataGridViewTextBoxColumn"
        '
        'SubjectDataGridViewTextBoxColumn
        '
        Me.SubjectDataGridViewTextBoxColumn.DataPropertyName = "Subject"
        Me.SubjectDataGridViewTextBoxColumn.HeaderText = "Subject"
        Me.SubjectDataGridViewTextBoxColumn.Name = "SubjectDataGridViewTextBoxColumn"
        '
        'HTMLBodyDataGridViewTextBoxColumn
        '
        Me.HTMLBodyDataGridViewTextBoxColumn.DataPropertyName = "HTMLBody"
        Me.HTMLBodyDataGridViewTextBoxColumn.HeaderText = "HTMLBody"
        Me.HTMLBodyDataGridViewTextBoxColumn.Name = "HTMLBodyDataGridViewTextBoxColumn"
        '
        'BodyDataGridViewTextBoxColumn
        '
        Me.BodyDataGridViewTextBoxColumn.DataPropertyName = "Body"
        Me.BodyDataGridViewTextBoxColumn.HeaderText = "Body"
        Me.BodyDataGridViewTextBoxColumn.Name = "BodyDataGridViewTextBoxColumn"
        '
        'BodyFormatDataGridViewTextBoxColumn
        '
        Me.BodyFormatDataGridViewTextBoxColumn.DataPropertyName = "BodyFormat"
        Me.BodyFormatDataGridViewTextBoxColumn.HeaderText = "BodyFormat"
        Me.BodyFormatDataGridViewTextBoxColumn.Name = "BodyFormatDataGridViewTextBoxColumn"
        '
        'RecipientsDataGridViewTextBoxColumn
        '
        Me.RecipientsDataGridViewTextBoxColumn.DataPropertyName = "Recipients"
        Me.RecipientsDataGridViewTextBoxColumn.HeaderText = "Recipients"
        Me.RecipientsDataGridViewTextBoxColumn.Name = "RecipientsDataGridViewTextBoxColumn"
        '
        'AttachmentCntDataGridViewTextBoxColumn
        '
        Me.AttachmentCntDataGridViewTextBoxColumn.DataPropertyName = "AttachmentCnt"
        Me.AttachmentCntDataGridViewTextBoxColumn.HeaderText = "AttachmentCnt"
        Me.AttachmentCntDataGridViewTextBoxColumn.Name = "AttachmentCntDataGridViewTextBoxColumn"
        '
        'RTFBodyDataGridViewImageColumn
        '
        Me.RTFBodyDataGridViewImageColumn.DataPropertyName = "RTFBody"
        Me.RTFBodyDataGridViewImageColumn.HeaderText = "RTFBody"
        Me.RTFBodyDataGridViewImageColumn.Name = "RTFBodyDataGridViewImageColumn"
        '
        'CompleteTaskDataGridViewTextBoxColumn1
        '
        Me.CompleteTaskDataGridViewTextBoxColumn1.DataPropertyName = "CompleteTask"
        Me.CompleteTaskDataGridViewTextBoxColumn1.HeaderText = "CompleteTask"
        Me.CompleteTaskDataGridViewTextBoxColumn1.Name = "CompleteTaskDataGridViewTextBoxColumn1"
        '
        'PublishEmailDataGridViewTextBoxColumn
        '
        Me.PublishEmailDataGridViewTextBoxColumn.DataPropertyName = "PublishEmail"
        Me.PublishEmailDataGridViewTextBoxColumn.HeaderText = "PublishEmail"
        Me.PublishEmailDataGridViewTextBoxColumn.Name = "PublishEmailDataGridViewTextBoxColumn"
        '
        'AttachementidDataGridViewTextBoxColumn
        '
        Me.AttachementidDataGridViewTextBoxColumn.DataPropertyName = "Attachement_id"
        Me.AttachementidDataGridViewTextBoxColumn.HeaderText = "Attachement_id"
        Me.AttachementidDataGridViewTextBoxColumn.Name = "AttachementidDataGridViewTextBoxColumn"
        '
        'PublishAttachementDataGridViewCheckBoxColumn1
        '
        Me.PublishAttachementDataGridViewCheckBoxColumn1.DataPropertyName = "PublishAttachement"
        Me.PublishAttachementDataGridViewCheckBoxColumn1.HeaderText = "Pub"
        Me.PublishAttachementDataGridViewCheckBoxColumn1.Name = "PublishAttachementDataGridViewCheckBoxColumn1"
        '
        'DocumentTemplateDataGridViewTextBoxColumn
        '
        Me.DocumentTemplateDataGridViewTextBoxColumn.DataPropertyName = "DocumentTemplate"
        Me.DocumentTemplateDataGridViewTextBoxColumn.HeaderText = "DTemp"
        Me.DocumentTemplateDataGridViewTextBoxColumn.Name = "DocumentTemplateDataGridViewTextBoxColumn"
        '
        'DocumentNameDataGridViewTextBoxColumn
        '
        Me.DocumentNameDataGridViewTextBoxColumn.DataPropertyName = "DocumentName"
        Me.DocumentNameDataGridViewTextBoxColumn.HeaderText = "Name"
        Me.DocumentNameDataGridViewTextBoxColumn.Name = "DocumentNameDataGridViewTextBoxColumn"
        '
        'IsSecureDataGridViewTextBoxColumn1
        '
        Me.IsSecureDataGridViewTextBoxColumn1.DataPropertyName = "IsSecure"
        Me.IsSecureDataGridViewTextBoxColumn1.HeaderText = "Sec"
        Me.IsSecureDataGridViewTextBoxColumn1.Name = "IsSecureDataGridViewTextBoxColumn1"
        '
        'DocAccessDataGridViewTextBoxColumn
        '
        Me.DocAccessDataGridViewTextBoxColumn.DataPropertyName = "DocAccess"
        Me.DocAccessDataGridViewTextBoxColumn.HeaderText = "Access"
        Me.DocAccessDataGridViewTextBoxColumn.Name = "DocAccessDataGridViewTextBoxColumn"
        '
        'DocNotifyDataGridViewTextBoxColumn1
        '
        Me.DocNotifyDataGridViewTextBoxColumn1.DataPropertyName = "DocNotify"
        Me.DocNotifyDataGridViewTextBoxColumn1.HeaderText = "Notify"
        Me.DocNotifyDataGridViewTextBoxColumn1.Name = "DocNotifyDataGridViewTextBoxColumn1"
        '
        'ConvertPDFDataGridViewCheckBoxColumn1
        '
        Me.ConvertPDFDataGridViewCheckBoxColumn1.DataPropertyName = "ConvertPDF"
        Me.ConvertPDFDataGridViewCheckBoxColumn1.HeaderText = "PDF"
        Me.ConvertPDFDataGridViewCheckBoxColumn1.Name = "ConvertPDFDataGridViewCheckBoxColumn1"
        '
        'CompleteTaskDataGridViewTextBoxColumn2
        '
        Me.CompleteTaskDataGridViewTextBoxColumn2.DataPropertyName = "CompleteTask"
        Me.CompleteTaskDataGridViewTextBoxColumn2.HeaderText = "Task"
        Me.CompleteTaskDataGridViewTextBoxColumn2.Name = "CompleteTaskDataGridViewTextBoxColumn2"
        '
        'DocNotesDataGridViewTextBoxColumn
        '
        Me.DocNotesDataGridViewTextBoxColumn.DataPropertyName = "DocNotes"
        Me.DocNotesDataGridViewTextBoxColumn.HeaderText = "DocNotes"
        Me.DocNotesDataGridViewTextBoxColumn.Name = "DocNotesDataGridViewTextBoxColumn"
        '
        'AttachementNameDataGridViewTextBoxColumn1
        '
        Me.AttachementNameDataGridViewTextBoxColumn1.DataPropertyName = "Attachement_Name"
        Me.AttachementNameDataGridViewTextBoxColumn1.HeaderText = "Attachement_Name"
        Me.AttachementNameDataGridViewTextBoxColumn1.Name = "AttachementNameDataGridViewTextBoxColumn1"
        '
        'DisplayNameDataGridViewTextBoxColumn
        '
        Me.DisplayNameDataGridViewTextBoxColumn.DataPropertyName = "DisplayName"
        Me.DisplayNameDataGridViewTextBoxColumn.HeaderText = "DisplayName"
        Me.DisplayNameDataGridViewTextBoxColumn.Name = "DisplayNameDataGridViewTextBoxColumn"
        '
        'FileNameDataGridViewTextBoxColumn
        '
        Me.FileNameDataGridViewTextBoxColumn.DataPropertyName = "FileName"
        Me.FileNameDataGridViewTextBoxColumn.HeaderText = "FileName"
        Me.FileNameDataGridViewTextBoxColumn.Name = "FileNameDataGridViewTextBoxColumn"
        '
        'SizeDataGridViewTextBoxColumn
        '
        Me.SizeDataGridViewTextBoxColumn.DataPropertyName = "Size"
        Me.SizeDataGridViewTextBoxColumn.HeaderText = "Size"
        Me.SizeDataGridViewTextBoxColumn.Name = "SizeDataGridViewTextBoxColumn"
        '
        'TypeDataGridViewTextBoxColumn
        '
        Me.TypeDataGridViewTextBoxColumn.DataPropertyName = "Type"
        Me.TypeDataGridViewTextBoxColumn.HeaderText = "Type"
        Me.TypeDataGridViewTextBoxColumn.Name = "TypeDataGridViewTextBoxColumn"
        '
        'DataGridView2
        '
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.DataSource = Me.EmailData
        Me.DataGridView2.Location = New System.Drawing.Point(663, 337)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(418, 89)
        Me.DataGridView2.TabIndex = 37
        Me.DataGridView2.Visible = False
        '
        'CS_Outlook1
        '
        Me.CS_Outlook1.Url = "http://localhost:59000/CS_Outlook.asmx"
        Me.CS_Outlook1.UseDefaultCredentials = True
        '
        'Publish
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(531, 514)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cbUserModified)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblClosing_id)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.DataGridView2)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Publish"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Publish"
        Me.TopMost = True
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG_FileList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutEmail.ResumeLayout(False)
        Me.TableLayoutEmail.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        Me.TableAttachements.ResumeLayout(False)
        Me.TableAttachements.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        CType(Me.DG_Attachements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPublish.ResumeLayout(False)
        Me.TableLayoutPublish.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        CType(Me.DG_Publish, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabSelectFile.ResumeLayout(False)
        Me.TableLayoutSelectFIle.ResumeLayout(False)
        Me.TableLayoutSelectFIle.PerformLayout()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        Me.FlowLayoutPanel6.ResumeLayout(False)
        Me.FlowLayoutPanel6.PerformLayout()
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel7.PerformLayout()
        Me.TabAttachments.ResumeLayout(False)
        Me.TabAttachments.PerformLayout()
        Me.TabEmail.ResumeLayout(False)
        Me.TabEmail.PerformLayout()
        Me.TabPublish.ResumeLayout(False)
        Me.TabPublish.PerformLayout()
        CType(Me.TbAttachementsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmailData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmailDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
