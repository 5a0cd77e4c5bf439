' Stand-in for the company website's SOAP service: each method answers from the stand-in's own
' data (Store) and keeps what the add-in sends. Every method but ErrorNotify and
' OrderEntry_Allowed checks the user name and password first.
Imports System.Data
Imports System.Text.RegularExpressions

Public Class CS_Outlook2019Service
    Implements ICS_Outlook2019

    Private ReadOnly store As Store
    Private ReadOnly gate As New Object

    Public Sub New(store As Store)
        Me.store = store
    End Sub

    Private Function T(name As String) As DataTable
        Return store.T(name)
    End Function

    ''' <summary>The active user with that name and password, or Nothing.</summary>
    Private Function Login(user As String, pwd As String) As DataRow
        Return T("Users").AsEnumerable().FirstOrDefault(Function(r) String.Equals(r("UserName").ToString(), user, StringComparison.OrdinalIgnoreCase) AndAlso r("Password").ToString() = pwd AndAlso r("Status").ToString() = "active")
    End Function

    Private Function UserById(id As Object) As DataRow
        Return T("Users").AsEnumerable().FirstOrDefault(Function(r) CInt(r("Userid")) = CInt(id))
    End Function

    Private Function FullName(u As DataRow) As String
        Return If(u Is Nothing, "", (u("FirstName").ToString() & " " & u("LastName").ToString()).Trim())
    End Function

    Private Function Parties(closingId As Integer) As IEnumerable(Of DataRow)
        Return T("ClosingParties").AsEnumerable().Where(Function(p) CInt(p("Closing_id")) = closingId)
    End Function

    ''' <summary>The closing if the user may see it: staff see every closing, contacts their own.</summary>
    Private Function Closing(user As DataRow, closingId As Object) As DataRow
        If Not IsNumeric(closingId) Then Return Nothing
        Dim c = T("Closings").AsEnumerable().FirstOrDefault(Function(r) CInt(r("Closing_id")) = CInt(closingId))
        If c Is Nothing OrElse CBool(user("IsInternal")) Then Return c
        Return If(Parties(CInt(c("Closing_id"))).Any(Function(p) CInt(p("Userid")) = CInt(user("Userid"))), c, Nothing)
    End Function

    ''' <summary>The signed-in user (u) and the closing they may see, or Nothing with the reason in strReturn.</summary>
    Private Function UserClosing(user As String, pwd As String, closingId As Object, ByRef u As DataRow, ByRef strReturn As String) As DataRow
        u = Login(user, pwd)
        Dim c = If(u Is Nothing, Nothing, Closing(u, closingId))
        If c Is Nothing Then strReturn = If(u Is Nothing, Denied, "Closing not found.")
        Return c
    End Function

    Private Function PrimaryDisplay(c As DataRow) As String
        Dim names = Parties(CInt(c("Closing_id"))).Where(Function(p) p("Role").ToString() = "Buyer" OrElse p("Role").ToString() = "Seller").
            Select(Function(p) UserById(p("Userid"))("LastName").ToString())
        Return c("General_File_Nbr").ToString() & " - " & c("Property_Street").ToString() & " - " & String.Join("/", names)
    End Function

    Private Shared Function NewTable(name As String, ParamArray cols() As Object) As DataTable
        Dim dt As New DataTable(name)
        For i = 0 To cols.Length - 1 Step 2
            dt.Columns.Add(CStr(cols(i)), CType(cols(i + 1), Type))
        Next
        Return dt
    End Function

    Private Shared Function Wrap(ParamArray tables() As DataTable) As DataSet
        Dim ds As New DataSet("NewDataSet")
        ds.Tables.AddRange(tables)
        Return ds
    End Function

    Private Const Denied As String = "Access denied: user name or password not valid."

    ''' <summary>Marks tasks completed: a number is a task id, else '^'-joined titles.</summary>
    Private Sub CompleteTasks(closingId As Integer, completeTask As String, via As String)
        If String.IsNullOrWhiteSpace(completeTask) Then Return
        Dim titles = completeTask.Split("^"c).Select(Function(s) s.Trim()).Where(Function(s) s.Length > 0).ToList()
        For Each task In T("Tasks").AsEnumerable().Where(Function(r) CInt(r("Closing_id")) = closingId AndAlso Not CBool(r("Completed")))
            Dim hit = If(IsNumeric(completeTask), CInt(completeTask) = CInt(task("Closing_Event_id")),
                         titles.Any(Function(s) String.Equals(s, task("Title").ToString(), StringComparison.OrdinalIgnoreCase)))
            If hit Then
                task("Completed") = True
                task("CompletedVia") = via
            End If
        Next
    End Sub

    Public Function ckUserLogin(strUserName As String, strPassword As String, ByRef rtnstr As String) As Boolean Implements ICS_Outlook2019.ckUserLogin
        Dim u = T("Users").AsEnumerable().FirstOrDefault(Function(r) String.Equals(r("UserName").ToString(), strUserName, StringComparison.OrdinalIgnoreCase))
        If u Is Nothing OrElse u("Status").ToString() <> "active" Then
            rtnstr = "terminated"
            Return False
        End If
        If u("Password").ToString() <> strPassword Then
            rtnstr = "pwd"
            Return False
        End If
        rtnstr = ""
        Return True
    End Function

    Public Function GetSSOtoken(strUserName As String, strPassword As String) As String Implements ICS_Outlook2019.GetSSOtoken
        Dim u = Login(strUserName, strPassword)
        If u Is Nothing Then Return ""
        Dim token = Guid.NewGuid().ToString("N")
        SyncLock gate
            T("SsoTokens").Rows.Add(token, u("Userid"), Now.AddMinutes(5), False)
            store.Save()
        End SyncLock
        Return token
    End Function

    Public Function OrderEntry_Allowed(ByRef OutlookOrderEntryURL As String) As Boolean Implements ICS_Outlook2019.OrderEntry_Allowed
        Dim site = T("Site").Rows(0)
        OutlookOrderEntryURL = store.SiteUrl & "/order/"
        Return CBool(site("OrderEntryAllowed"))
    End Function

    Public Function Order_UploadEmail(strUserName As String, strPassword As String, Msg As Byte(), ByRef rtnMsg As String) As Boolean Implements ICS_Outlook2019.Order_UploadEmail
        Dim u = Login(strUserName, strPassword)
        If u Is Nothing Then
            rtnMsg = Denied
            Return False
        End If
        If Not CBool(T("Site").Rows(0)("OrderEntryAllowed")) Then
            rtnMsg = "Order Entry is not available at this time."
            Return False
        End If
        SyncLock gate
            Dim id = store.NextId("OrderUploads", "UploadId", 1)
            T("OrderUploads").Rows.Add(id, u("Userid"), If(Msg, New Byte() {}), Now)
            store.Save()
            rtnMsg = store.SiteUrl & "/order/" & id
        End SyncLock
        Return True
    End Function

    Public Function GetFileList201910(strUserName As String, strPassword As String, strSearch As String, Inactive As String, OnlyMyClosings As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.GetFileList201910
        Dim dt = NewTable("Table", "Closing_id", GetType(Integer), "PrimaryDisplay", GetType(String), "General_File_Nbr", GetType(String))
        dsReturnDataSet = Wrap(dt)
        Dim u = Login(strUserName, strPassword)
        If u Is Nothing Then
            strReturn = Denied
            Return False
        End If
        Dim uid = CInt(u("Userid"))
        For Each c In T("Closings").AsEnumerable()
            If Closing(u, c("Closing_id")) Is Nothing Then Continue For
            If Inactive <> "Y" AndAlso Not CBool(c("IsActive")) Then Continue For
            If OnlyMyClosings = "Y" AndAlso CInt(c("AssignedUserid")) <> uid AndAlso Not Parties(CInt(c("Closing_id"))).Any(Function(p) CInt(p("Userid")) = uid) Then Continue For
            Dim display = PrimaryDisplay(c)
            If Not String.IsNullOrEmpty(strSearch) AndAlso display.IndexOf(strSearch.Trim(), StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
            dt.Rows.Add(c("Closing_id"), display, c("General_File_Nbr"))
        Next
        strReturnCode = dt.Rows.Count
        strReturn = ""
        Return True
    End Function

    Public Function GetDocumentTemplates(strUserName As String, strPassword As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.GetDocumentTemplates
        Dim dt = T("DocumentTemplates").Copy()
        dt.TableName = "Table"
        dt.Columns.Remove("AccessRoles")
        dsReturnDataSet = Wrap(dt)
        If Login(strUserName, strPassword) Is Nothing Then
            dt.Clear()
            strReturn = Denied
            Return False
        End If
        strReturnCode = dt.Rows.Count
        Return True
    End Function

    Public Function GetClosingParties(strUserName As String, strPassword As String, Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.GetClosingParties
        Dim dt = NewTable("Table", "Userid", GetType(Integer), "Name2", GetType(String), "Role", GetType(String), "InternalRole", GetType(Boolean))
        dsReturnDataSet = Wrap(dt)
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        For Each p In Parties(CInt(c("Closing_id")))
            dt.Rows.Add(p("Userid"), FullName(UserById(p("Userid"))) & " (" & p("Role").ToString() & ")", p("Role"), p("InternalRole"))
        Next
        strReturnCode = dt.Rows.Count
        Return True
    End Function

    Public Function GetCompleteTasks(strUserName As String, strPassword As String, Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.GetCompleteTasks
        Dim dt = NewTable("Table", "Closing_Event_id", GetType(Integer), "Title", GetType(String))
        dsReturnDataSet = Wrap(dt)
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        For Each task In T("Tasks").AsEnumerable().Where(Function(r) CInt(r("Closing_id")) = CInt(c("Closing_id")) AndAlso Not CBool(r("Completed")))
            dt.Rows.Add(task("Closing_Event_id"), task("Title"))
        Next
        strReturnCode = dt.Rows.Count
        Return True
    End Function

    Private Function CurrentDocuments(closingId As Integer) As IEnumerable(Of DataRow)
        Return T("Documents").AsEnumerable().Where(Function(d) CInt(d("Closing_id")) = closingId AndAlso d.IsNull("SupersededBy"))
    End Function

    Public Function GetFileDocuments(strUserName As String, strPassword As String, Closing_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.GetFileDocuments
        Dim dt = NewTable("Table", "CS_Document_id", GetType(Integer), "DocumentName", GetType(String), "CreatedDate", GetType(Date), "CreatedByUser", GetType(String), "Document_Template_id", GetType(Integer))
        dsReturnDataSet = Wrap(dt)
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        For Each d In CurrentDocuments(Closing_id)
            dt.Rows.Add(d("CS_Document_id"), d("DocumentName"), d("CreatedDate"), FullName(UserById(d("CreatedByUserid"))), d("Document_Template_id"))
        Next
        strReturnCode = dt.Rows.Count
        Return True
    End Function

    Public Function GetTemplateAccess(strUserName As String, strPassword As String, Closing_id As Integer, Template_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.GetTemplateAccess
        Dim dt = NewTable("Table", "userid", GetType(Integer))
        dsReturnDataSet = Wrap(dt)
        Dim u = Login(strUserName, strPassword)
        Dim c = If(u Is Nothing, Nothing, Closing(u, Closing_id))
        Dim tpl = T("DocumentTemplates").AsEnumerable().FirstOrDefault(Function(r) CInt(r("Document_Template_Id")) = Template_id)
        If c Is Nothing OrElse tpl Is Nothing Then
            strReturn = If(u Is Nothing, Denied, "Closing or template not found.")
            Return False
        End If
        Dim roles = tpl("AccessRoles").ToString().Split(";"c).Select(Function(s) s.Trim())
        For Each p In Parties(Closing_id).Where(Function(x) roles.Contains(x("Role").ToString(), StringComparer.OrdinalIgnoreCase))
            dt.Rows.Add(p("Userid"))
        Next
        strReturnCode = dt.Rows.Count
        Return True
    End Function

    Public Function AddDocument(strUserName As String, strPassword As String, Closing_id As Integer, DocName As String, Contents As Byte(), Extension As String, DocTemplate As Integer, IsSecure As String, CompleteTask As String, Notes As String, UserAcess As String, DocNotify As String, ConvertPDF As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.AddDocument
        strReturnCode = 0
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        SyncLock gate
            Dim id = store.NextId("Documents", "CS_Document_id", 5000)
            T("Documents").Rows.Add(id, Closing_id, DocName, Extension, If(DocTemplate > 0, CObj(DocTemplate), DBNull.Value), If(Contents, New Byte() {}),
                                    If(Contents Is Nothing, 0, Contents.Length), Now, u("Userid"), IsSecure, UserAcess, Notes, DocNotify, ConvertPDF, DBNull.Value)
            If IsNumeric(CompleteTask) AndAlso CInt(CompleteTask) > 0 Then CompleteTasks(Closing_id, CompleteTask, "doc:" & id)
            store.Save()
            strReturnCode = id
        End SyncLock
        strReturn = "Document added."
        Return True
    End Function

    Public Function ReplaceDocument(strUserName As String, strPassword As String, Document_Id As Integer, Closing_id As Integer, DocName As String, Contents As Byte(), Extension As String, DocTemplate As Integer, IsSecure As String, CompleteTask As String, Notes As String, UserAcess As String, DocNotify As String, ConvertPDF As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.ReplaceDocument
        strReturnCode = 0
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        ' Document_Id 0: an older version of the same name, if there is one.
        Dim old = CurrentDocuments(Closing_id).FirstOrDefault(Function(d) If(Document_Id > 0, CInt(d("CS_Document_id")) = Document_Id,
                                                                     String.Equals(d("DocumentName").ToString(), DocName, StringComparison.OrdinalIgnoreCase)))
        If old Is Nothing Then
            strReturn = "No document to replace."
            Return False
        End If
        Dim ok = AddDocument(strUserName, strPassword, Closing_id, DocName, Contents, Extension, If(DocTemplate > 0, DocTemplate, If(old.IsNull("Document_Template_id"), 0, CInt(old("Document_Template_id")))),
                             IsSecure, CompleteTask, Notes, UserAcess, DocNotify, ConvertPDF, strReturnCode, strReturn)
        SyncLock gate
            old("SupersededBy") = strReturnCode
            store.Save()
        End SyncLock
        strReturn = "Document replaced."
        Return ok
    End Function

    ''' <summary>Logs a mail or text in the closing's communications; ids start at 1000.</summary>
    Private Function LogCommunication(u As DataRow, closingId As Integer, kind As String, subject As String, emailDate As String, body As String, isSecure As String, userAccess As String,
                                      docList As String, recipients As String, completeTask As String, templateId As Integer, status As String) As Integer
        SyncLock gate
            Dim id = store.NextId("Communications", "CommId", 1000)
            Dim docs = String.Join(",", If(docList, "").Split(","c).Select(Function(s) s.Trim()).Where(Function(s) s.Length > 0))
            T("Communications").Rows.Add(id, closingId, kind, subject, emailDate, body, isSecure, userAccess, docs, recipients, completeTask, templateId, u("Userid"), Now, status)
            CompleteTasks(closingId, completeTask, "comm:" & id)
            store.Save()
            Return id
        End SyncLock
    End Function

    Public Function CreateEmailCommunication(strUserName As String, strPassword As String, Closing_id As Integer, EmailSubject As String, EmailDate As String, EmailBody As String, IsSecure As String, UserAcess As String, DocList As String, AddtionalEmails As String, CompleteTask As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.CreateEmailCommunication
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        strReturnCode = LogCommunication(u, Closing_id, "email", EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, If(CompleteTask > 0, CompleteTask.ToString(), ""), -1, "logged")
        Return True
    End Function

    Public Function SendEmailCommunication2020(strUserName As String, strPassword As String, Closing_id As Integer, EmailSubject As String, EmailDate As String, EmailBody As String, IsSecure As String, UserAcess As String, DocList As String, AddtionalEmails As String, CompleteTask As String, ByRef Email_Template_id As Integer, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.SendEmailCommunication2020
        Dim u = Login(strUserName, strPassword)
        Dim c = If(u Is Nothing, Nothing, Closing(u, Closing_id))
        If c Is Nothing Then
            strReturn = If(u Is Nothing, Denied, "Closing not found.")
            strReturnCode = 0
            Return False
        End If
        strReturnCode = LogCommunication(u, Closing_id, "email", EmailSubject, EmailDate, EmailBody, IsSecure, UserAcess, DocList, AddtionalEmails, CompleteTask, Email_Template_id, "logged")
        Return True
    End Function

    Public Sub ErrorNotify(ErrorMsg As String, User As String) Implements ICS_Outlook2019.ErrorNotify
        SyncLock gate
            T("ErrorReports").Rows.Add(store.NextId("ErrorReports", "Id", 1), "ErrorNotify", User, ErrorMsg, Now)
            store.Save()
        End SyncLock
    End Sub

    Public Function CheckTLSEmail(strUserName As String, strPassword As String, Emails As String, ReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.CheckTLSEmail
        If Login(strUserName, strPassword) Is Nothing Then
            strReturn = Denied
            Return False
        End If
        Dim tls = T("TlsDomains").AsEnumerable().Where(Function(r) CBool(r("Tls"))).Select(Function(r) r("Domain").ToString().ToLower()).ToList()
        Dim failed = If(Emails, "").Split(";"c, ","c).Select(Function(s) s.Trim()).Where(Function(s) s.Length > 0).
            Where(Function(a) Not tls.Contains(a.Substring(a.IndexOf("@"c) + 1).ToLower())).ToList()
        strReturn = String.Join("; ", failed)
        Return failed.Count = 0
    End Function

    Public Function OutlookFileData(strUserName As String, strPassword As String, Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.OutlookFileData
        Dim partyTable = NewTable("Parties", "Userid", GetType(Integer), "Name2", GetType(String), "Email", GetType(String), "Recp_To", GetType(Integer), "Recp_CC", GetType(Integer))
        Dim templates = NewTable("EmailTemplates", "MessageID", GetType(Integer), "MessageName", GetType(String))
        Dim docs = NewTable("Documents", "CS_Document_Id", GetType(Integer), "DocumentName", GetType(String), "DocumentExtension", GetType(String), "ContentSize", GetType(Integer),
                            "CreatedDate", GetType(Date), "MB", GetType(Decimal), "SelectDoc", GetType(Integer), "LocalFile", GetType(String))
        dsReturnDataSet = Wrap(partyTable, templates, docs)
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        For Each p In Parties(CInt(c("Closing_id")))
            Dim pu = UserById(p("Userid"))
            If pu("Email").ToString().Length > 0 Then partyTable.Rows.Add(p("Userid"), FullName(pu) & " (" & p("Role").ToString() & ")", pu("Email"), 0, 0)
        Next
        For Each m In T("MessageTemplates").AsEnumerable().Where(Function(r) r("Kind").ToString() = "email")
            templates.Rows.Add(m("MessageID"), m("MessageName"))
        Next
        For Each d In CurrentDocuments(CInt(c("Closing_id")))
            docs.Rows.Add(d("CS_Document_id"), d("DocumentName"), d("DocumentExtension"), d("ContentSize"), d("CreatedDate"), DBNull.Value, 0, DBNull.Value)
        Next
        strReturnCode = 1
        Return True
    End Function

    Public Function GetDocumentContent(strUserName As String, strPassword As String, Closing_id As Integer, DocumentId As String, ByRef DocContent As Byte(), ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.GetDocumentContent
        DocContent = Nothing
        Dim u = Login(strUserName, strPassword)
        Dim c = If(u Is Nothing, Nothing, Closing(u, Closing_id))
        Dim d = If(c Is Nothing OrElse Not IsNumeric(DocumentId), Nothing,
                   T("Documents").AsEnumerable().FirstOrDefault(Function(r) CInt(r("CS_Document_id")) = CInt(DocumentId) AndAlso CInt(r("Closing_id")) = Closing_id))
        If d Is Nothing Then
            strReturnCode = 0
            strReturn = If(u Is Nothing, Denied, "Document not found.")
            Return False
        End If
        DocContent = CType(d("Content"), Byte())
        strReturnCode = 1
        Return True
    End Function

    ''' <summary>The value of a merge token for a closing, or "" when it has none.</summary>
    Private Function TokenValue(token As String, c As DataRow, sender As DataRow) As String
        Dim parts = token.Split(":"c)
        Select Case parts(0).ToLower()
            Case "filenbr" : Return c("General_File_Nbr").ToString()
            Case "propertystreet" : Return c("Property_Street").ToString()
            Case "closingdate" : Return If(c.IsNull("ClosingDate"), "", CDate(c("ClosingDate")).ToString("MM/dd/yyyy"))
            Case "today" : Return Now.ToString("MM/dd/yyyy")
            Case "sender" : Return FullName(sender)
            Case "role"
                If parts.Length < 3 Then Return ""
                Dim p = Parties(CInt(c("Closing_id"))).FirstOrDefault(Function(x) String.Equals(x("Role").ToString(), parts(1), StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then Return ""
                Dim pu = UserById(p("Userid"))
                Select Case parts(2).ToLower()
                    Case "name" : Return FullName(pu)
                    Case "email" : Return pu("Email").ToString()
                    Case "phone" : Return pu("CellPhone").ToString()
                End Select
        End Select
        Return ""
    End Function

    ''' <summary>Fills the {tokens} of text; those with no value stay and are listed in missing.</summary>
    Private Function Merge(text As String, c As DataRow, sender As DataRow, missing As DataTable) As String
        Return Regex.Replace(If(text, ""), "\{([^{}]+)\}",
            Function(m)
                Dim v = TokenValue(m.Groups(1).Value, c, sender)
                If v.Length > 0 Then Return v
                If missing.Select("MergeField = '" & m.Value.Replace("'", "''") & "'").Length = 0 Then
                    Dim label = Regex.Replace(m.Groups(1).Value.Replace("Role:", "").Replace(":", " "), "([a-z])([A-Z])", "$1 $2")
                    missing.Rows.Add(m.Value, label)
                End If
                Return m.Value
            End Function)
    End Function

    ''' <summary>The template merged for the closing: subject, body, task titles, To/CC party ids,
    ''' extra addresses, documents to attach and the tokens that could not be filled.</summary>
    Private Function ApplyTemplate(kind As String, strUserName As String, strPassword As String, Closing_id As Integer, EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String,
                                   ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef missing As DataTable, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean
        EmailSubject = "" : EmailBody = "" : CompletedTasks = "" : EmailTo = "" : EmailCC = "" : AdditionalEmails = "" : AttachmentList = ""
        missing = NewTable("MissingMerge", "MergeField", GetType(String), "Label", GetType(String))
        Dim u = Login(strUserName, strPassword)
        Dim c = If(u Is Nothing, Nothing, Closing(u, Closing_id))
        Dim m = T("MessageTemplates").AsEnumerable().FirstOrDefault(Function(r) r("Kind").ToString() = kind AndAlso String.Equals(r("MessageName").ToString(), EmailTemplate, StringComparison.OrdinalIgnoreCase))
        If c Is Nothing OrElse m Is Nothing Then
            strReturnCode = 0
            strReturn = If(u Is Nothing, Denied, "Closing or template not found.")
            Return False
        End If
        EmailSubject = Merge(m("Subject").ToString(), c, u, missing)
        EmailBody = Merge(m("Body").ToString(), c, u, missing)
        CompletedTasks = m("CompleteTasks").ToString()
        Dim byRoles = Function(roles As String) String.Join(";", Parties(Closing_id).Where(Function(p) roles.Split(";"c).Contains(p("Role").ToString(), StringComparer.OrdinalIgnoreCase)).Select(Function(p) p("Userid").ToString()))
        EmailTo = byRoles(m("ToRoles").ToString())
        EmailCC = byRoles(m("CcRoles").ToString())
        AdditionalEmails = m("AdditionalEmails").ToString()
        Dim tplIds = m("AttachTemplateIds").ToString().Split(";"c).Where(Function(s) IsNumeric(s)).Select(Function(s) CInt(s)).ToList()
        AttachmentList = String.Join(";", CurrentDocuments(Closing_id).Where(Function(d) Not d.IsNull("Document_Template_id") AndAlso tplIds.Contains(CInt(d("Document_Template_id")))).Select(Function(d) d("CS_Document_id").ToString()))
        strReturnCode = CInt(m("MessageID"))
        strReturn = ""
        Return True
    End Function

    Public Function ApplyEmailTemplate2022(strUserName As String, strPassword As String, Closing_id As Integer, EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef MissingMergeDS As DataSet, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.ApplyEmailTemplate2022
        Dim missing As DataTable = Nothing
        Dim ok = ApplyTemplate("email", strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, missing, strReturnCode, strReturn)
        MissingMergeDS = If(missing.Rows.Count > 0, Wrap(missing), Nothing)
        Return ok
    End Function

    Public Function ApplyEmailTemplate(strUserName As String, strPassword As String, Closing_id As Integer, EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.ApplyEmailTemplate
        Return ApplyTemplate("email", strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, Nothing, strReturnCode, strReturn)
    End Function

    Public Function OutlookFileDataText(strUserName As String, strPassword As String, Closing_id As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.OutlookFileDataText
        Dim partyTable = NewTable("Parties", "Userid", GetType(Integer), "Name2", GetType(String), "CellPhone", GetType(String), "Email", GetType(String), "Recp_To", GetType(Integer))
        Dim templates = NewTable("EmailTemplates", "MessageID", GetType(Integer), "MessageName", GetType(String))
        dsReturnDataSet = Wrap(partyTable, templates)
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        For Each p In Parties(CInt(c("Closing_id")))
            Dim pu = UserById(p("Userid"))
            If pu("CellPhone").ToString().Length > 0 Then partyTable.Rows.Add(p("Userid"), FullName(pu) & " (" & p("Role").ToString() & ")", pu("CellPhone"), DBNull.Value, 0)
        Next
        For Each m In T("MessageTemplates").AsEnumerable().Where(Function(r) r("Kind").ToString() = "text")
            templates.Rows.Add(m("MessageID"), m("MessageName"))
        Next
        strReturnCode = 1
        Return True
    End Function

    Public Function ApplyTextTemplate(strUserName As String, strPassword As String, Closing_id As Integer, EmailTemplate As String, ByRef EmailSubject As String, ByRef EmailBody As String, ByRef CompletedTasks As String, ByRef EmailTo As String, ByRef EmailCC As String, ByRef AdditionalEmails As String, ByRef AttachmentList As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.ApplyTextTemplate
        Return ApplyTemplate("text", strUserName, strPassword, Closing_id, EmailTemplate, EmailSubject, EmailBody, CompletedTasks, EmailTo, EmailCC, AdditionalEmails, AttachmentList, Nothing, strReturnCode, strReturn)
    End Function

    Public Function GetCellEmail(strUserName As String, strPassword As String, CellNumber As String, ByRef SMSEmail As String, ByRef SMSrtn As String) As Boolean Implements ICS_Outlook2019.GetCellEmail
        SMSEmail = ""
        If Login(strUserName, strPassword) Is Nothing Then
            SMSrtn = Denied
            Return False
        End If
        Dim digits = Regex.Replace(If(CellNumber, ""), "\D", "")
        Dim contact = If(digits.Length < 10, Nothing, T("Users").AsEnumerable().FirstOrDefault(Function(r) Regex.Replace(r("CellPhone").ToString(), "\D", "") = digits))
        If contact Is Nothing Then
            SMSrtn = "No contact found for cell " & CellNumber
            Return False
        End If
        SMSEmail = If(contact("SmsGateway").ToString().Length > 0, contact("SmsGateway").ToString(), "Twilio")
        SMSrtn = ""
        Return True
    End Function

    Public Function SendTxtCommunicationTwilio(strUserName As String, strPassword As String, Closing_id As Integer, RecpCell As String, EmailDate As String, EmailSubject As String, EmailBody As String, UserAcess As String, CompleteTask As String, ByRef strReturnCode As Integer, ByRef strReturn As String) As Boolean Implements ICS_Outlook2019.SendTxtCommunicationTwilio
        Dim u As DataRow = Nothing
        Dim c = UserClosing(strUserName, strPassword, Closing_id, u, strReturn)
        If c Is Nothing Then Return False
        strReturnCode = LogCommunication(u, Closing_id, "text", EmailSubject, EmailDate, EmailBody, "N", UserAcess, "", RecpCell, CompleteTask, -1, "queued")
        Return True
    End Function

    Public Function ContactLookup(strUserName As String, strPassword As String, email1 As String, email2 As String, ByRef strReturnCode As Integer, ByRef strReturn As String, ByRef dsReturnDataSet As DataSet) As Boolean Implements ICS_Outlook2019.ContactLookup
        Dim contactCols = {"FirstName", "LastName", "Company_Name", "Email", "Street", "Unit", "City", "Region", "PostalCode", "RoleName", "CellPhone", "DirectPhone", "Telephone", "RepName"}
        Dim contacts = NewTable("Table", contactCols.SelectMany(Function(n) New Object() {n, GetType(String)}).ToArray())
        Dim closings = NewTable("Table1", "General_File_Nbr", GetType(String), "Property_Street", GetType(String), "ClosingDate", GetType(String), "FileStatus", GetType(String), "CreatedDate", GetType(String), "AssignedTo", GetType(String))
        dsReturnDataSet = Wrap(contacts, closings)
        If Login(strUserName, strPassword) Is Nothing Then
            strReturn = Denied
            Return False
        End If
        Dim emails = {email1, email2}.Where(Function(e) Not String.IsNullOrWhiteSpace(e)).Select(Function(e) e.Trim())
        For Each u In T("Users").AsEnumerable().Where(Function(r) emails.Contains(r("Email").ToString(), StringComparer.OrdinalIgnoreCase))
            contacts.Rows.Add(contactCols.Select(Function(n) If(n = "RepName", CObj(FullName(If(u.IsNull("RepUserid"), Nothing, UserById(u("RepUserid"))))), u(n))).ToArray())
            For Each p In T("ClosingParties").AsEnumerable().Where(Function(x) CInt(x("Userid")) = CInt(u("Userid")))
                Dim c = T("Closings").AsEnumerable().First(Function(x) CInt(x("Closing_id")) = CInt(p("Closing_id")))
                closings.Rows.Add(c("General_File_Nbr"), c("Property_Street"), CDate(c("ClosingDate")).ToString("MM/dd/yyyy"), c("FileStatus"), CDate(c("CreatedDate")).ToString("MM/dd/yyyy"), FullName(UserById(c("AssignedUserid"))))
            Next
        Next
        strReturnCode = contacts.Rows.Count
        Return True
    End Function
End Class
