Namespace Global.QCRMDBDAL

    ''' <summary>
    ''' Settings kept in the database (SysParameter) and the one date format of the CRM.
    ''' </summary>
    Public Class Utility

        ''' <summary>
        ''' The setting's value, or "" when it was never set.
        ''' </summary>
        Public Function GetParValue(ByVal ParName As String) As Object
            Dim objValue As Object = DBAccess.Scalar("SELECT ParValue FROM SysParameter WHERE ParName = @p0", ParName)
            If objValue Is Nothing OrElse IsDBNull(objValue) Then Return ""
            Return objValue
        End Function

        Public Sub CreateUpdateParValue(ByVal ParName As String, ByVal ParValue As String)
            If DBAccess.Execute("UPDATE SysParameter SET ParValue = @p1 WHERE ParName = @p0", ParName, ParValue) = 0 Then
                DBAccess.Execute("INSERT INTO SysParameter (ParName, ParValue) VALUES (@p0, @p1)", ParName, ParValue)
            End If
        End Sub

        Public Function FormatDateString(ByVal DateValue As Date) As String
            Return Format(DateValue, "yyyy/MM/dd")
        End Function

    End Class

    ''' <summary>
    ''' Looks codes up by the name of their key column: RelationID in QCF100, CategoryNo1 in QCF110,
    ''' CategoryNo2 in QCF120, LevelNo in QCF130, IndustryNo in QCF140, EduNo in QCF150 and PersonID
    ''' in QCF220.
    ''' </summary>
    Public Class GetData

        Private Shared Function TableOf(ByVal KeyName As String) As String
            Select Case KeyName
                Case "RelationID" : Return "QCF100"
                Case "CategoryNo1" : Return "QCF110"
                Case "CategoryNo2" : Return "QCF120"
                Case "LevelNo" : Return "QCF130"
                Case "IndustryNo" : Return "QCF140"
                Case "EduNo" : Return "QCF150"
                Case Else : Return "QCF220"
            End Select
        End Function

        ''' <summary>
        ''' The field of the row whose key is the value, or "" when there is none.
        ''' </summary>
        Public Function GetDataValue(ByVal KeyValue As String, ByVal FieldName As String, ByVal KeyName As String) As String
            Dim objValue As Object = DBAccess.Scalar("SELECT " & FieldName & " FROM " & TableOf(KeyName) & " WHERE " & KeyName & " = @p0", KeyValue)
            If objValue Is Nothing OrElse IsDBNull(objValue) Then Return ""
            Return CStr(objValue)
        End Function

        ''' <summary>
        ''' The codes and names (DataID, DataName) a lookup key picks from: person numbers and names
        ''' for BegPersonID, EndPersonID and ChnName, else the code table of the key.
        ''' </summary>
        Public Function GetSelectData(ByVal SelectKey As String) As DataTable
            Dim strKey As String = SelectKey
            Dim strName As String
            Select Case SelectKey
                Case "BegPersonID", "EndPersonID", "ChnName" : strKey = "PersonID" : strName = "ChnName"
                Case "RelationID" : strName = "RelationName"
                Case "CategoryNo1" : strName = "CategoryName1"
                Case "CategoryNo2" : strName = "CategoryName2"
                Case "LevelNo" : strName = "LevelName"
                Case "IndustryName" : strKey = "IndustryNo" : strName = "IndustryName"
                Case Else : strKey = "EduNo" : strName = "EduName"
            End Select
            Return DBAccess.GetTable("SELECT " & strKey & " AS DataID, " & strName & " AS DataName FROM " & TableOf(strKey) & " ORDER BY " & strKey)
        End Function

    End Class

    ''' <summary>
    ''' The Chinese names of the columns the forms require.
    ''' </summary>
    Public Class ErrorCatch

        Public Function GetCHFieldName(ByVal ColumnID As String) As String
            Select Case ColumnID
                Case "PersonID", "PID" : Return "人員編號"
                Case "ChnName" : Return "中文姓名"
                Case "RelationID" : Return "與我關係"
                Case "CategoryNo1" : Return "關係大類"
                Case "KinName" : Return "親友姓名"
                Case "EduNo" : Return "學歷編號"
                Case Else : Return ColumnID
            End Select
        End Function

    End Class

End Namespace
