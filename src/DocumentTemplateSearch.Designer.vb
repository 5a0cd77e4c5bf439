<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentTemplateSearch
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
        Me.DV_Document_Templates = New System.Windows.Forms.DataGridView()
        Me.txt_TemplateFilter = New System.Windows.Forms.TextBox()
        CType(Me.DV_Document_Templates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DV_Document_Templates
        '
        Me.DV_Document_Templates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DV_Document_Templates.Location = New System.Drawing.Point(4, 30)
        Me.DV_Document_Templates.Name = "DV_Document_Templates"
        Me.DV_Document_Templates.Size = New System.Drawing.Size(377, 150)
        Me.DV_Document_Templates.TabIndex = 0
        '
        'txt_TemplateFilter
        '
        Me.txt_TemplateFilter.Location = New System.Drawing.Point(4, 4)
        Me.txt_TemplateFilter.Name = "txt_TemplateFilter"
        Me.txt_TemplateFilter.Size = New System.Drawing.Size(377, 20)
        Me.txt_TemplateFilter.TabIndex = 1
        '
        'DocumentTemplateSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txt_TemplateFilter)
        Me.Controls.Add(Me.DV_Document_Templates)
        Me.Name = "DocumentTemplateSearch"
        Me.Size = New System.Drawing.Size(388, 190)
        CType(Me.DV_Document_Templates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DV_Document_Templates As System.Windows.Forms.DataGridView
    Friend WithEvents txt_TemplateFilter As System.Windows.Forms.TextBox

End Class
