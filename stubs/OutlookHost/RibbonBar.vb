' Stand-in for Outlook's ribbon: draws the add-in's ribbon controls of the tabs meant for one
' window (Label, Visible, Enabled, Checked, Image), passes clicks on and redraws after each click
' and on RibbonUI.Invalidate.
Imports Microsoft.Office.Tools.Ribbon

Public Class RibbonBar
    Inherits FlowLayoutPanel

    Private ReadOnly ribbons As List(Of RibbonBase)
    Private ReadOnly window As Object
    Private ReadOnly tabIds As String()
    ''' <summary>Raised after a control's click was handled.</summary>
    Public Event Clicked As EventHandler

    ''' <param name="tabIds">Office tab ids to show; "" stands for the add-in's own tabs.</param>
    Public Sub New(window As Object, ribbonId As String, ParamArray tabIds As String())
        Me.tabIds = tabIds
        Me.window = window
        Dock = DockStyle.Top
        AutoSize = True
        BackColor = Color.FromArgb(243, 243, 243)
        ribbons = Program.AddIn.CreateRibbons(window, ribbonId)
        For Each r In ribbons
            AddHandler r.Invalidated, Sub() Redraw()
        Next
    End Sub

    Public Sub LoadRibbons()
        For Each r In ribbons
            r.RaiseLoad()
        Next
        Redraw()
    End Sub

    Public Sub Redraw()
        SuspendLayout()
        Controls.Clear()
        For Each rtab In ribbons.SelectMany(Function(r) r.Tabs).Where(Function(t) t.Visible AndAlso tabIds.Contains(If(t.ControlId.OfficeId, "")))
            For Each grp In rtab.Groups.Where(Function(g) g.Visible)
                Dim box As New GroupBox With {.Text = grp.Label}
                Dim flow As New FlowLayoutPanel With {.AutoSize = True, .Location = New Point(3, 16), .WrapContents = False}
                For Each item In grp.Items.Where(Function(i) i.Visible)
                    flow.Controls.Add(MakeControl(item))
                Next
                box.Controls.Add(flow)
                box.Size = New Size(flow.PreferredSize.Width + 8, flow.PreferredSize.Height + 22)
                Controls.Add(box)
            Next
        Next
        ResumeLayout()
    End Sub

    Private Function MakeControl(item As RibbonControl) As Control
        Dim c As ButtonBase
        If TypeOf item Is RibbonCheckBox Then
            c = New CheckBox With {.AutoCheck = False, .Checked = CType(item, RibbonCheckBox).Checked}
        Else
            Dim b = CType(item, RibbonButton)
            c = New Button With {.Image = If(b.ShowImage, b.Image, Nothing), .TextImageRelation = TextImageRelation.ImageAboveText}
        End If
        c.Text = item.Label
        c.Name = item.Name
        c.Enabled = item.Enabled
        c.AutoSize = True
        AddHandler c.Click,
            Sub()
                ' As in Outlook, the window whose ribbon is clicked becomes the active one.
                Program.App.CurrentWindow = window
                item.PerformClick()
                Redraw()
                RaiseEvent Clicked(Me, EventArgs.Empty)
            End Sub
        Return c
    End Function
End Class
