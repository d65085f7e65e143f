Namespace Global.QCRMDBDAL

    ''' <summary>
    ''' The WHERE clause of a query, built from the criteria that were given: an empty value sets no
    ''' condition. Each condition names its parameter {0}.
    ''' </summary>
    Friend Class Criteria
        Friend ReadOnly Values As New List(Of Object)
        Private ReadOnly lstWhere As New List(Of String)

        Friend Sub Add(ByVal Condition As String, ByVal Value As String)
            If Value Is Nothing OrElse Value = "" Then Exit Sub
            lstWhere.Add(String.Format(Condition, "@p" & Values.Count))
            Values.Add(Value)
        End Sub

        ''' <summary>A LIKE pattern for a name that contains the value; none for an empty value.</summary>
        Friend Shared Function PartOf(ByVal Name As String) As String
            If Name Is Nothing OrElse Name = "" Then Return ""
            Return "%" & Name & "%"
        End Function

        Friend ReadOnly Property Where() As String
            Get
                If lstWhere.Count = 0 Then Return ""
                Return " WHERE " & String.Join(" AND ", lstWhere)
            End Get
        End Property
    End Class

End Namespace
