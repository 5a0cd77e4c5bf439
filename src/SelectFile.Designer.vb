<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectFile))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FlowLayoutSearch = New System.Windows.Forms.FlowLayoutPanel()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.cbShowClosed = New System.Windows.Forms.CheckBox()
        Me.cb_OnlyMyClosings = New System.Windows.Forms.CheckBox()
        Me.lblSelectedFile = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.General_file_nbr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Closing_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG_FileList = New System.Windows.Forms.DataGridView()
        Me.FlowLayoutSearch.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.DG_FileList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlowLayoutSearch
        '
        resources.ApplyResources(Me.FlowLayoutSearch, "FlowLayoutSearch")
        Me.FlowLayoutSearch.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.SetColumnSpan(Me.FlowLayoutSearch, 2)
        Me.FlowLayoutSearch.Controls.Add(Me.txtSearch)
        Me.FlowLayoutSearch.Controls.Add(Me.btnSearch)
        Me.FlowLayoutSearch.Controls.Add(Me.cbShowClosed)
        Me.FlowLayoutSearch.Controls.Add(Me.cb_OnlyMyClosings)
        Me.FlowLayoutSearch.Name = "FlowLayoutSearch"
        '
        'txtSearch
        '
        resources.ApplyResources(Me.txtSearch, "txtSearch")
        Me.txtSearch.Name = "txtSearch"
        '
        'btnSearch
        '
        resources.ApplyResources(Me.btnSearch, "btnSearch")
        Me.btnSearch.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'cbShowClosed
        '
        resources.ApplyResources(Me.cbShowClosed, "cbShowClosed")
        Me.cbShowClosed.Name = "cbShowClosed"
        Me.cbShowClosed.UseVisualStyleBackColor = True
        '
        'cb_OnlyMyClosings
        '
        resources.ApplyResources(Me.cb_OnlyMyClosings, "cb_OnlyMyClosings")
        Me.cb_OnlyMyClosings.BackColor = System.Drawing.Color.White
        Me.cb_OnlyMyClosings.Name = "cb_OnlyMyClosings"
        Me.cb_OnlyMyClosings.UseVisualStyleBackColor = False
        '
        'lblSelectedFile
        '
        resources.ApplyResources(Me.lblSelectedFile, "lblSelectedFile")
        Me.lblSelectedFile.Name = "lblSelectedFile"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSelectedFile, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutSearch, 0, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'FlowLayoutPanel3
        '
        resources.ApplyResources(Me.FlowLayoutPanel3, "FlowLayoutPanel3")
        Me.FlowLayoutPanel3.Controls.Add(Me.OK_Button)
        Me.FlowLayoutPanel3.Controls.Add(Me.Cancel_Button)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'General_file_nbr
        '
        Me.General_file_nbr.DataPropertyName = "General_File_Nbr"
        resources.ApplyResources(Me.General_file_nbr, "General_file_nbr")
        Me.General_file_nbr.Name = "General_file_nbr"
        Me.General_file_nbr.ReadOnly = True
        '
        'Info
        '
        Me.Info.DataPropertyName = "PrimaryDisplay"
        resources.ApplyResources(Me.Info, "Info")
        Me.Info.Name = "Info"
        Me.Info.ReadOnly = True
        '
        'Closing_id
        '
        Me.Closing_id.DataPropertyName = "Closing_id"
        resources.ApplyResources(Me.Closing_id, "Closing_id")
        Me.Closing_id.Name = "Closing_id"
        Me.Closing_id.ReadOnly = True
        '
        'DG_FileList
        '
        Me.DG_FileList.AllowUserToAddRows = False
        Me.DG_FileList.AllowUserToDeleteRows = False
        Me.DG_FileList.AllowUserToResizeColumns = False
        Me.DG_FileList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DG_FileList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DG_FileList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DG_FileList.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DG_FileList.BackgroundColor = System.Drawing.Color.White
        Me.DG_FileList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_FileList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DG_FileList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_FileList.ColumnHeadersVisible = False
        Me.DG_FileList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Closing_id, Me.Info, Me.General_file_nbr})
        Me.DG_FileList.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources.ApplyResources(Me.DG_FileList, "DG_FileList")
        Me.DG_FileList.MultiSelect = False
        Me.DG_FileList.Name = "DG_FileList"
        Me.DG_FileList.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_FileList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DG_FileList.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.DG_FileList.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DG_FileList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'SelectFile
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.DG_FileList)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SelectFile"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.FlowLayoutSearch.ResumeLayout(False)
        Me.FlowLayoutSearch.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel3.PerformLayout()
        CType(Me.DG_FileList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FlowLayoutSearch As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cbShowClosed As System.Windows.Forms.CheckBox
    Friend WithEvents cb_OnlyMyClosings As System.Windows.Forms.CheckBox
    Friend WithEvents lblSelectedFile As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DG_FileList As System.Windows.Forms.DataGridView
    Friend WithEvents Closing_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Info As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents General_file_nbr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
