Imports System.Reflection
Imports Microsoft.Office.Tools.Outlook
Imports Microsoft.Office.Tools.Ribbon

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The add-in started once for all tests, as the host starts it (Globals.ThisAddIn can be set
''' only once), with a mailbox in a temporary folder, and helpers that play the user at dialogs.
''' </summary>
Friend Module TestHost
    Public ReadOnly Mailbox As String = Path.Combine(Path.GetTempPath(), "addin-tests-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly App As New Microsoft.Office.Interop.Outlook.Application With {.SentFolder = Path.Combine(Mailbox, "Sent")}
    Private _addin As OutlookAddInBase

    Public ReadOnly Property AddIn As OutlookAddIn2.ThisAddIn
        Get
            If _addin Is Nothing Then
                Directory.CreateDirectory(Mailbox)
                _addin = OutlookAddInBase.LoadAddIn(GetType(OutlookAddIn2.ThisAddIn).Assembly, App)
            End If
            Return CType(_addin, OutlookAddIn2.ThisAddIn)
        End Get
    End Property

    ''' <summary>Opens a window on the mail as the host does: the window's ribbon is made and loaded.</summary>
    Public Function OpenInspector(mail As MailItem, ribbonId As String) As OutlookAddIn2.CSSendEmail
        Dim unused = AddIn
        Dim insp As New Inspector With {.CurrentItem = mail}
        App.CurrentWindow = insp
        Dim ribbon = AddIn.CreateRibbons(insp, ribbonId).OfType(Of OutlookAddIn2.CSSendEmail)().Single()
        ribbon.RaiseLoad()
        Return ribbon
    End Function

    Public Function OpenExplorer(ParamArray selected As MailItem()) As OutlookAddIn2.CSSendEmail
        Dim unused = AddIn
        Dim exp As New Explorer
        exp.Selection.Items.AddRange(selected)
        App.MainExplorer = exp
        App.CurrentWindow = exp
        Dim ribbon = AddIn.CreateRibbons(exp, "Microsoft.Outlook.Explorer").OfType(Of OutlookAddIn2.CSSendEmail)().Single()
        ribbon.RaiseLoad()
        Return ribbon
    End Function

    ''' <summary>A new mail in a compose window.</summary>
    Public Function NewMail() As MailItem
        Return New MailItem(App) With {.SenderEmailAddress = "agent@titleco.example", .SenderName = "Agent"}
    End Function

    ''' <summary>A received mail kept in the Inbox, with files attached (name, text).</summary>
    Public Function ReceivedMail(subject As String, ParamArray files As String()) As MailItem
        Dim inbox = Path.Combine(Mailbox, "Inbox")
        Directory.CreateDirectory(inbox)
        Dim mail As New MailItem(App) With {.Subject = subject, .SenderEmailAddress = "carol.lee@bank.example", .SenderName = "Carol Lee",
                                             .HTMLBody = "<html><body><p>Documents for 12 Oak St.</p></body></html>", .FilePath = Path.Combine(inbox, Guid.NewGuid().ToString("N") & ".eml")}
        mail.Recipients.Add("jsmith@titleco.example")
        For i = 0 To files.Length - 1 Step 2
            Dim file = Path.Combine(Mailbox, files(i))
            System.IO.File.WriteAllText(file, files(i + 1))
            mail.Attachments.Add(file)
        Next
        mail.Save()
        Return mail
    End Function

    ''' <summary>What failed in the last WhenShown action, if anything.</summary>
    Public DialogError As Exception

    ''' <summary>Throws what failed in a WhenShown action.</summary>
    Public Sub CheckDialogs()
        Dim ex = DialogError
        DialogError = Nothing
        If ex IsNot Nothing Then Throw New Exception("A dialog step failed", ex)
    End Sub

    ''' <summary>Runs act on the first shown form of type T while the caller waits in a dialog.</summary>
    Public Sub WhenShown(Of T As Form)(act As Action(Of T), Optional ready As Func(Of T, Boolean) = Nothing)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim f = System.Windows.Forms.Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso (ready Is Nothing OrElse ready(x)))
                If f IsNot Nothing Then
                    timer.Stop()
                    timer.Dispose()
                    Try
                        act(f)
                    Catch ex As Exception
                        DialogError = ex
                        f.Close()
                    End Try
                End If
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Lets the windows run until done() holds (at most 20 s).</summary>
    Public Sub PumpUntil(done As Func(Of Boolean))
        Dim until = Now.AddSeconds(20)
        While Not done() AndAlso Now < until
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Types into a box and leaves it, as a user does.</summary>
    Public Sub TypeInto(box As Control, text As String)
        box.Text = text
        For Each name In {"OnLeave", "OnLostFocus"}
            Raise(box, name)
        Next
    End Sub

    ''' <summary>Calls a control's protected On... method (OnClick, OnDoubleClick), as a user's click does.</summary>
    Public Sub Raise(c As Control, method As String)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Picks the closing in the file picker by its search box, then OK.</summary>
    Public Sub PickClosing(f As OutlookAddIn2.SelectFile, search As String)
        f.txtSearch.Text = search
        f.OK_Button.PerformClick()
    End Sub

    ''' <summary>Picks a value in a combo box as a user does (SelectionChangeCommitted follows).</summary>
    Public Sub Commit(combo As ComboBox, value As Object)
        combo.SelectedValue = value
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(combo, {EventArgs.Empty})
    End Sub

    Public Function Settings() As OutlookAddIn2.My.MySettings
        Return OutlookAddIn2.My.MySettings.Default
    End Function
End Module
