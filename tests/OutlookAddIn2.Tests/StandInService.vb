Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The stand-in service, started once for all tests on a free port with a fresh copy of its seed,
''' over https with a localhost certificate that Mono trusts; stopped when the tests end.
''' </summary>
Friend Module StandInService
    Private _url As String
    Private proc As Process
    Public DataDir As String

    Private ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))

    Private Sub Run(exe As String, args As String, dir As String)
        Dim p = Process.Start(New ProcessStartInfo(exe, args) With {.WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        p.StandardOutput.ReadToEnd()
        p.WaitForExit()
    End Sub

    ''' <summary>The site's root URL (https://localhost:port).</summary>
    Public ReadOnly Property Url As String
        Get
            If _url Is Nothing Then Start()
            Return _url
        End Get
    End Property

    Private Sub Start()
        Dim certDir = Path.Combine(Path.GetTempPath(), "cs-outlook2019-cert")
        If Not File.Exists(Path.Combine(certDir, "key.pem")) Then
            Directory.CreateDirectory(certDir)
            Run("openssl", "req -x509 -newkey rsa:2048 -nodes -keyout key.pem -out cert.pem -days 3650 -subj /CN=localhost -addext subjectAltName=DNS:localhost,IP:127.0.0.1", certDir)
        End If
        Run("cert-sync", "--user cert.pem", certDir)
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        DataDir = Path.Combine(Mailbox, "site-data")
        Dim dll = Path.Combine(Root, "stubs", "CS_Outlook2019", "bin", "Debug", "net10.0", "CS_Outlook2019.dll")
        Dim psi As New ProcessStartInfo("dotnet", """" & dll & """ """ & DataDir & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Path.GetDirectoryName(dll)}
        psi.EnvironmentVariables("ASPNETCORE_Kestrel__Certificates__Default__Path") = Path.Combine(certDir, "cert.pem")
        psi.EnvironmentVariables("ASPNETCORE_Kestrel__Certificates__Default__KeyPath") = Path.Combine(certDir, "key.pem")
        proc = Process.Start(psi)
        Do
            Dim line = proc.StandardOutput.ReadLine()
            If line Is Nothing Then Throw New InvalidOperationException("The stand-in service did not start.")
            If line.Contains("Application started") Then Exit Do
        Loop
        _url = "https://localhost:" & port
    End Sub

    ''' <summary>Stops the service (at the end of the tests).</summary>
    Public Sub [Stop]()
        If proc IsNot Nothing AndAlso Not proc.HasExited Then proc.Kill()
    End Sub

    ''' <summary>The add-in's own client, pointed at the stand-in.</summary>
    Public Function Client() As OutlookAddIn2.CS_WebService.CS_Outlook2019
        Return New OutlookAddIn2.CS_WebService.CS_Outlook2019 With {.Url = Url & "/CS_Outlook2019.asmx"}
    End Function

    ''' <summary>A table of the service's data as it is kept now.</summary>
    Public Function Data(table As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(DataDir, "data.xml"), XmlReadMode.ReadSchema)
        Return ds.Tables(table)
    End Function

    ''' <summary>Points the add-in's primary site at the stand-in, as the seed user.</summary>
    Public Sub UseSite()
        Settings().WebsiteURL = Url
        Settings().UserName = "jsmith"
        Settings().Password = "Closing#1"
        Settings().passencrypted = False
        Settings().WebsiteURL2 = ""
        Settings().WebsiteName = "Springfield Title"
    End Sub
End Module

''' <summary>All test classes share one collection, so the service stops when it ends.</summary>
<CollectionDefinition("AddIn")>
Public Class AddInCollection
    Implements ICollectionFixture(Of ServiceLifetime)
End Class

Public Class ServiceLifetime
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        StandInService.Stop()
    End Sub
End Class
