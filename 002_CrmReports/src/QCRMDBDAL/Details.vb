Namespace Global.QCRMDBDAL

    ''' <summary>
    ''' Typed wrapper over a data set: the QCF221 property just returns the table of that name, so
    ''' it is Nothing until something fills a table called QCF221.
    ''' </summary>
    Public Class dsQCF221
        Inherits DataSet

        Public ReadOnly Property QCF221() As DataTable
            Get
                Return Tables("QCF221")
            End Get
        End Property
    End Class

    Public Class dsQCF300
        Inherits DataSet

        Public ReadOnly Property QCF300() As DataTable
            Get
                Return Tables("QCF300")
            End Get
        End Property
    End Class

    Public Class dsQCF304
        Inherits DataSet
    End Class

    ''' <summary>
    ''' A person's photo.
    ''' </summary>
    Public Class QCF221
        ''' <summary>
        ''' The person whose photo CreateDataset loads; it starts as "".
        ''' </summary>
        Public PersonID As String = ""

        Public Function CreateDataset() As DataSet
            Return New QCF220().CreateQCF221(PersonID)
        End Function

        Public Function InsertImage(ByVal PersonID As String, ByVal Photo() As Byte) As Boolean
            ' Returns True only when exactly one row was inserted. PersonID binds to @p0 and Photo
            ' to @p1, and a Nothing photo is stored as DBNull.
            Return DBAccess.Execute("INSERT INTO QCF221 (PersonID, Photo) VALUES (@p0, @p1)", PersonID, Photo) = 1
        End Function

        Public Function UpdateImage(ByVal PersonID As String, ByVal Photo() As Byte) As Boolean
            ' The arguments bind by position: PersonID is @p0 even though it appears last in the
            ' SQL. Returns False when no row has that PersonID, because 0 rows are affected.
            Return DBAccess.Execute("UPDATE QCF221 SET Photo = @p1 WHERE PersonID = @p0", PersonID, Photo) = 1
        End Function

        Public Function RemoveImage(ByVal ds As DataSet) As Boolean
            ' Writes every pending change in the data set's QCF221 table, not only deletions,
            ' matching rows by their original PersonID. SaveTable returns True or throws after
            ' rolling back.
            Return DBAccess.SaveTable(ds, "QCF221", New String() {"PersonID"})
        End Function
    End Class

    ''' <summary>
    ''' The business cards: front and back images of a person's card.
    ''' </summary>
    Public Class QCF300
        ''' <summary>
        ''' Search criteria for CreateDataset. Each one left Nothing or "" adds no condition.
        ''' </summary>
        Public PersonID, BegID, EndID, PersonName As String

        Public Function CreateDataset() As DataSet
            Dim ds As New dsQCF300
            Dim objCriteria As New Criteria
            ' Parameter numbers follow only the conditions that are added. For example, PersonID
            ' "", BegID "A001", EndID "" and PersonName "Li" give "c.PersonID >= @p0" with "A001"
            ' and "p.ChnName LIKE @p1" with "%Li%".
            objCriteria.Add("c.PersonID = {0}", PersonID)
            objCriteria.Add("c.PersonID >= {0}", BegID)
            objCriteria.Add("c.PersonID <= {0}", EndID)
            objCriteria.Add("p.ChnName LIKE {0}", Criteria.PartOf(PersonName))
            DBAccess.Fill(ds, "QCF300", "SELECT c.*, p.ChnName FROM QCF300 c LEFT JOIN QCF220 p ON p.PersonID = c.PersonID" & _
                objCriteria.Where & " ORDER BY c.PersonID", objCriteria.Values.ToArray)
            ' A second table holds every person, unfiltered, as the list the card form picks a
            ' person from.
            DBAccess.Fill(ds, "QCF220", "SELECT PersonID, ChnName FROM QCF220 ORDER BY PersonID")
            Return ds
        End Function

        ''' <summary>
        ''' True when the person has no card yet.
        ''' </summary>
        Public Function CheckDuplicate(ByVal PersonID As String) As Boolean
            ' COUNT(*) always returns one row, so CInt never sees Nothing. A count of 0 means the
            ' person has no card yet.
            Return CInt(DBAccess.Scalar("SELECT COUNT(*) FROM QCF300 WHERE PersonID = @p0", PersonID)) = 0
        End Function

        Public Function InsertImage(ByVal PersonID As String, ByVal FrontImage() As Byte, ByVal BackImage() As Byte, ByVal Notes As String) As Boolean
            Return DBAccess.Execute("INSERT INTO QCF300 (PersonID, FrontImage, BackImage, Notes) VALUES (@p0, @p1, @p2, @p3)", PersonID, FrontImage, BackImage, Notes) = 1
        End Function

        Public Function UpdateImage(ByVal PersonID As String, ByVal FrontImage() As Byte, ByVal BackImage() As Byte, ByVal Notes As String) As Boolean
            ' As with the photo, PersonID goes first in the argument list as @p0. The result is
            ' False when no card row matched.
            Return DBAccess.Execute("UPDATE QCF300 SET FrontImage = @p1, BackImage = @p2, Notes = @p3 WHERE PersonID = @p0", PersonID, FrontImage, BackImage, Notes) = 1
        End Function

        Public Function RemoveImage(ByVal ds As DataSet) As Boolean
            Return DBAccess.SaveTable(ds, "QCF300", New String() {"PersonID"})
        End Function
    End Class

    ''' <summary>
    ''' The detail rows of the people from BegID to EndID, in the table of the class's name, with the
    ''' lists their form picks from; rows are saved by their key.
    ''' </summary>
    Public MustInherit Class DetailDAL
        Inherits QBOSSIDAL.IDAL

        ''' <summary>
        ''' Inclusive bounds on d.PersonID. An empty bound leaves that side of the range open.
        ''' </summary>
        Public BegID, EndID As String
        Private ReadOnly strTable As String
        Private ReadOnly strKeys() As String

        ''' <summary>
        ''' The keys tell SaveTable which columns identify a row. With no keys given, rows are
        ''' matched on all saved columns.
        ''' </summary>
        Protected Sub New(ByVal TableName As String, ByVal ParamArray Keys() As String)
            strTable = TableName
            strKeys = Keys
        End Sub

        Protected Sub FillDetail(ByVal ds As DataSet, ByVal SQL As String)
            Dim objCriteria As New Criteria
            objCriteria.Add("d.PersonID >= {0}", BegID)
            objCriteria.Add("d.PersonID <= {0}", EndID)
            ' The SQL passed in must alias the detail table as d and carry no WHERE or ORDER BY of
            ' its own, because " WHERE …" is appended directly to it.
            DBAccess.Fill(ds, strTable, SQL & objCriteria.Where, objCriteria.Values.ToArray)
        End Sub

        Public Overrides Function Update(ByVal ds As DataSet) As Boolean
            Return DBAccess.SaveTable(ds, strTable, strKeys)
        End Function
    End Class

    Public Class QCF302
        Inherits DetailDAL

        Public Sub New()
            ' With SeqNo as the key, an added row whose SeqNo is null is inserted without it, so
            ' the database numbers it.
            MyBase.New("QCF302", "SeqNo")
        End Sub

        Public Function CreateDataSet() As DataSet
            Dim ds As New DataSet
            FillDetail(ds, "SELECT d.* FROM QCF302 d")
            ' The pick list of Relation values already used in QCF302: distinct, non-empty and
            ' sorted.
            DBAccess.FillDistinct(ds, "Relation", "QCF302", "Relation")
            Return ds
        End Function
    End Class

    Public Class QCF303
        Inherits DetailDAL

        Public Sub New()
            MyBase.New("QCF303", "SeqNo")
        End Sub

        Public Function CreateDataSet() As DataSet
            Dim ds As New DataSet
            FillDetail(ds, "SELECT d.* FROM QCF303 d")
            Return ds
        End Function
    End Class

    Public Class QCF304
        Inherits DetailDAL

        Public Sub New()
            ' A composite key: a row is the pair of the person and the related person (PID).
            MyBase.New("QCF304", "PersonID", "PID")
        End Sub

        Public Function CreateDataSet() As DataSet
            Dim ds As New dsQCF304
            ' The joined ChnName and RelationName are for display; on saving, only the columns
            ' that QCF304 itself has are written.
            FillDetail(ds, "SELECT d.*, p.ChnName, n.RelationName FROM QCF304 d LEFT JOIN QCF220 p ON p.PersonID = d.PID LEFT JOIN QCF100 n ON n.RelationID = d.RelationID")
            Call New CodeTable("QCF100", "RelationID", "RelationName").Fill(ds)
            DBAccess.Fill(ds, "QCF220", "SELECT PersonID, ChnName FROM QCF220 ORDER BY PersonID")
            Return ds
        End Function
    End Class

    Public Class QCF305
        Inherits DetailDAL

        Public Sub New()
            MyBase.New("QCF305", "SeqNo")
        End Sub

        Public Function CreateDataSet() As DataSet
            Dim ds As New DataSet
            ' EduName is joined for display. Update writes only the columns that QCF305 itself
            ' holds.
            FillDetail(ds, "SELECT d.*, e.EduName FROM QCF305 d LEFT JOIN QCF150 e ON e.EduNo = d.EduNo")
            Call New CodeTable("QCF150", "EduNo", "EduName").Fill(ds)
            ' Distinct School and ColDepartment values already entered become the form's pick
            ' lists.
            DBAccess.FillDistinct(ds, "School", "QCF305", "School")
            DBAccess.FillDistinct(ds, "ColDepartment", "QCF305", "ColDepartment")
            Return ds
        End Function
    End Class

End Namespace
