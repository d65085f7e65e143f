Namespace Global.QCRMDBDAL

    ''' <summary>
    ''' One code table of the CRM (QCF100 relation to QCF150 education): its codes and names,
    ''' written back by code.
    ''' </summary>
    Public Class CodeTable
        Inherits QBOSSIDAL.IDAL

        Public ReadOnly TableName, CodeField, NameField As String

        Public Sub New(ByVal TableName As String, ByVal CodeField As String, ByVal NameField As String)
            Me.TableName = TableName
            Me.CodeField = CodeField
            Me.NameField = NameField
        End Sub

        Public Function CreateDataSet() As DataSet
            Dim ds As New DataSet
            Fill(ds)
            Return ds
        End Function

        ''' <summary>
        ''' Adds the codes and names, by code, to the data set as a table of the code table's name.
        ''' </summary>
        Friend Sub Fill(ByVal ds As DataSet)
            DBAccess.Fill(ds, TableName, "SELECT " & CodeField & ", " & NameField & " FROM " & TableName & " ORDER BY " & CodeField)
        End Sub

        Public Overrides Function Update(ByVal ds As DataSet) As Boolean
            Return DBAccess.SaveTable(ds, TableName, New String() {CodeField})
        End Function

    End Class

End Namespace
