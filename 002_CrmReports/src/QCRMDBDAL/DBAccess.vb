Imports System.Data.SqlClient

Namespace Global.QCRMDBDAL

    ''' <summary>
    ''' The CRM database, reached through the ConnectSQLString setting. Values go in as parameters
    ''' @p0, @p1 … in the order given.
    ''' </summary>
    Friend Class DBAccess

        Friend Shared ConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("ConnectSQLString")

        Friend Shared Function OpenConnection() As SqlConnection
            Dim cn As New SqlConnection(ConnectionString)
            cn.Open()
            Return cn
        End Function

        Friend Shared Function NewCommand(ByVal cn As SqlConnection, ByVal SQL As String, ByVal Values() As Object, Optional ByVal tr As SqlTransaction = Nothing) As SqlCommand
            Dim cmd As New SqlCommand(SQL, cn, tr)
            For i As Integer = 0 To Values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(Values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Shared Sub Fill(ByVal ds As DataSet, ByVal TableName As String, ByVal SQL As String, ByVal ParamArray Values() As Object)
            Using cn As SqlConnection = OpenConnection()
                Dim da As New SqlDataAdapter(NewCommand(cn, SQL, Values))
                da.Fill(ds, TableName)
            End Using
        End Sub

        ''' <summary>
        ''' Fills the data set's table of the given name with the distinct non-empty values of a
        ''' column of a database table, in order.
        ''' </summary>
        Friend Shared Sub FillDistinct(ByVal ds As DataSet, ByVal Name As String, ByVal TableName As String, ByVal ColumnName As String)
            Fill(ds, Name, "SELECT DISTINCT [" & ColumnName & "] FROM " & TableName & " WHERE [" & ColumnName & "] <> '' ORDER BY [" & ColumnName & "]")
        End Sub

        Friend Shared Function GetTable(ByVal SQL As String, ByVal ParamArray Values() As Object) As DataTable
            Dim ds As New DataSet
            Fill(ds, "Table", SQL, Values)
            Return ds.Tables("Table")
        End Function

        Friend Shared Function Scalar(ByVal SQL As String, ByVal ParamArray Values() As Object) As Object
            Using cn As SqlConnection = OpenConnection()
                Return NewCommand(cn, SQL, Values).ExecuteScalar()
            End Using
        End Function

        Friend Shared Function Execute(ByVal SQL As String, ByVal ParamArray Values() As Object) As Integer
            Using cn As SqlConnection = OpenConnection()
                Return NewCommand(cn, SQL, Values).ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The columns of a database table, read from an empty result.
        ''' </summary>
        Private Shared Function TableColumns(ByVal cn As SqlConnection, ByVal tr As SqlTransaction, ByVal TableName As String) As List(Of String)
            Dim lst As New List(Of String)
            Dim cmd As New SqlCommand("SELECT * FROM [" & TableName & "] WHERE 1 = 0", cn, tr)
            Using dr As SqlDataReader = cmd.ExecuteReader()
                For i As Integer = 0 To dr.FieldCount - 1
                    lst.Add(dr.GetName(i))
                Next
            End Using
            Return lst
        End Function

        ''' <summary>
        ''' Writes the added, changed and deleted rows of the data set's table to the database table
        ''' of the same name in one transaction. Rows are found by the original values of the key
        ''' columns, or of all its columns when no key is given; columns the data set joined from
        ''' other tables are left out. Deleting a row also runs the extra statements, with the row's
        ''' first key value as @p0.
        ''' </summary>
        Friend Shared Function SaveTable(ByVal ds As DataSet, ByVal TableName As String, ByVal Keys() As String, ByVal ParamArray OnDelete() As String) As Boolean
            Dim dt As DataTable = ds.Tables(TableName)
            Using cn As SqlConnection = OpenConnection()
                Dim tr As SqlTransaction = cn.BeginTransaction()
                Try
                    Dim lstColumns As List(Of String) = TableColumns(cn, tr, TableName).FindAll(Function(c) dt.Columns.Contains(c))
                    Dim lstKeys As List(Of String) = If(Keys.Length = 0, lstColumns, New List(Of String)(Keys))
                    For Each dr As DataRow In dt.Rows
                        Dim lstValues As New List(Of Object)
                        Dim strSQL As String = ""
                        Select Case dr.RowState
                            Case DataRowState.Added
                                Dim lstNames As New List(Of String)
                                ' A key the row holds no value for is numbered by the database.
                                Dim lstInsert As List(Of String) = lstColumns.FindAll(Function(c) Not (dr.IsNull(c) And Array.IndexOf(Keys, c) >= 0))
                                For Each c As String In lstInsert
                                    lstNames.Add("@p" & lstValues.Count)
                                    lstValues.Add(dr(c))
                                Next
                                strSQL = "INSERT INTO [" & TableName & "] ([" & String.Join("], [", lstInsert) & "]) VALUES (" & String.Join(", ", lstNames) & ")"
                            Case DataRowState.Modified
                                Dim lstSets As New List(Of String)
                                For Each c As String In lstColumns
                                    lstSets.Add("[" & c & "] = @p" & lstValues.Count)
                                    lstValues.Add(dr(c))
                                Next
                                strSQL = "UPDATE [" & TableName & "] SET " & String.Join(", ", lstSets) & KeyFilter(dr, lstKeys, lstValues)
                            Case DataRowState.Deleted
                                strSQL = "DELETE FROM [" & TableName & "]" & KeyFilter(dr, lstKeys, lstValues)
                                For Each strDelete As String In OnDelete
                                    NewCommand(cn, strDelete, New Object() {dr(lstKeys(0), DataRowVersion.Original)}, tr).ExecuteNonQuery()
                                Next
                        End Select
                        If strSQL <> "" Then NewCommand(cn, strSQL, lstValues.ToArray, tr).ExecuteNonQuery()
                    Next
                    tr.Commit()
                Catch
                    tr.Rollback()
                    Throw
                End Try
            End Using
            Return True
        End Function

        Private Shared Function KeyFilter(ByVal dr As DataRow, ByVal Keys As List(Of String), ByVal Values As List(Of Object)) As String
            Dim lstWhere As New List(Of String)
            For Each c As String In Keys
                Dim strName As String = "@p" & Values.Count
                lstWhere.Add("([" & c & "] = " & strName & " OR ([" & c & "] IS NULL AND " & strName & " IS NULL))")
                Values.Add(dr(c, DataRowVersion.Original))
            Next
            Return " WHERE " & String.Join(" AND ", lstWhere)
        End Function

    End Class

End Namespace
