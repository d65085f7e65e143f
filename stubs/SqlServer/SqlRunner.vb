' Stand-in for SQL Server for this project's programs (runs here because SQL Server can't be had).
' SqlRunner runs a client's SQL batches, stored procedures and sp_executesql calls against its SQLite
' database and writes the results as TDS tokens.

Friend Class SqlRunner
    Implements IDisposable

    Private ReadOnly db As SqliteConnection
    Private ReadOnly dbName As String
    Private noCount As Boolean
    Private inTransaction As Boolean
    Private returnStatus As Integer

    Public Sub New(db As SqliteConnection, dbName As String)
        Me.db = db : Me.dbName = dbName
    End Sub

    ' ---- requests ----

    Public Sub Batch(sql As String, w As TdsWriter)
        Try
            RunText(sql, NewParams(), w, TdsWriter.DONE)
        Catch ex As Exception When Not TypeOf ex Is ThreadAbortException
            ReportError(ex, w, TdsWriter.DONE, "")
        End Try
    End Sub

    ''' <summary>An RPC: sp_executesql (ProcID 10 or by name) or a stored procedure by name.</summary>
    Public Sub Rpc(name As String, procId As Integer, args As List(Of KeyValuePair(Of String, Object)), w As TdsWriter)
        Try
            If procId = 10 OrElse String.Equals(name, "sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Dim params = NewParams()
                ' The @params declarations are skipped, so values are bound with their client
                ' types and are not converted to the declared types as SQL Server does.
                For Each a In args.Skip(2) ' @stmt, @params (declarations), then the values
                    params(a.Key.TrimStart("@"c)) = a.Value
                Next
                Dim saved = noCount
                Try
                    RunText(CStr(args(0).Value), params, w, TdsWriter.DONEINPROC)
                Finally
                    noCount = saved
                End Try
                w.ReturnStatus(0)
                w.WriteDone(TdsWriter.DONEPROC, 0, TdsWriter.CMD_EXEC, 0)
            ElseIf name Is Nothing Then
                ' Only ProcID 10 is known here; SQL Server also runs the other numbered system
                ' procedures, such as sp_prepare (11) and sp_execute (12), which this stub
                ' rejects.
                Throw New TdsError(2812, 16, $"Could not find stored procedure with id {procId}.")
            Else
                RunProc(name, args, w, TdsWriter.DONEPROC)
            End If
        Catch ex As Exception When Not TypeOf ex Is ThreadAbortException
            ReportError(ex, w, TdsWriter.DONEPROC, If(name, "sp_executesql"))
        End Try
    End Sub

    Public Sub Begin()
        ' A second Begin before Commit or Rollback fails in SQLite, whereas SQL Server nests the
        ' transaction and raises @@TRANCOUNT.
        Execute("BEGIN IMMEDIATE")
        inTransaction = True
    End Sub
    Public Sub Commit()
        Execute("COMMIT")
        inTransaction = False
    End Sub
    Public Sub Rollback()
        Execute("ROLLBACK")
        inTransaction = False
    End Sub

    ''' <summary>The reset-connection bit (pooled connection reused): open transaction rolled back, options reset.</summary>
    Public Sub Reset(rollbackTransaction As Boolean)
        If rollbackTransaction AndAlso inTransaction Then Rollback()
        noCount = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If inTransaction Then Rollback()
        db.Close()
    End Sub

    Public Sub Execute(sql As String)
        Try
            Using cmd = db.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As SqliteException
            Throw ToTdsError(ex, "")
        End Try
    End Sub

    Friend Sub ReportError(ex As Exception, w As TdsWriter, token As Byte, proc As String)
        Dim e = ToTdsError(ex, "")
        If Not TypeOf ex Is TdsError AndAlso Not TypeOf ex Is SqliteException Then Console.Error.WriteLine("SqlServer stand-in: " & ex.ToString())
        w.ErrorToken(e.Number, e.State, e.Severity, e.Message, proc)
        w.WriteDone(token, TdsWriter.DONE_ERROR, 0, 0)
    End Sub

    ' ---- statements ----

    Private Shared Function NewParams() As Dictionary(Of String, Object)
        Return New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>Runs T-SQL text; each statement ends with a done token of the given kind.</summary>
    Public Sub RunText(sql As String, params As Dictionary(Of String, Object), w As TdsWriter, token As Byte)
        Dim literals As New List(Of String)
        RunMasked(TSql.Mask(sql, literals), literals, params, w, token)
    End Sub

    ''' <summary>Returns False when a RETURN statement ended the text.</summary>
    Private Function RunMasked(masked As String, literals As List(Of String), params As Dictionary(Of String, Object), w As TdsWriter, token As Byte) As Boolean
        If TSql.IsCreateProcedure(masked) Then ' CREATE PROCEDURE takes the whole batch
            CreateProcedure(masked, literals)
            w.WriteDone(token, 0, 0, 0)
            Return True
        End If
        For Each statement In TSql.SplitStatements(masked)
            If Not RunStatement(statement, literals, params, w, token) Then Return False
        Next
        Return True
    End Function

    Private Function RunStatement(statement As String, literals As List(Of String), params As Dictionary(Of String, Object), w As TdsWriter, token As Byte) As Boolean
        Dim word = TSql.FirstWord(statement).ToUpperInvariant()
        Select Case word
            Case "SET" ' SET NOCOUNT ON/OFF is kept; other SET options are accepted and ignored
                Dim m = Regex.Match(statement, "^\s*SET\s+NOCOUNT\s+(ON|OFF)\b", RegexOptions.IgnoreCase)
                If m.Success Then noCount = m.Groups(1).Value.ToUpperInvariant() = "ON"
                Return True
            Case "EXEC", "EXECUTE"
                Exec(statement, literals, params, w, token)
                Return True
            Case "RETURN"
                Dim expr = statement.Trim().Substring(6).Trim()
                returnStatus = If(expr = "", 0, CInt(Eval(expr, literals, params)))
                Return False
        End Select
        Dim masked = TSql.Translate(statement)
        Try
            Using cmd = db.CreateCommand()
                cmd.CommandText = TSql.Unmask(masked, literals)
                Bind(cmd, masked, params)
                Using r = cmd.ExecuteReader()
                    If r.FieldCount > 0 Then
                        Dim n = WriteResult(r, w)
                        w.WriteDone(token, If(noCount, 0, TdsWriter.DONE_COUNT), TdsWriter.CMD_SELECT, n)
                    Else
                        Dim curCmd = If(word = "INSERT", TdsWriter.CMD_INSERT, If(word = "UPDATE", TdsWriter.CMD_UPDATE, If(word = "DELETE", TdsWriter.CMD_DELETE, 0)))
                        Dim counted = curCmd <> 0 AndAlso Not noCount
                        w.WriteDone(token, If(counted, TdsWriter.DONE_COUNT, 0), curCmd, If(counted, r.RecordsAffected, 0))
                    End If
                End Using
            End Using
        Catch ex As SqliteException
            Throw ToTdsError(ex, word)
        End Try
        Return True
    End Function

    ''' <summary>Binds every @name the statement uses from the call's parameters (names case-insensitive).</summary>
    Private Shared Sub Bind(cmd As SqliteCommand, masked As String, params As Dictionary(Of String, Object))
        Dim seen As New HashSet(Of String)
        For Each m As Match In Regex.Matches(masked, "(?<![@\w])@(\w+)")
            Dim name = m.Groups(1).Value
            If Not seen.Add(name) Then Continue For
            Dim v As Object = Nothing
            If Not params.TryGetValue(name, v) Then Throw New TdsError(137, 15, $"Must declare the scalar variable ""@{name}"".")
            If TypeOf v Is Date Then v = TdsWriter.Canonical(CDate(v))
            ' Decimals are bound as Double, so values with more than about 15 significant digits
            ' lose precision, unlike SQL Server's exact decimal and money.
            If TypeOf v Is Decimal Then v = CDbl(v)
            cmd.Parameters.Add(New SqliteParameter("@" & name, v))
        Next
    End Sub

    ''' <summary>COLMETADATA and ROWs for a result; returns the row count.</summary>
    Private Shared Function WriteResult(r As SqliteDataReader, w As TdsWriter) As Integer
        Dim n = r.FieldCount
        Dim names(n - 1) As String, declared(n - 1) As String
        For i = 0 To n - 1
            names(i) = r.GetName(i)
            declared(i) = r.GetDataTypeName(i)
        Next
        Dim rows As New List(Of Object())
        While r.Read()
            Dim row(n - 1) As Object
            For i = 0 To n - 1
                Try
                    row(i) = r.GetValue(i)
                Catch ex As FormatException
                    row(i) = "" ' e.g. '' kept in a datetime column: read as SQL Server would have stored it
                End Try
            Next
            rows.Add(row)
        End While
        Dim cols(n - 1) As ColType
        For i = 0 To n - 1
            Dim c = i
            cols(i) = ColType.Choose(declared(i), rows.Select(Function(x) x(c)).ToList())
            For Each row In rows
                row(i) = cols(i).Normalize(row(i))
            Next
        Next
        w.ColMetadata(cols, names)
        For Each row In rows
            w.Row(cols, row)
        Next
        Return rows.Count
    End Function

    Private Function Eval(expr As String, literals As List(Of String), params As Dictionary(Of String, Object)) As Object
        Dim masked = TSql.Translate("SELECT " & expr)
        Try
            Using cmd = db.CreateCommand()
                cmd.CommandText = TSql.Unmask(masked, literals)
                Bind(cmd, masked, params)
                Return If(cmd.ExecuteScalar(), DBNull.Value)
            End Using
        Catch ex As SqliteException
            Throw ToTdsError(ex, "SELECT")
        End Try
    End Function

    ' ---- stored procedures ----

    Private Sub CreateProcedure(masked As String, literals As List(Of String))
        Dim def = TSql.ParseProcedure(masked, literals)
        Try
            Using cmd = db.CreateCommand()
                cmd.CommandText = "INSERT INTO __procedures(name, definition) VALUES (@n, @d)"
                cmd.Parameters.Add(New SqliteParameter("@n", def.Name))
                cmd.Parameters.Add(New SqliteParameter("@d", TSql.Unmask(masked, literals)))
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As SqliteException
            Throw New TdsError(2714, 16, $"There is already an object named '{def.Name}' in the database.")
        End Try
    End Sub

    ''' <summary>EXEC[UTE] name [@p =] value, … (values are expressions, evaluated first).</summary>
    Private Sub Exec(statement As String, literals As List(Of String), params As Dictionary(Of String, Object), w As TdsWriter, token As Byte)
        Dim m = Regex.Match(statement, "^\s*EXEC(?:UTE)?\s+(?<name>[^\s,]+)(?<args>.*)$", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
        Dim args As New List(Of KeyValuePair(Of String, Object))
        For Each a In TSql.SplitTopLevel(m.Groups("args").Value, ","c)
            If a.Trim() = "" Then Continue For
            ' OUT and OUTPUT are dropped: the procedure gets the value but nothing is sent back,
            ' whereas SQL Server returns output parameters to the caller.
            Dim named = Regex.Match(a, "^\s*@(\w+)\s*=\s*(.*?)\s*(?:\bOUT(?:PUT)?\s*)?$", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            If named.Success Then
                args.Add(New KeyValuePair(Of String, Object)(named.Groups(1).Value, Eval(named.Groups(2).Value, literals, params)))
            Else
                args.Add(New KeyValuePair(Of String, Object)("", Eval(a, literals, params)))
            End If
        Next
        RunProc(TSql.Unmask(m.Groups("name").Value, literals), args, w, If(token = TdsWriter.DONE, TdsWriter.DONEPROC, TdsWriter.DONEINPROC))
    End Sub

    ''' <summary>Runs a stored procedure's body with its parameters (named or positional; defaults; declared types).</summary>
    Private Sub RunProc(name As String, args As List(Of KeyValuePair(Of String, Object)), w As TdsWriter, endToken As Byte)
        Dim def = LoadProc(TSql.PlainName(name))
        Dim values = NewParams()
        Dim position = 0
        For Each a In args
            If a.Key = "" Then
                If position >= def.Params.Count Then Throw New TdsError(8144, 16, $"Procedure or function {def.Name} has too many arguments specified.")
                values(def.Params(position).Name) = a.Value
                position += 1
            Else
                Dim p = def.Params.FirstOrDefault(Function(x) x.Name.Equals(a.Key.TrimStart("@"c), StringComparison.OrdinalIgnoreCase))
                If p Is Nothing Then Throw New TdsError(8145, 16, $"{a.Key} is not a parameter for procedure {def.Name}.")
                values(p.Name) = a.Value
            End If
        Next
        For Each p In def.Params
            If values.ContainsKey(p.Name) Then
                values(p.Name) = ToParamType(values(p.Name), p.Type)
            ElseIf p.DefaultExpr IsNot Nothing Then
                values(p.Name) = ToParamType(Eval(p.DefaultExpr, def.Literals, values), p.Type)
            Else
                Throw New TdsError(201, 16, $"Procedure or function '{def.Name}' expects parameter '@{p.Name}', which was not supplied.")
            End If
        Next
        Dim saved = noCount
        returnStatus = 0
        Try
            RunMasked(def.Body, def.Literals, values, w, TdsWriter.DONEINPROC)
        Finally
            noCount = saved
        End Try
        w.ReturnStatus(returnStatus)
        w.WriteDone(endToken, 0, TdsWriter.CMD_EXEC, 0)
    End Sub

    Private Function LoadProc(name As String) As ProcDef
        Dim text As Object
        Using cmd = db.CreateCommand()
            cmd.CommandText = "SELECT definition FROM __procedures WHERE name = @n"
            cmd.Parameters.Add(New SqliteParameter("@n", name))
            text = cmd.ExecuteScalar()
        End Using
        If text Is Nothing Then Throw New TdsError(2812, 16, $"Could not find stored procedure '{name}'.")
        Dim literals As New List(Of String)
        Return TSql.ParseProcedure(TSql.Mask(CStr(text), literals), literals)
    End Function

    ''' <summary>A value converted to a parameter's declared type, as SQL Server converts it on the call.</summary>
    Private Shared Function ToParamType(v As Object, type As String) As Object
        If IsDBNull(v) Then Return v
        Dim inv = CultureInfo.InvariantCulture
        Dim s = If(TypeOf v Is String, CStr(v).Trim(), Nothing)
        Dim blank = s IsNot Nothing AndAlso s.Length = 0
        Dim m = Regex.Match(type.ToLowerInvariant(), "^(\w+)(?:\s*\(\s*(\d+))?")
        Try
            Select Case m.Groups(1).Value
                ' All integer types become Int64 with no range check, so a tinyint parameter given
                ' 300 is accepted, whereas SQL Server raises an arithmetic overflow error.
                Case "int", "bigint", "smallint", "tinyint" : Return If(blank, 0L, Convert.ToInt64(v, inv))
                Case "bit"
                    If s Is Nothing Then Return Convert.ToBoolean(v, inv)
                    If blank Then Return False
                    Dim b As Boolean
                    If Boolean.TryParse(s, b) Then Return b
                    Return Convert.ToInt64(s, inv) <> 0
                Case "float", "real" : Return If(blank, 0.0, Convert.ToDouble(v, inv))
                Case "money", "smallmoney", "decimal", "numeric" : Return If(blank, 0D, Convert.ToDecimal(v, inv))
                Case "datetime", "smalldatetime"
                    If TypeOf v Is Date Then Return v
                    Return If(blank, New Date(1900, 1, 1), Date.Parse(Convert.ToString(v, inv), inv))
                Case "char", "varchar", "nchar", "nvarchar"
                    Dim str = If(TypeOf v Is Date, TdsWriter.Canonical(CDate(v)), Convert.ToString(v, inv))
                    ' SQL Server cuts a longer argument to the parameter's declared length.
                    If m.Groups(2).Success AndAlso str.Length > CInt(m.Groups(2).Value) Then str = str.Substring(0, CInt(m.Groups(2).Value))
                    Return str
            End Select
            Return v
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Throw New TdsError(8114, 16, $"Error converting data type {If(s IsNot Nothing, "nvarchar", v.GetType().Name)} to {type}.")
        End Try
    End Function

    ' ---- errors ----

    ''' <summary>A SQLite error as the SQL Server error the programs would have seen.</summary>
    Private Function ToTdsError(ex As Exception, word As String) As TdsError
        If TypeOf ex Is TdsError Then Return CType(ex, TdsError)
        Dim msg = ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Last()
        Dim m As Match
        m = Regex.Match(msg, "UNIQUE constraint failed: (\w+)\.")
        ' Every UNIQUE failure is reported as a primary key violation named PK_ plus the table,
        ' whereas SQL Server names the actual constraint and raises 2601 for a unique index.
        If m.Success Then Return New TdsError(2627, 14,
            $"Violation of PRIMARY KEY constraint 'PK_{m.Groups(1).Value}'. Cannot insert duplicate key in object 'dbo.{m.Groups(1).Value}'.")
        m = Regex.Match(msg, "NOT NULL constraint failed: (\w+)\.(\w+)")
        If m.Success Then Return New TdsError(515, 16,
            $"Cannot insert the value NULL into column '{m.Groups(2).Value}', table '{dbName}.dbo.{m.Groups(1).Value}'; column does not allow nulls. {If(word = "UPDATE", "UPDATE", "INSERT")} fails.", 2)
        m = Regex.Match(msg, "(FOREIGN KEY|CHECK) constraint failed")
        ' The SQL Server message goes on to name the constraint, database, table and column; here
        ' it stops at the constraint kind.
        If m.Success Then Return New TdsError(547, 16, $"The {If(word = "", "INSERT", word)} statement conflicted with the {m.Groups(1).Value} constraint.")
        m = Regex.Match(msg, "no such table: (\S+)")
        If m.Success Then Return New TdsError(208, 16, $"Invalid object name '{m.Groups(1).Value}'.")
        m = Regex.Match(msg, "no such column: (\S+)")
        If m.Success Then Return New TdsError(207, 16, $"Invalid column name '{m.Groups(1).Value}'.")
        m = Regex.Match(msg, "near ""(.*)"": syntax error")
        If m.Success Then Return New TdsError(102, 15, $"Incorrect syntax near '{m.Groups(1).Value}'.")
        If msg.Contains("syntax error") OrElse msg.Contains("incomplete input") Then Return New TdsError(102, 15, "Incorrect syntax near the end of the statement.")
        m = Regex.Match(msg, "(?:table|index|view) (\S+) already exists")
        If m.Success Then Return New TdsError(2714, 16, $"There is already an object named '{m.Groups(1).Value}' in the database.")
        If msg.Contains("locked") OrElse msg.Contains("busy") Then Return New TdsError(1222, 16, "Lock request time out period exceeded.")
        Return New TdsError(50000, 16, msg)
    End Function
End Class
