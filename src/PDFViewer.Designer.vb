<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PDFViewer
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtPages = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtPages
        '
        Me.txtPages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPages.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.txtPages.Multiline = True
        Me.txtPages.Name = "txtPages"
        Me.txtPages.ReadOnly = True
        Me.txtPages.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPages.WordWrap = False
        Me.txtPages.TabIndex = 0
        '
        'PDFViewer
        '
        Me.ClientSize = New System.Drawing.Size(700, 800)
        Me.Controls.Add(Me.txtPages)
        Me.Name = "PDFViewer"
        Me.Text = "PDF Viewer"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents txtPages As System.Windows.Forms.TextBox
End Class
