' Stand-in for Outlook as the add-in's host: it loads the built add-in, runs its life cycle and
' plays Outlook's windows on a mailbox folder (Inbox/*.eml; sent mail is filed in Sent/).
' Argument: the mailbox folder (default: the sample Mailbox beside this program).
Imports System.Reflection
Imports Microsoft.Office.Tools.Outlook
Imports Outlook = Microsoft.Office.Interop.Outlook

Public Module Program
    Public App As Outlook.Application
    Public AddIn As OutlookAddInBase
    Public Mailbox As String

    <STAThread>
    Public Sub Main(args As String())
        ' Outlook is no .NET program, so an add-in finds no entry assembly there (My.Application.Info
        ' then reads the add-in's own): the host runs in a second application domain, which has none.
        Dim outlookDomain = AppDomain.CreateDomain("Outlook", Nothing, AppDomain.CurrentDomain.SetupInformation)
        outlookDomain.SetData("args", args)
        outlookDomain.DoCallBack(AddressOf RunOutlook)
    End Sub

    Private Sub RunOutlook()
        Dim args = CType(AppDomain.CurrentDomain.GetData("args"), String())
        Mailbox = Path.GetFullPath(If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Mailbox")))
        Directory.CreateDirectory(Path.Combine(Mailbox, "Inbox"))
        App = New Outlook.Application With {.SentFolder = Path.Combine(Mailbox, "Sent")}
        App.Session.Categories.FilePath = Path.Combine(Mailbox, "categories.txt")
        AddIn = OutlookAddInBase.LoadAddIn(Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OutlookAddIn2.dll")), App)
        ' As Outlook does, an error in the add-in's windows is reported and the host goes on.
        AddHandler Application.ThreadException, Sub(s, e) MessageBox.Show(e.Exception.ToString(), "Add-in error")
        Dim explorer As New ExplorerWindow
        Application.Run(explorer)
        AddIn.RunShutdown()
    End Sub
End Module
