' Declares the event-handler delegates for the completion side of the web service's asynchronous
' operations, one per operation, each taking the raising object and that operation's completion
' arguments. In the .NET event-based asynchronous pattern, a proxy exposes ...Completed events of
' these types. A caller subscribes a matching handler, starts the asynchronous call, and reads
' Error, Cancelled and UserState, plus any operation-specific data, from the arguments when the
' call finishes. The delegates hold no state and impose no order among themselves.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CS_WebService
    
    ''' <summary>
    ''' The GeneratedCode attribute only tags the declaration for tools such as analyzers and
    ''' changes nothing at run time. Under Option Strict, any conversion needed to bind a handler
    ''' must be widening, so a handler declared with a more specific parameter type than the
    ''' delegate's does not compile.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AddDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As AddDocumentCompletedEventArgs)

    ''' <summary>
    ''' ApplyEmailTemplate2022 has its own delegate and arguments type rather than sharing
    ''' ApplyEmailTemplate's, so each variant's Completed event is subscribed separately and a
    ''' handler must match the variant it listens to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ApplyEmailTemplate2022CompletedEventHandler(ByVal sender As Object, ByVal e As ApplyEmailTemplate2022CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ApplyEmailTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As ApplyEmailTemplateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ApplyTextTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As ApplyTextTemplateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CheckTLSEmailCompletedEventHandler(ByVal sender As Object, ByVal e As CheckTLSEmailCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ContactLookupCompletedEventHandler(ByVal sender As Object, ByVal e As ContactLookupCompletedEventArgs)

    ''' <summary>
    ''' This follows the same split as the template pair: the 2020 and unsuffixed
    ''' email-communication operations each report completion through their own delegate, so
    ''' subscribing to one does not observe the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateEmailCommunication2020CompletedEventHandler(ByVal sender As Object, ByVal e As CreateEmailCommunication2020CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CreateEmailCommunicationCompletedEventHandler(ByVal sender As Object, ByVal e As CreateEmailCommunicationCompletedEventArgs)

    ''' <summary>
    ''' ErrorNotify is the only delegate here whose arguments are the base AsyncCompletedEventArgs
    ''' rather than an operation-specific type, so its handler receives no result value, only Error,
    ''' Cancelled and UserState. A failure of the notification call arrives through Error rather
    ''' than as a thrown exception, so a handler that ignores Error loses it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ErrorNotifyCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetCellEmailCompletedEventHandler(ByVal sender As Object, ByVal e As GetCellEmailCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetClosingEmailPartiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetClosingEmailPartiesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetClosingPartiesCompletedEventHandler(ByVal sender As Object, ByVal e As GetClosingPartiesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetCompleteTasksCompletedEventHandler(ByVal sender As Object, ByVal e As GetCompleteTasksCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetDocumentContentCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentContentCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetDocumentTemplatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDocumentTemplatesCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetFileDocumentsCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileDocumentsCompletedEventArgs)

    ''' <summary>
    ''' GetFileList201910 and GetFileList follow the same per-variant split, so a handler written
    ''' for one arguments type must be retyped to serve the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetFileList201910CompletedEventHandler(ByVal sender As Object, ByVal e As GetFileList201910CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetFileListCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetOrderEntrySettingsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderEntrySettingsCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetSSOtokenCompletedEventHandler(ByVal sender As Object, ByVal e As GetSSOtokenCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GetTemplateAccessCompletedEventHandler(ByVal sender As Object, ByVal e As GetTemplateAccessCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Integration_SendXMLDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As Integration_SendXMLDocumentCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub OrderEntry_AllowedCompletedEventHandler(ByVal sender As Object, ByVal e As OrderEntry_AllowedCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Order_Entry_Add_OrderCompletedEventHandler(ByVal sender As Object, ByVal e As Order_Entry_Add_OrderCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Order_UploadEmailCompletedEventHandler(ByVal sender As Object, ByVal e As Order_UploadEmailCompletedEventArgs)

    ''' <summary>
    ''' OutlookFileData and OutlookFileDataText are separate operations with separate delegates, so
    ''' a caller that needs both completions attaches two handlers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub OutlookFileDataCompletedEventHandler(ByVal sender As Object, ByVal e As OutlookFileDataCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub OutlookFileDataTextCompletedEventHandler(ByVal sender As Object, ByVal e As OutlookFileDataTextCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ReplaceDocumentCompletedEventHandler(ByVal sender As Object, ByVal e As ReplaceDocumentCompletedEventArgs)

    ''' <summary>
    ''' SendEmailCommunication2020 and SendEmailCommunication again each carry their own delegate,
    ''' so a handler is bound to exactly one of the two arguments types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendEmailCommunication2020CompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCommunication2020CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendEmailCommunicationCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailCommunicationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendErrorRptCompletedEventHandler(ByVal sender As Object, ByVal e As SendErrorRptCompletedEventArgs)

    ''' <summary>
    ''' The two text-sending operations complete through different delegates, so a handler attached
    ''' to one event is not called when the other finishes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendTxtCommunicationCompletedEventHandler(ByVal sender As Object, ByVal e As SendTxtCommunicationCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SendTxtCommunicationTwilioCompletedEventHandler(ByVal sender As Object, ByVal e As SendTxtCommunicationTwilioCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UploadFileCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileCompletedEventArgs)

    ''' <summary>
    ''' The sender is typed as Object, so a handler that needs the raising proxy must convert it
    ''' explicitly, because Option Strict forbids the implicit narrowing conversion. The lower-case
    ''' name is kept exactly as declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ckUserLoginCompletedEventHandler(ByVal sender As Object, ByVal e As ckUserLoginCompletedEventArgs)

End Namespace
