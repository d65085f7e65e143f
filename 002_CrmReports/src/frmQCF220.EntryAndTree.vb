' Handles data entry for the frmQCF220 person record. It checks typed codes and person IDs, copies
' combo picks into their text boxes, and derives the constellation from the birthday. It also
' builds a four-level tree of category, subcategory, person and related person, loads the tab
' grids and opens reports. Checks compare input with the original value in dsQCF220 at row
' bmMaster.Position, and CurrActionMode decides whether they run at all. Moving to another person
' always runs MoveTree, then sets cboID.SelectedValue, then runs AfterMoveTree, whether the move
' comes from a tree selection or from a person ID handed over by the MDI parent.
Imports QCRMBase
Imports QCRMBase.clsPub
Imports QCRMBase.clsMessage
Imports QCRMBase.frmMessage
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree

Partial Public Class frmQCF220
    Inherits QCRMBase.frmBase

#Region "制單面"

#Region "事件處理"

#Region "改變值,重新顯示"

    ''' <summary>
    ''' Enter selects the list entry whose value equals the typed text and then shows txPersonID and
    ''' moves focus to it, the same end state as committing a pick from the list.
    ''' </summary>
    Private Sub cboID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboID.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                '按Enter時,以輸入的編號選取名單
                cboID.SelectedValue = cboID.Text
                txPersonID.Visible = True
                txPersonID.Focus()
        End Select
    End Sub

    Private Sub cboConstellation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboConstellation.SelectedIndexChanged
        lblConstellation.Text = cboConstellation.Text
    End Sub

#End Region '改變值,重新顯示

#Region "跳下拉,顯示list"

    ''' <summary>
    ''' txPersonID stays hidden while the list is open. It is shown again by
    ''' SelectionChangeCommitted below or by Enter in cboID_KeyDown.
    ''' </summary>
    Private Sub cboID_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboID.DropDown
        txPersonID.Visible = False

    End Sub

    Private Sub cboID_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboID.SelectionChangeCommitted
        txPersonID.Visible = True
        txPersonID.Focus()
    End Sub

#End Region '跳下拉,顯示list

#Region "檢查輸入"

    ''' <summary>
    ''' Runs only outside the EditData, NoData and NoDataAfterDeleteData modes. The ID is
    ''' upper-cased and trimmed before any comparison. A blank ID skips the duplicate check and goes
    ''' straight to SaveMasterData. An unchanged ID in a non-append mode exits early, so neither the
    ''' database check nor SaveMasterData runs.
    ''' </summary>
    Private Sub txPersonID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txPersonID.Validating
        Dim txTmpData As String
        Dim txOldData As String
        Dim Recno As Int32
        Select Case CurrActionMode
            Case FormActionMode.EditData, _
            FormActionMode.NoDataAfterDeleteData, _
            FormActionMode.NoData
                'Do Nothing
            Case Else
                txTmpData = UCase(txPersonID.Text).Trim
                If txTmpData <> "" Then
                    '不是新增時，檢查是否與原值相等，相等時不須再檢查資料庫資料是否重複，可省略程式執行時間
                    If CurrActionMode <> FormActionMode.AppendData Then
                        '取得原值
                        Recno = bmMaster.Position
                        ' Reads the stored ID from the row at bmMaster.Position. If that value is
                        ' DBNull, txOldData is left unassigned, so the comparison below will not
                        ' match a non-blank entry.
                        If Not dsQCF220.Tables("QCF220").Rows(Recno)("PersonID") Is DBNull.Value Then
                            txOldData = UCase(dsQCF220.Tables("QCF220").Rows(Recno)("PersonID")).ToString.Trim
                        End If
                        If txTmpData = txOldData Then
                            Exit Sub
                        End If
                    End If
                    ' CheckDuplicate returning False is treated as "ID already used". For example,
                    ' typing "a01" when "A01" exists is checked as "A01" and rejected.
                    If Not objQCF220.CheckDuplicate(txTmpData) Then
                        ShowErrorMessage("人員編號輸入重覆")
                        ' On rejection, an existing record rolls back its pending edit, while a
                        ' new record only clears the box. e.Cancel then keeps focus in txPersonID.
                        If CurrActionMode <> FormActionMode.AppendData Then
                            bmMaster.CancelCurrentEdit()
                        Else
                            txPersonID.Text = ""
                        End If
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
                SaveMasterData()
        End Select
    End Sub

    ''' <summary>
    ''' Shared handler that branches on the control name. A True result from SetlblName means the
    ''' code was not found, so Validating is cancelled and focus stays in the box. A control added
    ''' to the Handles list needs its own Case, or no check runs for it.
    ''' </summary>
    Private Sub txRelationID_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txRelationID.Validating, txCategoryNo1.Validating, txCategoryNo2.Validating, txLevelNo.Validating, txVisitCycle.Validating, txBirthday.Validating
        Select Case CurrActionMode
            Case FormActionMode.EditData, _
                FormActionMode.NoDataAfterDeleteData, _
                FormActionMode.NoData
            Case Else
                Select Case sender.name '檢查輸入的關係編號是否存在
                    Case "txRelationID"
                        If SetlblName(sender, lblRelationName, "RelationName", "RelationID", "關係") Then
                            e.Cancel = True
                        End If
                    Case "txCategoryNo1"
                        If SetlblName(sender, lblCategoryName1, "CategoryName1", "CategoryNo1", "大類") Then
                            e.Cancel = True
                        End If
                    Case "txCategoryNo2"
                        If SetlblName(sender, lblCategoryName2, "CategoryName2", "CategoryNo2", "小類") Then
                            e.Cancel = True
                        End If
                    Case "txLevelNo"
                        If SetlblName(sender, lblLevelName, "LevelName", "LevelNo", "等級") Then
                            e.Cancel = True
                        End If
                    Case "txVisitCycle"
                        If Not IsNumeric(txVisitCycle.Text) Then
                            ' Any non-numeric entry, including a blank one, is replaced by 0
                            ' rather than rejected.
                            txVisitCycle.Text = 0
                        End If
                    Case "txBirthday" '星座選擇
                        Dim d1 As DateTime

                        ' An unparsable birthday leaves the current constellation choice
                        ' unchanged.
                        If IsDate(txBirthday.Text) Then
                            ' Rebuilds the date in year 2000 so only month and day are compared.
                            ' Because 2000 is a leap year, a 29 February birthday still parses.
                            d1 = CDate("2000" & "/" & Month(CDate(txBirthday.Text)) & "/" & DateAndTime.Day(CDate(txBirthday.Text)))

                            ' Each branch is an inclusive month/day range mapped to a list index
                            ' of cboConstellation. For example, 1985/7/30 becomes 2000/7/30, which
                            ' falls in 7/23–8/22 and gives index 6.
                            If d1 >= CDate("2000/1/20") AndAlso d1 <= CDate("2000/2/19") Then
                                cboConstellation.SelectedIndex = 0
                            ElseIf d1 >= CDate("2000/2/20") AndAlso d1 <= CDate("2000/3/20") Then
                                cboConstellation.SelectedIndex = 1
                            ElseIf d1 >= CDate("2000/3/21") AndAlso d1 <= CDate("2000/4/20") Then
                                cboConstellation.SelectedIndex = 2
                            ElseIf d1 >= CDate("2000/4/21") AndAlso d1 <= CDate("2000/5/20") Then
                                cboConstellation.SelectedIndex = 3
                            ElseIf d1 >= CDate("2000/5/21") AndAlso d1 <= CDate("2000/6/21") Then
                                cboConstellation.SelectedIndex = 4
                            ElseIf d1 >= CDate("2000/6/22") AndAlso d1 <= CDate("2000/7/22") Then
                                cboConstellation.SelectedIndex = 5
                            ElseIf d1 >= CDate("2000/7/23") AndAlso d1 <= CDate("2000/8/22") Then
                                cboConstellation.SelectedIndex = 6
                            ElseIf d1 >= CDate("2000/8/23") AndAlso d1 <= CDate("2000/9/22") Then
                                cboConstellation.SelectedIndex = 7
                            ElseIf d1 >= CDate("2000/9/23") AndAlso d1 <= CDate("2000/10/22") Then
                                cboConstellation.SelectedIndex = 8
                            ElseIf d1 >= CDate("2000/10/23") AndAlso d1 <= CDate("2000/11/21") Then
                                cboConstellation.SelectedIndex = 9
                            ElseIf d1 >= CDate("2000/11/22") AndAlso d1 <= CDate("2000/12/21") Then
                                cboConstellation.SelectedIndex = 10
                            Else
                                ' The Else covers the range that wraps the year end, from 12/22
                                ' through 1/19.
                                cboConstellation.SelectedIndex = 11
                            End If
                        End If
                End Select
        End Select
    End Sub

#End Region '檢查輸入

#End Region '事件處理

#Region "副程式"

#Region "設定標籤名稱"

    'Name: SetlblName
    'Func: 設定標籤名稱
    'Input: sender:textbox
    '       currlbl:顯示數值(說明)欄位之lable
    '       strFieldName:資料來源數值(說明)欄位,ex:BankName
    '       KeyName:資料來源值(編號)欄位,ex:BankNo
    '       msgName:錯誤訊息名稱,ex:銀行
    '       再使用strFieldName取得資料來源數值(說明)欄位
    Private Function SetlblName(ByVal sender As TextBox, ByVal currlbl As Label, ByVal strFieldName As String, ByVal strKeyName As String, ByVal msgName As String) As Boolean
        ' Returns True only when a non-blank code is looked up and the lookup returns an empty
        ' name. In that case the box is cleared and a message is shown. A blank code clears the
        ' label and returns False.
        Dim Recno As Int32
        Dim txTemp As String
        Dim txTempName As String
        Dim strName As String
        Recno = bmMaster.Position
        txTemp = ""
        txTempName = ""
        SetlblName = False
        txTemp = sender.Text
        If sender.Text = "" Then
            currlbl.Text = ""
            Exit Function
        Else
            ' In append mode txTempName stays empty, so any non-blank entry is always looked up.
            If CurrActionMode <> FormActionMode.AppendData Then
                '判斷資料是否存在
                If Not dsQCF220.Tables(0).Rows(Recno)(strKeyName) Is DBNull.Value Then
                    ' Only the stored value is upper-cased, and the typed text is compared as
                    ' entered. A lowercase entry of the stored code therefore counts as changed
                    ' and is looked up again.
                    txTempName = dsQCF220.Tables(0).Rows(Recno)(strKeyName)
                    txTempName = txTempName.ToUpper
                End If
                '與原資料相同時,
                If txTemp = txTempName Then
                    Exit Function
                End If
            End If

            If txTemp <> txTempName Then  '可新增或與新增前的資料不相等時
                ' Looks the code up by strKeyName and reads strFieldName. For the relation box
                ' this is GetDataValue(code, "RelationName", "RelationID"), and a non-empty result
                ' is shown in the label.
                strName = objGetData.GetDataValue(txTemp, strFieldName, strKeyName)
                If strName <> "" Then
                    sender.Text = txTemp
                    currlbl.Text = strName
                Else
                    MessageBox.Show("無此" & msgName & "編號，請重新輸入！", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    sender.Text = ""
                    Return True
                End If
            End If
        End If
    End Function

#End Region '設定標籤名稱

#End Region '副程式

#Region "事件處理"

#Region "尋找編號"

    Private Sub butFindNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butFindNo.Click
        CallAddNo(txPersonID.Text)
    End Sub

    ''' <summary>
    ''' Ctrl+1 runs the same number search as butFindNo, but only while a new record is being
    ''' appended.
    ''' </summary>
    Private Sub txPersonID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txPersonID.KeyDown
        Select Case e.KeyCode
            Case Keys.NumPad1 And e.Control, Keys.D1 And e.Control
                '按Ctrl+1時
                If CurrActionMode = FormActionMode.AppendData Then
                    CallAddNo(txPersonID.Text)
                End If
        End Select
    End Sub

#End Region '尋找編號

#Region "ComboBox指令"

    ''' <summary>
    ''' Copies a committed pick into the matching code box (SelectedValue) and name label (display
    ''' text), then focuses the box. A combo added to the Handles list without a Case here leaves
    ''' currtext and currlbl as Nothing.
    ''' </summary>
    Private Sub cboRelationID_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRelationID.SelectionChangeCommitted, cboCategoryNo1.SelectionChangeCommitted, cboCategoryNo2.SelectionChangeCommitted, cboLevelNo.SelectionChangeCommitted, cboEduNo.SelectionChangeCommitted, cboIndustryNo.SelectionChangeCommitted
        Dim currcbo As ComboBox
        currcbo = sender
        Dim currlbl As Label
        Dim currtext As TextBox
        Select Case currcbo.Name
            Case "cboRelationID"
                currtext = txRelationID
                currlbl = lblRelationName
            Case "cboCategoryNo1"
                currtext = txCategoryNo1
                currlbl = lblCategoryName1
            Case "cboCategoryNo2"
                currtext = txCategoryNo2
                currlbl = lblCategoryName2
            Case "cboLevelNo"
                currtext = txLevelNo
                currlbl = lblLevelName
            Case "cboEduNo"
                currtext = txEduNo
                currlbl = lblEduName
            Case "cboIndustryNo"
                currtext = txIndustryNo
                currlbl = lblIndustryName
        End Select

        '設定值
        currtext.Text = currcbo.SelectedValue
        currlbl.Text = currcbo.Text
        '顯示
        currtext.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as the handler above for combos that have no name label: only the text box
    ''' receives SelectedValue.
    ''' </summary>
    Private Sub cboBelieft_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBelieft.SelectionChangeCommitted, cboClan.SelectionChangeCommitted, cboBlood.SelectionChangeCommitted
        Dim currcbo As ComboBox
        currcbo = sender
        Dim currtext As TextBox
        Select Case currcbo.Name
            Case "cboBelieft"
                currtext = txBelieft
            Case "cboClan"
                currtext = txClan
            Case "cboBlood"
                currtext = txBlood
        End Select

        '設定值
        currtext.Text = currcbo.SelectedValue
        '顯示
        currtext.Focus()
    End Sub

    ''' <summary>
    ''' Writes the picked date into its text box in the common format from
    ''' objUtility.FormatDateString. It then focuses that box, so leaving it later runs the box's
    ''' Validating handler; for txBirthday, that handler sets the constellation.
    ''' </summary>
    Private Sub dtBirthday_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtBirthday.ValueChanged, dtMariageDate.ValueChanged, dtImportantDate.ValueChanged
        Dim currdateTP As DateTimePicker
        Dim currText As TextBox
        currdateTP = sender

        Select Case sender.name
            Case "dtBirthday"
                currText = txBirthday
            Case "dtMariageDate"
                currText = txMariageDate
            Case "dtImportantDate"
                currText = txImportantDate
            Case "dtLastVisitDate"
                currText = txLastVisitDate
        End Select

        '統一日期的格式
        currText.Text = objUtility.FormatDateString(currdateTP.Value)

        '顯示
        currText.Focus()
    End Sub


    ''' <summary>
    ''' These combos fill their list lazily in GotFocus. A commit that arrives before any list is
    ''' loaded is ignored by the DataSource check.
    ''' </summary>
    Private Sub cboBirthplace_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBirthplace.SelectionChangeCommitted, cboDepartment.SelectionChangeCommitted, cboChnTitle.SelectionChangeCommitted, cboEngTitle.SelectionChangeCommitted, cboCompanyName.SelectionChangeCommitted, cboUnifyNo.SelectionChangeCommitted
        Dim currcbo As ComboBox
        currcbo = sender

        If currcbo.DataSource Is Nothing Then
            Exit Sub
        End If

        Dim currtext As TextBox
        Select Case currcbo.Name
            Case "cboBirthplace"
                currtext = txBirthplace
            Case "cboCompanyName"
                currtext = txCompanyName
            Case "cboUnifyNo"
                currtext = txUnifyNo
            Case "cboDepartment"
                currtext = txDepartment
            Case "cboChnTitle"
                currtext = txChnTitle
            Case "cboEngTitle"
                currtext = txEngTitle
        End Select

        '設定值
        currtext.Text = currcbo.SelectedValue
        '顯示
        currtext.Focus()
    End Sub


    ''' <summary>
    ''' The list is fetched only on the first focus, while DataSource is still Nothing. Later
    ''' focuses reuse it, so changes to the source data appear only after the form reloads the
    ''' combo.
    ''' </summary>
    Private Sub cboBirthplace_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBirthplace.GotFocus, cboCompanyName.GotFocus, cboUnifyNo.GotFocus, cboDepartment.GotFocus, cboChnTitle.GotFocus, cboEngTitle.GotFocus
        Dim currcbo As ComboBox
        currcbo = sender
        If currcbo.DataSource Is Nothing Then
            ' Substring(3) strips the "cbo" prefix, so cboCompanyName asks for "CompanyName". The
            ' returned DataSet needs a QCF220 table with a column of that name.
            Dim s As String = currcbo.Name.Substring(3)
            Dim ds As DataSet = objQCF220.CreateDs(s)
            currcbo.DataSource = ds
            currcbo.ValueMember = "QCF220." & s
        End If
    End Sub

#End Region 'ComboBox指令

#End Region '事件處理

#End Region '制單面

#Region "事件處理"

    ''' <summary>
    ''' Every record move refreshes the grids for the current person through RefreshGrid.
    ''' </summary>
    Private Sub bmMaster_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bmMaster.PositionChanged
        RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        ' Only the grids of the visible tab (3, 4 or 5) are reloaded when the record moves.
        ' LoadQCF221 runs for every record.
        If ucTab.SelectedTab.Index = 3 Then
            LoadQCF302()
        End If
        If ucTab.SelectedTab.Index = 4 Then
            LoadQCF303()
            LoadQCF305()
        End If
        If ucTab.SelectedTab.Index = 5 Then
            LoadQCF304()
        End If
        LoadQCF221()
    End Sub

    ''' <summary>
    ''' Loads the same grids as RefreshGrid for tabs 3 to 5 when a tab is opened, but does not
    ''' reload LoadQCF221. Tabs 0 to 2 load nothing here.
    ''' </summary>
    Private Sub ucTab_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles ucTab.SelectedTabChanged
        If ucTab.SelectedTab.Index < 3 Then
            Exit Sub
        Else
            Select Case ucTab.SelectedTab.Index
                Case 3
                    LoadQCF302()
                Case 4
                    LoadQCF303()
                    LoadQCF305()
                Case 5
                    LoadQCF304()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Unchecking only disables the death date box; its text is kept.
    ''' </summary>
    Private Sub chkIsDead_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsDead.CheckedChanged
        txDeadDate.Enabled = chkIsDead.Checked
    End Sub

    Private Sub butQCF241B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butQCF241B.Click, butQCF262.Click, butQCF272.Click
        ' Substring(3) strips "but", so butQCF262 yields "QCF262", exposed through
        ' ReportName. Every button in this Handles list must be an UltraButton named this way.
        _ReportName = CType(sender, Infragistics.Win.Misc.UltraButton).Name.Substring(3)
        Dim r As New ReportForm(Me)
        r.Show()
    End Sub

#Region "treeview"

    ''' <summary>
    ''' Called both after the tree is rebuilt and when the checkbox changes, so a rebuilt tree
    ''' always follows the current checkbox state.
    ''' </summary>
    Private Sub AutoOpenTree()
        If chkOpenTree.Checked Then
            ucTree.ExpandAll()
        Else
            ucTree.CollapseAll()
        End If
    End Sub

    Private Sub chkOpenTree_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOpenTree.CheckedChanged
        AutoOpenTree()
    End Sub

    Private Sub ucTree_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucTree.DoubleClick
        ' Only person and relation nodes carry a DataKey, so double-clicking a category node, or
        ' the tree with no active node, does nothing.
        If ucTree.ActiveNode IsNot Nothing AndAlso Not ucTree.ActiveNode.DataKey Is Nothing Then
            MoveTreeSelection(ucTree.ActiveNode.DataKey)
        End If
    End Sub

    ''' <summary>
    ''' Searches only the third level, the person nodes, by building the key
    ''' "category.subcategory.personID". For example, sub node key "A.B" and ID "P01" give
    ''' "A.B.P01". It stops at the first match in tree order, so a person listed under several
    ''' categories lands on the first one. Double-clicking a relation node passes that node's PID,
    ''' which moves to the related person's own node if that person is listed.
    ''' </summary>
    Private Sub MoveTreeSelection(ByVal currPersonID As String)
        Dim Found As Boolean = False

        For idx As Integer = 0 To ucTree.Nodes.Count - 1
            '由樹根開始找第二層結點
            For i As Integer = 0 To ucTree.Nodes(idx).Nodes.Count - 1
                '由第二層結點開始找樹葉
                Dim getKey As String = ucTree.Nodes(idx).Nodes(i).Key & "." & currPersonID
                If ucTree.Nodes(idx).Nodes(i).Nodes.Exists(getKey) Then
                    '找到人員所在結點時，移動到該結點位置
                    ucTree.ActiveNode = ucTree.Nodes(idx).Nodes(i).Nodes(getKey)
                    ucTree.PerformAction(UltraTreeAction.SingleExpand, False, False)
                    Found = True
                    Exit For
                End If
            Next
            If Found Then
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Person nodes carry PersonID and relation nodes carry PID as DataKey, so either kind moves
    ''' the form to that ID. Category nodes have no DataKey and are ignored.
    ''' </summary>
    Private Sub ucTree_AfterSelect(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs) Handles ucTree.AfterSelect
        If Not ucTree.ActiveNode.DataKey Is Nothing Then
            Dim currPersonID As String
            currPersonID = ucTree.ActiveNode.DataKey
            MoveTree()
            cboID.SelectedValue = currPersonID
            AfterMoveTree()
        End If
    End Sub

    ''' <summary>
    ''' Builds the tree from GetAuthorization rows. Level keys are joined with dots: "C1", "C1.C2",
    ''' "C1.C2.PersonID" and "C1.C2.PersonID.PID", which MoveTreeSelection relies on. A new level-1,
    ''' level-2 or person node starts only when the value differs from the previous row, so each
    ''' group's rows must be adjacent.
    ''' </summary>
    Private Sub GenerateUcTreeView()
        Dim UcAppear1 As New Infragistics.Win.Appearance
        Dim UcAppear2 As New Infragistics.Win.Appearance
        Dim UcAppear3 As New Infragistics.Win.Appearance
        Dim UcAppear4 As New Infragistics.Win.Appearance
        Dim ds As DataSet = objQCF220.GetAuthorization

        ' The Image values are indexes into the tree's image list, chosen below by whether FM or
        ' RelFM is "0". Relation nodes also get a hand cursor.
        UcAppear1.Image = 1
        UcAppear2.Image = 0
        UcAppear3.Image = 1
        UcAppear4.Image = 0
        UcAppear3.Cursor = Cursors.Hand
        UcAppear4.Cursor = Cursors.Hand

        ' Each view comes from its own copy of the table, so the three RowFilters are independent.
        ' Filtering one view does not change the others or the outer loop over ds.Tables(0).
        Dim dv1 As DataView = ds.Copy.Tables(0).DefaultView
        Dim dv2 As DataView = ds.Copy.Tables(0).DefaultView
        Dim dv3 As DataView = ds.Copy.Tables(0).DefaultView
        Dim nodeX, nodeY, nodeZ, nodeP As UltraTreeNode
        ' The "Nothing" sentinel forces the first row to open a group even when its category is
        ' empty. CurrCode2 is reset to the same sentinel for each category.
        Dim CurrCode1 As String = "Nothing"
        Dim CurrCode2 As String = ""
        Dim CurrCodeZ As String = ""
        Dim CurrName1 As String = ""
        Dim CurrName2 As String = ""
        Dim CurrNameZ As String = ""
        Dim code1 As String = ""
        Dim code2 As String = ""
        Dim opName1 As String = ""
        Dim opName2 As String = ""
        Dim opName3 As String = ""

        '重新產生人員清單
        ucTree.ActiveNode = Nothing
        ucTree.Nodes.Clear()

        For x As Integer = 0 To ds.Tables(0).Rows.Count - 1
            code1 = IIf(IsDBNull(ds.Tables(0).Rows(x)("CategoryNo1")), "", ds.Tables(0).Rows(x)("CategoryNo1"))
            If CurrCode1 <> code1 Then
                CurrCode1 = code1
                ' A missing category name is shown as 其他, and a NULL category code is keyed as "".
                CurrName1 = IIf(IsDBNull(ds.Tables(0).Rows(x)("CategoryName1")), "其他", ds.Tables(0).Rows(x)("CategoryName1"))
                nodeX = New UltraTreeNode
                nodeX.Key = CurrCode1
                nodeX.Text = CurrCode1 & " " & CurrName1
                '第一層
                If code1 <> "" Then
                    ' Single quotes are doubled so a code containing ' still forms a valid
                    ' RowFilter literal. An empty code is matched with IS NULL instead.
                    dv1.RowFilter = "CategoryNo1 = '" & CurrCode1.Replace("'", "''") & "'"
                Else
                    dv1.RowFilter = "CategoryNo1 IS NULL "
                End If

                CurrCode2 = "Nothing"
                '第二層
                For y As Integer = 0 To dv1.Count - 1
                    code2 = IIf(IsDBNull(dv1(y)("CategoryNo2")), "", dv1(y)("CategoryNo2"))
                    If CurrCode2 <> code2 Then
                        CurrCode2 = code2
                        CurrName2 = IIf(IsDBNull(dv1(y)("CategoryName2")), "其他", dv1(y)("CategoryName2"))
                        nodeY = New UltraTreeNode
                        nodeY.Key = CurrCode1 & "." & CurrCode2
                        nodeY.Text = CurrCode2 & " " & CurrName2
                        If code2 <> "" Then
                            dv2.RowFilter = dv1.RowFilter & " AND CategoryNo2='" & CurrCode2.Replace("'", "''") & "' "
                        Else
                            dv2.RowFilter = dv1.RowFilter & " AND CategoryNo2 IS NULL "
                        End If
                        CurrCodeZ = ""
                        For z As Integer = 0 To dv2.Count - 1
                            If CurrCodeZ <> dv2(z)("PersonID") Then
                                CurrCodeZ = dv2(z)("PersonID")
                                CurrNameZ = dv2(z)("ChnName")
                                nodeZ = New UltraTreeNode
                                If dv2(z)("FM") = "0" Then
                                    nodeZ.Override.NodeAppearance = UcAppear2
                                Else
                                    nodeZ.Override.NodeAppearance = UcAppear1
                                End If
                                nodeZ.DataKey = CurrCodeZ
                                nodeZ.Key = CurrCode1 & "." & CurrCode2 & "." & CurrCodeZ
                                nodeZ.Text = CurrNameZ

                                ' Narrows to this person's rows within the category pair. Each row
                                ' supplies at most one related person, rows whose PID is NULL add
                                ' no child, and a PID repeated on consecutive rows is added once.
                                dv3.RowFilter = dv1.RowFilter & " AND " & dv2.RowFilter & " AND PersonID='" & CurrCodeZ.Replace("'", "''") & "' "

                                '第四層:關係人
                                opName1 = ""
                                For i As Integer = 0 To dv3.Count - 1
                                    If Not IsDBNull(dv3(i)("PID")) AndAlso opName1 <> dv3(i)("PID") Then
                                        opName1 = dv3(i)("PID")
                                        opName2 = dv3(i)("RelChnName")
                                        opName3 = dv3(i)("RelationName")
                                        nodeP = New UltraTreeNode

                                        If dv3(i)("RelFM") = "0" Then
                                            nodeP.Override.NodeAppearance = UcAppear4
                                        Else
                                            nodeP.Override.NodeAppearance = UcAppear3
                                        End If

                                        nodeP.DataKey = opName1
                                        nodeP.Key = CurrCode1 & "." & CurrCode2 & "." & CurrCodeZ & "." & opName1
                                        nodeP.Text = opName3 & " " & opName2
                                        nodeZ.Nodes.Add(nodeP)
                                    End If
                                Next

                                nodeY.Nodes.Add(nodeZ)
                            End If
                        Next
                        nodeX.Nodes.Add(nodeY)
                    End If
                Next
                ' An exception from adding a top-level node is discarded, and the loop continues
                ' with the next row.
                Try
                    ucTree.Nodes.Add(nodeX)
                Catch ex As Exception
                End Try
            End If
        Next

        AutoOpenTree()
    End Sub

#End Region 'treeview

#End Region '事件處理

#Region "報表"

    '產生報表
    Friend ReadOnly Property ReportName() As String
        Get
            ' Holds the report code set by the last report button click.
            ReportName = _ReportName
        End Get
    End Property

    '產生報表時，所帶入的參數
    Friend ReadOnly Property PersonName() As String
        Get
            ' Reads the name box at the moment it is asked, not when the report button was
            ' clicked.
            PersonName = txChnName.Text
        End Get
    End Property

#End Region '報表

#Region "activated"

    ''' <summary>
    ''' Consumes a person ID left on the MDI parent, which must be a QCRMBase.MDIFormBase. An empty
    ''' ID means no move was requested. While appending or deleting, the move is refused with a
    ''' message. The ID is cleared in both cases, so a refused request is not retried on the next
    ''' activation.
    ''' </summary>
    Private Sub frmQCF220_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim currPersonID As String = CType(Me.ParentForm, QCRMBase.MDIFormBase).PersonID '記錄啟動本作業的編號
        If currPersonID <> "" Then
            Select Case Me.CurrActionMode
                Case FormActionMode.AppendData, FormActionMode.DeleteData
                    ShowMessage("資料新增中，無法移動資料錄!!", MessageBoxIcon.Information)
                Case Else
                    MoveTree()
                    cboID.SelectedValue = currPersonID
                    AfterMoveTree()
            End Select
            '將編號清除給下次啟動使用
            CType(Me.ParentForm, QCRMBase.MDIFormBase).PersonID = ""
        End If
    End Sub

#End Region 'activated

End Class
