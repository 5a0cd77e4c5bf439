''' <summary>The add-in's own SOAP client against the stand-in service.</summary>
<Collection("AddIn")>
Public Class ServiceTests

    <Fact>
    Public Sub Login_answers_pwd_for_a_wrong_password_and_refuses_a_terminated_user()
        ' ckUserLogin returns its reason through the ByRef rtn. The test expects "pwd" for a wrong
        ' password, and for a terminated user a refusal with some other reason.
        Dim ws = Client()
        Dim rtn As String = ""
        Assert.True(ws.ckUserLogin("jsmith", "Closing#1", rtn))
        Assert.False(ws.ckUserLogin("jsmith", "wrong", rtn))
        Assert.Equal("pwd", rtn)
        Assert.False(ws.ckUserLogin("oldclerk", "Clerk#3", rtn))
        Assert.NotEqual("pwd", rtn)
    End Sub

    <Fact>
    Public Sub File_search_filters_by_text_closed_files_and_my_closings()
        Dim ws = Client()
        Dim code As Integer, msg As String = "", ds As DataSet = Nothing
        ' After the credentials come the search text, a closed-files flag and a my-closings flag.
        ' The code, message and DataSet come back ByRef. Here, "oak" in lower case still finds
        ' F-1001.
        Assert.True(ws.GetFileList201910("jsmith", "Closing#1", "oak", "N", "N", code, msg, ds))
        Assert.Equal({"F-1001"}, ds.Tables(0).AsEnumerable().Select(Function(r) r("General_File_Nbr").ToString()).ToArray())
        Assert.Contains("F-1001", ds.Tables(0).Rows(0)("PrimaryDisplay").ToString())
        ' With an empty search, two open files are returned, three once closed files are included.
        ' The other user's my-closings search returns only F-1002.
        ws.GetFileList201910("jsmith", "Closing#1", "", "N", "N", code, msg, ds)
        Assert.Equal(2, ds.Tables(0).Rows.Count)
        ws.GetFileList201910("jsmith", "Closing#1", "", "Y", "N", code, msg, ds)
        Assert.Equal(3, ds.Tables(0).Rows.Count)
        ws.GetFileList201910("mbrown", "Brown#2", "", "N", "Y", code, msg, ds)
        Assert.Equal({"F-1002"}, ds.Tables(0).AsEnumerable().Select(Function(r) r("General_File_Nbr").ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub A_document_added_then_replaced_is_read_back_in_its_new_version()
        Dim ws = Client()
        Dim code As Integer, msg As String = ""
        ' The new document's id comes back through code and must be positive.
        Assert.True(ws.AddDocument("jsmith", "Closing#1", 102, "Survey", {1, 2, 3}, ".pdf", 3, "N", "0", "", "", "N", "N", code, msg))
        Dim first = code
        Assert.True(first > 0)
        ' Document_Id 0 looks for an older version by name.
        Assert.True(ws.ReplaceDocument("jsmith", "Closing#1", 0, 102, "survey", {4, 5}, ".pdf", 3, "N", "0", "", "", "N", "N", code, msg))
        Dim second = code
        Assert.True(second > first)
        ' A name with no older version fails, with a code of zero or below.
        Assert.False(ws.ReplaceDocument("jsmith", "Closing#1", 0, 102, "No Such Document", {1}, ".pdf", 3, "N", "0", "", "", "N", "N", code, msg))
        Assert.True(code <= 0)

        Dim content As Byte() = Nothing
        Assert.True(ws.GetDocumentContent("jsmith", "Closing#1", 102, second.ToString(), content, code, msg))
        Assert.Equal(New Byte() {4, 5}, content)
        Dim ds As DataSet = Nothing
        ' The file's document list holds only the current version. The new id is present and the
        ' superseded one is gone.
        ws.GetFileDocuments("jsmith", "Closing#1", 102, code, msg, ds)
        Dim ids = ds.Tables(0).AsEnumerable().Select(Function(r) CInt(r("CS_Document_id"))).ToList()
        Assert.Contains(second, ids)
        Assert.DoesNotContain(first, ids)
    End Sub

End Class
