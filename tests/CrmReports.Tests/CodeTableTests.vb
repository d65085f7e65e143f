Imports System.ComponentModel

''' <summary>
''' The code tables (QCF100 to QCF150) as F8 on frmQCF220's code boxes opens them.
''' </summary>
Public Class CodeTableTests

    ''' <summary>
    ''' The handler named txRelationID_KeyDown is raised with whichever box is passed as sender, so
    ''' the education box goes through it too. DoEvents lets the code table show. Single fails the
    ''' test unless exactly one frmCodeTable is among the main form's MDI children.
    ''' </summary>
    Private Shared Function PressF8(ByVal crm As CrmDriver, ByVal box As TextBox) As frmCodeTable
        CrmDriver.Raise(crm.Form, "txRelationID_KeyDown", box, New KeyEventArgs(Keys.F8))
        Application.DoEvents()
        Return crm.Main.MdiChildren.OfType(Of frmCodeTable)().Single()
    End Function

    ''' <summary>
    ''' There is no Cancel after Save, so a refused save leaves the code table adding, and callers
    ''' cancel it themselves.
    ''' </summary>
    Private Shared Sub AddCode(ByVal codes As frmCodeTable, ByVal code As String, ByVal name As String)
        codes.RunAction("Add")
        codes.txCode.Text = code
        codes.txName.Text = name
        codes.RunAction("Save")
    End Sub

    <Fact>
    Public Sub F8_OpensTheRelationCodesAndACodeAddedThereIsAcceptedWithItsName()
        Using crm As New CrmDriver, box As New ModalDriver
            Dim f As frmQCF220 = crm.Form
            Dim codes As frmCodeTable = PressF8(crm, f.txRelationID)
            ' A fresh CRM database is expected to hold relation codes 01, 02 and 03 in QCF100.
            Assert.Equal({"01", "02", "03"}, CType(codes.DataGrid1.DataSource, DataSet).Tables("QCF100").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("RelationID"))))
            AddCode(codes, "04", "鄰居")
            codes.Close()

            f.RunAction("Add")
            f.txChnName.Text = "王小明"
            f.txCategoryNo1.Text = "A"
            f.txRelationID.Text = "04"
            Dim e As New CancelEventArgs
            ' Validating is raised by hand because no focus change happens in a test. Cancel False
            ' means code 04, added just above, is now known, and its name shows in the label.
            CrmDriver.Raise(f, "txRelationID_Validating", f.txRelationID, e)
            Assert.False(e.Cancel)
            Assert.Equal("鄰居", f.lblRelationName.Text)
            f.RunAction("Save")
            ' No message box was shown during the save.
            Assert.Empty(box.Messages)
            Assert.Equal("04", crm.Query("SELECT RelationID FROM QCF220").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub Codes_EmptyOrDuplicateRefused_NameEditedAndCodeDeletedByCode()
        ' Message boxes are answered Yes, which accepts the delete confirmation further down.
        Using crm As New CrmDriver, box As New ModalDriver(Nothing, DialogResult.Yes)
            Dim codes As frmCodeTable = PressF8(crm, crm.Form.txEduNo)
            ' A code of a single space counts as empty and is refused with the first message.
            AddCode(codes, " ", "高中")
            Assert.Equal({"學歷編號不允許空白!!"}, box.Messages)
            codes.RunAction("Cancel")
            ' U is already an education code, so this add gives a second message.
            AddCode(codes, "U", "大專")
            Assert.Equal(2, box.Messages.Count)
            codes.RunAction("Cancel")
            ' Only the two seed codes remain after both refused adds were cancelled.
            Assert.Equal({"M:碩士", "U:大學"}, crm.Query("SELECT EduNo, EduName FROM QCF150 ORDER BY EduNo").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & ":" & r(1)))

            codes.RunAction("Last")
            ' The current row is U here, and while editing only its name can change, since the
            ' code box is read-only. First then moves to M, which is deleted.
            codes.RunAction("Edit")
            Assert.True(codes.txCode.ReadOnly)
            codes.txName.Text = "大學部"
            codes.RunAction("Save")
            codes.RunAction("First")
            codes.RunAction("Delete")
            Assert.Equal({"U:大學部"}, crm.Query("SELECT EduNo, EduName FROM QCF150").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & ":" & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub CancelledAdd_RefusedOrPlain_LeavesTheGridMovingWithTheForm()
        Using crm As New CrmDriver, box As New ModalDriver
            Dim codes As frmCodeTable = PressF8(crm, crm.Form.txRelationID)
            ' The empty code is refused, then cancelled, and a plain Add is cancelled too. After
            ' Last, both the text box and the grid's current row must read 03, so the binding and
            ' the grid still move together.
            AddCode(codes, "", "鄰居")
            codes.RunAction("Cancel")
            codes.RunAction("First")
            codes.RunAction("Add")
            codes.RunAction("Cancel")
            codes.RunAction("Last")
            Assert.Equal({"03", "03"}, {codes.txCode.Text, CStr(codes.DataGrid1(codes.DataGrid1.CurrentRowIndex, 0))})
            AddCode(codes, "04", "鄰居")
            ' Three seed rows plus 04: neither cancelled add left a row behind.
            Assert.Equal(4, crm.Query("SELECT * FROM QCF100").Rows.Count)
        End Using
    End Sub

End Class
