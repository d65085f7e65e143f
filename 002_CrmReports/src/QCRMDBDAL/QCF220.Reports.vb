Namespace Global.QCRMDBDAL

    Partial Public Class QCF220

        ''' <summary>
        ''' The data of a report, in one table, by the criteria set: the people with the names of
        ''' their codes (QCF220) for QCF220, QCF223 and QCF224; for the others the detail rows of
        ''' the people, each with its person's name: relationships (QCF304) for QCF222, where
        ''' RelationID is the related person's relation, family (QCF302) for QCF225, experience
        ''' (QCF303) begun from BegDate and ended by EndDate for QCF226, education (QCF305) for
        ''' QCF227. The IDs are a range, the names match in part; an empty criterion sets no
        ''' condition.
        ''' </summary>
        Public Function CreateDataSet_RPT(ByVal ReportName As String) As DataSet
            Dim strTable As String = "QCF220"
            Dim strFrom As String = ""
            Dim strOrder As String = ""
            Dim strRelation As String = "q.RelationID = {0}"
            Select Case ReportName
                Case "QCF222"
                    strTable = "QCF304"
                    strFrom = "SELECT q.ChnName, d.*, p.ChnName AS PChnName, r.RelationName FROM QCF304 d INNER JOIN QCF220 q ON q.PersonID = d.PersonID" & _
                        " LEFT JOIN QCF220 p ON p.PersonID = d.PID LEFT JOIN QCF100 r ON r.RelationID = d.RelationID"
                    strOrder = ", d.PID"
                    strRelation = "d.RelationID = {0}"
                Case "QCF225"
                    strTable = "QCF302"
                    strFrom = "SELECT q.ChnName, d.* FROM QCF302 d INNER JOIN QCF220 q ON q.PersonID = d.PersonID"
                    strOrder = ", d.KinName"
                Case "QCF226"
                    strTable = "QCF303"
                    strFrom = "SELECT q.ChnName, d.* FROM QCF303 d INNER JOIN QCF220 q ON q.PersonID = d.PersonID"
                    strOrder = ", d.BegDate"
                Case "QCF227"
                    strTable = "QCF305"
                    strFrom = "SELECT q.ChnName, d.*, e.EduName FROM QCF305 d INNER JOIN QCF220 q ON q.PersonID = d.PersonID" & _
                        " LEFT JOIN QCF150 e ON e.EduNo = d.EduNo"
                    strOrder = ", d.EduNo"
                Case Else
                    strFrom = PeopleSelect
            End Select
            Dim objCriteria As Criteria = PeopleCriteria(strRelation)
            objCriteria.Add("i.IndustryName LIKE {0}", Criteria.PartOf(IndustryName))
            objCriteria.Add("d.BegDate >= {0}", BegDate)
            objCriteria.Add("d.EndDate <= {0}", EndDate)
            objCriteria.Add("e.EduName LIKE {0}", Criteria.PartOf(EduName))
            Dim ds As New DataSet
            DBAccess.Fill(ds, strTable, strFrom & objCriteria.Where & " ORDER BY q.PersonID" & strOrder, objCriteria.Values.ToArray)
            Return ds
        End Function

    End Class

End Namespace
