<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Order_Submit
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Order_Submit))
        Me.lbl_Message = New System.Windows.Forms.Label()
        Me.TimerLoad = New System.Windows.Forms.Timer(Me.components)
        Me.CS_WebBrowser = New Microsoft.Web.WebView2.WinForms.WebView2()
        CType(Me.CS_WebBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Message
        '
        Me.lbl_Message.AutoSize = True
        Me.lbl_Message.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Message.Location = New System.Drawing.Point(26, 27)
        Me.lbl_Message.Name = "lbl_Message"
        Me.lbl_Message.Size = New System.Drawing.Size(57, 17)
        Me.lbl_Message.TabIndex = 1
        Me.lbl_Message.Text = "Label1"
        '
        'CS_WebBrowser
        '
        Me.CS_WebBrowser.AllowExternalDrop = True
        Me.CS_WebBrowser.CreationProperties = Nothing
        Me.CS_WebBrowser.DefaultBackgroundColor = System.Drawing.Color.White
        Me.CS_WebBrowser.Location = New System.Drawing.Point(41, 47)
        Me.CS_WebBrowser.Name = "CS_WebBrowser"
        Me.CS_WebBrowser.Size = New System.Drawing.Size(75, 23)
        Me.CS_WebBrowser.TabIndex = 2
        Me.CS_WebBrowser.ZoomFactor = 1.0R
        '
        'Order_Submit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.CS_WebBrowser)
        Me.Controls.Add(Me.lbl_Message)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Order_Submit"
        Me.Text = "MiveNix Order Entry - Submit"
        CType(Me.CS_WebBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Message As Label
    Friend WithEvents TimerLoad As Timer
    Friend WithEvents CS_WebBrowser As Microsoft.Web.WebView2.WinForms.WebView2
End Class
