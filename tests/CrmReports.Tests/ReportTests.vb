Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The reports: each print dialog opened from its place, its criteria set and its lookups
''' picked as a user picks them, OK, and the rows the report viewer is handed.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' The seed has four people, two each in categories A and B. 0004's name contains 小明, so a
    ''' partial name search finds both 0001 and 0004. The other tables hold kin, dated content,
    ''' relations, schools, visits, events and gifts, several for 0001 and some for other people, so
    ''' person filters show in the results.
    ''' </summary>
    Private Const People As String =
        "INSERT INTO QCF220 (PersonID, ChnName, RelationID, CategoryNo1, CategoryNo2, LevelNo, IndustryNo, EduNo) VALUES ('0001', '王小明', '01', 'A', 'A1', '1', 'IT', 'U');" &
        "INSERT INTO QCF220 (PersonID, ChnName, RelationID, CategoryNo1, CategoryNo2, LevelNo, IndustryNo, EduNo) VALUES ('0002', '李大華', '02', 'B', 'A2', '2', 'MF', 'M');" &
        "INSERT INTO QCF220 (PersonID, ChnName, RelationID, CategoryNo1, CategoryNo2, LevelNo, IndustryNo, EduNo) VALUES ('0003', '陳小美', '01', 'A', 'A2', '1', 'IT', 'M');" &
        "INSERT INTO QCF220 (PersonID, ChnName, RelationID, CategoryNo1, CategoryNo2, LevelNo, IndustryNo, EduNo) VALUES ('0004', '王小明二', '03', 'B', 'A1', '2', 'MF', 'U');" &
        "INSERT INTO QCF302 (PersonID, KinName, Relation) VALUES ('0001', '王太太', '配偶'); INSERT INTO QCF302 (PersonID, KinName, Relation) VALUES ('0001', '王小寶', '子');" &
        "INSERT INTO QCF302 (PersonID, KinName, Relation) VALUES ('0003', '陳媽媽', '母');" &
        "INSERT INTO QCF303 (PersonID, BegDate, EndDate, Content) VALUES ('0001', '2010/01/01', '2014/12/31', '甲公司');" &
        "INSERT INTO QCF303 (PersonID, BegDate, EndDate, Content) VALUES ('0001', '2015/01/01', '2020/06/30', '乙公司');" &
        "INSERT INTO QCF303 (PersonID, BegDate, EndDate, Content) VALUES ('0002', '2012/03/01', '2018/02/28', '丙公司');" &
        "INSERT INTO QCF304 (PersonID, PID, RelationID) VALUES ('0001', '0002', '02'); INSERT INTO QCF304 (PersonID, PID, RelationID) VALUES ('0001', '0004', '03');" &
        "INSERT INTO QCF304 (PersonID, PID, RelationID) VALUES ('0003', '0001', '03');" &
        "INSERT INTO QCF305 (PersonID, EduNo, School) VALUES ('0001', 'U', '台灣大學'); INSERT INTO QCF305 (PersonID, EduNo, School) VALUES ('0001', 'M', '清華大學');" &
        "INSERT INTO QCF305 (PersonID, EduNo, School) VALUES ('0002', 'M', '成功大學');" &
        "INSERT INTO QCF240 (PersonID, VisitDate, Subject) VALUES ('0001', '2024/03/05', '拜年'); INSERT INTO QCF240 (PersonID, VisitDate, Subject) VALUES ('0001', '2024/01/10', '洽公');" &
        "INSERT INTO QCF240 (PersonID, VisitDate, Subject) VALUES ('0004', '2024/02/01', '拜訪');" &
        "INSERT INTO QCF260 (PersonID, EventDate, EventType) VALUES ('0001', '2023/10/10', '婚'); INSERT INTO QCF260 (PersonID, EventDate, EventType) VALUES ('0002', '2023/11/11', '喪');" &
        "INSERT INTO QCF270 (PersonID, GiftDate, Occasion, Given) VALUES ('0001', '2023/10/10', '長子結婚', 6600); INSERT INTO QCF270 (PersonID, GiftDate, Occasion, Given) VALUES ('0004', '2023/05/01', '喬遷', 3600)"

    ''' <summary>
    ''' The CRM with the people above and 人員基本資料 open at the first of them.
    ''' </summary>
    Private Shared Function StartCrm() As CrmDriver
        ' The rows are inserted before OpenPeople, so the form opens at the first seeded person,
        ' 0001.
        Dim crm As New CrmDriver(False)
        crm.Query(People)
        crm.OpenPeople()
        Return crm
    End Function

    Private Shared Function Find(ByVal f As Form, ByVal name As String) As Control
        ' A recursive search through nested containers. Single() fails if the name is missing or
        ' found more than once.
        Return f.Controls.Find(name, True).Single()
    End Function

    ''' <summary>
    ''' Presses a lookup button, which opens its list on the mouse press.
    ''' </summary>
    Private Shared Sub Press(ByVal f As Form, ByVal name As String)
        ' OnMouseDown is protected, so it is reached through reflection. Being overridable, the
        ' call reaches any override and raises MouseDown, which opens the list.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(f, name), {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    ''' <summary>
    ''' Runs the action that opens a print dialog and answers the dialogs on the way: a detail
    ''' form prints and closes, the print dialog gets its criteria and OK, each lookup list picks
    ''' the next of the codes or names given. A failure closes its dialog and fails the test.
    ''' Returns the report the viewer then shows.
    ''' </summary>
    Private Shared Function Print(ByVal open As Action, ByVal criteria As Action(Of Form), ByVal ParamArray picks() As String) As ReportDocument
        ' Picks are consumed in the order the lookup lists open, one per list.
        Dim queue As New Queue(Of String)(picks)
        Dim failure As Exception = Nothing
        Using box As New ModalDriver(
                Sub(f)
                    ' The work is posted with BeginInvoke, so each dialog is driven only after it
                    ' has started showing.
                    f.BeginInvoke(Sub()
                                      Try
                                          If TypeOf f Is QCRMPub.frmSelectData Then
                                              Dim pick As String = queue.Dequeue()
                                              ' A pick matches either the item's text (the code)
                                              ' or its second column (the name), so "陳小美" and "碩士"
                                              ' are found by name.
                                              f.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().First(Function(i) i.Text = pick OrElse i.SubItems(1).Text = pick).Selected = True
                                              CType(f.AcceptButton, Button).PerformClick()
                                          ElseIf TypeOf f Is QCRMBase.PrintFormBase Then
                                              criteria(f)
                                              CType(f, QCRMBase.PrintFormBase).butOK.PerformClick()
                                          Else
                                              ' Any other form is taken as a frmBase detail form:
                                              ' its Print action opens the print dialog handled
                                              ' above, and then the form closes.
                                              CType(f, QCRMBase.frmBase).RunAction("Print")
                                              f.Close()
                                          End If
                                      Catch ex As Exception
                                          ' An exception inside the posted call does not reach
                                          ' this method's stack. Only the first one is kept, and
                                          ' the dialog is closed so its modal loop ends.
                                          failure = If(failure, ex)
                                          f.Close()
                                      End Try
                                  End Sub)
                End Sub)
            ' open() returns only after every dialog it raised has closed. No message box may have
            ' appeared, and every pick must have been used.
            open()
            If failure IsNot Nothing Then Throw New InvalidOperationException("The print failed.", failure)
            Assert.Empty(box.Messages)
            Assert.Empty(queue)
        End Using
        Return Viewed()
    End Function

    ''' <summary>
    ''' The report in the viewer of the report window opened last.
    ''' </summary>
    Private Shared Function Viewed() As ReportDocument
        ' Last() takes the newest report window, because windows from earlier prints stay open.
        Dim frm As ReportForm = Application.OpenForms.OfType(Of ReportForm)().Last()
        Return CType(frm.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().Single().ReportSource, ReportDocument)
    End Function

    ''' <summary>
    ''' The report's name and the given column of each row of its one table.
    ''' </summary>
    Private Shared Function Rows(ByVal doc As ReportDocument, ByVal column As String) As String()
        ' The report name comes first, so every expected array starts with it.
        Return {doc.Name}.Concat(doc.DataSource.Tables.Cast(Of DataTable)().Single().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(column)))).ToArray()
    End Function

    <Fact>
    Public Sub MenuDialogs_LookupsFillTheCriteriaAndOKReportsThePeopleThatMatch()
        Using crm As CrmDriver = StartCrm()
            Dim shown As New List(Of String)
            Dim doc As ReportDocument = Print(Sub() crm.ClickMenu("mnuQCF223"),
                Sub(f)
                    For Each lookup As String In {"cboBegPersonID", "cboEndPersonID", "cboChnName", "cboRelationID", "cboCategoryNo1", "cboCategoryNo2", "cboLevelNo"}
                        Press(f, lookup)
                    Next
                    shown.AddRange({"txBegID", "txEndID", "txPersonName", "txRelationID", "lblRelationName", "txCategoryNo1", "lblCategoryName1",
                                    "txCategoryNo2", "lblCategoryName2", "txLevelNo", "lblLevelName"}.Select(Function(c) Find(f, c).Text))
                End Sub, "0002", "0004", "陳小美", "01", "A", "A2", "1")
            ' The seven presses consume the seven picks in order. Only 0003 lies in 0002–0004 and
            ' has name 陳小美, relation 01, category A, category A2 and level 1.
            Assert.Equal({"0002", "0004", "陳小美", "01", "朋友", "A", "客戶", "A2", "一般", "1", "高"}, shown)
            Assert.Equal({"QCF223", "0003"}, Rows(doc, "PersonID"))

            doc = Print(Sub() crm.ClickMenu("mnuQCF224"), Sub(f) Press(f, "cboIndustryName"), "IT")
            Assert.Equal({"QCF224", "0001", "0003"}, Rows(doc, "PersonID"))
        End Using
    End Sub

    <Fact>
    Public Sub PeoplePrint_ReportTypePicksTheLayoutOfTheSameRows()
        Using crm As CrmDriver = StartCrm()
            ' The index of each type in the list is the combo index that selects it. Each layout
            ' gets the same category B rows, 0002 and 0004.
            For Each type As String In {"QCF220P", "QCF220", "QCF2202"}
                Dim index As Integer = Array.IndexOf({"QCF220P", "QCF220", "QCF2202"}, type)
                Dim doc As ReportDocument = Print(Sub() crm.Form.RunAction("Print"),
                    Sub(f)
                        CType(f, frmQCF220Dlg).cboReportType.SelectedIndex = index
                        Press(f, "cboCategoryNo1")
                    End Sub, "B")
                Assert.Equal({type, "0002", "0004"}, Rows(doc, "PersonID"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FamilyPrint_ReportsTheFamilyOfThePersonsRange()
        Using crm As CrmDriver = StartCrm()
            Dim range As String = ""
            ' The family handler is raised with butFamily as sender. The dialog's ID range starts
            ' at the person shown, 0001, so only that person's two kin are reported.
            Dim doc As ReportDocument = Print(Sub() CrmDriver.Raise(crm.Form, "butEditFamily_Click", crm.Form.butFamily, EventArgs.Empty),
                Sub(f) range = Find(f, "txBegID").Text & "~" & Find(f, "txEndID").Text)
            Assert.Equal("0001~0001", range)
            Assert.Equal({"QCF225", "王太太", "王小寶"}, Rows(doc, "KinName"))
        End Using
    End Sub

    <Fact>
    Public Sub ExperiencePrint_OpensItsDialogAndTheDatePickerFillsTheFromDate()
        Using crm As CrmDriver = StartCrm()
            Dim from As String = ""
            Dim doc As ReportDocument = Print(Sub() CrmDriver.Raise(crm.Form, "butExperience_Click", crm.Form.butExperience, EventArgs.Empty),
                Sub(f)
                    CType(f, frmQCF226Dlg).dtBegDate.Value = New Date(2015, 1, 1)
                    from = CType(f, frmQCF226Dlg).txBegDate.Text
                End Sub)
            Assert.Equal("2015/01/01", from)
            ' From 2015/01/01, only 乙公司 begins on or after that date; 甲公司 begins in 2010.
            Assert.Equal({"QCF226", "乙公司"}, Rows(doc, "Content"))
        End Using
    End Sub

    <Fact>
    Public Sub RelationshipPrint_ReportsTheRelatedPeopleOfThePickedRelation()
        Using crm As CrmDriver = StartCrm()
            Dim doc As ReportDocument = Print(Sub() CrmDriver.Raise(crm.Form, "butRelationShip_Click", crm.Form.butRelationShip, EventArgs.Empty),
                Sub(f) Press(f, "cboRelationID"), "03")
            Assert.Equal({"QCF222", "王小明二"}, Rows(doc, "PChnName"))
        End Using
    End Sub

    <Fact>
    Public Sub EducationPrint_ReportsTheSchoolsOfThePickedEducation()
        Using crm As CrmDriver = StartCrm()
            Dim doc As ReportDocument = Print(Sub() CrmDriver.Raise(crm.Form, "butEdu_Click", crm.Form.butEdu, EventArgs.Empty),
                Sub(f) Press(f, "cboEduName"), "碩士")
            Assert.Equal({"QCF227", "清華大學"}, Rows(doc, "School"))
        End Using
    End Sub

    <Fact>
    Public Sub InteractionButtons_ReportTheVisitsCeremoniesAndGiftsOfThePersonShownByDate()
        Using crm As CrmDriver = StartCrm(), box As New ModalDriver
            Dim shown As New List(Of String())
            ' All three buttons share one handler, and the sender decides the report. Each report
            ' shows only 0001's rows in date order, so the visit from 2024/01/10 comes before
            ' 2024/03/05 even though it was inserted second.
            For Each report As String() In {({"QCF241B", "VisitDate"}), ({"QCF262", "EventDate"}), ({"QCF272", "GiftDate"})}
                CrmDriver.Raise(crm.Form, "butQCF241B_Click", Find(crm.Form, "but" & report(0)), EventArgs.Empty)
                shown.Add(Rows(Viewed(), report(1)))
            Next
            Assert.Equal({({"QCF241B", "2024/01/10", "2024/03/05"}), ({"QCF262", "2023/10/10"}), ({"QCF272", "2023/10/10"})}, shown)
            Assert.Empty(box.Messages)
        End Using
    End Sub

    <Theory>
    <InlineData("QCF223", "BegID=0002", "PersonID", "0002,0003,0004")>
    <InlineData("QCF223", "EndID=0002", "PersonID", "0001,0002")>
    <InlineData("QCF223", "PersonName=小明", "PersonID", "0001,0004")>
    <InlineData("QCF224", "IndustryName=資", "PersonID", "0001,0003")>
    <InlineData("QCF227", "EduName=碩", "School", "清華大學,成功大學")>
    <InlineData("QCF226", "BegDate=2012/01/01", "Content", "乙公司,丙公司")>
    <InlineData("QCF226", "EndDate=2018/12/31", "Content", "甲公司,丙公司")>
    <InlineData("QCF222", "RelationID=03", "PID", "0004,0001")>
    Public Sub Criteria_IdsAreARangeNamesMatchInPartDatesBoundTheExperience(ByVal report As String, ByVal criteria As String, ByVal column As String, ByVal expected As String)
        Using crm As New CrmDriver(False)
            crm.Query(People)
            Dim dal As New QCRMDBDAL.QCF220
            For Each criterion As String In criteria.Split(";"c)
                ' Each "name=value" criterion is set on the public DAL field of that name. With no
                ' field set otherwise, no person filter applies.
                GetType(QCRMDBDAL.QCF220).GetField(criterion.Split("="c)(0)).SetValue(dal, criterion.Split("="c)(1))
            Next
            ' ID bounds are inclusive. Names match in part. BegDate keeps rows starting on or
            ' after it (乙 2015, 丙 2012). EndDate keeps rows ending on or before it (甲 2014, 丙
            ' 2018; 乙 ends 2020). Relation rows come in insert order.
            Assert.Equal(expected, String.Join(",", dal.CreateDataSet_RPT(report).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(column)))))
        End Using
    End Sub

End Class
