' Stand-in for the company website: serves the SOAP service at /CS_Outlook2019.asmx over https on
' localhost, the order pages that Order_UploadEmail answers, and the SSO sign-in page.
' Arguments: [data folder (default: a new temporary folder)] [port (default 44301)].
' The certificate comes from ASPNETCORE_Kestrel__Certificates__Default__Path / __KeyPath.
Imports System.Data
Imports System.IO
Imports System.Net
Imports System.ServiceModel.Channels
Imports Microsoft.AspNetCore.Builder
Imports Microsoft.AspNetCore.Hosting
Imports Microsoft.AspNetCore.Http
Imports Microsoft.Extensions.DependencyInjection
Imports SoapCore

Module Program
    Sub Main(args As String())
        Dim dataDir = If(args.Length > 0, args(0), Path.Combine(Path.GetTempPath(), "cs-outlook2019-" & Guid.NewGuid().ToString("N")))
        Dim port = If(args.Length > 1, args(1), "44301")
        Dim siteUrl = "https://localhost:" & port
        Dim store As New Store(dataDir, Path.Combine(AppContext.BaseDirectory, "seed.xml"), siteUrl)

        Dim builder = WebApplication.CreateBuilder()
        builder.WebHost.UseUrls(siteUrl)
        builder.Services.AddSingleton(New CS_Outlook2019Service(store))
        builder.Services.AddSoapCore()
        Dim app = builder.Build()
        CType(app, IApplicationBuilder).UseSoapEndpoint(Of CS_Outlook2019Service)(
            Sub(o)
                o.Path = "/CS_Outlook2019.asmx"
                o.EncoderOptions = {New SoapEncoderOptions With {.MessageVersion = MessageVersion.Soap11}}
                o.SoapSerializer = SoapSerializer.XmlSerializer
            End Sub)
        app.MapGet("/order/{id:int}", Function(id As Integer) Results.Content(OrderPage(store, id), "text/html"))
        app.MapGet("/default.aspx", Function(csid As String) Results.Content(SignInPage(store, csid), "text/html"))
        Console.WriteLine("CS_Outlook2019 stand-in on " & siteUrl & ", data in " & dataDir)
        app.Run()
    End Sub

    Private Function Page(title As String, body As String) As String
        Return "<html><head><title>" & WebUtility.HtmlEncode(title) & "</title></head><body><h1>" & WebUtility.HtmlEncode(title) & "</h1>" & body & "</body></html>"
    End Function

    ''' <summary>The order page of an uploaded mail.</summary>
    Private Function OrderPage(store As Store, id As Integer) As String
        Dim up = store.T("OrderUploads").AsEnumerable().FirstOrDefault(Function(r) CInt(r("UploadId")) = id)
        If up Is Nothing Then Return Page("Cancel", "<p>No such order.</p>")
        Return Page("Order Entry", "<p>Order " & id & ": " & CType(up("Msg"), Byte()).Length & " bytes of mail received " & CDate(up("ReceivedAt")).ToString("g") & ".</p>")
    End Function

    ''' <summary>Signs in with a single-use SSO token.</summary>
    Private Function SignInPage(store As Store, csid As String) As String
        SyncLock store
            Dim tok = store.T("SsoTokens").AsEnumerable().FirstOrDefault(Function(r) r("Token").ToString() = csid)
            If tok Is Nothing OrElse CBool(tok("Used")) OrElse CDate(tok("ExpiresAt")) < Now Then Return Page("Sign in", "<p>Please sign in.</p>")
            tok("Used") = True
            store.Save()
            Dim u = store.T("Users").AsEnumerable().First(Function(r) CInt(r("Userid")) = CInt(tok("Userid")))
            Return Page("Summary", "<p>Signed in as " & WebUtility.HtmlEncode(u("FirstName").ToString() & " " & u("LastName").ToString()) & ".</p>")
        End SyncLock
    End Function
End Module
