' Stand-in for the company website's SOAP service: the contract of the 25 methods the add-in
' calls (names, parameter names and order as in src/CS_WebService/CS_Outlook2019.vb).
Imports System.Data
Imports System.ServiceModel

Public Module Soap
    Public Const NS As String = "http://www.settlementdesk.example/CS_Outlook2019/"
End Module

<ServiceContract(Namespace:=NS)>
Public Interface ICS_Outlook2019

    <OperationContract(Action:=NS & "ckUserLogin")>
    Function ckUserLogin(strUserName As String, strPassword As String, ByRef rtnstr As String) As Boolean

    <OperationContract(Action:=NS & "GetSSOtoken")>
    Function GetSSOtoken(strUserName As String, strPassword As String) As String

    <OperationContract(Action:=NS & "OrderEntry_Allowed")>
    Function OrderEntry_Allowed(ByRef OutlookOrderEntryURL As String) As Boolean

    <OperationContract(Action:=NS & "Order_UploadEmail")>
    Function Order_UploadEmail(strUserName As String, strPassword As String, Msg As Byte(), ByRef rtnMsg As String) As Boolean

    <OperationContract(Action:=NS & "GetFileList201910")>
    Function GetFileList201910(strUserName As String, strPassword As String, strSearch As String, Inactive As String, OnlyMyClosings As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean

    <OperationContract(Action:=NS & "GetDocumentTemplates")>
    Function GetDocumentTemplates(strUserName As String, strPassword As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean

    <OperationContract(Action:=NS & "GetClosingParties")>
    Function GetClosingParties(strUserName As String, strPassword As String, Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean

    <OperationContract(Action:=NS & "GetCompleteTasks")>
    Function GetCompleteTasks(strUserName As String, strPassword As String, Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean

    <OperationContract(Action:=NS & "GetFileDocuments")>
    Function GetFileDocuments(strUserName As String, strPassword As String, Closing_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean

    <OperationContract(Action:=NS & "GetTemplateAccess")>
    Function GetTemplateAccess(strUserName As String, strPassword As String, Closing_id As Integer, Template_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean

    <OperationContract(Action:=NS & "AddDocument")>
    Function AddDocument(strUserName As String, strPassword As String, Closing_id As Integer, DocName As String, Contents As Byte(), Extension As String, DocTemplate As Integer, IsSecure As String, CompleteTask As String, Notes As String, UserAcess As String, DocNotify As String, ConvertPDF As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "ReplaceDocument")>
    Function ReplaceDocument(strUserName As String, strPassword As String, Document_Id As Integer, Closing_id As Integer, DocName As String, Contents As Byte(), Extension As String, DocTemplate As Integer, IsSecure As String, CompleteTask As String, Notes As String, UserAcess As String, DocNotify As String, ConvertPDF As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "CreateEmailCommunication")>
    Function CreateEmailCommunication(strUserName As String, strPassword As String, Closing_id As Integer, EmailSubject As String, EmailDate As String, EmailBody As String, IsSecure As String, UserAcess As String, DocList As String, AddtionalEmails As String, CompleteTask As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "SendEmailCommunication2020")>
    Function SendEmailCommunication2020(strUserName As String, strPassword As String, Closing_id As Integer, EmailSubject As String, EmailDate As String, EmailBody As String, IsSecure As String, UserAcess As String, DocList As String, AddtionalEmails As String, CompleteTask As String, ByRef Email_Template_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "ErrorNotify")>
    Sub ErrorNotify(ErrorMsg As String, User As String)

    <OperationContract(Action:=NS & "CheckTLSEmail")>
    Function CheckTLSEmail(strUserName As String, strPassword As String, Emails As String, ReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "OutlookFileData")>
    Function OutlookFileData(strUserName As String, strPassword As String, Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean

    <OperationContract(Action:=NS & "GetDocumentContent")>
    Function GetDocumentContent(strUserName As String, strPassword As String, Closing_id As Integer, DocumentId As String, ByRef DocContent As Byte(), ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "ApplyEmailTemplate2022")>
    Function ApplyEmailTemplate2022(strUserName As String, strPassword As String, Closing_id As Integer, EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef MissingMergeDS As DataSet, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "ApplyEmailTemplate")>
    Function ApplyEmailTemplate(strUserName As String, strPassword As String, Closing_id As Integer, EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "OutlookFileDataText")>
    Function OutlookFileDataText(strUserName As String, strPassword As String, Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean

    <OperationContract(Action:=NS & "ApplyTextTemplate")>
    Function ApplyTextTemplate(strUserName As String, strPassword As String, Closing_id As Integer, EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "GetCellEmail")>
    Function GetCellEmail(strUserName As String, strPassword As String, CellNumber As String, ByRef SMSEmail As String, ByRef SMSrtn As String) As Boolean

    <OperationContract(Action:=NS & "SendTxtCommunicationTwilio")>
    Function SendTxtCommunicationTwilio(strUserName As String, strPassword As String, Closing_id As Integer, RecpCell As String, EmailDate As String, EmailSubject As String, EmailBody As String, UserAcess As String, CompleteTask As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean

    <OperationContract(Action:=NS & "ContactLookup")>
    Function ContactLookup(strUserName As String, strPassword As String, email1 As String, email2 As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean
End Interface
