' Stand-in for Outlook's explorer: the mail list of a folder, New Mail, and the add-in's ribbon of
' the TabMail tab and its own tab. Double-click opens a read window.
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Class ExplorerWindow
    Inherits Form

    Public ReadOnly Explorer As New Outlook.Explorer
    Private ReadOnly ribbon As RibbonBar
    Private ReadOnly mailList As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = True, .HideSelection = False}
    Private ReadOnly folder As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 100}

    Public Sub New()
        Text = "Outlook (stand-in) - " & Program.Mailbox
        Size = New Size(1000, 650)
        Program.App.MainExplorer = Explorer
        Program.App.CurrentWindow = Explorer
        mailList.Columns.Add("From", 200)
        mailList.Columns.Add("Subject", 400)
        mailList.Columns.Add("Received", 150)
        mailList.Columns.Add("Categories", 150)
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Dim newMail As New Button With {.Text = "New Mail", .AutoSize = True}
        AddHandler newMail.Click, Sub() Call New MailWindow(New Outlook.MailItem(Program.App), True).Show()
        folder.Items.AddRange({"Inbox", "Sent"})
        folder.SelectedIndex = 0
        AddHandler folder.SelectedIndexChanged, Sub() LoadFolder()
        bar.Controls.AddRange({newMail, folder})
        ribbon = New RibbonBar(Explorer, "Microsoft.Outlook.Explorer", "TabMail", "")
        Controls.Add(mailList)
        Controls.Add(bar)
        Controls.Add(ribbon)
        AddHandler mailList.SelectedIndexChanged, Sub() SyncSelection()
        AddHandler mailList.DoubleClick, Sub() If mailList.SelectedItems.Count > 0 Then Call New MailWindow(CType(mailList.SelectedItems(0).Tag, Outlook.MailItem), False).Show()
        AddHandler Activated, Sub() Program.App.CurrentWindow = Explorer
        ' The list is reread from the .eml files only at start, on a folder change and after a
        ' ribbon click, so a mail filed by a send shows up in Sent only then, whereas Outlook
        ' updates its views as items are added.
        AddHandler ribbon.Clicked, Sub() LoadFolder()
        LoadFolder()
        ribbon.LoadRibbons()
    End Sub

    ''' <summary>Lists the folder's mails, newest first.</summary>
    Public Sub LoadFolder()
        Dim selected = mailList.SelectedItems.Cast(Of ListViewItem)().Select(Function(i) CType(i.Tag, Outlook.MailItem).FilePath).ToList()
        mailList.Items.Clear()
        Dim dir = Path.Combine(Program.Mailbox, folder.Text)
        If Not Directory.Exists(dir) Then Return
        For Each file In Directory.GetFiles(dir, "*.eml")
            Dim mail = Outlook.MailItem.Load(file, Program.App)
            Dim item As New ListViewItem({mail.SenderName, mail.Subject, mail.ReceivedTime.ToString("g"), mail.Categories}) With {.Tag = mail}
            mailList.Items.Add(item)
            item.Selected = selected.Contains(file)
        Next
        mailList.ListViewItemSorter = Comparer(Of ListViewItem).Create(Function(a, b) CType(b.Tag, Outlook.MailItem).ReceivedTime.CompareTo(CType(a.Tag, Outlook.MailItem).ReceivedTime))
        SyncSelection()
    End Sub

    Private Sub SyncSelection()
        Explorer.Selection.Items.Clear()
        Explorer.Selection.Items.AddRange(mailList.SelectedItems.Cast(Of ListViewItem)().Select(Function(i) i.Tag))
    End Sub
End Class
