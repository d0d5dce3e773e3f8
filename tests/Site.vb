Imports System.Net
Imports System.Net.Sockets
Imports Mono.Data.Sqlite

''' <summary>
''' The built web root served as the README serves it (host.sh: Mono's FastCGI server behind
''' nginx on 127.0.0.1), from a copy in a temp folder with its own database: the shipped schema
''' plus the tests' data (tests/data.sql), laid anew before each test.
''' </summary>
Public Class Site
    Implements IDisposable

    ''' <summary>
    ''' Two folders up from the test assembly's folder, so the build output must sit exactly two
    ''' levels below the repository root for src, tests and host.sh to be found.
    ''' </summary>
    Public Shared ReadOnly RepoRoot As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Site).Assembly.Location), "..", ".."))
    ''' <summary>
    ''' A new folder for each Site, so separate runs never share files or a database.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "addpermissions-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly BaseUrl As String
    Private ReadOnly host As Process

    Public Sub New()
        Dim src As String = Path.Combine(RepoRoot, "src")
        For Each folder As String In {"bin", "images", "App_Data"}
            For Each file As String In Directory.GetFiles(Path.Combine(src, folder))
                ' Existing .db files are skipped so the database is always built fresh from
                ' schema.sql. Only files at the top of each folder are copied, not subfolders.
                If Not file.EndsWith(".db") Then
                    ' A folder is created only when it has at least one file to copy. App_Data
                    ' gets created because schema.sql lives there.
                    Directory.CreateDirectory(Path.Combine(Root, folder))
                    IO.File.Copy(file, Path.Combine(Root, folder, Path.GetFileName(file)))
                End If
            Next
        Next
        IO.File.Copy(Path.Combine(src, "Web.config"), Path.Combine(Root, "Web.config"))
        IO.File.Copy(Path.Combine(src, "PrecompiledApp.config"), Path.Combine(Root, "PrecompiledApp.config"))
        ' Opening the connection creates passwordstate.db in the copied App_Data. The schema is
        ' applied once, and Reset then loads the test rows.
        Execute(IO.File.ReadAllText(Path.Combine(src, "App_Data", "schema.sql")))
        Reset()

        ' Port 0 lets the OS choose a free port. The listener is stopped at once so host.sh can
        ' bind that port.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        BaseUrl = "http://127.0.0.1:" & port
        host = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(RepoRoot, "host.sh") & """ """ & Root & """ " & port) With {.UseShellExecute = False})

        ' The first request compiles and starts the application, which takes a while under Mono.
        Dim started As DateTime = DateTime.Now
        Do
            Threading.Thread.Sleep(1000)
            Try
                ' The app counts as ready when a static file returns 200 and the page answers
                ' below 500. A WebException, such as a refused connection, just means it is not up
                ' yet. After 120 seconds the loop gives up without throwing.
                If New Browser(Me).Open("/images/spacer.gif").Status = 200 AndAlso New Browser(Me).Open("/passwords/shared/addpermissions.aspx?PasswordListID=1&NavFrom=PasswordLists").Status < 500 Then Exit Do
            Catch ex As WebException
            End Try
        Loop While DateTime.Now - started < TimeSpan.FromSeconds(120)
    End Sub

    ''' <summary>The tests' own data, laid anew: data.sql empties every table first.</summary>
    Public Sub Reset()
        Execute(IO.File.ReadAllText(Path.Combine(RepoRoot, "tests", "data.sql")))
    End Sub

    Public Sub Execute(ByVal sql As String, ParamArray values As Object())
        Using command As SqliteCommand = NewCommand(sql, values)
            command.ExecuteNonQuery()
            ' Each call opens its own connection in NewCommand, so it is closed here.
            command.Connection.Dispose()
        End Using
    End Sub

    Public Function Query(ByVal sql As String, ParamArray values As Object()) As DataTable
        Using command As SqliteCommand = NewCommand(sql, values)
            Dim table As New DataTable()
            ' Load reads every row before the connection is closed below.
            table.Load(command.ExecuteReader())
            command.Connection.Dispose()
            Return table
        End Using
    End Function

    Private Function NewCommand(ByVal sql As String, ByVal values As Object()) As SqliteCommand
        Dim connection As New SqliteConnection("Data Source=" & Path.Combine(Root, "App_Data", "passwordstate.db"))
        connection.Open()
        Dim result As New SqliteCommand(sql, connection)
        For i As Integer = 0 To values.Length - 1
            ' Values bind to @p0, @p1 and so on, in argument order.
            result.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Signals the bash process started by host.sh, then waits up to ten seconds before
        ' deleting the copy and its database.
        Process.Start("kill", host.Id.ToString()).WaitForExit()
        host.WaitForExit(10000)
        Directory.Delete(Root, True)
    End Sub

End Class

''' <summary>
''' xUnit creates one Site for all test classes in the "site" collection and disposes it after they
''' finish.
''' </summary>
<CollectionDefinition("site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class
