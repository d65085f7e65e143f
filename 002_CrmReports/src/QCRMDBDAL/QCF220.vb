Namespace Global.QCRMDBDAL

    ''' <summary>
    ''' The people (QCF220) with the code tables their form shows, the query criteria, new numbers,
    ''' the people tree and each person's detail rows.
    ''' </summary>
    Partial Public Class QCF220
        Inherits QBOSSIDAL.IDAL

        Public BegID, EndID, PersonName, CategoryNo1, CategoryNo2, RelationID, LevelNo As String
        Public IndustryName, BegDate, EndDate, EduName As String

        ''' <summary>
        ''' The people that meet the criteria, with the names of their codes, and the lists the form
        ''' picks from: Belieft, Clan, Blood and the code tables QCF100 to QCF150.
        ''' </summary>
        Public Function CreateDataSet() As DataSet
            Dim ds As New DataSet
            Dim objCriteria As Criteria = PeopleCriteria("q.RelationID = {0}")
            DBAccess.Fill(ds, "QCF220", PeopleSelect & objCriteria.Where & " ORDER BY q.PersonID", objCriteria.Values.ToArray)
            For Each strColumn As String In New String() {"Belieft", "Clan", "Blood"}
                DBAccess.FillDistinct(ds, strColumn, "QCF220", strColumn)
            Next
            For Each strCode As String In New String() {"QCF100:RelationID:RelationName", "QCF110:CategoryNo1:CategoryName1", "QCF120:CategoryNo2:CategoryName2", _
                                                        "QCF130:LevelNo:LevelName", "QCF140:IndustryNo:IndustryName", "QCF150:EduNo:EduName"}
                Dim strPart() As String = strCode.Split(":"c)
                Call New CodeTable(strPart(0), strPart(1), strPart(2)).Fill(ds)
            Next
            Return ds
        End Function

        ''' <summary>
        ''' The people with the names of their codes, for CreateDataSet and the people's reports.
        ''' </summary>
        Private Const PeopleSelect As String = "SELECT q.*, r.RelationName, c1.CategoryName1, c2.CategoryName2, l.LevelName, i.IndustryName, e.EduName FROM QCF220 q" & _
            " LEFT JOIN QCF100 r ON r.RelationID = q.RelationID LEFT JOIN QCF110 c1 ON c1.CategoryNo1 = q.CategoryNo1" & _
            " LEFT JOIN QCF120 c2 ON c2.CategoryNo2 = q.CategoryNo2 LEFT JOIN QCF130 l ON l.LevelNo = q.LevelNo" & _
            " LEFT JOIN QCF140 i ON i.IndustryNo = q.IndustryNo LEFT JOIN QCF150 e ON e.EduNo = q.EduNo"

        ''' <summary>
        ''' The criteria set on the people (q), the relation's condition as given.
        ''' </summary>
        Private Function PeopleCriteria(ByVal Relation As String) As Criteria
            Dim objCriteria As New Criteria
            objCriteria.Add("q.PersonID >= {0}", BegID)
            objCriteria.Add("q.PersonID <= {0}", EndID)
            objCriteria.Add("q.ChnName LIKE {0}", Criteria.PartOf(PersonName))
            objCriteria.Add("q.CategoryNo1 = {0}", CategoryNo1)
            objCriteria.Add("q.CategoryNo2 = {0}", CategoryNo2)
            objCriteria.Add(Relation, RelationID)
            objCriteria.Add("q.LevelNo = {0}", LevelNo)
            Return objCriteria
        End Function

        ''' <summary>
        ''' The values given so far in one column of QCF220, in a table named QCF220.
        ''' </summary>
        Public Function CreateDs(ByVal ColumnName As String) As DataSet
            Dim ds As New DataSet
            DBAccess.FillDistinct(ds, "QCF220", "QCF220", ColumnName)
            Return ds
        End Function

        ''' <summary>
        ''' Removes the people left without a Chinese name, as an add that was given up leaves them,
        ''' with their detail rows.
        ''' </summary>
        Public Sub DeletePerson()
            For Each strTable As String In New String() {"QCF221", "QCF300", "QCF302", "QCF303", "QCF304", "QCF305"}
                DBAccess.Execute("DELETE FROM " & strTable & " WHERE PersonID IN (SELECT PersonID FROM QCF220 WHERE ISNULL(ChnName, '') = '')")
            Next
            DBAccess.Execute("DELETE FROM QCF220 WHERE ISNULL(ChnName, '') = ''")
        End Sub

        Private Shared ReadOnly DetailDeletes() As String = { _
            "DELETE FROM QCF221 WHERE PersonID = @p0", "DELETE FROM QCF300 WHERE PersonID = @p0", "DELETE FROM QCF302 WHERE PersonID = @p0", _
            "DELETE FROM QCF303 WHERE PersonID = @p0", "DELETE FROM QCF304 WHERE PersonID = @p0 OR PID = @p0", "DELETE FROM QCF305 WHERE PersonID = @p0"}

        ''' <summary>
        ''' The next free person number after the numbers that begin like the given one: its
        ''' trailing digits dropped, the highest number after that prefix plus one, as wide as the
        ''' widest such number (at least four digits).
        ''' </summary>
        Public Function AddNo(ByVal Criterion As String) As String
            Dim strPrefix As String = Criterion.Trim.ToUpper.TrimEnd("0123456789".ToCharArray)
            Dim lngNo As Long = 0
            Dim intWidth As Integer = 4
            For Each dr As DataRow In DBAccess.GetTable("SELECT PersonID FROM QCF220 WHERE PersonID LIKE @p0", strPrefix & "%").Rows
                Dim strTail As String = CStr(dr("PersonID")).Substring(strPrefix.Length)
                If strTail <> "" AndAlso strTail.Trim("0123456789".ToCharArray) = "" Then
                    lngNo = Math.Max(lngNo, CLng(strTail))
                    intWidth = Math.Max(intWidth, strTail.Length)
                End If
            Next
            Return strPrefix & (lngNo + 1).ToString.PadLeft(intWidth, "0"c)
        End Function

        ''' <summary>
        ''' True when no person has the number yet.
        ''' </summary>
        Public Function CheckDuplicate(ByVal PersonID As String) As Boolean
            Return CInt(DBAccess.Scalar("SELECT COUNT(*) FROM QCF220 WHERE PersonID = @p0", PersonID)) = 0
        End Function

        ''' <summary>
        ''' Writes the changed people; a deleted person takes his detail rows along.
        ''' </summary>
        Public Function UpdateMaster(ByVal ds As DataSet) As Boolean
            Return DBAccess.SaveTable(ds, "QCF220", New String() {"PersonID"}, DetailDeletes)
        End Function

        Public Overrides Function Update(ByVal ds As DataSet) As Boolean
            Return UpdateMaster(ds)
        End Function

        ''' <summary>
        ''' The people tree: every person under category 1 and 2 (an empty code as none), with the
        ''' people he is related to, ordered by category 1, category 2 and person.
        ''' </summary>
        Public Function GetAuthorization() As DataSet
            Dim ds As New DataSet
            DBAccess.Fill(ds, "QCF220", "SELECT NULLIF(q.CategoryNo1, '') AS CategoryNo1, c1.CategoryName1, NULLIF(q.CategoryNo2, '') AS CategoryNo2, c2.CategoryName2," & _
                " q.PersonID, ISNULL(q.ChnName, '') AS ChnName, ISNULL(q.FM, 0) AS FM, r.PID, ISNULL(p.ChnName, '') AS RelChnName," & _
                " ISNULL(n.RelationName, '') AS RelationName, ISNULL(p.FM, 0) AS RelFM FROM QCF220 q" & _
                " LEFT JOIN QCF110 c1 ON c1.CategoryNo1 = q.CategoryNo1 LEFT JOIN QCF120 c2 ON c2.CategoryNo2 = q.CategoryNo2" & _
                " LEFT JOIN QCF304 r ON r.PersonID = q.PersonID LEFT JOIN QCF220 p ON p.PersonID = r.PID" & _
                " LEFT JOIN QCF100 n ON n.RelationID = r.RelationID ORDER BY q.CategoryNo1, q.CategoryNo2, q.PersonID, r.PID")
            Return ds
        End Function

        Public Function CreateQCF221(ByVal PersonID As String) As dsQCF221
            Dim ds As New dsQCF221
            DBAccess.Fill(ds, "QCF221", "SELECT * FROM QCF221 WHERE PersonID = @p0", PersonID)
            Return ds
        End Function

        Public Function CreateQCF302(ByVal PersonID As String) As DataSet
            Dim ds As New DataSet
            DBAccess.Fill(ds, "QCF302", "SELECT * FROM QCF302 WHERE PersonID = @p0 ORDER BY KinName", PersonID)
            Return ds
        End Function

        Public Function CreateQCF303(ByVal PersonID As String) As DataSet
            Dim ds As New DataSet
            DBAccess.Fill(ds, "QCF303", "SELECT * FROM QCF303 WHERE PersonID = @p0 ORDER BY BegDate", PersonID)
            Return ds
        End Function

        Public Function CreateQCF304(ByVal PersonID As String) As DataSet
            Dim ds As New DataSet
            DBAccess.Fill(ds, "QCF304", "SELECT r.*, p.ChnName, n.RelationName FROM QCF304 r LEFT JOIN QCF220 p ON p.PersonID = r.PID" & _
                " LEFT JOIN QCF100 n ON n.RelationID = r.RelationID WHERE r.PersonID = @p0 ORDER BY r.PID", PersonID)
            Return ds
        End Function

        Public Function CreateQCF305(ByVal PersonID As String) As DataSet
            Dim ds As New DataSet
            DBAccess.Fill(ds, "QCF305", "SELECT s.*, e.EduName FROM QCF305 s LEFT JOIN QCF150 e ON e.EduNo = s.EduNo WHERE s.PersonID = @p0 ORDER BY s.EduNo", PersonID)
            Return ds
        End Function

    End Class

End Namespace
