Imports System.Configuration
Imports System.IO
Imports System.Web
Imports Mono.Data.Sqlite

Namespace Passwordstate

    ''' <summary>
    ''' The SQLite database named by the "Passwordstate" connection string. Values are passed as
    ''' parameters @p0, @p1, ... in the order given. A missing database file is created from
    ''' App_Data/schema.sql before the first query.
    ''' </summary>
    Friend Class Database

        ''' <summary>
        ''' Each call opens its own connection through OpenConnection and disposes the adapter,
        ''' command and connection on the way out. The filled DataTable holds its rows apart from
        ''' the connection, so callers read it after the connection is closed.
        ''' </summary>
        Friend Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable

            Dim dt As New DataTable
            Using conn As SqliteConnection = OpenConnection()
                Using cmd As SqliteCommand = NewCommand(conn, sql, values)
                    Using da As New SqliteDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt

        End Function

        ''' <summary>
        ''' Runs a statement that returns no rows, on its own connection. The affected-row count is
        ''' dropped, so a DELETE or UPDATE that matches nothing looks the same to the caller as one
        ''' that does.
        ''' </summary>
        Friend Shared Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)

            Using conn As SqliteConnection = OpenConnection()
                Using cmd As SqliteCommand = NewCommand(conn, sql, values)
                    cmd.ExecuteNonQuery()
                End Using
            End Using

        End Sub

        ''' <summary>
        ''' Nothing or "" becomes NULL.
        ''' </summary>
        Friend Shared Function NullIfEmpty(ByVal value As Object) As Object

            ' Only Nothing and values whose text is empty become NULL. NullIfEmpty("") gives
            ' DBNull.Value, while " " and 0 come back unchanged.
            If value Is Nothing OrElse value.ToString() = "" Then
                Return DBNull.Value
            End If
            Return value

        End Function

        ''' <summary>
        ''' An expiry date as the page passes it: "" (no expiry) becomes NULL, else the date.
        ''' </summary>
        Friend Shared Function DateOrNull(ByVal value As String) As Object

            ' In VB a Nothing string also equals "" here, so it becomes NULL too. Any other text
            ' goes through CDate, which reads it in the current culture and throws
            ' InvalidCastException when it is not a date.
            If value = "" Then
                Return DBNull.Value
            End If
            Return CDate(value)

        End Function

        Private Shared Function NewCommand(ByVal conn As SqliteConnection, ByVal sql As String, ByVal values() As Object) As SqliteCommand

            Dim cmd As New SqliteCommand(sql, conn)
            ' Parameter names come from positions, so values(0) is @p0 and values(3) is @p3. The
            ' SQL's placeholders must follow the argument order, and a value the SQL never names
            ' is still added.
            For i As Integer = 0 To values.Length - 1
                If values(i) Is Nothing Then
                    cmd.Parameters.AddWithValue("@p" & i, DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                End If
            Next
            Return cmd

        End Function

        Private Shared Function OpenConnection() As SqliteConnection

            Dim appData As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
            Dim connectionString As String = ConfigurationManager.ConnectionStrings("Passwordstate").ConnectionString
            ' |DataDirectory| is replaced with the App_Data path plus a separator, so a Data
            ' Source of |DataDirectory|x.db points at App_Data/x.db.
            connectionString = connectionString.Replace("|DataDirectory|", appData & Path.DirectorySeparatorChar)

            Dim dbFile As String = New SqliteConnectionStringBuilder(connectionString).DataSource
            ' The file is checked before Open, because opening SQLite on a missing file creates it
            ' empty, and the schema would then never run.
            Dim isNew As Boolean = Not File.Exists(dbFile)

            Dim conn As New SqliteConnection(connectionString)
            conn.Open()
            If isNew Then
                ' The whole schema.sql text runs as one command on the new connection. An error in
                ' it throws out of OpenConnection before the caller's own SQL runs.
                Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(appData, "schema.sql")), conn)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            Return conn

        End Function

    End Class

End Namespace
