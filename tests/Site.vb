''' <summary>
''' A copy of the built site with its own database, served on free ports by host/start the README's
''' way, with the sign-in stand-in's settings given.
''' </summary>
Public Class Site
    Implements IDisposable

    ''' <summary>
    ''' A unique temporary folder per Site keeps the three sites from sharing files or a database.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "addomains-test-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As Process

    Public ReadOnly Property Url As String

    Public Sub New(userID As String, passiveNode As Boolean, <CallerFilePath> Optional here As String = "")
        ' CallerFilePath gives this source file's path, and two parent steps lead from
        ' tests/Site.vb to the repository root.
        Dim repository As String = Path.GetDirectoryName(Path.GetDirectoryName(here))
        Dim source As String = Path.Combine(repository, "src")
        ' Database files are skipped, so each copy starts without one and its first request
        ' creates it.
        For Each file In Directory.GetFiles(source, "*", SearchOption.AllDirectories).Where(Function(f) Not f.EndsWith(".db"))
            ' Cutting only the source prefix keeps the leading separator and the relative path
            ' under root.
            Dim copy As String = root & file.Substring(source.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(copy))
            IO.File.Copy(file, copy)
        Next
        Dim config As XDocument = XDocument.Load(Path.Combine(root, "web.config"))
        ' web.config must already contain add entries keyed UserID and PassiveNode, or First
        ' throws.
        config...<appSettings>.<add>.First(Function(a) a.@key = "UserID").@value = userID
        config...<appSettings>.<add>.First(Function(a) a.@key = "PassiveNode").@value = passiveNode.ToString()
        config.Save(Path.Combine(root, "web.config"))

        Dim port As Integer = FreePort()
        Url = "http://127.0.0.1:" & port
        ' In bash, $0 is the start script and $1 is root; the log written there is read if startup
        ' times out. exec makes the script replace bash, so server.Id is the script's own process.
        Dim start As New ProcessStartInfo("bash", "-c 'exec ""$0"" > ""$1""/start.log 2>&1' " & Path.Combine(repository, "host", "start") & " " & root) With {.UseShellExecute = False}
        start.EnvironmentVariables("PORT") = CStr(port)
        start.EnvironmentVariables("FASTCGI_PORT") = CStr(FreePort())
        start.EnvironmentVariables("SITE") = root
        start.EnvironmentVariables("BUILD") = "no"
        server = Process.Start(start)
    End Sub

    ''' <summary>Waits until the site answers (its first request creates the database).</summary>
    Public Sub WaitUntilReady()
        Using client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
            ' 120 tries at 500 ms each allow about a minute. Any status but BadGateway counts as
            ' ready, including redirects, and connection errors surface as AggregateException from
            ' Result and are retried.
            For attempt = 1 To 120
                Try
                    If client.GetAsync(Url & Browser.PagePath).Result.StatusCode <> HttpStatusCode.BadGateway Then Return
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
        Throw New TimeoutException("The site did not start: " & IO.File.ReadAllText(Path.Combine(root, "start.log")))
    End Sub

    ''' <summary>Runs sql on the site's database with the values as @p0, @p1, ...</summary>
    Public Function Sql(statement As String, ParamArray values() As Object) As DataTable
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(root, "App_Data", "site.db")),
              command As New SqliteCommand(statement, connection)
            ' Values bind in order, so the first becomes @p0, the second @p1, and so on.
            For index = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & index, values(index))
            Next
            connection.Open()
            Dim rows As New DataTable
            rows.Load(command.ExecuteReader())
            Return rows
        End Using
    End Function

    ''' <summary>Empties the database but for the security-admin role of the user "admin".</summary>
    Public Sub Reset()
        ' Every Reset leaves exactly one role row, admin's, in SecurityAdminRoles.
        Sql("DELETE FROM ADDomains; DELETE FROM GridSettings; DELETE FROM SecurityAdminRoles; " &
            "INSERT INTO SecurityAdminRoles (UserID, RoleName) VALUES ('admin', 'PR Active Directory Domains')")
    End Sub

    ''' <summary>Stores a domain and gives its ADDomainID.</summary>
    Public Function AddDomain(netBIOS As String, fqdn As String) As Long
        Return Sql("INSERT INTO ADDomains (ADDomainNetBIOS, FQDN, ADDomainLDAP, PAReadUserID) VALUES (@p0, @p1, @p2, @p3); SELECT last_insert_rowid()",
                   netBIOS, fqdn, "LDAP://DC=" & fqdn.Replace(".", ",DC="), netBIOS & "\reader").Rows(0)(0)
    End Function

    Private Shared Function FreePort() As Integer
        ' Port 0 makes the system choose an unused port, which is read back before the listener is
        ' released.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The script is sent SIGTERM and given up to 20 seconds to exit before its folder is
        ' deleted.
        Process.Start("kill", "-TERM " & server.Id).WaitForExit()
        server.WaitForExit(20000)
        Directory.Delete(root, True)
    End Sub

End Class

''' <summary>The sites the tests use: a security admin's, a passive node's, and one where nobody is signed in.</summary>
Public Class Sites
    Implements IDisposable

    Public ReadOnly Admin As New Site("admin", False)
    Public ReadOnly PassiveNode As New Site("admin", True)
    ''' <summary>
    ''' An empty UserID makes this the site where nobody is signed in.
    ''' </summary>
    Public ReadOnly NoUser As New Site("", False)

    Public Sub New()
        ' Sites start together in their constructors and are all awaited here before any test
        ' runs.
        For Each site In {Admin, PassiveNode, NoUser}
            site.WaitUntilReady()
        Next
        ' Only PassiveNode is reset here; Admin is reset by every PageTests constructor, and
        ' NoUser is never reset.
        PassiveNode.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each site In {Admin, PassiveNode, NoUser}
            site.Dispose()
        Next
    End Sub

End Class
