' Stand-in for the Jet OLE DB provider that the wizard reads Excel sheets through: Mono has no
' System.Data.OleDb. Compiled into the wizard, these classes take the place of System.Data's.
' The connection's Data Source is the .xls file; SELECT * FROM [Name$] reads that sheet through
' ExcelDataReader, its first row giving the column names, as Jet does.

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly _fileName As String
        Private _sheets As DataSet

        ''' <summary>
        ''' Only Data Source is read; Provider and Extended Properties such as HDR=No are ignored,
        ''' so the first row always names the columns, whereas Jet honours HDR=No.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim match As Match = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
            _fileName = match.Groups(1).Value
        End Sub

        Public Sub Open()
            ' A second Open returns quietly here, whereas System.Data's OleDbConnection throws
            ' InvalidOperationException when the connection is already open.
            If _sheets IsNot Nothing Then Return
            _sheets = New DataSet
            Using stream As IO.FileStream = IO.File.Open(_fileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                Using reader As IExcelDataReader = ExcelReaderFactory.CreateBinaryReader(stream)
                    Do
                        _sheets.Tables.Add(ReadSheet(reader))
                    Loop While reader.NextResult()
                End Using
            End Using
        End Sub

        Private Shared Function ReadSheet(ByVal reader As IExcelDataReader) As DataTable
            Dim rows As New List(Of Object())
            While reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                reader.GetValues(values)
                rows.Add(values)
            End While
            Dim table As New DataTable(reader.Name)
            If rows.Count = 0 Then Return table
            For i As Integer = 0 To rows(0).Length - 1
                Dim name As String = If(rows(0)(i) Is Nothing, "", rows(0)(i).ToString())
                If name = "" OrElse table.Columns.Contains(name) Then name = "F" & (i + 1)
                ' A column takes the type its values share, and is text when they differ.
                Dim types = rows.Skip(1).Select(Function(r) r(i)).Where(Function(v) v IsNot Nothing).Select(Function(v) v.GetType()).Distinct().ToList()
                table.Columns.Add(name, If(types.Count = 1, types(0), GetType(String)))
            Next
            For Each values As Object() In rows.Skip(1)
                table.Rows.Add(values.Select(Function(v, i) If(v Is Nothing, DBNull.Value, If(table.Columns(i).DataType Is GetType(String), v.ToString(), v))).ToArray())
            Next
            Return table
        End Function

        ''' <summary>
        ''' The sheet a SELECT * FROM [Name$] names, or an exception when there is none.
        ''' </summary>
        Friend Function Sheet(ByVal sql As String) As DataTable
            Open()
            Dim name As String = Regex.Match(sql, "\[(.*)\$\]").Groups(1).Value.Replace("]]", "]")
            For Each table As DataTable In _sheets.Tables
                If String.Equals(table.TableName, name, StringComparison.OrdinalIgnoreCase) Then Return table.Copy()
            Next
            Throw New InvalidOperationException("'" & name & "$' is not a sheet of " & _fileName & ".")
        End Function

        Public Sub Close()
            _sheets = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly _sql As String
        Private ReadOnly _connection As OleDbConnection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            _sql = sql
            _connection = connection
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(_connection.Sheet(_sql))
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly _reader As DataTableReader

        Friend Sub New(ByVal table As DataTable)
            _reader = table.CreateDataReader()
        End Sub

        Public Function Read() As Boolean
            Return _reader.Read()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly _sql As String
        Private ReadOnly _connection As OleDbConnection

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            _sql = sql
            _connection = connection
        End Sub

        ''' <summary>
        ''' When dataSet already holds a table named tableName, Tables.Add throws
        ''' DuplicateNameException, whereas System.Data's Fill loads the rows into that existing
        ''' table.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, Optional ByVal tableName As String = "Table") As Integer
            Dim table As DataTable = _connection.Sheet(_sql)
            table.TableName = tableName
            dataSet.Tables.Add(table)
            Return table.Rows.Count
        End Function
    End Class

End Namespace
