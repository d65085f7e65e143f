Namespace Global.QCRMDBDAL

    ''' <summary>
    ''' The visits (QCF240) of the people named PersonName, by date, for the report of that name.
    ''' QCF260 (weddings and funerals) and QCF270 (gift money) are read the same way from their
    ''' tables.
    ''' </summary>
    Public Class QCF240
        Public PersonName As String
        Private ReadOnly strTable As String
        Private ReadOnly strDate As String

        Public Sub New()
            Me.New("QCF240", "VisitDate")
        End Sub

        Protected Sub New(ByVal TableName As String, ByVal DateColumn As String)
            strTable = TableName
            strDate = DateColumn
        End Sub

        Public Function CreateDataSet_RPT(ByVal ReportName As String) As DataSet
            Dim ds As New DataSet
            DBAccess.Fill(ds, strTable, "SELECT q.ChnName, d.* FROM " & strTable & " d INNER JOIN QCF220 q ON q.PersonID = d.PersonID" & _
                " WHERE q.ChnName = @p0 ORDER BY d." & strDate & ", d.PersonID", PersonName)
            Return ds
        End Function
    End Class

    Public Class QCF260
        Inherits QCF240

        Public Sub New()
            MyBase.New("QCF260", "EventDate")
        End Sub
    End Class

    Public Class QCF270
        Inherits QCF240

        Public Sub New()
            MyBase.New("QCF270", "GiftDate")
        End Sub
    End Class

End Namespace
