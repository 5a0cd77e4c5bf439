Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CS_WebService
    
    ''' <summary>
    ''' Client for the CS_Outlook2019Soap binding. Each operation has a blocking Function or Sub,
    ''' two Async overloads and a private completion handler. The Namespace here and the namespaces
    ''' in every method attribute must match the service exactly, or the server will not recognise
    ''' the request elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CS_Outlook2019Soap", [Namespace]:="http://www.settlementdesk.example/CS_Outlook2019/")>  _
    Public Class CS_Outlook2019
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field caches the delegate handed to InvokeAsync. It starts as
        ''' Nothing, is filled on the first Async call for that operation, and is reused for every
        ''' later call.
        ''' </summary>
        Private SendErrorRptOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ErrorNotifyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCellEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendTxtCommunicationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendTxtCommunicationTwilioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplyTextTemplateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSSOtokenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ckUserLoginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileList201910OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCompleteTasksOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemplateAccessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OutlookFileDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OutlookFileDataTextOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClosingPartiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClosingEmailPartiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocumentTemplatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UploadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateEmailCommunication2020OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateEmailCommunicationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReplaceDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplyEmailTemplateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ApplyEmailTemplate2022OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileDocumentsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDocumentContentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckTLSEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailCommunication2020OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendEmailCommunicationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ContactLookupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrderEntrySettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Order_Entry_Add_OrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OrderEntry_AllowedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Order_UploadEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each of these 35 fields serves exactly one operation and is read and written only by
        ''' that operation's Async overload that takes userState. A new operation needs the full
        ''' set: a field, an event, the blocking method, both Async overloads and a handler, all
        ''' using the same operation name string.
        ''' </summary>
        Private Integration_SendXMLDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by a caller or only switched on
        ''' automatically for a localhost address. Only the Url setter reads it, to decide whether
        ''' it may turn default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from the CS_WebService application setting. Every later Invoke and
        ''' InvokeAsync goes to that address until Url is changed.
        ''' </summary>
        Public Sub New()
            ' Base construction has to come first, because the shadowed Url and
            ' UseDefaultCredentials setters used below write straight through to MyBase. That
            ' inherited state must already exist when they run. Until the next statement assigns
            ' an address, the base Url holds nothing, and every request would fail.
            MyBase.New
            ' Goes through the shadowed Url setter. MyBase.Url is still Nothing here, so the local
            ' test on the old value is False and the setter only stores the address.
            Me.Url = My.MySettings.Default.CS_WebService
            ' The credential mode is chosen once, from the configured address. The Url setter's
            ' test stops at the empty old address, so this is the first place the setting is
            ' parsed as a Uri, and a malformed value throws here. A setting with host localhost
            ' and port 8080 takes the first branch. The same host on the default http port 80, or
            ' any other host name, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment runs the shadowed setter, which sets the explicit flag to True.
                ' The next line must come after it to clear the flag again; otherwise a later move
                ' to a remote address would keep sending Windows credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any non-local address the flag is set as though a caller had chosen. Later
                ' Url changes therefore never alter UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that moving from a localhost address to a remote one can
        ''' undo the automatic default-credentials setting made in the constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads pass straight to the base property; the shadowing only affects writes.
                ' Because Shadows hides rather than overrides, code that holds this object through
                ' a variable typed as SoapHttpClientProtocol reaches the base Url directly. That
                ' code skips the credential adjustment below entirely.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Trace: the instance is built on localhost port
                ' 8080, so the flag is False, and Url is then set to a remote host. The old
                ' address is local (True), the flag is False, and the new address is not local, so
                ' default credentials are switched off. Setting Url back to localhost afterwards
                ' finds the old address remote and leaves them off. Once a caller assigns
                ' UseDefaultCredentials, the flag is True and this block never runs again for that
                ' instance.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the shadowed setter below does not mark
                    ' the flag as explicit. A later Url change can therefore still revisit the
                    ' automatic choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the credential decision, because the test
                ' above reads the previous address from MyBase.Url. When the first two conditions
                ' hold, the new value is parsed as a Uri. A malformed value then throws before
                ' this statement runs, so the previous address stays in place.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, True or False, counts as an explicit choice. After
        ''' that the Url setter leaves the value alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' The value reflects whichever write came last: the constructor, the Url setter's
                ' direct base write, or this property's own setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' The flag is never cleared after this point. A single assignment, even one that
                ' sets False when the value is already False, stops the Url setter from ever
                ' changing credentials again for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised by its matching On…OperationCompleted handler, and only
        ''' when at least one subscriber is attached as the call finishes. Attaching a handler after
        ''' the result has arrived does not replay it. Subscribe before calling the Async method.
        ''' </summary>
        Public Event SendErrorRptCompleted As SendErrorRptCompletedEventHandler
        
        Public Event ErrorNotifyCompleted As ErrorNotifyCompletedEventHandler
        
        Public Event GetCellEmailCompleted As GetCellEmailCompletedEventHandler
        
        Public Event SendTxtCommunicationCompleted As SendTxtCommunicationCompletedEventHandler
        
        Public Event SendTxtCommunicationTwilioCompleted As SendTxtCommunicationTwilioCompletedEventHandler
        
        Public Event ApplyTextTemplateCompleted As ApplyTextTemplateCompletedEventHandler
        
        Public Event GetSSOtokenCompleted As GetSSOtokenCompletedEventHandler
        
        Public Event ckUserLoginCompleted As ckUserLoginCompletedEventHandler
        
        Public Event GetFileListCompleted As GetFileListCompletedEventHandler
        
        Public Event GetFileList201910Completed As GetFileList201910CompletedEventHandler
        
        Public Event GetCompleteTasksCompleted As GetCompleteTasksCompletedEventHandler
        
        Public Event GetTemplateAccessCompleted As GetTemplateAccessCompletedEventHandler
        
        Public Event OutlookFileDataCompleted As OutlookFileDataCompletedEventHandler
        
        Public Event OutlookFileDataTextCompleted As OutlookFileDataTextCompletedEventHandler
        
        Public Event GetClosingPartiesCompleted As GetClosingPartiesCompletedEventHandler
        
        Public Event GetClosingEmailPartiesCompleted As GetClosingEmailPartiesCompletedEventHandler
        
        Public Event GetDocumentTemplatesCompleted As GetDocumentTemplatesCompletedEventHandler
        
        Public Event UploadFileCompleted As UploadFileCompletedEventHandler
        
        Public Event CreateEmailCommunication2020Completed As CreateEmailCommunication2020CompletedEventHandler
        
        Public Event CreateEmailCommunicationCompleted As CreateEmailCommunicationCompletedEventHandler
        
        Public Event AddDocumentCompleted As AddDocumentCompletedEventHandler
        
        Public Event ReplaceDocumentCompleted As ReplaceDocumentCompletedEventHandler
        
        Public Event ApplyEmailTemplateCompleted As ApplyEmailTemplateCompletedEventHandler
        
        Public Event ApplyEmailTemplate2022Completed As ApplyEmailTemplate2022CompletedEventHandler
        
        Public Event GetFileDocumentsCompleted As GetFileDocumentsCompletedEventHandler
        
        Public Event GetDocumentContentCompleted As GetDocumentContentCompletedEventHandler
        
        Public Event CheckTLSEmailCompleted As CheckTLSEmailCompletedEventHandler
        
        Public Event SendEmailCommunication2020Completed As SendEmailCommunication2020CompletedEventHandler
        
        Public Event SendEmailCommunicationCompleted As SendEmailCommunicationCompletedEventHandler
        
        Public Event ContactLookupCompleted As ContactLookupCompletedEventHandler
        
        Public Event GetOrderEntrySettingsCompleted As GetOrderEntrySettingsCompletedEventHandler
        
        Public Event Order_Entry_Add_OrderCompleted As Order_Entry_Add_OrderCompletedEventHandler
        
        Public Event OrderEntry_AllowedCompleted As OrderEntry_AllowedCompletedEventHandler
        
        Public Event Order_UploadEmailCompleted As Order_UploadEmailCompletedEventHandler
        
        Public Event Integration_SendXMLDocumentCompleted As Integration_SendXMLDocumentCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and request and response namespaces must match the service. With Literal
        ''' use and Wrapped style, each parameter name becomes the name of its XML element. Renaming
        ''' a parameter here changes what goes on the wire, even though Visual Basic call sites
        ''' still compile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/SendErrorRpt", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendErrorRpt(ByVal EmailSubject As String, ByVal EmailBody As String) As Boolean
            ' The string passed to Invoke must equal the name of this Function, because the base
            ' class finds the method's attributes by that name. The object array must list the
            ' arguments in the same order as the parameters, since values are matched to elements
            ' by position.
            Dim results() As Object = Me.Invoke("SendErrorRpt", New Object() {EmailSubject, EmailBody})
            ' results(0) always holds the return value. Any ByRef parameters follow from index 1
            ' in declaration order; ByVal parameters take no slot.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState, so the Completed handler receives Nothing in
        ''' UserState.
        ''' </summary>
        Public Overloads Sub SendErrorRptAsync(ByVal EmailSubject As String, ByVal EmailBody As String)
            ' Both overloads end in the same InvokeAsync call. A change to the argument array
            ' therefore only has to be made in the longer overload.
            Me.SendErrorRptAsync(EmailSubject, EmailBody, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The outcome arrives through SendErrorRptCompleted, and failures are not
        ''' thrown here but reported in the Error property of the event arguments.
        ''' </summary>
        Public Overloads Sub SendErrorRptAsync(ByVal EmailSubject As String, ByVal EmailBody As String, ByVal userState As Object)
            ' The first Async call stores the handler delegate; later calls reuse it.
            If (Me.SendErrorRptOperationCompleted Is Nothing) Then
                Me.SendErrorRptOperationCompleted = AddressOf Me.OnSendErrorRptOperationCompleted
            End If
            ' InvokeAsync queues the request and returns before any reply arrives. EmailSubject
            ' and EmailBody are placed in a new array now, so reassigning the caller's string
            ' variables afterwards does not affect this request. In the completed arguments,
            ' Results has the same layout as in the blocking call, with the Boolean at index 0.
            Me.InvokeAsync("SendErrorRpt", New Object() {EmailSubject, EmailBody}, Me.SendErrorRptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the synchronization context captured when the call started. For a call begun on
        ''' the Windows Forms UI thread, that is the UI thread.
        ''' </summary>
        Private Sub OnSendErrorRptOperationCompleted(ByVal arg As Object)
            ' SendErrorRptCompletedEvent is the hidden field behind the event. When nobody has
            ' subscribed, the result is dropped without building event arguments.
            If (Not (Me.SendErrorRptCompletedEvent) Is Nothing) Then
                ' The callback argument is typed Object, but InvokeAsync always passes an
                ' InvokeCompletedEventArgs. The direct cast recovers its Results, Error, Cancelled
                ' and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same kind of object array that Invoke returns to SendErrorRpt, so
                ' index 0 is the Boolean. When Error is set or Cancelled is True, Results carries
                ' no values from the server, so a handler should test those two first.
                RaiseEvent SendErrorRptCompleted(Me, New SendErrorRptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Sub discards the results, but it still blocks until the server replies. It throws on
        ''' a SOAP fault or a transport failure like the Functions do.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/ErrorNotify", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ErrorNotify(ByVal ErrorMsg As String, ByVal User As String)
            ' Invoke still returns an array. It is ignored because this operation has no return
            ' value and no ByRef parameters.
            Me.Invoke("ErrorNotify", New Object() {ErrorMsg, User})
        End Sub
        
        ''' <summary>
        ''' From the caller's side this call returns before the server replies. Nothing reports a
        ''' failure unless ErrorNotifyCompleted has a subscriber at the moment the call ends.
        ''' </summary>
        Public Overloads Sub ErrorNotifyAsync(ByVal ErrorMsg As String, ByVal User As String)
            Me.ErrorNotifyAsync(ErrorMsg, User, Nothing)
        End Sub
        
        Public Overloads Sub ErrorNotifyAsync(ByVal ErrorMsg As String, ByVal User As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance. Later ErrorNotifyAsync calls reuse
            ' it, and it is never cleared.
            If (Me.ErrorNotifyOperationCompleted Is Nothing) Then
                Me.ErrorNotifyOperationCompleted = AddressOf Me.OnErrorNotifyOperationCompleted
            End If
            ' ErrorMsg comes before User here, exactly as in ErrorNotify's parameters. Swapping
            ' the two would send the message text under the User element, with no compile-time
            ' warning, since both are Strings.
            Me.InvokeAsync("ErrorNotify", New Object() {ErrorMsg, User}, Me.ErrorNotifyOperationCompleted, userState)
        End Sub
        
        Private Sub OnErrorNotifyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ErrorNotifyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, plain AsyncCompletedEventArgs is raised. Its Error
                ' property is the only way to learn that the notification failed.
                RaiseEvent ErrorNotifyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCellEmail sends five values and reads three back. SMSEmail and SMSrtn are ByRef, so
        ''' their current contents go out as request elements and are then overwritten from the
        ''' response. A caller that still needs the old values must copy them first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetCellEmail", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCellEmail(ByVal strUserName As String, ByVal strPassword As String, ByVal CellNumber As String, ByRef SMSEmail As String, ByRef SMSrtn As String) As Boolean
            ' Invoke returns a separate results array. The ByRef variables therefore change only
            ' through the assignments below, and an exception thrown by Invoke leaves them as they
            ' were.
            Dim results() As Object = Me.Invoke("GetCellEmail", New Object() {strUserName, strPassword, CellNumber, SMSEmail, SMSrtn})
            ' results(1) and results(2) hold the ByRef values in parameter order. A missing
            ' element leaves the variable Nothing.
            SMSEmail = CType(results(1),String)
            SMSrtn = CType(results(2),String)
            ' CType of a missing element to Boolean gives False. A False return therefore cannot
            ' be told apart from an absent element by this value alone.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The Async overloads take SMSEmail and SMSrtn ByVal, so the caller's variables are never
        ''' updated. The returned values are available only from the GetCellEmailCompleted
        ''' arguments.
        ''' </summary>
        Public Overloads Sub GetCellEmailAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal CellNumber As String, ByVal SMSEmail As String, ByVal SMSrtn As String)
            Me.GetCellEmailAsync(strUserName, strPassword, CellNumber, SMSEmail, SMSrtn, Nothing)
        End Sub
        
        Public Overloads Sub GetCellEmailAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal CellNumber As String, ByVal SMSEmail As String, ByVal SMSrtn As String, ByVal userState As Object)
            If (Me.GetCellEmailOperationCompleted Is Nothing) Then
                Me.GetCellEmailOperationCompleted = AddressOf Me.OnGetCellEmailOperationCompleted
            End If
            ' In the completed arguments, Results keeps the blocking layout: index 0 is the
            ' Boolean, 1 is SMSEmail and 2 is SMSrtn. A handler reading them must use those
            ' indexes, whatever it passed in as placeholders.
            Me.InvokeAsync("GetCellEmail", New Object() {strUserName, strPassword, CellNumber, SMSEmail, SMSrtn}, Me.GetCellEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCellEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCellEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCellEmailCompleted(Me, New GetCellEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Twelve values go out; only strReturnCode and strReturn come back beside the Boolean.
        ''' Closing_id is an Integer here but a String in GetCompleteTasks, OutlookFileData and the
        ''' other closing lookups. Callers must therefore convert it to fit each operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/SendTxtCommunication", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendTxtCommunication(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            ' In this array strReturnCode and strReturn sit at zero-based positions 10 and 11, yet
            ' they come back at results(1) and results(2). The results array is built from outputs
            ' only, never from request positions.
            Dim results() As Object = Me.Invoke("SendTxtCommunication", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, AddtionalEmails, CompleteTask, strReturnCode, strReturn})
            ' CType of a missing element to Integer gives 0. A zero code can therefore also mean
            ' the server sent none.
            strReturnCode = CType(results(1),Integer)
            ' A missing message element leaves strReturn as Nothing rather than an empty string.
            ' Callers that test its length need a Nothing check first.
            strReturn = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' strReturnCode and strReturn are ByVal placeholders here. Their values are still sent,
        ''' and the server's replies appear only in SendTxtCommunicationCompleted.
        ''' </summary>
        Public Overloads Sub SendTxtCommunicationAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.SendTxtCommunicationAsync(strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, AddtionalEmails, CompleteTask, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub SendTxtCommunicationAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.SendTxtCommunicationOperationCompleted Is Nothing) Then
                Me.SendTxtCommunicationOperationCompleted = AddressOf Me.OnSendTxtCommunicationOperationCompleted
            End If
            ' This array must match the one in SendTxtCommunication element for element. The two
            ' are independent copies, so an edit to one does not reach the other.
            Me.InvokeAsync("SendTxtCommunication", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, AddtionalEmails, CompleteTask, strReturnCode, strReturn}, Me.SendTxtCommunicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendTxtCommunicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendTxtCommunicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendTxtCommunicationCompleted(Me, New SendTxtCommunicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike SendTxtCommunication, this operation takes RecpCell and no IsSecure or
        ''' AddtionalEmails, and its EmailDate comes before EmailSubject rather than after.
        ''' Arguments copied from one call to the other in the wrong order would send the subject
        ''' text under the date element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/SendTxtCommunicationTwilio", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendTxtCommunicationTwilio(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal RecpCell As String, ByVal EmailDate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal UserAcess As String, ByVal CompleteTask As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            ' There are eleven request values: user name, password, Closing_id, RecpCell,
            ' EmailDate, EmailSubject, EmailBody, UserAcess, CompleteTask, then the code and
            ' message placeholders at positions 9 and 10.
            Dim results() As Object = Me.Invoke("SendTxtCommunicationTwilio", New Object() {strUserName, strPassword, Closing_id, RecpCell, EmailDate, EmailSubject, EmailBody, UserAcess, CompleteTask, strReturnCode, strReturn})
            ' Outputs sit at the same indexes as in SendTxtCommunication: code at 1, message at 2.
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Every value, including the two output placeholders, is sent. Results come back only
        ''' through SendTxtCommunicationTwilioCompleted.
        ''' </summary>
        Public Overloads Sub SendTxtCommunicationTwilioAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal RecpCell As String, ByVal EmailDate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal UserAcess As String, ByVal CompleteTask As String, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.SendTxtCommunicationTwilioAsync(strUserName, strPassword, Closing_id, RecpCell, EmailDate, EmailSubject, EmailBody, UserAcess, CompleteTask, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub SendTxtCommunicationTwilioAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal RecpCell As String, ByVal EmailDate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal UserAcess As String, ByVal CompleteTask As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.SendTxtCommunicationTwilioOperationCompleted Is Nothing) Then
                Me.SendTxtCommunicationTwilioOperationCompleted = AddressOf Me.OnSendTxtCommunicationTwilioOperationCompleted
            End If
            ' RecpCell stays fourth and EmailDate fifth here, as in the blocking call, so the
            ' Twilio-specific order is kept on both paths.
            Me.InvokeAsync("SendTxtCommunicationTwilio", New Object() {strUserName, strPassword, Closing_id, RecpCell, EmailDate, EmailSubject, EmailBody, UserAcess, CompleteTask, strReturnCode, strReturn}, Me.SendTxtCommunicationTwilioOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendTxtCommunicationTwilioOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendTxtCommunicationTwilioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendTxtCommunicationTwilioCompleted(Me, New SendTxtCommunicationTwilioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The template named by EmailTemplate is applied on the server, and seven message fields
        ''' come back, each overwriting the caller's variable. Whatever the caller already held in
        ''' EmailSubject, EmailBody and the others is sent too, because ByRef values also travel in
        ''' the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/ApplyTextTemplate", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplyTextTemplate(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            ' Thirteen request values map to ten result slots. The four ByVal inputs (user name,
            ' password, Closing_id and EmailTemplate) take none, and the nine ByRef values fill
            ' indexes 1 to 9 after the Boolean at 0.
            Dim results() As Object = Me.Invoke("ApplyTextTemplate", New Object() {strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, strReturnCode, strReturn})
            ' Indexes follow parameter order: results(1) is EmailSubject and results(7) is
            ' AttachmentList. results(8) is strReturnCode and results(9) is strReturn. A ByRef
            ' parameter added in the middle would shift every later index.
            EmailSubject = CType(results(1),String)
            EmailBody = CType(results(2),String)
            CompletedTasks = CType(results(3),String)
            EmailTo = CType(results(4),String)
            EmailCC = CType(results(5),String)
            AdditionalEmails = CType(results(6),String)
            AttachmentList = CType(results(7),String)
            strReturnCode = CType(results(8),Integer)
            strReturn = CType(results(9),String)
            ' The Boolean is read last, after every ByRef variable has been written. The caller
            ' therefore sees updated fields even when the return value is False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' All nine in-out values are ByVal here, so the caller's subject, body and recipient
        ''' variables stay as they were. The filled-in values come only from
        ''' ApplyTextTemplateCompleted.
        ''' </summary>
        Public Overloads Sub ApplyTextTemplateAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal CompletedTasks As String, ByVal EmailTo As String, ByVal EmailCC As String, ByVal AdditionalEmails As String, ByVal AttachmentList As String, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.ApplyTextTemplateAsync(strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub ApplyTextTemplateAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal CompletedTasks As String, ByVal EmailTo As String, ByVal EmailCC As String, ByVal AdditionalEmails As String, ByVal AttachmentList As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.ApplyTextTemplateOperationCompleted Is Nothing) Then
                Me.ApplyTextTemplateOperationCompleted = AddressOf Me.OnApplyTextTemplateOperationCompleted
            End If
            ' All thirteen values go out in the blocking order. The completed Results array uses
            ' the same ten-slot layout, with EmailSubject at 1, AttachmentList at 7, strReturnCode
            ' at 8 and strReturn at 9.
            Me.InvokeAsync("ApplyTextTemplate", New Object() {strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, strReturnCode, strReturn}, Me.ApplyTextTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplyTextTemplateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ApplyTextTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ApplyTextTemplateCompleted(Me, New ApplyTextTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation returns a String instead of a Boolean, so there is no separate success
        ''' flag. A reply without a return element yields Nothing, which CType to String leaves
        ''' unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetSSOtoken", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSSOtoken(ByVal strUserName As String, ByVal strPassword As String) As String
            Dim results() As Object = Me.Invoke("GetSSOtoken", New Object() {strUserName, strPassword})
            ' There are no ByRef parameters, so only results(0) is read.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSSOtokenAsync(ByVal strUserName As String, ByVal strPassword As String)
            Me.GetSSOtokenAsync(strUserName, strPassword, Nothing)
        End Sub
        
        Public Overloads Sub GetSSOtokenAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal userState As Object)
            If (Me.GetSSOtokenOperationCompleted Is Nothing) Then
                Me.GetSSOtokenOperationCompleted = AddressOf Me.OnGetSSOtokenOperationCompleted
            End If
            ' The user name and password travel in the request body like every other argument.
            Me.InvokeAsync("GetSSOtoken", New Object() {strUserName, strPassword}, Me.GetSSOtokenOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSSOtokenOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSSOtokenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetSSOtokenCompletedEventArgs is built from the same Results array. The token
                ' string is at index 0, and there are no other slots.
                RaiseEvent GetSSOtokenCompleted(Me, New GetSSOtokenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Boolean comes from results(0), and rtnstr is overwritten with results(1). Because
        ''' rtnstr is ByRef, its incoming value is also sent as an element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/ckUserLogin", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ckUserLogin(ByVal strUserName As String, ByVal strPassword As String, ByRef rtnstr As String) As Boolean
            ' Three values go out, and results has two slots: index 0 for the Boolean and index 1
            ' for rtnstr. The two ByVal inputs take none.
            Dim results() As Object = Me.Invoke("ckUserLogin", New Object() {strUserName, strPassword, rtnstr})
            rtnstr = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' rtnstr is sent as given but never written back. The login message is only in
        ''' ckUserLoginCompleted.
        ''' </summary>
        Public Overloads Sub ckUserLoginAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal rtnstr As String)
            Me.ckUserLoginAsync(strUserName, strPassword, rtnstr, Nothing)
        End Sub
        
        Public Overloads Sub ckUserLoginAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal rtnstr As String, ByVal userState As Object)
            If (Me.ckUserLoginOperationCompleted Is Nothing) Then
                Me.ckUserLoginOperationCompleted = AddressOf Me.OnckUserLoginOperationCompleted
            End If
            ' rtnstr is placed in the request exactly as in the blocking call.
            Me.InvokeAsync("ckUserLogin", New Object() {strUserName, strPassword, rtnstr}, Me.ckUserLoginOperationCompleted, userState)
        End Sub
        
        Private Sub OnckUserLoginOperationCompleted(ByVal arg As Object)
            If (Not (Me.ckUserLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ckUserLoginCompleted(Me, New ckUserLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There are three outputs besides the Boolean: a code, a message and a DataSet. Because
        ''' the DataSet parameter is ByRef, any DataSet the caller passes in is itself serialized
        ''' into the request before it is replaced, so passing a populated one enlarges the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetFileList", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileList(ByVal strUserName As String, ByVal strPassword As String, ByVal strSearch As String, ByVal Inactive As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            ' Seven request values go out. Afterwards results has four slots: 0 the Boolean, 1 the
            ' code, 2 the message and 3 the DataSet.
            Dim results() As Object = Me.Invoke("GetFileList", New Object() {strUserName, strPassword, strSearch, Inactive, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            ' The cast gives Nothing when the response has no DataSet. Callers must check it
            ' before reading Tables.
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            ' The caller's DataSet reference is replaced, not merged. After the call, the variable
            ' points at the DataSet read from the response, or Nothing, and no longer at the
            ' object that was passed in.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The DataSet argument is still serialized into the request even though the server's
        ''' DataSet never reaches this variable.
        ''' </summary>
        Public Overloads Sub GetFileListAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal strSearch As String, ByVal Inactive As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetFileListAsync(strUserName, strPassword, strSearch, Inactive, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetFileListAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal strSearch As String, ByVal Inactive As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetFileListOperationCompleted Is Nothing) Then
                Me.GetFileListOperationCompleted = AddressOf Me.OnGetFileListOperationCompleted
            End If
            ' The argument order in this array must stay identical to the one in GetFileList, or
            ' values land under the wrong elements.
            Me.InvokeAsync("GetFileList", New Object() {strUserName, strPassword, strSearch, Inactive, strReturnCode, strReturn, dsReturnDataSet}, Me.GetFileListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFileListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' In the completed arguments the DataSet sits at Results index 3, the same slot
                ' the blocking call reads. The handler must check for Nothing there as well.
                RaiseEvent GetFileListCompleted(Me, New GetFileListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation matches GetFileList except for one extra ByVal input, OnlyMyClosings,
        ''' placed after Inactive. The two are separate SOAP actions, so calling one never reaches
        ''' the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetFileList201910", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileList201910(ByVal strUserName As String, ByVal strPassword As String, ByVal strSearch As String, ByVal Inactive As String, ByVal OnlyMyClosings As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            ' There are eight request values but still four result slots, because OnlyMyClosings
            ' is ByVal and takes none.
            Dim results() As Object = Me.Invoke("GetFileList201910", New Object() {strUserName, strPassword, strSearch, Inactive, OnlyMyClosings, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetFileList201910Async(ByVal strUserName As String, ByVal strPassword As String, ByVal strSearch As String, ByVal Inactive As String, ByVal OnlyMyClosings As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetFileList201910Async(strUserName, strPassword, strSearch, Inactive, OnlyMyClosings, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetFileList201910Async(ByVal strUserName As String, ByVal strPassword As String, ByVal strSearch As String, ByVal Inactive As String, ByVal OnlyMyClosings As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetFileList201910OperationCompleted Is Nothing) Then
                Me.GetFileList201910OperationCompleted = AddressOf Me.OnGetFileList201910OperationCompleted
            End If
            ' Same array as the blocking call. OnlyMyClosings must stay fifth.
            Me.InvokeAsync("GetFileList201910", New Object() {strUserName, strPassword, strSearch, Inactive, OnlyMyClosings, strReturnCode, strReturn, dsReturnDataSet}, Me.GetFileList201910OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFileList201910OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileList201910CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFileList201910Completed(Me, New GetFileList201910CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Closing_id is a String for this operation, even though SendTxtCommunication and several
        ''' others take an Integer. The value is sent as text exactly as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetCompleteTasks", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompleteTasks(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            ' Six request values go out; the four outputs return at indexes 0 to 3, in the same
            ' layout as GetFileList.
            Dim results() As Object = Me.Invoke("GetCompleteTasks", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetCompleteTasksAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetCompleteTasksAsync(strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetCompleteTasksAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetCompleteTasksOperationCompleted Is Nothing) Then
                Me.GetCompleteTasksOperationCompleted = AddressOf Me.OnGetCompleteTasksOperationCompleted
            End If
            Me.InvokeAsync("GetCompleteTasks", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet}, Me.GetCompleteTasksOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCompleteTasksOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCompleteTasksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCompleteTasksCompleted(Me, New GetCompleteTasksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Closing_id and Template_id are both Integers and sit side by side. Swapping them at a
        ''' call site still compiles, but each value is then sent under the other's element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetTemplateAccess", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemplateAccess(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal Template_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            ' Seven request values go out; the Boolean, code, message and DataSet return at
            ' indexes 0 to 3.
            Dim results() As Object = Me.Invoke("GetTemplateAccess", New Object() {strUserName, strPassword, Closing_id, Template_id, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetTemplateAccessAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal Template_id As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetTemplateAccessAsync(strUserName, strPassword, Closing_id, Template_id, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetTemplateAccessAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal Template_id As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetTemplateAccessOperationCompleted Is Nothing) Then
                Me.GetTemplateAccessOperationCompleted = AddressOf Me.OnGetTemplateAccessOperationCompleted
            End If
            Me.InvokeAsync("GetTemplateAccess", New Object() {strUserName, strPassword, Closing_id, Template_id, strReturnCode, strReturn, dsReturnDataSet}, Me.GetTemplateAccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemplateAccessOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTemplateAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTemplateAccessCompleted(Me, New GetTemplateAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' OutlookFileData has exactly the same signature as OutlookFileDataText, GetCompleteTasks,
        ''' GetClosingParties and GetClosingEmailParties. Only the SOAP action and element names
        ''' differ, so calling the wrong one compiles and runs against a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/OutlookFileData", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OutlookFileData(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("OutlookFileData", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub OutlookFileDataAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.OutlookFileDataAsync(strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub OutlookFileDataAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.OutlookFileDataOperationCompleted Is Nothing) Then
                Me.OutlookFileDataOperationCompleted = AddressOf Me.OnOutlookFileDataOperationCompleted
            End If
            Me.InvokeAsync("OutlookFileData", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet}, Me.OutlookFileDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnOutlookFileDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.OutlookFileDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OutlookFileDataCompleted(Me, New OutlookFileDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation shares its parameter list and four-slot result layout with
        ''' OutlookFileData, but it is sent under its own SOAP action and completes through its own
        ''' event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/OutlookFileDataText", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OutlookFileDataText(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("OutlookFileDataText", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub OutlookFileDataTextAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.OutlookFileDataTextAsync(strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub OutlookFileDataTextAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.OutlookFileDataTextOperationCompleted Is Nothing) Then
                Me.OutlookFileDataTextOperationCompleted = AddressOf Me.OnOutlookFileDataTextOperationCompleted
            End If
            Me.InvokeAsync("OutlookFileDataText", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet}, Me.OutlookFileDataTextOperationCompleted, userState)
        End Sub
        
        Private Sub OnOutlookFileDataTextOperationCompleted(ByVal arg As Object)
            ' Only OutlookFileDataTextCompleted subscribers receive this result.
            ' OutlookFileDataCompleted is never raised for it.
            If (Not (Me.OutlookFileDataTextCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OutlookFileDataTextCompleted(Me, New OutlookFileDataTextCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The layout is the same as OutlookFileData, with Closing_id as a String and four result
        ''' slots. Only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetClosingParties", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClosingParties(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("GetClosingParties", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetClosingPartiesAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetClosingPartiesAsync(strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetClosingPartiesAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetClosingPartiesOperationCompleted Is Nothing) Then
                Me.GetClosingPartiesOperationCompleted = AddressOf Me.OnGetClosingPartiesOperationCompleted
            End If
            Me.InvokeAsync("GetClosingParties", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet}, Me.GetClosingPartiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClosingPartiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClosingPartiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClosingPartiesCompleted(Me, New GetClosingPartiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is a separate SOAP action from GetClosingParties even though the parameters are
        ''' identical. Results from one never arrive through the other's Completed event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetClosingEmailParties", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClosingEmailParties(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("GetClosingEmailParties", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetClosingEmailPartiesAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetClosingEmailPartiesAsync(strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetClosingEmailPartiesAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetClosingEmailPartiesOperationCompleted Is Nothing) Then
                Me.GetClosingEmailPartiesOperationCompleted = AddressOf Me.OnGetClosingEmailPartiesOperationCompleted
            End If
            Me.InvokeAsync("GetClosingEmailParties", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet}, Me.GetClosingEmailPartiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClosingEmailPartiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClosingEmailPartiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClosingEmailPartiesCompleted(Me, New GetClosingEmailPartiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No closing or search input is sent here, only the user name, the password and the three
        ''' output placeholders.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetDocumentTemplates", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentTemplates(ByVal strUserName As String, ByVal strPassword As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            ' Five request values go out, and four result slots come back: the Boolean, code,
            ' message and DataSet.
            Dim results() As Object = Me.Invoke("GetDocumentTemplates", New Object() {strUserName, strPassword, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetDocumentTemplatesAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetDocumentTemplatesAsync(strUserName, strPassword, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetDocumentTemplatesAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetDocumentTemplatesOperationCompleted Is Nothing) Then
                Me.GetDocumentTemplatesOperationCompleted = AddressOf Me.OnGetDocumentTemplatesOperationCompleted
            End If
            Me.InvokeAsync("GetDocumentTemplates", New Object() {strUserName, strPassword, strReturnCode, strReturn, dsReturnDataSet}, Me.GetDocumentTemplatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocumentTemplatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocumentTemplatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDocumentTemplatesCompleted(Me, New GetDocumentTemplatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' objFile is marked base64Binary, so the bytes are written into the XML as Base64 text,
        ''' about four characters for every three bytes. A 3 MB file therefore makes roughly 4 MB of
        ''' request body before any other element is added.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/UploadFile", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(ByVal strUserName As String, ByVal strPassword As String, ByVal FileNumber As String, ByVal DocumentId As String, ByVal DocumentName As String, ByVal DocumentExtension As String, ByVal DocumentTemplate As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal objFile() As Byte, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            ' The whole byte array is held in memory and written into a single request body.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {strUserName, strPassword, FileNumber, DocumentId, DocumentName, DocumentExtension, DocumentTemplate, objFile, strReturnCode, strReturn})
            ' Ten values go out, but only strReturnCode and strReturn come back, at 1 and 2. The
            ' uploaded bytes are not echoed in the response.
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The file bytes are captured when this is called. Changing the array before the request
        ''' is written can change what is uploaded.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal FileNumber As String, ByVal DocumentId As String, ByVal DocumentName As String, ByVal DocumentExtension As String, ByVal DocumentTemplate As String, ByVal objFile() As Byte, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.UploadFileAsync(strUserName, strPassword, FileNumber, DocumentId, DocumentName, DocumentExtension, DocumentTemplate, objFile, strReturnCode, strReturn, Nothing)
        End Sub
        
        ''' <summary>
        ''' FileNumber and DocumentId are Strings here, while AddDocument and ReplaceDocument
        ''' identify the closing by an Integer Closing_id. The values passed must suit this
        ''' operation's own signature.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal FileNumber As String, ByVal DocumentId As String, ByVal DocumentName As String, ByVal DocumentExtension As String, ByVal DocumentTemplate As String, ByVal objFile() As Byte, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.UploadFileOperationCompleted Is Nothing) Then
                Me.UploadFileOperationCompleted = AddressOf Me.OnUploadFileOperationCompleted
            End If
            ' The userState passed here is what CancelAsync needs to stop an upload in progress.
            Me.InvokeAsync("UploadFile", New Object() {strUserName, strPassword, FileNumber, DocumentId, DocumentName, DocumentExtension, DocumentTemplate, objFile, strReturnCode, strReturn}, Me.UploadFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileCompleted(Me, New UploadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This differs from CreateEmailCommunication by one ByVal Integer, Email_Template_id,
        ''' placed after CompleteTask. CompleteTask is an Integer here, while SendEmailCommunication
        ''' and SendEmailCommunication2020 take it as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/CreateEmailCommunication2020", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateEmailCommunication2020(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As Integer, ByVal Email_Template_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            ' Fourteen request values go out: Email_Template_id is at position 11, and the code
            ' and message placeholders are at 12 and 13. Since Email_Template_id is ByVal, it
            ' takes no result slot, and the outputs stay at 1 and 2.
            Dim results() As Object = Me.Invoke("CreateEmailCommunication2020", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, Email_Template_id, strReturnCode, strReturn})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CreateEmailCommunication2020Async(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As Integer, ByVal Email_Template_id As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.CreateEmailCommunication2020Async(strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, Email_Template_id, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub CreateEmailCommunication2020Async(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As Integer, ByVal Email_Template_id As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.CreateEmailCommunication2020OperationCompleted Is Nothing) Then
                Me.CreateEmailCommunication2020OperationCompleted = AddressOf Me.OnCreateEmailCommunication2020OperationCompleted
            End If
            Me.InvokeAsync("CreateEmailCommunication2020", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, Email_Template_id, strReturnCode, strReturn}, Me.CreateEmailCommunication2020OperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateEmailCommunication2020OperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateEmailCommunication2020CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateEmailCommunication2020Completed(Me, New CreateEmailCommunication2020CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With no template id, strReturnCode and strReturn are the last two of thirteen request
        ''' values, at positions 11 and 12.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/CreateEmailCommunication", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateEmailCommunication(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            Dim results() As Object = Me.Invoke("CreateEmailCommunication", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, strReturnCode, strReturn})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CreateEmailCommunicationAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.CreateEmailCommunicationAsync(strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub CreateEmailCommunicationAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.CreateEmailCommunicationOperationCompleted Is Nothing) Then
                Me.CreateEmailCommunicationOperationCompleted = AddressOf Me.OnCreateEmailCommunicationOperationCompleted
            End If
            Me.InvokeAsync("CreateEmailCommunication", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, strReturnCode, strReturn}, Me.CreateEmailCommunicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateEmailCommunicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateEmailCommunicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateEmailCommunicationCompleted(Me, New CreateEmailCommunicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Contents is the only binary argument and is Base64-encoded like UploadFile's bytes.
        ''' IsSecure, CompleteTask, DocNotify and ConvertPDF are all Strings, and DocTemplate is an
        ''' Integer. Nothing on this side checks what text the flags hold.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/AddDocument", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddDocument(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal DocName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Contents() As Byte, ByVal Extension As String, ByVal DocTemplate As Integer, ByVal IsSecure As String, ByVal CompleteTask As String, ByVal Notes As String, ByVal UserAcess As String, ByVal DocNotify As String, ByVal ConvertPDF As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            ' Fifteen request values go out, with Contents at position 4 and the placeholders at
            ' 13 and 14. The results array has only three slots: the Boolean, code and message.
            Dim results() As Object = Me.Invoke("AddDocument", New Object() {strUserName, strPassword, Closing_id, DocName, Contents, Extension, DocTemplate, IsSecure, CompleteTask, Notes, UserAcess, DocNotify, ConvertPDF, strReturnCode, strReturn})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub AddDocumentAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal DocName As String, ByVal Contents() As Byte, ByVal Extension As String, ByVal DocTemplate As Integer, ByVal IsSecure As String, ByVal CompleteTask As String, ByVal Notes As String, ByVal UserAcess As String, ByVal DocNotify As String, ByVal ConvertPDF As String, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.AddDocumentAsync(strUserName, strPassword, Closing_id, DocName, Contents, Extension, DocTemplate, IsSecure, CompleteTask, Notes, UserAcess, DocNotify, ConvertPDF, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub AddDocumentAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal DocName As String, ByVal Contents() As Byte, ByVal Extension As String, ByVal DocTemplate As Integer, ByVal IsSecure As String, ByVal CompleteTask As String, ByVal Notes As String, ByVal UserAcess As String, ByVal DocNotify As String, ByVal ConvertPDF As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.AddDocumentOperationCompleted Is Nothing) Then
                Me.AddDocumentOperationCompleted = AddressOf Me.OnAddDocumentOperationCompleted
            End If
            ' Contents is placed in the array by reference. It is serialized when the request is
            ' written, not when this line runs.
            Me.InvokeAsync("AddDocument", New Object() {strUserName, strPassword, Closing_id, DocName, Contents, Extension, DocTemplate, IsSecure, CompleteTask, Notes, UserAcess, DocNotify, ConvertPDF, strReturnCode, strReturn}, Me.AddDocumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddDocumentCompleted(Me, New AddDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReplaceDocument matches AddDocument with Document_Id inserted after the password, so
        ''' every later request position shifts by one. Contents moves from 4 to 5, and strReturn
        ''' moves from 14 to 15. The results array is unaffected and still has three slots.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/ReplaceDocument", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReplaceDocument(ByVal strUserName As String, ByVal strPassword As String, ByVal Document_Id As Integer, ByVal Closing_id As Integer, ByVal DocName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Contents() As Byte, ByVal Extension As String, ByVal DocTemplate As Integer, ByVal IsSecure As String, ByVal CompleteTask As String, ByVal Notes As String, ByVal UserAcess As String, ByVal DocNotify As String, ByVal ConvertPDF As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            Dim results() As Object = Me.Invoke("ReplaceDocument", New Object() {strUserName, strPassword, Document_Id, Closing_id, DocName, Contents, Extension, DocTemplate, IsSecure, CompleteTask, Notes, UserAcess, DocNotify, ConvertPDF, strReturnCode, strReturn})
            ' Even with sixteen request values, only the two ByRef outputs come back, so the
            ' indexes remain 1 and 2.
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ReplaceDocumentAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Document_Id As Integer, ByVal Closing_id As Integer, ByVal DocName As String, ByVal Contents() As Byte, ByVal Extension As String, ByVal DocTemplate As Integer, ByVal IsSecure As String, ByVal CompleteTask As String, ByVal Notes As String, ByVal UserAcess As String, ByVal DocNotify As String, ByVal ConvertPDF As String, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.ReplaceDocumentAsync(strUserName, strPassword, Document_Id, Closing_id, DocName, Contents, Extension, DocTemplate, IsSecure, CompleteTask, Notes, UserAcess, DocNotify, ConvertPDF, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub ReplaceDocumentAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Document_Id As Integer, ByVal Closing_id As Integer, ByVal DocName As String, ByVal Contents() As Byte, ByVal Extension As String, ByVal DocTemplate As Integer, ByVal IsSecure As String, ByVal CompleteTask As String, ByVal Notes As String, ByVal UserAcess As String, ByVal DocNotify As String, ByVal ConvertPDF As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.ReplaceDocumentOperationCompleted Is Nothing) Then
                Me.ReplaceDocumentOperationCompleted = AddressOf Me.OnReplaceDocumentOperationCompleted
            End If
            ' Document_Id stays third, ahead of Closing_id, in this array as well.
            Me.InvokeAsync("ReplaceDocument", New Object() {strUserName, strPassword, Document_Id, Closing_id, DocName, Contents, Extension, DocTemplate, IsSecure, CompleteTask, Notes, UserAcess, DocNotify, ConvertPDF, strReturnCode, strReturn}, Me.ReplaceDocumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnReplaceDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReplaceDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReplaceDocumentCompleted(Me, New ReplaceDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation is identical to ApplyTextTemplate in signature and result layout; only
        ''' the SOAP action differs. The nine ByRef values fill results(1) to results(9) in
        ''' parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/ApplyEmailTemplate", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplyEmailTemplate(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            Dim results() As Object = Me.Invoke("ApplyEmailTemplate", New Object() {strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, strReturnCode, strReturn})
            EmailSubject = CType(results(1),String)
            EmailBody = CType(results(2),String)
            CompletedTasks = CType(results(3),String)
            EmailTo = CType(results(4),String)
            EmailCC = CType(results(5),String)
            AdditionalEmails = CType(results(6),String)
            AttachmentList = CType(results(7),String)
            strReturnCode = CType(results(8),Integer)
            strReturn = CType(results(9),String)
            ' As in ApplyTextTemplate, every ByRef field has been written before the Boolean is
            ' returned, so a False result still leaves the caller with the server's values.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ApplyEmailTemplateAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal CompletedTasks As String, ByVal EmailTo As String, ByVal EmailCC As String, ByVal AdditionalEmails As String, ByVal AttachmentList As String, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.ApplyEmailTemplateAsync(strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub ApplyEmailTemplateAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal CompletedTasks As String, ByVal EmailTo As String, ByVal EmailCC As String, ByVal AdditionalEmails As String, ByVal AttachmentList As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.ApplyEmailTemplateOperationCompleted Is Nothing) Then
                Me.ApplyEmailTemplateOperationCompleted = AddressOf Me.OnApplyEmailTemplateOperationCompleted
            End If
            Me.InvokeAsync("ApplyEmailTemplate", New Object() {strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, strReturnCode, strReturn}, Me.ApplyEmailTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnApplyEmailTemplateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ApplyEmailTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ApplyEmailTemplateCompleted(Me, New ApplyEmailTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation adds a ByRef DataSet, MissingMergeDS, between AttachmentList and
        ''' strReturnCode. That single insertion moves the code and message from results(8) and
        ''' results(9), where they sit in ApplyEmailTemplate, to results(9) and results(10). Reading
        ''' the old indexes here would try to cast a DataSet to Integer and throw
        ''' InvalidCastException.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/ApplyEmailTemplate2022", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApplyEmailTemplate2022(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef MissingMergeDS As System.Data.DataSet, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            ' Fourteen request values map to eleven result slots: the Boolean at 0, seven strings
            ' at 1 to 7, the DataSet at 8, then the code and message.
            Dim results() As Object = Me.Invoke("ApplyEmailTemplate2022", New Object() {strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, MissingMergeDS, strReturnCode, strReturn})
            EmailSubject = CType(results(1),String)
            EmailBody = CType(results(2),String)
            CompletedTasks = CType(results(3),String)
            EmailTo = CType(results(4),String)
            EmailCC = CType(results(5),String)
            AdditionalEmails = CType(results(6),String)
            AttachmentList = CType(results(7),String)
            ' MissingMergeDS is Nothing when the response omits it. Check before reading it.
            MissingMergeDS = CType(results(8),System.Data.DataSet)
            strReturnCode = CType(results(9),Integer)
            strReturn = CType(results(10),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' MissingMergeDS and the other in-out values are sent as given but not written back. Use
        ''' ApplyEmailTemplate2022Completed for the results.
        ''' </summary>
        Public Overloads Sub ApplyEmailTemplate2022Async(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal CompletedTasks As String, ByVal EmailTo As String, ByVal EmailCC As String, ByVal AdditionalEmails As String, ByVal AttachmentList As String, ByVal MissingMergeDS As System.Data.DataSet, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.ApplyEmailTemplate2022Async(strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, MissingMergeDS, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub ApplyEmailTemplate2022Async(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailTemplate As String, ByVal EmailSubject As String, ByVal EmailBody As String, ByVal CompletedTasks As String, ByVal EmailTo As String, ByVal EmailCC As String, ByVal AdditionalEmails As String, ByVal AttachmentList As String, ByVal MissingMergeDS As System.Data.DataSet, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.ApplyEmailTemplate2022OperationCompleted Is Nothing) Then
                Me.ApplyEmailTemplate2022OperationCompleted = AddressOf Me.OnApplyEmailTemplate2022OperationCompleted
            End If
            ' MissingMergeDS stays twelfth here, matching the blocking call's parameter order.
            Me.InvokeAsync("ApplyEmailTemplate2022", New Object() {strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, MissingMergeDS, strReturnCode, strReturn}, Me.ApplyEmailTemplate2022OperationCompleted, userState)
        End Sub
        
        Private Sub OnApplyEmailTemplate2022OperationCompleted(ByVal arg As Object)
            If (Not (Me.ApplyEmailTemplate2022CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ApplyEmailTemplate2022Completed(Me, New ApplyEmailTemplate2022CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Closing_id is an Integer here, unlike GetCompleteTasks and the OutlookFileData pair. The
        ''' outputs follow GetFileList's four-slot layout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetFileDocuments", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFileDocuments(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("GetFileDocuments", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetFileDocumentsAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetFileDocumentsAsync(strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetFileDocumentsAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetFileDocumentsOperationCompleted Is Nothing) Then
                Me.GetFileDocumentsOperationCompleted = AddressOf Me.OnGetFileDocumentsOperationCompleted
            End If
            Me.InvokeAsync("GetFileDocuments", New Object() {strUserName, strPassword, Closing_id, strReturnCode, strReturn, dsReturnDataSet}, Me.GetFileDocumentsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFileDocumentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFileDocumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFileDocumentsCompleted(Me, New GetFileDocumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DocContent is ByRef and Base64-typed in both directions. The caller's array is encoded
        ''' into the request, and the downloaded bytes are decoded from the response into a new
        ''' array that replaces it. Passing a large array in only enlarges the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetDocumentContent", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentContent(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal DocumentId As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef DocContent() As Byte, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            ' Seven request values go out, with DocContent at position 4 and the placeholders at 5
            ' and 6.
            Dim results() As Object = Me.Invoke("GetDocumentContent", New Object() {strUserName, strPassword, Closing_id, DocumentId, DocContent, strReturnCode, strReturn})
            ' results(1) holds the document, which moves the code and message to results(2) and
            ' results(3).
            DocContent = CType(results(1),Byte())
            ' By this point DocContent already holds the decoded bytes, or Nothing when the reply
            ' had no content element. Check it for Nothing before reading its Length.
            strReturnCode = CType(results(2),Integer)
            strReturn = CType(results(3),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' DocContent is ByVal here. The downloaded bytes are available only from
        ''' GetDocumentContentCompleted, while whatever array is passed is still sent.
        ''' </summary>
        Public Overloads Sub GetDocumentContentAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal DocumentId As String, ByVal DocContent() As Byte, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.GetDocumentContentAsync(strUserName, strPassword, Closing_id, DocumentId, DocContent, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub GetDocumentContentAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal DocumentId As String, ByVal DocContent() As Byte, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.GetDocumentContentOperationCompleted Is Nothing) Then
                Me.GetDocumentContentOperationCompleted = AddressOf Me.OnGetDocumentContentOperationCompleted
            End If
            ' DocContent is part of the request here too, as in the blocking call.
            Me.InvokeAsync("GetDocumentContent", New Object() {strUserName, strPassword, Closing_id, DocumentId, DocContent, strReturnCode, strReturn}, Me.GetDocumentContentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDocumentContentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDocumentContentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' In the completed Results array the downloaded bytes are at index 1 and the code
                ' and message at 2 and 3, the same shifted layout the blocking call reads.
                RaiseEvent GetDocumentContentCompleted(Me, New GetDocumentContentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReturnCode is ByVal here, unlike the ByRef strReturnCode of the other operations, so its
        ''' value is sent but never updated. Only strReturn comes back, so results has two slots: 0
        ''' for the Boolean and 1 for the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/CheckTLSEmail", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckTLSEmail(ByVal strUserName As String, ByVal strPassword As String, ByVal Emails As String, ByVal ReturnCode As Integer, ByRef strReturn As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckTLSEmail", New Object() {strUserName, strPassword, Emails, ReturnCode, strReturn})
            strReturn = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CheckTLSEmailAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Emails As String, ByVal ReturnCode As Integer, ByVal strReturn As String)
            Me.CheckTLSEmailAsync(strUserName, strPassword, Emails, ReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub CheckTLSEmailAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Emails As String, ByVal ReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.CheckTLSEmailOperationCompleted Is Nothing) Then
                Me.CheckTLSEmailOperationCompleted = AddressOf Me.OnCheckTLSEmailOperationCompleted
            End If
            ' ReturnCode is sent here exactly as in the blocking call and comes back nowhere.
            Me.InvokeAsync("CheckTLSEmail", New Object() {strUserName, strPassword, Emails, ReturnCode, strReturn}, Me.CheckTLSEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckTLSEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckTLSEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckTLSEmailCompleted(Me, New CheckTLSEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Email_Template_id is ByRef here, while CreateEmailCommunication2020 takes it ByVal. The
        ''' caller's variable is therefore sent and then overwritten with the value from the
        ''' response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/SendEmailCommunication2020", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailCommunication2020(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByRef Email_Template_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            Dim results() As Object = Me.Invoke("SendEmailCommunication2020", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, Email_Template_id, strReturnCode, strReturn})
            ' Email_Template_id takes results(1) because it is the first ByRef parameter, which
            ' pushes the code to 2 and the message to 3. A missing element sets the caller's
            ' template id to 0.
            Email_Template_id = CType(results(1),Integer)
            strReturnCode = CType(results(2),Integer)
            strReturn = CType(results(3),String)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Email_Template_id is ByVal here, so the server's value for it appears only in
        ''' SendEmailCommunication2020Completed.
        ''' </summary>
        Public Overloads Sub SendEmailCommunication2020Async(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByVal Email_Template_id As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.SendEmailCommunication2020Async(strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, Email_Template_id, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailCommunication2020Async(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByVal Email_Template_id As Integer, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.SendEmailCommunication2020OperationCompleted Is Nothing) Then
                Me.SendEmailCommunication2020OperationCompleted = AddressOf Me.OnSendEmailCommunication2020OperationCompleted
            End If
            Me.InvokeAsync("SendEmailCommunication2020", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, Email_Template_id, strReturnCode, strReturn}, Me.SendEmailCommunication2020OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailCommunication2020OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCommunication2020CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' In the completed arguments the template id is at Results index 1, ahead of the
                ' code and message. This is the same order the blocking call reads.
                RaiseEvent SendEmailCommunication2020Completed(Me, New SendEmailCommunication2020CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation has the same shape as SendEmailCommunication2020 without the template id.
        ''' The code and message are back at results(1) and results(2), and CompleteTask is a String
        ''' as in the 2020 form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/SendEmailCommunication", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailCommunication(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
            Dim results() As Object = Me.Invoke("SendEmailCommunication", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, strReturnCode, strReturn})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SendEmailCommunicationAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByVal strReturnCode As Integer, ByVal strReturn As String)
            Me.SendEmailCommunicationAsync(strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, strReturnCode, strReturn, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailCommunicationAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Closing_id As Integer, ByVal EmailSubject As String, ByVal EmailDate As String, ByVal EmailBody As String, ByVal IsSecure As String, ByVal UserAcess As String, ByVal DocList As String, ByVal AddtionalEmails As String, ByVal CompleteTask As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal userState As Object)
            If (Me.SendEmailCommunicationOperationCompleted Is Nothing) Then
                Me.SendEmailCommunicationOperationCompleted = AddressOf Me.OnSendEmailCommunicationOperationCompleted
            End If
            Me.InvokeAsync("SendEmailCommunication", New Object() {strUserName, strPassword, Closing_id, EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, strReturnCode, strReturn}, Me.SendEmailCommunicationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailCommunicationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailCommunicationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendEmailCommunicationCompleted(Me, New SendEmailCommunicationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Apart from its two String inputs, email1 and email2, its layout matches GetFileList:
        ''' seven request values and four result slots, with the DataSet at results(3).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/ContactLookup", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ContactLookup(ByVal strUserName As String, ByVal strPassword As String, ByVal email1 As String, ByVal email2 As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("ContactLookup", New Object() {strUserName, strPassword, email1, email2, strReturnCode, strReturn, dsReturnDataSet})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            dsReturnDataSet = CType(results(3),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ContactLookupAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal email1 As String, ByVal email2 As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.ContactLookupAsync(strUserName, strPassword, email1, email2, strReturnCode, strReturn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub ContactLookupAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal email1 As String, ByVal email2 As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.ContactLookupOperationCompleted Is Nothing) Then
                Me.ContactLookupOperationCompleted = AddressOf Me.OnContactLookupOperationCompleted
            End If
            Me.InvokeAsync("ContactLookup", New Object() {strUserName, strPassword, email1, email2, strReturnCode, strReturn, dsReturnDataSet}, Me.ContactLookupOperationCompleted, userState)
        End Sub
        
        Private Sub OnContactLookupOperationCompleted(ByVal arg As Object)
            If (Not (Me.ContactLookupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ContactLookupCompleted(Me, New ContactLookupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There is no code and message pair here. OrderRtn, a String, and the DataSet are the only
        ''' outputs, at results(1) and results(2).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/GetOrderEntrySettings", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrderEntrySettings(ByVal strUserName As String, ByVal strPassword As String, ByRef OrderRtn As String, ByRef dsReturnDataSet As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("GetOrderEntrySettings", New Object() {strUserName, strPassword, OrderRtn, dsReturnDataSet})
            OrderRtn = CType(results(1),String)
            dsReturnDataSet = CType(results(2),System.Data.DataSet)
            ' A missing Boolean element converts to False, and a missing OrderRtn leaves Nothing,
            ' so both need checking when the reply is sparse.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub GetOrderEntrySettingsAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal OrderRtn As String, ByVal dsReturnDataSet As System.Data.DataSet)
            Me.GetOrderEntrySettingsAsync(strUserName, strPassword, OrderRtn, dsReturnDataSet, Nothing)
        End Sub
        
        Public Overloads Sub GetOrderEntrySettingsAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal OrderRtn As String, ByVal dsReturnDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.GetOrderEntrySettingsOperationCompleted Is Nothing) Then
                Me.GetOrderEntrySettingsOperationCompleted = AddressOf Me.OnGetOrderEntrySettingsOperationCompleted
            End If
            ' OrderRtn and the DataSet placeholder are both sent.
            Me.InvokeAsync("GetOrderEntrySettings", New Object() {strUserName, strPassword, OrderRtn, dsReturnDataSet}, Me.GetOrderEntrySettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrderEntrySettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrderEntrySettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrderEntrySettingsCompleted(Me, New GetOrderEntrySettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation has the same layout as GetOrderEntrySettings. dsOrderDataSet is both
        ''' serialized into the request and then replaced by whatever DataSet the response holds, or
        ''' Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/Order_Entry_Add_Order", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Order_Entry_Add_Order(ByVal strUserName As String, ByVal strPassword As String, ByRef OrderRtn As String, ByRef dsOrderDataSet As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("Order_Entry_Add_Order", New Object() {strUserName, strPassword, OrderRtn, dsOrderDataSet})
            OrderRtn = CType(results(1),String)
            ' After this assignment the caller's variable no longer refers to the DataSet it
            ' passed in. Keep a separate reference beforehand if the original is still needed.
            dsOrderDataSet = CType(results(2),System.Data.DataSet)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The order DataSet is sent as given, and the caller's variable keeps pointing at it. The
        ''' server's DataSet arrives only in Order_Entry_Add_OrderCompleted.
        ''' </summary>
        Public Overloads Sub Order_Entry_Add_OrderAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal OrderRtn As String, ByVal dsOrderDataSet As System.Data.DataSet)
            Me.Order_Entry_Add_OrderAsync(strUserName, strPassword, OrderRtn, dsOrderDataSet, Nothing)
        End Sub
        
        Public Overloads Sub Order_Entry_Add_OrderAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal OrderRtn As String, ByVal dsOrderDataSet As System.Data.DataSet, ByVal userState As Object)
            If (Me.Order_Entry_Add_OrderOperationCompleted Is Nothing) Then
                Me.Order_Entry_Add_OrderOperationCompleted = AddressOf Me.OnOrder_Entry_Add_OrderOperationCompleted
            End If
            Me.InvokeAsync("Order_Entry_Add_Order", New Object() {strUserName, strPassword, OrderRtn, dsOrderDataSet}, Me.Order_Entry_Add_OrderOperationCompleted, userState)
        End Sub
        
        Private Sub OnOrder_Entry_Add_OrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.Order_Entry_Add_OrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' In the completed arguments OrderRtn is at Results index 1 and the DataSet at
                ' index 2.
                RaiseEvent Order_Entry_Add_OrderCompleted(Me, New Order_Entry_Add_OrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the only operation here with no user name or password parameter. A single ByRef
        ''' String goes out and comes back at results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/OrderEntry_Allowed", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderEntry_Allowed(ByRef OutlookOrderEntryURL As String) As Boolean
            Dim results() As Object = Me.Invoke("OrderEntry_Allowed", New Object() {OutlookOrderEntryURL})
            ' A missing element sets OutlookOrderEntryURL to Nothing. When the reply omits the
            ' return element, the Boolean below is False.
            OutlookOrderEntryURL = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub OrderEntry_AllowedAsync(ByVal OutlookOrderEntryURL As String)
            Me.OrderEntry_AllowedAsync(OutlookOrderEntryURL, Nothing)
        End Sub
        
        Public Overloads Sub OrderEntry_AllowedAsync(ByVal OutlookOrderEntryURL As String, ByVal userState As Object)
            If (Me.OrderEntry_AllowedOperationCompleted Is Nothing) Then
                Me.OrderEntry_AllowedOperationCompleted = AddressOf Me.OnOrderEntry_AllowedOperationCompleted
            End If
            ' Only the URL placeholder is sent; no credentials are attached to this call.
            Me.InvokeAsync("OrderEntry_Allowed", New Object() {OutlookOrderEntryURL}, Me.OrderEntry_AllowedOperationCompleted, userState)
        End Sub
        
        Private Sub OnOrderEntry_AllowedOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderEntry_AllowedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderEntry_AllowedCompleted(Me, New OrderEntry_AllowedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Msg is Base64-encoded like the document uploads, so its request size grows by about a
        ''' third. rtnMsg is the only output, at results(1).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/Order_UploadEmail", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Order_UploadEmail(ByVal strUserName As String, ByVal strPassword As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Msg() As Byte, ByRef rtnMsg As String) As Boolean
            ' Four request values go out, and two result slots come back: 0 for the Boolean and 1
            ' for rtnMsg.
            Dim results() As Object = Me.Invoke("Order_UploadEmail", New Object() {strUserName, strPassword, Msg, rtnMsg})
            rtnMsg = CType(results(1),String)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub Order_UploadEmailAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Msg() As Byte, ByVal rtnMsg As String)
            Me.Order_UploadEmailAsync(strUserName, strPassword, Msg, rtnMsg, Nothing)
        End Sub
        
        Public Overloads Sub Order_UploadEmailAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal Msg() As Byte, ByVal rtnMsg As String, ByVal userState As Object)
            If (Me.Order_UploadEmailOperationCompleted Is Nothing) Then
                Me.Order_UploadEmailOperationCompleted = AddressOf Me.OnOrder_UploadEmailOperationCompleted
            End If
            ' Msg is encoded only when the request is written, so changing the array before then
            ' can change what is sent.
            Me.InvokeAsync("Order_UploadEmail", New Object() {strUserName, strPassword, Msg, rtnMsg}, Me.Order_UploadEmailOperationCompleted, userState)
        End Sub
        
        Private Sub OnOrder_UploadEmailOperationCompleted(ByVal arg As Object)
            If (Not (Me.Order_UploadEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Order_UploadEmailCompleted(Me, New Order_UploadEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the only operation whose return value is an Integer rather than a Boolean or
        ''' String. Its ByRef code and message come before the ByVal XML input, yet they still land
        ''' at results(1) and results(2), because ByVal parameters take no result slot wherever they
        ''' sit.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.settlementdesk.example/CS_Outlook2019/Integration_SendXMLDocument", RequestNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", ResponseNamespace:="http://www.settlementdesk.example/CS_Outlook2019/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Integration_SendXMLDocument(ByVal strUserName As String, ByVal strPassword As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByVal XML As String) As Integer
            ' XML is a plain String, not an XML node, so the serializer escapes it as element
            ' text. A less-than sign in the document travels as an entity and arrives at the
            ' server as the original character.
            Dim results() As Object = Me.Invoke("Integration_SendXMLDocument", New Object() {strUserName, strPassword, strReturnCode, strReturn, XML})
            strReturnCode = CType(results(1),Integer)
            strReturn = CType(results(2),String)
            ' A missing return value converts to 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' strReturnCode and strReturn are placeholders that are still sent. XML stays last,
        ''' matching the synchronous parameter order.
        ''' </summary>
        Public Overloads Sub Integration_SendXMLDocumentAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal XML As String)
            Me.Integration_SendXMLDocumentAsync(strUserName, strPassword, strReturnCode, strReturn, XML, Nothing)
        End Sub
        
        Public Overloads Sub Integration_SendXMLDocumentAsync(ByVal strUserName As String, ByVal strPassword As String, ByVal strReturnCode As Integer, ByVal strReturn As String, ByVal XML As String, ByVal userState As Object)
            If (Me.Integration_SendXMLDocumentOperationCompleted Is Nothing) Then
                Me.Integration_SendXMLDocumentOperationCompleted = AddressOf Me.OnIntegration_SendXMLDocumentOperationCompleted
            End If
            ' XML stays fifth, after the two output placeholders.
            Me.InvokeAsync("Integration_SendXMLDocument", New Object() {strUserName, strPassword, strReturnCode, strReturn, XML}, Me.Integration_SendXMLDocumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnIntegration_SendXMLDocumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.Integration_SendXMLDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured by Integration_SendXMLDocumentAsync. A failed
                ' call reports through Error.
                RaiseEvent Integration_SendXMLDocumentCompleted(Me, New Integration_SendXMLDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending Async call identified by the userState given when it was started. The
        ''' base class keys pending calls on that object, and starting another call with a userState
        ''' that is still pending throws ArgumentException. Each concurrent call therefore needs its
        ''' own userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancelling by an object that no pending call used leaves all pending calls running.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Both the constructor and the Url setter base their credential choice on this test. Host
        ''' localhost with port 8080 gives True. Localhost on http with no port (effective port 80)
        ''' gives False, and a loopback IP address gives False, because only the host name is
        ''' compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' An address of Nothing returns False before any Uri is built, so an unset address
            ' does not throw here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for a relative or malformed address. That
            ' exception passes out of the constructor or the Url setter, so a bad setting value
            ' fails construction.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the effective port. An address with no explicit port reports its scheme
            ' default, 80 or 443, and so never passes this test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' The host comparison is ordinal and ignores case, so LOCALHOST and localhost both
                ' match. Both conditions must hold, and the port is checked first.
                Return true
            End If
            ' Any address whose host or port fails the test ends here, without an exception once
            ' the Uri has been built.
            Return false
        End Function
    End Class
    
End Namespace
