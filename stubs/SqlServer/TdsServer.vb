' Stand-in for SQL Server for this project's programs (runs here because SQL Server can't be had).
' TdsServer listens on 127.0.0.1 for SqlClient connections (TDS protocol) and keeps each database as a
' SQLite file <name>.db in the data folder.

''' <summary>A small TDS server over SQLite files. One thread per client connection.</summary>
Public Class TdsServer
    Private ReadOnly dataFolder As String
    Private ReadOnly logins As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly schemas As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly clients As New List(Of TcpClient)
    Private ReadOnly createLock As New Object
    Private listener As TcpListener

    Public Sub New(dataFolder As String)
        Me.dataFolder = Path.GetFullPath(dataFolder)
        Directory.CreateDirectory(Me.dataFolder)
    End Sub

    Public Sub AddLogin(user As String, password As String)
        logins(user) = password
    End Sub

    ''' <summary>The script (T-SQL, batches split by GO lines) is run into the database when it is first created.</summary>
    Public Sub AddSchema(database As String, scriptPath As String)
        schemas(database) = Path.GetFullPath(scriptPath)
    End Sub

    ''' <summary>Listens on 127.0.0.1; port 0 picks a free port. Returns the port.</summary>
    Public Function Start(port As Integer) As Integer
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True, .Name = "TdsServer accept"}
        t.Start(listener)
        Return CType(listener.LocalEndpoint, IPEndPoint).Port
    End Function

    Public Sub [Stop]()
        If listener IsNot Nothing Then listener.Stop()
        SyncLock clients
            For Each c In clients
                c.Close()
            Next
            clients.Clear()
        End SyncLock
    End Sub

    Private Sub AcceptLoop(state As Object)
        Dim l = CType(state, TcpListener)
        Do
            Dim client As TcpClient
            Try
                client = l.AcceptTcpClient()
            Catch ex As Exception
                Return ' stopped
            End Try
            client.NoDelay = True
            SyncLock clients
                clients.Add(client)
            End SyncLock
            Dim t As New Thread(Sub()
                                    Try
                                        Dim conn As New TdsConnection(Me, client)
                                        conn.Serve()
                                    Finally
                                        SyncLock clients
                                            clients.Remove(client)
                                        End SyncLock
                                        client.Close()
                                    End Try
                                End Sub) With {.IsBackground = True, .Name = "TdsServer client"}
            t.Start()
        Loop
    End Sub

    Friend Function CheckLogin(user As String, password As String) As Boolean
        Dim pwd As String = Nothing
        Return logins.TryGetValue(user, pwd) AndAlso pwd = password
    End Function

    ''' <summary>Opens the database's SQLite file, creating it (and running its schema script) on first use.</summary>
    Friend Function OpenDatabase(name As String) As SqliteConnection
        SyncLock createLock
            Dim file = Directory.GetFiles(dataFolder, "*.db").FirstOrDefault(
                Function(f) String.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase))
            Dim isNew = file Is Nothing
            ' A database name with no file here is made as a new SQLite file, and gets its schema
            ' script if one was added, where SQL Server refuses to open a database that does not
            ' exist.
            If isNew Then file = Path.Combine(dataFolder, name & ".db")
            ' WAL: readers go on while another connection writes. (Mono.Data.Sqlite sets the journal mode
            ' from the connection string on every open.)
            Dim con As New SqliteConnection("Data Source=" & file & ";Journal Mode=WAL")
            Try
                con.Open()
            Catch ex As SqliteException
                Throw New TdsError(4060, 11, ex.Message)
            End Try
            Using cmd = con.CreateCommand()
                ' The sysobjects and syscolumns here are temporary views made anew on each open.
                ' They list only tables (xtype U) and views (V), with ids taken from rowid and
                ' with column names alone. SQL Server's lists also hold procedures, constraints
                ' and other objects, and have many more columns.
                cmd.CommandText =
                    "PRAGMA foreign_keys=ON; PRAGMA busy_timeout=30000;" &
                    "CREATE TABLE IF NOT EXISTS __procedures(name TEXT PRIMARY KEY COLLATE NOCASE, definition TEXT);" &
                    "CREATE TEMP VIEW sysobjects AS SELECT CAST(rowid AS INTEGER) AS id, name," &
                    " CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS xtype FROM main.sqlite_master" &
                    " WHERE type IN ('table','view') AND name NOT LIKE 'sqlite!_%' ESCAPE '!' AND name NOT LIKE '!_!_%' ESCAPE '!';" &
                    "CREATE TEMP VIEW syscolumns AS SELECT o.id AS id, c.name AS name FROM sysobjects o, pragma_table_info(o.name) c;"
                cmd.ExecuteNonQuery()
            End Using
            Dim script As String = Nothing
            If isNew AndAlso schemas.TryGetValue(name, script) Then
                Try
                    Dim runner As New SqlRunner(con, name)
                    runner.Execute("BEGIN")
                    Dim n = 0
                    For Each batch In Regex.Split(IO.File.ReadAllText(script), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                        n += 1
                        Try
                            runner.RunText(batch, New Dictionary(Of String, Object), New TdsWriter(), TdsWriter.DONE)
                        Catch ex As TdsError
                            Throw New TdsError(ex.Number, ex.Severity, $"{Path.GetFileName(script)} batch {n}: {ex.Message}")
                        End Try
                    Next
                    runner.Execute("COMMIT")
                Catch ex As TdsError
                    con.Close()
                    For Each f In {file, file & "-wal", file & "-shm"}
                        IO.File.Delete(f)
                    Next
                    Console.Error.WriteLine("SqlServer stand-in: schema for " & name & " failed: " & ex.Message)
                    Throw
                End Try
            End If
            Return con
        End SyncLock
    End Function
End Class

''' <summary>Command line: SqlServer.exe --port 1433 --data folder --login sa:pwd [--login u:p …] [--schema CRM=path.sql …]</summary>
Public Module Program
    Public Sub Main(args As String())
        Dim port = 1433, data = "data"
        Dim loginList As New List(Of String), schemaList As New List(Of String)
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = Integer.Parse(args(i + 1))
                Case "--data" : data = args(i + 1)
                Case "--login" : loginList.Add(args(i + 1))
                Case "--schema" : schemaList.Add(args(i + 1))
                Case Else
                    Console.Error.WriteLine("usage: SqlServer.exe --port 1433 --data <folder> --login sa:<password> [--login user:pwd …] [--schema CRM=<file.sql> …]")
                    Environment.Exit(2)
            End Select
        Next
        Dim server As New TdsServer(data)
        For Each l In loginList
            Dim p = l.IndexOf(":"c)
            server.AddLogin(l.Substring(0, p), l.Substring(p + 1))
        Next
        For Each s In schemaList
            Dim p = s.IndexOf("="c)
            server.AddSchema(s.Substring(0, p), s.Substring(p + 1))
        Next
        Try
            port = server.Start(port)
        Catch ex As SocketException
            Console.Error.WriteLine("SqlServer stand-in: cannot listen on 127.0.0.1:" & port & ": " & ex.Message)
            Environment.Exit(1)
        End Try
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:" & port & ", data in " & Path.GetFullPath(data))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
