<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TLSWarning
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TLSWarning))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.BtnSendUnsecure = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rtbEmailList = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(12, 174)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(152, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Don't Send Email (Cancel)"
        '
        'BtnSendUnsecure
        '
        Me.BtnSendUnsecure.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnSendUnsecure.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnSendUnsecure.Location = New System.Drawing.Point(170, 174)
        Me.BtnSendUnsecure.Name = "BtnSendUnsecure"
        Me.BtnSendUnsecure.Size = New System.Drawing.Size(163, 23)
        Me.BtnSendUnsecure.TabIndex = 2
        Me.BtnSendUnsecure.Text = "Send Unsecure (Send Email)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(322, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Secure Email Delivery (with TLS Encryption) failed for the following:"
        '
        'rtbEmailList
        '
        Me.rtbEmailList.Location = New System.Drawing.Point(7, 25)
        Me.rtbEmailList.Name = "rtbEmailList"
        Me.rtbEmailList.Size = New System.Drawing.Size(326, 143)
        Me.rtbEmailList.TabIndex = 3
        Me.rtbEmailList.Text = ""
        '
        'TLSWarning
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(350, 200)
        Me.Controls.Add(Me.rtbEmailList)
        Me.Controls.Add(Me.BtnSendUnsecure)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TLSWarning"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Secure Email Warning"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents OK_Button As Button
    Friend WithEvents BtnSendUnsecure As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents rtbEmailList As RichTextBox
End Class
