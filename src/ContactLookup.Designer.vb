<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactLookup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContactLookup))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.lbl_Phone = New System.Windows.Forms.TextBox()
        Me.lbl_Direct = New System.Windows.Forms.TextBox()
        Me.lbl_Cell = New System.Windows.Forms.TextBox()
        Me.lblRep = New System.Windows.Forms.TextBox()
        Me.lbl_Role = New System.Windows.Forms.TextBox()
        Me.lbl_CSZ = New System.Windows.Forms.TextBox()
        Me.lbl_Address = New System.Windows.Forms.TextBox()
        Me.lbl_Email = New System.Windows.Forms.TextBox()
        Me.lbl_Company = New System.Windows.Forms.TextBox()
        Me.lbl_ContactName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DG_ContactClosing = New System.Windows.Forms.DataGridView()
        Me.File = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Address = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClosingDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FileStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreatedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Assigned = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_MktRep = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DG_ContactClosing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel2.SetColumnSpan(Me.TableLayoutPanel1, 4)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(478, 298)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(76, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'lbl_Phone
        '
        Me.lbl_Phone.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_Phone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_Phone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Phone.Location = New System.Drawing.Point(402, 70)
        Me.lbl_Phone.Name = "lbl_Phone"
        Me.lbl_Phone.ReadOnly = True
        Me.lbl_Phone.Size = New System.Drawing.Size(222, 13)
        Me.lbl_Phone.TabIndex = 83
        Me.lbl_Phone.Text = "Phone"
        '
        'lbl_Direct
        '
        Me.lbl_Direct.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_Direct.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_Direct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Direct.Location = New System.Drawing.Point(402, 51)
        Me.lbl_Direct.Name = "lbl_Direct"
        Me.lbl_Direct.ReadOnly = True
        Me.lbl_Direct.Size = New System.Drawing.Size(222, 13)
        Me.lbl_Direct.TabIndex = 82
        Me.lbl_Direct.Text = "Direct"
        '
        'lbl_Cell
        '
        Me.lbl_Cell.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_Cell.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_Cell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Cell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Cell.Location = New System.Drawing.Point(402, 32)
        Me.lbl_Cell.Name = "lbl_Cell"
        Me.lbl_Cell.ReadOnly = True
        Me.lbl_Cell.Size = New System.Drawing.Size(222, 13)
        Me.lbl_Cell.TabIndex = 81
        Me.lbl_Cell.Text = "Cell"
        '
        'lblRep
        '
        Me.lblRep.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lblRep.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRep.Location = New System.Drawing.Point(402, 13)
        Me.lblRep.Name = "lblRep"
        Me.lblRep.ReadOnly = True
        Me.lblRep.Size = New System.Drawing.Size(222, 13)
        Me.lblRep.TabIndex = 77
        Me.lblRep.Text = "Rep"
        '
        'lbl_Role
        '
        Me.lbl_Role.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_Role.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_Role.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Role.Location = New System.Drawing.Point(13, 51)
        Me.lbl_Role.Name = "lbl_Role"
        Me.lbl_Role.ReadOnly = True
        Me.lbl_Role.Size = New System.Drawing.Size(326, 13)
        Me.lbl_Role.TabIndex = 76
        Me.lbl_Role.TabStop = False
        Me.lbl_Role.Text = "Role"
        '
        'lbl_CSZ
        '
        Me.lbl_CSZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_CSZ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_CSZ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_CSZ.Location = New System.Drawing.Point(13, 108)
        Me.lbl_CSZ.Name = "lbl_CSZ"
        Me.lbl_CSZ.ReadOnly = True
        Me.lbl_CSZ.Size = New System.Drawing.Size(326, 13)
        Me.lbl_CSZ.TabIndex = 75
        Me.lbl_CSZ.TabStop = False
        Me.lbl_CSZ.Text = "Address CSZ"
        '
        'lbl_Address
        '
        Me.lbl_Address.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_Address.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_Address.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Address.Location = New System.Drawing.Point(13, 89)
        Me.lbl_Address.Name = "lbl_Address"
        Me.lbl_Address.ReadOnly = True
        Me.lbl_Address.Size = New System.Drawing.Size(326, 13)
        Me.lbl_Address.TabIndex = 74
        Me.lbl_Address.TabStop = False
        Me.lbl_Address.Text = "Address"
        '
        'lbl_Email
        '
        Me.lbl_Email.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_Email.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_Email.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Email.Location = New System.Drawing.Point(13, 70)
        Me.lbl_Email.Name = "lbl_Email"
        Me.lbl_Email.ReadOnly = True
        Me.lbl_Email.Size = New System.Drawing.Size(326, 13)
        Me.lbl_Email.TabIndex = 73
        Me.lbl_Email.TabStop = False
        Me.lbl_Email.Text = "Email"
        '
        'lbl_Company
        '
        Me.lbl_Company.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_Company.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_Company.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Company.Location = New System.Drawing.Point(13, 32)
        Me.lbl_Company.Name = "lbl_Company"
        Me.lbl_Company.ReadOnly = True
        Me.lbl_Company.Size = New System.Drawing.Size(326, 13)
        Me.lbl_Company.TabIndex = 72
        Me.lbl_Company.TabStop = False
        Me.lbl_Company.Text = "Company"
        '
        'lbl_ContactName
        '
        Me.lbl_ContactName.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.lbl_ContactName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbl_ContactName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_ContactName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ContactName.Location = New System.Drawing.Point(13, 13)
        Me.lbl_ContactName.Name = "lbl_ContactName"
        Me.lbl_ContactName.ReadOnly = True
        Me.lbl_ContactName.Size = New System.Drawing.Size(326, 13)
        Me.lbl_ContactName.TabIndex = 71
        Me.lbl_ContactName.TabStop = False
        Me.lbl_ContactName.Text = "Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(345, 70)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Phone:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(345, 51)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Direct:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(345, 32)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Cell:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DG_ContactClosing
        '
        Me.DG_ContactClosing.AllowUserToAddRows = False
        Me.DG_ContactClosing.AllowUserToDeleteRows = False
        Me.DG_ContactClosing.AllowUserToOrderColumns = True
        Me.DG_ContactClosing.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DG_ContactClosing.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DG_ContactClosing.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.DG_ContactClosing.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_ContactClosing.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.File, Me.Address, Me.ClosingDate, Me.FileStatus, Me.CreatedDate, Me.Assigned})
        Me.TableLayoutPanel2.SetColumnSpan(Me.DG_ContactClosing, 3)
        Me.DG_ContactClosing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG_ContactClosing.Location = New System.Drawing.Point(13, 127)
        Me.DG_ContactClosing.Name = "DG_ContactClosing"
        Me.DG_ContactClosing.RowHeadersVisible = False
        Me.DG_ContactClosing.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DG_ContactClosing.ShowCellErrors = False
        Me.DG_ContactClosing.ShowCellToolTips = False
        Me.DG_ContactClosing.ShowEditingIcon = False
        Me.DG_ContactClosing.ShowRowErrors = False
        Me.DG_ContactClosing.Size = New System.Drawing.Size(611, 165)
        Me.DG_ContactClosing.TabIndex = 84
        Me.DG_ContactClosing.TabStop = False
        '
        'File
        '
        Me.File.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.File.DataPropertyName = "General_File_Nbr"
        Me.File.HeaderText = "File"
        Me.File.MinimumWidth = 20
        Me.File.Name = "File"
        Me.File.ReadOnly = True
        Me.File.Width = 48
        '
        'Address
        '
        Me.Address.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Address.DataPropertyName = "Property_Street"
        Me.Address.FillWeight = 90.0!
        Me.Address.HeaderText = "Address"
        Me.Address.MinimumWidth = 20
        Me.Address.Name = "Address"
        Me.Address.ReadOnly = True
        '
        'ClosingDate
        '
        Me.ClosingDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.ClosingDate.DataPropertyName = "ClosingDate"
        Me.ClosingDate.HeaderText = "Closing"
        Me.ClosingDate.Name = "ClosingDate"
        Me.ClosingDate.ReadOnly = True
        Me.ClosingDate.Width = 66
        '
        'FileStatus
        '
        Me.FileStatus.DataPropertyName = "FileStatus"
        Me.FileStatus.HeaderText = "Status"
        Me.FileStatus.MinimumWidth = 75
        Me.FileStatus.Name = "FileStatus"
        Me.FileStatus.ReadOnly = True
        Me.FileStatus.Width = 75
        '
        'CreatedDate
        '
        Me.CreatedDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.CreatedDate.DataPropertyName = "CreatedDate"
        Me.CreatedDate.HeaderText = "Opened"
        Me.CreatedDate.MinimumWidth = 20
        Me.CreatedDate.Name = "CreatedDate"
        Me.CreatedDate.ReadOnly = True
        Me.CreatedDate.Width = 70
        '
        'Assigned
        '
        Me.Assigned.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.Assigned.DataPropertyName = "AssignedTo"
        Me.Assigned.FillWeight = 50.0!
        Me.Assigned.HeaderText = "Assigned"
        Me.Assigned.MinimumWidth = 20
        Me.Assigned.Name = "Assigned"
        Me.Assigned.ReadOnly = True
        Me.Assigned.Width = 75
        '
        'lbl_MktRep
        '
        Me.lbl_MktRep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_MktRep.AutoSize = True
        Me.lbl_MktRep.Location = New System.Drawing.Point(345, 13)
        Me.lbl_MktRep.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_MktRep.Name = "lbl_MktRep"
        Me.lbl_MktRep.Size = New System.Drawing.Size(51, 13)
        Me.lbl_MktRep.TabIndex = 85
        Me.lbl_MktRep.Text = "Mkt Rep:"
        Me.lbl_MktRep.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_ContactName, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DG_ContactClosing, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Phone, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_CSZ, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Role, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Address, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_MktRep, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Email, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Direct, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblRep, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Company, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Cell, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 7)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(10)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Padding = New System.Windows.Forms.Padding(10)
        Me.TableLayoutPanel2.RowCount = 8
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(637, 340)
        Me.TableLayoutPanel2.TabIndex = 86
        '
        'ContactLookup
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(637, 340)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ContactLookup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Identify Sender"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DG_ContactClosing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents lbl_Phone As TextBox
    Friend WithEvents lbl_Direct As TextBox
    Friend WithEvents lbl_Cell As TextBox
    Friend WithEvents lblRep As TextBox
    Friend WithEvents lbl_Role As TextBox
    Friend WithEvents lbl_CSZ As TextBox
    Friend WithEvents lbl_Address As TextBox
    Friend WithEvents lbl_Email As TextBox
    Friend WithEvents lbl_Company As TextBox
    Friend WithEvents lbl_ContactName As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents DG_ContactClosing As DataGridView
    Friend WithEvents lbl_MktRep As Label
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents File As DataGridViewTextBoxColumn
    Friend WithEvents Address As DataGridViewTextBoxColumn
    Friend WithEvents ClosingDate As DataGridViewTextBoxColumn
    Friend WithEvents FileStatus As DataGridViewTextBoxColumn
    Friend WithEvents CreatedDate As DataGridViewTextBoxColumn
    Friend WithEvents Assigned As DataGridViewTextBoxColumn
End Class
