Imports System.ComponentModel
Imports CrmReports.Tests.CrmDriver

''' <summary>
''' The detail dialogs frmQCF220's buttons open (family, experience, relationships, education,
''' photo, business card), each driven as a user drives it, and what frmQCF220 shows after.
''' </summary>
Public Class DetailTests

    ''' <summary>
    ''' Clicks a button of frmQCF220, on its tab page (or opens a dialog otherwise), and runs the
    ''' work on the dialog once it shows, then closes it. Message boxes are answered Yes; the
    ''' dialogs opened from the dialog get the nested work, are closed and their names kept in
    ''' Opened.
    ''' </summary>
    Private Class Dialog
        ''' <summary>
        ''' Names of the dialogs opened from the detail dialog, in the order the ModalDriver timer
        ''' handed them over. The detail dialog itself is never listed.
        ''' </summary>
        Public ReadOnly Opened As New List(Of String)
        ''' <summary>
        ''' The ModalDriver's own list, kept after the driver is disposed. It holds every message
        ''' box shown while the dialog was open, each answered Yes.
        ''' </summary>
        Public Messages As List(Of String)

        Public Sub New(ByVal button As Button, ByVal work As Action(Of Form), Optional ByVal nested As Action(Of Form) = Nothing)
            ' Selects the tab page that holds the button, when there is one, and pumps messages so
            ' the page change is done before the click. A button on no tab page is clicked as it
            ' stands.
            Me.New(Sub()
                       Dim f As frmQCF220 = CType(button.FindForm(), frmQCF220)
                       Dim page = f.ucTab.Tabs.SingleOrDefault(Function(t) t.TabPage Is button.Parent)
                       If page IsNot Nothing Then f.ucTab.SelectedTab = page
                       Application.DoEvents()
                       button.PerformClick()
                   End Sub, work, nested)
        End Sub

        ''' <summary>
        ''' The code expects open() to return only after the dialog it shows has closed, and
        ''' meanwhile the ModalDriver timer ticks in that dialog's loop. The first modal form handed
        ''' over becomes the detail dialog, and every later one counts as nested. The work is posted
        ''' with BeginInvoke, so it runs after the tick returns, inside the dialog's loop, where
        ''' later ticks can answer its own dialogs and message boxes.
        ''' </summary>
        Public Sub New(ByVal open As Action, ByVal work As Action(Of Form), Optional ByVal nested As Action(Of Form) = Nothing)
            Dim failure As Exception = Nothing
            Dim detail As Form = Nothing
            Using box As New ModalDriver(
                    Sub(dlg)
                        ' detail is already set, so this form was opened from the detail dialog or
                        ' from one of its nested dialogs.
                        If detail IsNot Nothing Then
                            Opened.Add(dlg.GetType().Name)
                            dlg.BeginInvoke(Sub()
                                                If nested IsNot Nothing Then nested(dlg)
                                                ' Nested work that picks a file or presses an accept
                                                ' button may already have closed the dialog, and
                                                ' Close is then skipped.
                                                If dlg.Visible Then dlg.Close()
                                            End Sub)
                            Return
                        End If
                        detail = dlg
                        dlg.BeginInvoke(Sub()
                                            ' A failed assertion in the work is caught so that the
                                            ' dialog still closes and open() returns. It is raised
                                            ' again once the driver is disposed.
                                            Try
                                                work(dlg)
                                            Catch ex As Exception
                                                failure = ex
                                            End Try
                                            dlg.Close()
                                        End Sub)
                    End Sub, DialogResult.Yes)
                open()
                ' Read before the Using ends. Disposing the driver only disposes its timer, so the
                ' list keeps every message.
                Messages = box.Messages
            End Using
            If detail Is Nothing Then Throw New InvalidOperationException("No dialog opened")
            ' Wrapped with the same message and the original as inner exception, so the test fails
            ' on the assertion made inside the dialog.
            If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        End Sub
    End Class

    ''' <summary>
    ''' Picks a file in the open-file dialog showing, as a user types its name and clicks Open.
    ''' </summary>
    Private Shared Sub PickFile(ByVal dialog As OpenFileDialog, ByVal fileName As String)
        ' Reads private fields declared on FileDialog by reflection: the file-name combo box and
        ' the Open button. A field name that is not there makes GetField return Nothing, and the
        ' call fails.
        Dim field = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
        CType(field("fileNameComboBox"), ComboBox).Text = fileName
        CType(field("openSaveButton"), Button).PerformClick()
    End Sub

    Private Shared Function ImageFile(ByVal width As Integer, ByVal height As Integer) As String
        ' Writes a blank PNG of the given size under the temp crmtests folder. Bitmap.Save makes
        ' no folders, so this needs a CrmDriver made first, whose TdsServer creates a folder
        ' inside crmtests.
        Dim name As String = Path.Combine(Path.GetTempPath(), "crmtests", Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Drawing.Bitmap(width, height)
            bmp.Save(name, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return name
    End Function

    Private Shared Sub Tool(ByVal q As frmQCF300, ByVal key As String)
        ToolButton(q, key).PerformClick()
    End Sub

    Private Shared Function ToolButton(ByVal q As frmQCF300, ByVal key As String) As ToolStripItem
        ' The toolbar is sought one level down, among the controls of Panel1's children, and must
        ' be the only ToolStrip there. The key is an item's Name; an unknown key gives Nothing, so
        ' the caller's PerformClick or Visible fails.
        Return q.Panel1.Controls.Cast(Of Control)().SelectMany(Function(a) a.Controls.OfType(Of ToolStrip)()).Single().Items(key)
    End Function

    Private Shared Function Validate(ByVal form As Form, ByVal handler As String, ByVal box As TextBox, ByVal text As String) As Boolean
        ' The text is set first and the named handler is raised directly with the box as sender.
        ' The result is the handler's Cancel, so True means the value was refused.
        box.Text = text
        Dim e As New CancelEventArgs
        CrmDriver.Raise(form, handler, box, e)
        Return e.Cancel
    End Function

    Private Shared Function Column(ByVal grid As DataGrid, ByVal name As String) As String()
        ' Reads the rows of the data set table named by the grid's DataMember, so they come in
        ' table order whatever sort the grid's view has.
        Dim ds As DataSet = CType(grid.DataSource, DataSet)
        Return ds.Tables(grid.DataMember).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(name))).ToArray()
    End Function

    <Fact>
    Public Sub Family_RowsAddedEditedAndDeletedAreSavedAndShownInThePersonsGrid()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            ' This is the first person added, so the rows saved below carry PersonID 0001.
            AddPerson(f, "王小明")
            Dim d As New Dialog(f.butFamily,
                Sub(dlg)
                    Dim q As frmQCF302 = CType(dlg, frmQCF302)
                    q.RunAction("Add")
                    q.txKinName.Text = "王大明"
                    q.txRelation.Text = "父親"
                    q.dtBirthday.Value = New Date(1950, 3, 4)
                    q.RunAction("Save")
                    q.RunAction("Add")
                    q.txKinName.Text = "王小美"
                    q.RunAction("Save")
                    ' First is 王大明's row, which gets the phone number. Last is 王小美's row, deleted
                    ' after its confirmation, which is the only message box.
                    q.RunAction("First")
                    q.RunAction("Edit")
                    q.txTel.Text = "02-1234"
                    q.RunAction("Save")
                    q.RunAction("Last")
                    q.RunAction("Delete")
                    ' Print opens frmQCF225Dlg, which the Dialog closes as a nested dialog.
                    q.RunAction("Print")
                End Sub)
            Assert.Equal({"frmQCF225Dlg"}, d.Opened)
            Assert.Equal({"確定要刪除此筆資料?"}, d.Messages)
            Assert.Equal({"王大明"}, Column(f.DataGrid2, "KinName"))
            Assert.Equal(7, f.DataGrid2.TableStyles("QCF302").GridColumnStyles.Count)
            Dim saved As DataRow = crm.Query("SELECT * FROM QCF302").Rows.Cast(Of DataRow)().Single()
            ' Values are compared as strings, so the birthday chosen in the picker comes back as
            ' the text 1950/03/04.
            Assert.Equal({"0001", "父親", "1950/03/04", "02-1234"}, {saved("PersonID"), saved("Relation"), saved("Birthday"), saved("Tel")}.Select(Function(v) CStr(v)))
        End Using
    End Sub

    <Fact>
    Public Sub Experience_DatePickersWriteTheDatesAndTheRowsShowInThePersonsGrid()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            Dim d As New Dialog(f.butExperience,
                Sub(dlg)
                    Dim q As PersonExperienceForm = CType(dlg, PersonExperienceForm)
                    q.RunAction("Add")
                    ' Add fills the end date with today's date as yyyy/MM/dd before the pickers
                    ' set both dates.
                    Assert.Equal(Format(Today, "yyyy/MM/dd"), q.txEndDate.Text)
                    q.dtBegDate.Value = New Date(2001, 2, 3)
                    q.dtEndDate.Value = New Date(2005, 6, 7)
                    q.txContent.Text = "工程師"
                    q.RunAction("Save")
                    q.RunAction("Edit")
                    q.txNotes.Text = "台北"
                    ' The note typed after Edit is dropped by Cancel, so the saved Notes stay
                    ' empty.
                    q.RunAction("Cancel")
                End Sub)
            Assert.Equal({"2001/02/03"}, Column(f.DataGrid3, "BegDate"))
            Dim saved As DataRow = crm.Query("SELECT * FROM QCF303").Rows.Cast(Of DataRow)().Single()
            Assert.Equal({"0001", "2001/02/03", "2005/06/07", "工程師", ""}, {saved("PersonID"), saved("BegDate"), saved("EndDate"), saved("Content"), saved("Notes")}.Select(Function(v) CStr(v)))
        End Using
    End Sub

    <Fact>
    Public Sub Relationships_ShowTheRelatedPersonAndRelationNamesHereAndInThePersonsGrid()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            AddPerson(f, "李大華")
            ' First makes 王小明 (0001) current, so the relationship below is his and points to 李大華
            ' (0002).
            f.RunAction("First")
            Dim d As New Dialog(f.butRelationShip,
                Sub(dlg)
                    Dim q As frmQCF304 = CType(dlg, frmQCF304)
                    q.RunAction("Add")
                    Assert.False(Validate(q, "txRelationID_Validating", q.txRelationID, "02"))
                    ' The same txRelationID_Validating handler is raised for the person box, with
                    ' txPID as sender. Code 02 and person 0002 fill the two labels.
                    Assert.False(Validate(q, "txRelationID_Validating", q.txPID, "0002"))
                    Assert.Equal({"同事", "李大華"}, {q.lblRelationName.Text, q.lblChnName.Text})
                    q.txNotes.Text = "大學同學"
                    q.RunAction("Save")
                    q.RunAction("Edit")
                    q.cboRelationID.SelectedIndex = 0
                    ' Picking entry 0 and raising the commit handler, as a user's pick does,
                    ' changes the relation to code 01, 朋友.
                    CrmDriver.Raise(q, "cboRelationID_SelectionChangeCommitted", q.cboRelationID, EventArgs.Empty)
                    q.RunAction("Save")
                    Assert.Equal({"朋友", "李大華"}, {q.lblRelationName.Text, q.lblChnName.Text})
                    q.RunAction("Print")
                End Sub)
            Assert.Equal({"frmQCF222Dlg"}, d.Opened)
            Assert.Equal({"李大華"}, Column(f.DataGrid4, "ChnName"))
            Assert.Equal({"朋友"}, Column(f.DataGrid4, "RelationName"))
            Assert.Equal({"0001", "0002", "01", "大學同學"}, crm.Query("SELECT PersonID, PID, RelationID, Notes FROM QCF304").Rows(0).ItemArray.Select(Function(v) CStr(v)))
        End Using
    End Sub

    <Fact>
    Public Sub Education_CodePickedOrTypedShowsItsNameHereAndInThePersonsGrid()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            Dim d As New Dialog(f.butEdu,
                Sub(dlg)
                    Dim q As frmQCF305 = CType(dlg, frmQCF305)
                    q.RunAction("Add")
                    ' Entry 1 of the combo is code U. Its commit handler copies the code into the
                    ' text box and shows the name.
                    q.cboEduNo.SelectedIndex = 1
                    CrmDriver.Raise(q, "cboEduNo_SelectionChangeCommitted", q.cboEduNo, EventArgs.Empty)
                    Assert.Equal({"U", "大學"}, {q.txEduNo.Text, q.lblEduName.Text})
                    q.txSchool.Text = "台灣大學"
                    q.RunAction("Save")
                    q.RunAction("Add")
                    ' A lower-case m is accepted and shown as M with its name.
                    Assert.False(Validate(q, "txEduNo_Validating", q.txEduNo, "m"))
                    Assert.Equal({"M", "碩士"}, {q.txEduNo.Text, q.lblEduName.Text})
                    q.RunAction("Save")
                    ' Sorted by code, as a click on the grid's header sorts it, M's row comes first;
                    ' changing its code to U shows U's name.
                    Dim view As DataView = CType(CType(q.BindingContext(q.DataGrid1.DataSource, q.DataGrid1.DataMember), CurrencyManager).List, DataView)
                    view.Sort = "EduNo"
                    q.RunAction("First")
                    q.RunAction("Edit")
                    Assert.False(Validate(q, "txEduNo_Validating", q.txEduNo, "U"))
                    Assert.Equal("大學", q.lblEduName.Text)
                    q.RunAction("Cancel")
                    view.Sort = ""
                    ' With the sort cleared the rows are back in the order added, U then M. Last
                    ' is M and Previous is U, which is deleted, so only M remains in the grid and
                    ' in QCF305.
                    q.RunAction("Last")
                    q.RunAction("Previous")
                    q.RunAction("Delete")
                    q.RunAction("Print")
                End Sub)
            Assert.Equal({"frmQCF227Dlg"}, d.Opened)
            Assert.Equal({"碩士"}, Column(f.DataGrid1, "EduName"))
            Assert.Equal({"M"}, crm.Query("SELECT EduNo FROM QCF305").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Photo_BrowsedSavedReplacedAndDeleted_AndThePersonShowsItShrunk()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            Dim q As frmQCF221 = Nothing
            Dim picked As String = ImageFile(208, 240)
            ' q is set by the work before Browse opens the file dialog, so this closure over q
            ' reads the dialog of the current run.
            Dim pick As Action(Of Form) = Sub(fd) PickFile(q.OpenFileDialog1, picked)
            Dim d As New Dialog(f.butPicture,
                Sub(dlg)
                    q = CType(dlg, frmQCF221)
                    ' Delete stays off while the person has no photo, and is on in the next run,
                    ' once one is saved.
                    Assert.False(q.butDelete.Enabled)
                    q.butBrowse.PerformClick()
                    Assert.True(q.butOK.Enabled)
                    q.butOK.PerformClick()
                End Sub, pick)
            Assert.Equal({"相片儲存成功!!"}, d.Messages)
            ' The 208×240 image is shown at half size, 104×120. The stored bytes are as many as
            ' the file's.
            Assert.Equal({104, 120}, {f.picPhoto.Image.Width, f.picPhoto.Image.Height})
            Assert.Equal(New FileInfo(picked).Length, CType(crm.Query("SELECT Photo FROM QCF221 WHERE PersonID = '0001'").Rows(0)(0), Byte()).Length)

            picked = ImageFile(50, 60)
            d = New Dialog(f.butPicture,
                Sub(dlg)
                    q = CType(dlg, frmQCF221)
                    Assert.True(q.butDelete.Enabled)
                    q.butBrowse.PerformClick()
                    q.butOK.PerformClick()
                End Sub, pick)
            Assert.Equal({"相片更新成功!!"}, d.Messages)
            ' The 50×60 replacement is shown at its own size, and the message says updated rather
            ' than saved.
            Assert.Equal({50, 60}, {f.picPhoto.Image.Width, f.picPhoto.Image.Height})

            d = New Dialog(f.butPicture,
                Sub(dlg)
                    q = CType(dlg, frmQCF221)
                    q.butDelete.PerformClick()
                    Assert.Null(q.picPhoto.Image)
                    q.butExit.PerformClick()
                End Sub)
            ' Delete first asks, answered Yes, then reports. The pictures in both forms go empty
            ' and the row is removed.
            Assert.Equal({"確定要刪除此張相片? ", "相片刪除成功!!"}, d.Messages)
            Assert.Null(f.picPhoto.Image)
            Assert.Equal(0, crm.Query("SELECT * FROM QCF221").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Card_FrontAndBackSavedViewedFullSizeEditedAndDeleted()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            Dim q As frmQCF300 = Nothing
            ' Different sizes tell front from back: the 500×300 front is shown at 355×217, and the
            ' 300×100 back as it is.
            Dim front As String = ImageFile(500, 300)
            Dim back As String = ImageFile(300, 100)
            Dim viewed As New List(Of Drawing.Size)
            Dim d As New Dialog(f.butCard,
                Sub(dlg)
                    q = CType(dlg, frmQCF300)
                    Assert.Equal({"0001", "王小明"}, {q.txPersonID.Text, q.lblChnName.Text})
                    Assert.False(ToolButton(q, "Search").Visible)
                    q.butBrowse.PerformClick()
                    ' Selecting the Back tab before the second Browse makes the nested work pick
                    ' the back file, by the tab's key.
                    q.ucTab.SelectedTab = q.ucTab.Tabs("Back")
                    q.butBrowse1.PerformClick()
                    q.txNotes.Text = "業務"
                    Tool(q, "Save")
                    Assert.Equal({355, 217, 300, 100}, {q.picFront.Image.Width, q.picFront.Image.Height, q.picBack.Image.Width, q.picBack.Image.Height})
                    q.ucTab.SelectedTab = q.ucTab.Tabs("Front")
                    ' Look opens frmQCF301, whose picture size the nested work records. A single
                    ' full-size 500×300 entry is expected.
                    q.butLook.PerformClick()
                    Tool(q, "Edit")
                    q.txNotes.Text = "經理"
                    Tool(q, "Save")
                    Assert.True(ToolButton(q, "Delete").Enabled)
                    Assert.Equal("經理", crm.Query("SELECT Notes FROM QCF300").Rows(0)(0))
                    Tool(q, "Delete")
                    ' After Delete the dialog still shows the person's ID and name.
                    Assert.Equal({"0001", "王小明"}, {q.txPersonID.Text, q.lblChnName.Text})
                    Tool(q, "Exit")
                End Sub,
                Sub(nested)
                    ' Nested forms here are either the full-size viewer or q's open-file dialog.
                    If TypeOf nested Is frmQCF301 Then
                        viewed.Add(CType(nested, frmQCF301).PictureBox1.Image.Size)
                    Else
                        PickFile(q.OpenFileDialog1, If(q.ucTab.SelectedTab.Key = "Back", back, front))
                    End If
                End Sub)
            ' The order is save, update, delete confirmation (answered Yes), then delete report.
            Assert.Equal({"名片儲存成功!!", "名片更新成功!!", "確定要刪除此筆名片記錄? ", "刪除成功!!"}, d.Messages)
            Assert.Equal({New Drawing.Size(500, 300)}, viewed)
            Assert.Equal(0, crm.Query("SELECT * FROM QCF300").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Family_NameIsRequired_RelationsAreOfferedFromEarlierRows_AndTwinRowsStayApart()
        Using crm As New CrmDriver
            AddPerson(crm.Form, "王小明")
            Dim d As New Dialog(crm.Form.butFamily,
                Sub(dlg)
                    Dim q As frmQCF302 = CType(dlg, frmQCF302)
                    q.RunAction("Add")
                    ' Saving with no name is refused with the first message, and the name box
                    ' stays editable.
                    q.RunAction("Save")
                    Assert.False(q.txKinName.ReadOnly)
                    q.txKinName.Text = "王小美"
                    q.txRelation.Text = "女兒"
                    q.RunAction("Save")
                    q.RunAction("Add")
                    q.txKinName.Text = "王小美"
                    ' Entry 0 of the combo is 女兒, the relation of the row saved before, so the new
                    ' row repeats the first one exactly.
                    q.cboRelation.SelectedIndex = 0
                    CrmDriver.Raise(q, "cboRelation_SelectionChangeCommitted", q.cboRelation, EventArgs.Empty)
                    q.RunAction("Save")
                    ' Delete removes only the current, second row, and one identical row remains.
                    q.RunAction("Delete")
                End Sub)
            Assert.Equal({"親友姓名不允許空白!!", "確定要刪除此筆資料?"}, d.Messages)
            Assert.Equal({"王小美:女兒"}, crm.Query("SELECT KinName, Relation FROM QCF302").Rows.Cast(Of DataRow)().Select(Function(r) r(0) & ":" & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub Relationships_UnknownCodesAndOneselfAreRefused_QueryAndDeleteHidden_APersonRelatedOnce()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            AddPerson(f, "李大華")
            f.RunAction("First")
            Dim d As New Dialog(f.butRelationShip,
                Sub(dlg)
                    Dim q As frmQCF304 = CType(dlg, frmQCF304)
                    Dim tools As ToolStripItemCollection = q.Controls.OfType(Of ToolStrip)().Single().Items
                    ' Opened from a person, Query and Delete are hidden and Add is shown.
                    Assert.Equal({False, False, True}, {tools("Query").Visible, tools("Delete").Visible, tools("Add").Visible})
                    q.RunAction("Add")
                    ' Code 99, the person's own ID 0001 and the unknown ID 0009 are each refused,
                    ' and each refusal empties its box, as the next assert checks.
                    Assert.True(Validate(q, "txRelationID_Validating", q.txRelationID, "99"))
                    Assert.True(Validate(q, "txRelationID_Validating", q.txPID, "0001"))
                    Assert.True(Validate(q, "txRelationID_Validating", q.txPID, "0009"))
                    Assert.Equal({"", ""}, {q.txRelationID.Text, q.txPID.Text})
                    ' Saving with the relation empty, then with the person empty, is refused with
                    ' one message each. The third save, with 01 and 0002, is stored.
                    q.RunAction("Save")
                    q.txRelationID.Text = "01"
                    q.RunAction("Save")
                    q.txPID.Text = "0002"
                    q.RunAction("Save")
                    q.RunAction("Add")
                    q.txRelationID.Text = "02"
                    q.txPID.Text = "0002"
                    ' The same person pair again, with code 02, is refused by the database, so the
                    ' sixth message should contain PRIMARY KEY. The person box stays editable, and
                    ' Cancel drops the row, leaving only 01 stored.
                    q.RunAction("Save")
                    Assert.False(q.txPID.ReadOnly)
                    q.RunAction("Cancel")
                End Sub)
            Assert.Equal({"無此關係編號，請重新輸入！", "不能與人員自己建立關係!", "無此人員編號，請重新輸入！", "關係編號不允許空白!!", "人員編號不允許空白!!"}, d.Messages.Take(5))
            Assert.Contains("PRIMARY KEY", d.Messages(5))
            Assert.Equal({"01"}, crm.Query("SELECT RelationID FROM QCF304").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Education_CodeIsRequiredAndMustBeKnown_TypedOrLeftUnchecked()
        Using crm As New CrmDriver
            AddPerson(crm.Form, "王小明")
            Dim d As New Dialog(crm.Form.butEdu,
                Sub(dlg)
                    Dim q As frmQCF305 = CType(dlg, frmQCF305)
                    q.RunAction("Add")
                    q.RunAction("Save")
                    ' X is refused and cleared. Typed again without raising the handler, it is
                    ' still refused by Save with the same message.
                    Assert.True(Validate(q, "txEduNo_Validating", q.txEduNo, "X"))
                    Assert.Equal("", q.txEduNo.Text)
                    q.txEduNo.Text = "X"
                    q.RunAction("Save")
                    Assert.False(q.txEduNo.ReadOnly)
                End Sub)
            Assert.Equal({"學歷編號不允許空白!!", "無此學歷編號，請重新輸入！", "無此學歷編號，請重新輸入！"}, d.Messages)
            Assert.Equal(0, crm.Query("SELECT * FROM QCF305").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Card_PersonIdMustBeAPersonWithoutACard()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            AddPerson(f, "李大華")
            ' 0001 gets a card straight in the database. 0002, current after the second add, is
            ' the person the dialog starts with.
            crm.Query("INSERT INTO QCF300 (PersonID, Notes) VALUES ('0001', '')")
            Dim d As New Dialog(f.butCard,
                Sub(dlg)
                    Dim q As frmQCF300 = CType(dlg, frmQCF300)
                    Assert.Equal("0002", q.txPersonID.Text)
                    ' 0001 is refused as already having a card and 0009 as unknown. Each refusal
                    ' empties the box, so the first Save asks for an ID.
                    Assert.True(Validate(q, "txPersonID_Validating", q.txPersonID, "0001"))
                    Assert.True(Validate(q, "txPersonID_Validating", q.txPersonID, "0009"))
                    Assert.Equal("", q.txPersonID.Text)
                    Tool(q, "Save")
                    Assert.False(Validate(q, "txPersonID_Validating", q.txPersonID, "0002"))
                    Assert.Equal("李大華", q.lblChnName.Text)
                    ' 0002 is accepted with its name, and the save leaves one card per person.
                    Tool(q, "Save")
                End Sub)
            Assert.Equal({"人員編號輸入重覆!!", "無此人員編號，請重新輸入！", "請輸入人員編號!!", "名片儲存成功!!"}, d.Messages)
            Assert.Equal({"0001", "0002"}, crm.Query("SELECT PersonID FROM QCF300 ORDER BY PersonID").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Cards_FromTheMenu_AllListedAndTheQueryAndItsLookupPickTheCardsShown()
        Using crm As New CrmDriver
            Dim f As frmQCF220 = crm.Form
            AddPerson(f, "王小明")
            AddPerson(f, "李大華")
            ' Both persons get a card directly, so the form opened from the main menu lists two,
            ' with 0002 last.
            crm.Query("INSERT INTO QCF300 (PersonID, Notes) VALUES ('0001', 'a'); INSERT INTO QCF300 (PersonID, Notes) VALUES ('0002', 'b')")
            Dim shown As New List(Of String)
            Dim d As New Dialog(Sub() crm.ClickMenu("mnuQCF300"),
                Sub(dlg)
                    Dim q As frmQCF300 = CType(dlg, frmQCF300)
                    ' Opened from the menu, Search is shown, unlike in the dialog opened from a
                    ' person.
                    Assert.True(ToolButton(q, "Search").Visible)
                    Tool(q, "MoveLast")
                    shown.Add(q.txPersonID.Text)
                    Tool(q, "Search")
                    shown.Add(q.txPersonID.Text & ":" & q.lblChnName.Text)
                    Assert.False(ToolButton(q, "MoveNext").Enabled)
                End Sub,
                Sub(nested)
                    If TypeOf nested Is frmQCF300Query Then
                        ' Search opens frmQCF300Query, and this mouse-down on its first-ID combo
                        ' opens frmSelectData while the query form waits. That form is handed over
                        ' second and answered by the Else branch before the query's OK is clicked.
                        CrmDriver.Raise(nested, "cboBegPersonID_MouseDown", CType(nested, frmQCF300Query).cboBegPersonID, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                        CType(nested, frmQCF300Query).butOK.PerformClick()
                    Else
                        ' The picked item 1 is 0002, as the result shows. MoveNext being off means
                        ' it is the only card in view after the query.
                        nested.Controls.OfType(Of ListView)().Single().Items(1).Selected = True
                        nested.AcceptButton.PerformClick()
                    End If
                End Sub)
            Assert.Equal({"frmQCF300Query", "frmSelectData"}, d.Opened)
            Assert.Equal({"0002", "0002:李大華"}, shown)
        End Using
    End Sub

End Class
