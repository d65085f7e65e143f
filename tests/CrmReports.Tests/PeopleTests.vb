Imports System.ComponentModel
Imports CrmReports.Tests.CrmDriver

''' <summary>
''' Person maintenance (frmQCF220) as the CRM starts it, through the base toolbar and the form's
''' own handlers.
''' </summary>
Public Class PeopleTests

    ''' <summary>
    ''' Types into the box, as a user does, and runs its check; True when the check refuses it.
    ''' </summary>
    Private Shared Function Validating(ByVal f As frmQCF220, ByVal box As TextBox, ByVal text As String) As Boolean
        ' The box gets focus before its text is set, in the same order as a user typing into it,
        ' so the handler sees it as the active control.
        box.Focus()
        box.Text = text
        Dim e As New CancelEventArgs
        ' Only txPersonID has its own handler here. Every other box passed in (txRelationID,
        ' txCategoryNo2, txLevelNo, txBirthday) goes to txRelationID_Validating with itself as
        ' sender, and the tests below rely on that one handler serving each of them.
        CrmDriver.Raise(f, If(box Is f.txPersonID, "txPersonID_Validating", "txRelationID_Validating"), box, e)
        ' Cancel is the refusal signal. A handler that accepts the text leaves it False.
        Return e.Cancel
    End Function

    <Fact>
    Public Sub Start_MenuOpensPeopleAsChildAndTheReportDialogs()
        ' Each modal dialog's type name is recorded in the order it appears, and the handler
        ' closes the dialog at once so each menu click returns.
        Dim opened As New List(Of String)
        Using crm As New CrmDriver(False), box As New ModalDriver(
                Sub(dlg)
                    opened.Add(dlg.GetType().Name)
                    dlg.Close()
                End Sub)
            crm.OpenPeople()
            ' Single() fails unless opening people produced exactly one MDI child.
            Assert.IsType(Of frmQCF220)(crm.Main.MdiChildren.Single())
            crm.ClickMenu("mnuQCF223")
            crm.ClickMenu("mnuQCF224")
            Assert.Equal({"frmQCF223Dlg", "frmQCF224Dlg"}, opened)
        End Using
    End Sub

    <Fact>
    Public Sub AddSaveEditDelete_ReachTheDatabaseAndOutliveTheForm()
        ' The driver answers Yes to message boxes, which is what lets both Delete confirmations
        ' below go through.
        Using crm As New CrmDriver, box As New ModalDriver(Nothing, DialogResult.Yes)
            AddPerson(crm.Form, "王小明")
            AddPerson(crm.Form, "李大華", "02", "B")
            ' No message box means both adds passed the required-field checks.
            Assert.Empty(box.Messages)
            ' The form is closed and reopened, so the asserted values can only come from the
            ' table. The new form opens at the first person, 0001.
            crm.Form.Close()
            crm.OpenPeople()
            Dim f As frmQCF220 = crm.Form
            Assert.Equal("0001", f.txPersonID.Text)
            Assert.Equal("朋友", f.lblRelationName.Text)

            f.RunAction("Edit")
            f.txNickName.Text = "阿明"
            f.RunAction("Save")
            Assert.Equal("阿明", crm.Query("SELECT NickName FROM QCF220 WHERE PersonID = '0001'").Rows(0)(0))
            f.RunAction("Edit")
            f.txNickName.Text = "小明"
            ' Cancel restores the last saved nickname rather than keeping the typed one.
            f.RunAction("Cancel")
            Assert.Equal("阿明", f.txNickName.Text)

            f.RunAction("Delete")
            ' Delete asks exactly once. After the row is removed, only 0002 is left and the form
            ' moves to it.
            Assert.Equal({"確定要刪除此筆資料?"}, box.Messages)
            Assert.Equal("0002", crm.Query("SELECT PersonID FROM QCF220").Rows.Cast(Of DataRow)().Single()(0))
            Assert.Equal("李大華", f.txChnName.Text)
            f.RunAction("Delete")
            ' Deleting the last person leaves nothing to show, so the ID, name and relation label
            ' all come back empty.
            Assert.Equal({"", "", ""}, {f.txPersonID.Text, f.txChnName.Text, f.lblRelationName.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ModeChanges_EnableEditingOnlyWhileAddingOrEditing()
        Using crm As New CrmDriver, box As New ModalDriver
            Dim f As frmQCF220 = crm.Form
            Assert.True(f.txChnName.ReadOnly)
            f.RunAction("Edit")
            ' The final count of 0 shows the table is empty here, and Edit with nobody shown
            ' leaves the fields read-only.
            Assert.True(f.txChnName.ReadOnly)
            f.RunAction("Add")
            ' Add unlocks the fields, disables the ID combo and shows butFindNo. Cancel reverses
            ' all three and discards the typed name without writing a row.
            Assert.False(f.txChnName.ReadOnly)
            Assert.False(f.cboID.Enabled)
            Assert.True(f.butFindNo.Visible)
            f.txChnName.Text = "王小明"
            f.RunAction("Cancel")
            Assert.True(f.txChnName.ReadOnly)
            Assert.True(f.cboID.Enabled)
            Assert.Equal({"", ""}, {f.txPersonID.Text, f.txChnName.Text})
            Assert.Equal(0, crm.Query("SELECT * FROM QCF220").Rows.Count)
        End Using
    End Sub

    <Theory>
    <InlineData("", "01", "A", "中文名字不允許空白!!")>
    <InlineData("王小明", "", "A", "與我關係不允許空白!!")>
    <InlineData("王小明", "01", "", "關係大類不允許空白!!")>
    Public Sub Save_RefusesAMissingRequiredField(ByVal name As String, ByVal relation As String, ByVal category As String, ByVal message As String)
        Using crm As New CrmDriver, box As New ModalDriver
            ' Each case leaves exactly one required field empty. The save shows that field's
            ' single message and stays in add mode, with the name box still editable.
            AddPerson(crm.Form, name, relation, category)
            Assert.Equal({message}, box.Messages)
            Assert.False(crm.Form.txChnName.ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub AddNo_FindNoAndCtrl1_GiveTheNextFreeNumberOfThePrefix()
        ' The False argument is paired with an explicit OpenPeople after seeding, so the form
        ' loads the inserted rows.
        Using crm As New CrmDriver(False), box As New ModalDriver
            ' Two numbering prefixes are seeded: 'P' with highest number 0009, and no prefix with
            ' highest number 0041.
            crm.Query("INSERT INTO QCF220 (PersonID, ChnName) VALUES ('P0009', 'x'); INSERT INTO QCF220 (PersonID, ChnName) VALUES ('0041', 'y')")
            crm.OpenPeople()
            Dim f As frmQCF220 = crm.Form
            f.RunAction("Add")
            ' With no prefix typed, Add gives 0041 + 1 = 0042, keeping four digits and ignoring
            ' P0009.
            Assert.Equal("0042", f.txPersonID.Text)
            f.txPersonID.Text = "p"
            CrmDriver.Raise(f, "butFindNo_Click", f.butFindNo, EventArgs.Empty)
            ' The lowercase prefix 'p' still finds P0009, and the result comes back as the
            ' upper-case P0010.
            Assert.Equal("P0010", f.txPersonID.Text)
            f.txPersonID.Text = "P0003"
            CrmDriver.Raise(f, "txPersonID_KeyDown", f.txPersonID, New KeyEventArgs(Keys.D1 Or Keys.Control))
            ' Ctrl+1 on P0003 also gives P0010, not P0004: the number follows the highest existing
            ' ID of the prefix, not the typed one.
            Assert.Equal("P0010", f.txPersonID.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PersonID_ADuplicateIsRefusedAndANewOneIsKept()
        Using crm As New CrmDriver, box As New ModalDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            f.RunAction("Add")
            f.txPersonID.Focus()
            f.txPersonID.Text = "0001"
            ' Leaves the box with a click on 中文名字, the press passing through the message loop.
            Dim press As Message = Message.Create(f.txChnName.Handle, &H201, New IntPtr(1), IntPtr.Zero)
            ' Application.FilterMessage lets any installed message filters see the press first, as
            ' the message loop would. Only when none consumes it is TextBox.WndProc called,
            ' through reflection because it is not public.
            If Not Application.FilterMessage(press) Then GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txChnName, {press})
            Assert.Equal({"人員編號輸入重覆"}, box.Messages)
            ' After refusing the duplicate, the ID box is cleared, keeps focus, and butFindNo
            ' stays visible.
            Assert.Equal({"", "True", "True"}, {f.txPersonID.Text, CStr(f.txPersonID.Focused), CStr(f.butFindNo.Visible)})
            Assert.Equal(1, crm.Query("SELECT * FROM QCF220").Rows.Count)
            Assert.False(Validating(f, f.txPersonID, "0002"))
            ' The accepted ID 0002 is already in the table right after validation, before any
            ' Save.
            Assert.Equal(1, crm.Query("SELECT * FROM QCF220 WHERE PersonID = '0002'").Rows.Count)
            Assert.True(Validating(f, f.txPersonID, "0001"))
            Assert.Equal({"人員編號輸入重覆", "0002"}, {box.Messages.Last(), f.txPersonID.Text})
        End Using
    End Sub

    <Fact>
    Public Sub CodeBoxes_AcceptKnownCodesWithTheirNamesAndRefuseOthers()
        Using crm As New CrmDriver, box As New ModalDriver
            Dim f As frmQCF220 = crm.Form
            f.RunAction("Add")
            ' Known codes fill their labels: relation 02 shows 同事 and category A1 shows 重要.
            Assert.False(Validating(f, f.txRelationID, "02"))
            Assert.Equal("同事", f.lblRelationName.Text)
            Assert.False(Validating(f, f.txCategoryNo2, "A1"))
            Assert.Equal("重要", f.lblCategoryName2.Text)
            Assert.True(Validating(f, f.txLevelNo, "9"))
            Assert.Equal({"無此等級編號，請重新輸入！"}, box.Messages)
            ' The unknown level 9 is refused with one message and the box is emptied.
            Assert.Equal("", f.txLevelNo.Text)

            f.cboCategoryNo1.SelectedIndex = 1
            ' The handler is raised with cboCategoryNo1 as sender. Item 1 of that combo copies
            ' code B and its name 廠商 into the category box and label.
            CrmDriver.Raise(f, "cboRelationID_SelectionChangeCommitted", f.cboCategoryNo1, EventArgs.Empty)
            Assert.Equal({"B", "廠商"}, {f.txCategoryNo1.Text, f.lblCategoryName1.Text})

            f.txChnName.Text = "王小明"
            f.RunAction("Save")
            f.RunAction("Edit")
            ' After saving, the relation check still applies in edit mode: 9 is refused and 01 is
            ' accepted with its name.
            Assert.True(Validating(f, f.txRelationID, "9"))
            Assert.False(Validating(f, f.txRelationID, "01"))
            Assert.Equal("朋友", f.lblRelationName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Browse_ByToolbarNameTreeAndTheIdHandedOverByTheMainForm()
        Using crm As New CrmDriver, box As New ModalDriver
            Dim f As frmQCF220 = crm.Form
            ' With no one yet the tree has no active node, and a double-click on it does nothing.
            CrmDriver.Raise(f, "ucTree_DoubleClick", f.ucTree, EventArgs.Empty)
            AddPerson(f, "王小明")
            AddPerson(f, "李大華", "01", "B")
            AddPerson(f, "陳三", "01", "B", "A1")
            ' Tree keys are category1.category2.id. AddPerson's fourth argument fills category2,
            ' and the newly added person becomes the active node.
            Assert.Equal("B.A1.0003", f.ucTree.ActiveNode.Key)
            f.RunAction("First")
            ' A person without a second category gets an empty middle part, as in A..0001.
            Assert.Equal({"王小明", "A..0001"}, {f.txChnName.Text, f.ucTree.ActiveNode.Key})
            f.RunAction("Next")
            Assert.Equal({"0002", "B..0002"}, {f.txPersonID.Text, f.ucTree.ActiveNode.Key})

            f.cboID.SelectedValue = "0003"
            Assert.Equal("陳三", f.txChnName.Text)

            ' The node path is category1 (A), then category1 plus "." plus category2 (A.), then
            ' the full key.
            f.ucTree.ActiveNode = f.ucTree.Nodes("A").Nodes("A.").Nodes("A..0001")
            CrmDriver.Raise(f, "ucTree_AfterSelect", f.ucTree, New Infragistics.Win.UltraWinTree.SelectEventArgs)
            Assert.Equal("王小明", f.txChnName.Text)

            ' A person the wizard imported has no category: the tree lists him under 其他.
            crm.Query("INSERT INTO QCF220 (PersonID, ChnName) VALUES ('E01', N'林一')")
            crm.Main.PersonID = "0003"
            ' OpenPeople makes a new form, which opens at the ID handed over through
            ' crm.Main.PersonID. f is still the first form.
            crm.OpenPeople()
            Assert.Equal("陳三", crm.Form.txChnName.Text)
            ' The uncategorised group's text starts with a space, and it is the tree's first node.
            ' The imported person sits two levels under it.
            Assert.Equal({" 其他", "林一"}, {crm.Form.ucTree.Nodes(0).Text, crm.Form.ucTree.Nodes(0).Nodes(0).Nodes(0).Text})
            crm.Main.PersonID = "0002"
            f.Activate()
            ' Activating f picks up the handed-over ID 0002, and the main form's PersonID is
            ' emptied afterwards.
            Assert.Equal({"李大華", "B..0002", ""}, {f.txChnName.Text, f.ucTree.ActiveNode.Key, crm.Main.PersonID})
        End Using
    End Sub

    <Fact>
    Public Sub Query_TheDialogAndItsLookupPickThePeople()
        Using crm As New CrmDriver, box As New ModalDriver(
                Sub(dlg)
                    Dim lookup As ListView = dlg.Controls.OfType(Of ListView)().SingleOrDefault()
                    ' Only a lookup list contains a ListView. Picking category B and accepting
                    ' fills the query dialog's criterion.
                    If lookup IsNot Nothing Then
                        lookup.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "B").Selected = True
                        CType(dlg.AcceptButton, Button).PerformClick()
                        Return
                    End If
                    Dim query As frmQCF220Query = CType(dlg, frmQCF220Query)
                    ' The raise and the OK click are posted with BeginInvoke, so they run only
                    ' after the query dialog is showing. The raised handler gets cboCategoryNo1 as
                    ' sender and opens the lookup answered by the branch above.
                    query.BeginInvoke(New MethodInvoker(
                        Sub()
                            CrmDriver.Raise(query, "cboBegPersonID_MouseDown", query.cboCategoryNo1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                            query.butOK.PerformClick()
                        End Sub))
                End Sub)
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            AddPerson(f, "李大華", "01", "B")
            f.RunAction("Query")
            ' After the query, the ID combo lists only the person in category B.
            Assert.Equal({"李大華"}, f.cboID.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("ChnName"))))
        End Using
    End Sub

    <Fact>
    Public Sub Fields_BirthdaySignDatePickerCopiedAddressDeceasedBoxAndPickList()
        Using crm As New CrmDriver, box As New ModalDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            f.RunAction("Edit")
            f.txBirthplace.Text = "台北"
            f.RunAction("Save")
            f.RunAction("Edit")
            ' The validation result is ignored here. A birthday of 1985/3/25 selects constellation
            ' index 2, which is saved as "2".
            Validating(f, f.txBirthday, "1985/3/25")
            Assert.Equal(2, f.cboConstellation.SelectedIndex)
            f.dtMariageDate.Value = New Date(2010, 5, 6)
            ' The date picker writes its value into the text box as yyyy/MM/dd.
            Assert.Equal("2010/05/06", f.txMariageDate.Text)
            f.txConnAddress.Text = "台北市"
            f.txPost1.Text = "100"
            CrmDriver.Raise(f, "butCopy1_Click", f.butCopy1, EventArgs.Empty)
            ' The copy button fills the home address and its postcode from the contact address and
            ' postcode.
            Assert.Equal({"台北市", "100"}, {f.txHomeAddress.Text, f.txPost2.Text})
            f.chkIsDead.Checked = True
            Assert.True(f.txDeadDate.Enabled)
            f.txBirthplace.Text = ""
            CrmDriver.Raise(f, "cboBirthplace_GotFocus", f.cboBirthplace, EventArgs.Empty)
            Assert.Equal({"台北"}, f.cboBirthplace.Items.Cast(Of Object)().Select(Function(i) f.cboBirthplace.GetItemText(i)))
            f.cboBirthplace.SelectedIndex = 0
            CrmDriver.Raise(f, "cboBirthplace_SelectionChangeCommitted", f.cboBirthplace, EventArgs.Empty)
            f.RunAction("Save")
            Dim saved As DataRow = crm.Query("SELECT * FROM QCF220").Rows(0)
            ' Every value goes through CStr. EditDate is compared with CStr(Today), so it must be
            ' saved on the day the test runs, in the same date format.
            Assert.Equal({"1985/3/25", "2", "2010/05/06", "台北市", "True", "台北", CStr(Today)},
                         {saved("Birthday"), saved("Constellation"), saved("MariageDate"), saved("HomeAddress"), saved("IsDead"), saved("Birthplace"), saved("EditDate")}.Select(Function(v) CStr(v)))
        End Using
    End Sub

    <Fact>
    Public Sub Settings_TreeWidthAndOpenTreeAreKeptBetweenRuns()
        Using crm As New CrmDriver
            ' The tree panel width and the open-tree check are stored when the form closes. A
            ' newly constructed frmQCF220 reads them back without being shown.
            crm.Form.pnlTree.Width = 260
            crm.Form.chkOpenTree.Checked = True
            crm.Form.Close()
            Dim f As New frmQCF220
            Assert.Equal(260, f.pnlTree.Width)
            Assert.True(f.chkOpenTree.Checked)
        End Using
    End Sub

End Class
