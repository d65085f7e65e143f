' Shows and edits one person table at a time: it binds the QCF220 table's columns to text boxes,
' labels, check boxes and index-bound combo boxes, and fills the base form's hooks for load, add,
' lookup, validate, modify, cancel, move and print. RunLoadData is the main path: it rebuilds the
' tree, recreates dsQCF220, wires every binding, shows the photo, sets column defaults, and hands
' the dataset to the base form through InitDataAccessObject. Each detail button opens a modal
' dialog for the current person ID, then reloads the matching grid or the photo. The tree panel
' width and the open-tree check state are stored as settings when the form closes.
Imports QCRMDBDAL.clsRM
Imports QCRMDBDAL.clsDimension
Imports QCRMDBDAL.clsTool
Imports QCRMDBDAL.clsUtility
Imports QCRMDBDAL.ErrorCatch
Imports QCRMBase
Imports QCRMPub
Imports QBOSSIDAL.IDAL
Imports QCRMDBDAL

Partial Public Class frmQCF220
    Inherits QCRMBase.frmBase
    ''' <summary>
    ''' Binding manager for the QCF220 table; set at the end of RunLoadData and used by
    ''' SaveMasterData to push pending control edits into the row.
    ''' </summary>
    Private WithEvents bmMaster As BindingManagerBase
#Region "Function Define"

    ''' <summary>
    ''' Every binding is cleared before it is added again, because RunLookupData calls this method
    ''' again and adding a second binding for the same control property throws. dsQCF220 must exist
    ''' before SetComItem and the binding loops, since they all point at it.
    ''' </summary>
    Protected Overrides Sub RunLoadData()
        objQCF220.DeletePerson()
        GenerateUcTreeView()

        dsQCF220 = objQCF220.CreateDataSet()

        SetComItem()
        Dim objFieldControl As Object

        ' A text box's column comes from its name with the first two characters dropped, e.g.
        ' "txChnName" binds to QCF220.ChnName, so every text box here needs a matching column. The
        ' check uses the exact type name, so subclasses of TextBox are skipped.
        For Each objFieldControl In pnlMain.Controls()
            If UCase(objFieldControl.GetType.Name) = "TEXTBOX" Then
                Dim tb As TextBox = objFieldControl
                tb.DataBindings.Clear()

                tb.DataBindings.Add(New Binding("Text", dsQCF220, "QCF220." & Mid(tb.Name, 3)))
            End If
        Next

        ' Only controls placed directly on a tab page are scanned; text boxes inside a nested
        ' container on a tab are not bound.
        For Each objFieldControl In ucTab.Controls()
            If objFieldControl.GetType.Name = "UltraTabPageControl" Then
                Dim ctrl2 As Control
                For Each ctrl2 In objFieldControl.Controls()
                    If ctrl2.GetType.Name = "TextBox" Then

                        Dim tb As TextBox = ctrl2

                        tb.DataBindings.Clear()

                        tb.DataBindings.Add(New Binding("Text", dsQCF220, "QCF220." & Mid(tb.Name, 3)))
                    End If

                Next
            End If
        Next


        ' One-time copy of the combo text, taken after SetComItem bound the combo. It is not a
        ' binding, so it does not change on its own when the current row moves.
        lblConstellation.Text = cboConstellation.Text

        lblCategoryName1.DataBindings.Clear()
        lblCategoryName1.DataBindings.Add(New Binding("Text", dsQCF220, "QCF220.CategoryName1"))

        lblCategoryName2.DataBindings.Clear()
        lblCategoryName2.DataBindings.Add(New Binding("Text", dsQCF220, "QCF220.CategoryName2"))

        lblRelationName.DataBindings.Clear()
        lblRelationName.DataBindings.Add(New Binding("Text", dsQCF220, "QCF220.RelationName"))

        lblLevelName.DataBindings.Clear()
        lblLevelName.DataBindings.Add(New Binding("Text", dsQCF220, "QCF220.LevelName"))

        lblEduName.DataBindings.Clear()
        lblEduName.DataBindings.Add(New Binding("Text", dsQCF220, "QCF220.EduName"))

        lblIndustryName.DataBindings.Clear()
        lblIndustryName.DataBindings.Add(New Binding("Text", dsQCF220, "QCF220.IndustryName"))

        chkIsDead.DataBindings.Clear()
        chkIsDead.DataBindings.Add(New Binding("Checked", dsQCF220, "QCF220.IsDead"))

        chkRBirthday.DataBindings.Clear()
        chkRBirthday.DataBindings.Add(New Binding("Checked", dsQCF220, "QCF220.RBirthday"))

        chkRMarriageDate.DataBindings.Clear()
        chkRMarriageDate.DataBindings.Add(New Binding("Checked", dsQCF220, "QCF220.RMarriageDate"))

        chkRImportantDate.DataBindings.Clear()
        chkRImportantDate.DataBindings.Add(New Binding("Checked", dsQCF220, "QCF220.RImportantDate"))


        ' Uses whatever txPersonID shows at this point to choose the photo row.
        LoadQCF221()

        ' Defaults apply to rows added while in add mode. Combo-bound columns default to "0" so
        ' the first list item is selected. Today is read once here, so the date defaults keep the
        ' day the data was loaded.
        With dsQCF220.Tables("QCF220")
            .Columns("ChnName").DefaultValue = ""      ' 中文姓名
            .Columns("EngName").DefaultValue = ""      ' 英文姓名
            .Columns("NickName").DefaultValue = ""     ' 暱稱
            .Columns("FM").DefaultValue = "0"
            .Columns("Mobile").DefaultValue = ""       ' 行動電話
            .Columns("MasterEmail").DefaultValue = "0"  ' 習慣電子郵件
            .Columns("Birthday").DefaultValue = Format(Today.Date, "yyyy/MM/dd")
            .Columns("Constellation").DefaultValue = "0" ' 星座
            .Columns("Birthplace").DefaultValue = ""   ' 出生地
            .Columns("Blood").DefaultValue = ""        ' 血型
            .Columns("IdentidyNo").DefaultValue = ""   ' 身分證字號
            .Columns("Cha").DefaultValue = ""          ' 生肖
            .Columns("Marriage").DefaultValue = "0"     ' 婚姻狀態
            .Columns("SpouseName").DefaultValue = ""   ' 配偶姓名
            .Columns("CompanyName").DefaultValue = ""  ' 公司名稱
            .Columns("UnifyNo").DefaultValue = ""      ' 統一編號
            .Columns("URL").DefaultValue = ""          ' 公司網址
            .Columns("CompanyEmail").DefaultValue = "" ' 公司電子郵件
            .Columns("Department").DefaultValue = ""   ' 公司部門
            .Columns("BossName").DefaultValue = ""
            .Columns("ChnTitle").DefaultValue = ""     ' 中文職稱
            .Columns("EngTitle").DefaultValue = ""     ' 英文職稱
            .Columns("Belieft").DefaultValue = ""      ' 信仰
            .Columns("Corperation").DefaultValue = ""  ' 經營理念
            .Columns("Escuage").DefaultValue = "0"
            .Columns("Clan").DefaultValue = ""         ' 氏族
            .Columns("Interest").DefaultValue = ""     ' 興趣
            .Columns("Skill").DefaultValue = ""        ' 專長
            .Columns("Fond").DefaultValue = ""         ' 喜好
            .Columns("IsDead").DefaultValue = 0       ' 已過世
            .Columns("VisitCycle").DefaultValue = 0
            .Columns("LastVisitDate").DefaultValue = Format(Today.Date, "yyyy/MM/dd")
            .Columns("PurchaseCycle").DefaultValue = 0 ' 購買週期
            .Columns("LastPurchaseDate").DefaultValue = Format(Today.Date, "yyyy/MM/dd")
            .Columns("ContributionAMT").DefaultValue = 0 ' 貢獻度
            .Columns("Post1").DefaultValue = "" ' 通訊郵遞區號
            .Columns("ConnAddress").DefaultValue = "" ' 通訊地址
            .Columns("Post2").DefaultValue = "" ' 住家郵遞區號
            .Columns("HomeAddress").DefaultValue = "" ' 住家地址
            .Columns("Post3").DefaultValue = "" '公司郵遞區號
            .Columns("CompanyAddress").DefaultValue = "" ' 公司地址
            .Columns("DayTel").DefaultValue = "" ' 白天電話
            .Columns("NightTel").DefaultValue = "" ' 夜間電話
            .Columns("CompanyTel").DefaultValue = "" ' 公司電話
            .Columns("Fax").DefaultValue = "" ' 傳真
            .Columns("IM").DefaultValue = "" ' 即時傳訊
            .Columns("Email").DefaultValue = "" ' 電子郵件
            .Columns("ICQ").DefaultValue = "" ' ICQ
            .Columns("MSN").DefaultValue = "" ' MSN
            .Columns("Yahoo").DefaultValue = "" ' Yahoo
            .Columns("CreateDate").DefaultValue = Format(Today.Date, "yyyy/MM/dd")
            .Columns("EditDate").DefaultValue = Format(Today.Date, "yyyy/MM/dd")
            .Columns("Descriptions").DefaultValue = ""      ' 描敘
            .Columns("Notes").DefaultValue = ""           ' 說明
            .Columns("RBirthday").DefaultValue = 0  ' 提醒生日?
            .Columns("RMarriageDate").DefaultValue = 0  ' 提醒結婚日?
            .Columns("RImportantDate").DefaultValue = 0  ' 提醒重要日?
            .Columns("RBDays").DefaultValue = 0  ' 生日前幾天提醒
            .Columns("RMDays").DefaultValue = 0  ' 結婚日前幾天提醒
            .Columns("RIDays").DefaultValue = 0  ' 重要日前幾天提醒
            .Columns("RBDescriptions").DefaultValue = ""  ' 生日提醒描敘
            .Columns("RMDescriptions").DefaultValue = ""  ' 結婚日提醒描敘
            .Columns("RIDescriptions").DefaultValue = ""  ' 重要日提醒描敘
        End With



        ' Must use the same dataset object and "QCF220" member as the bindings above, so it is the
        ' same manager and shares their current position.
        bmMaster = Me.BindingContext(dsQCF220, "QCF220")
        InitDataAccessObject(dsQCF220, "QCF220", objQCF220)
        txPersonID.Focus()


    End Sub
    ''' <summary>
    ''' Converts the column ID to its display name through ErrorCatch before the base form shows the
    ''' message.
    ''' </summary>
    Protected Overrides Sub ShowMessageNoNullAllowed(ByVal ColumnID As String)
        Dim objErrCatcher As New ErrorCatch

        ColumnID = objErrCatcher.GetCHFieldName(ColumnID)

        MyBase.ShowMessageNoNullAllowed(ColumnID)

    End Sub


    ''' <summary>
    ''' Fetches a new person number with an empty criterion; it goes through the bound text box, so
    ''' it reaches the row when the edit ends.
    ''' </summary>
    Protected Overrides Sub RunAfterAdd()
        CallAddNo("")
        txPersonID.Focus()
    End Sub

    ''' <summary>
    ''' Filter values are copied only when the dialog returns OK, but the data is reloaded either
    ''' way, so Cancel reloads with the filter already stored on objQCF220.
    ''' </summary>
    Protected Overrides Sub RunLookupData()
        Dim dlg As New frmQCF220Query
        Dim rst As System.Windows.Forms.DialogResult

        rst = dlg.ShowDialog()
        If rst = System.Windows.Forms.DialogResult.OK Then
            With objQCF220
                .BegID = dlg.BegID
                .EndID = dlg.EndID
                .PersonName = dlg.PersonName
                .CategoryNo1 = dlg.CategoryNo1
                .CategoryNo2 = dlg.CategoryNo2
                .RelationID = dlg.RelationID
                .LevelNo = dlg.LevelNo
            End With
        End If
        dlg.Dispose()
        RunLoadData()


    End Sub

    Protected Overrides Sub RunPrintReport()

        Dim dlg As New frmQCF220Dlg

        dlg.ShowDialog()
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' The container calls run first; the settings below follow them, so their values are the ones
    ''' in effect. cboID is bound to the same QCF220 position, and the tree also moves the record,
    ''' so both are disabled while a new row is being added.
    ''' </summary>
    Protected Overrides Sub RunControlEnabled()
        SetControlEnabled(Me.pnlMain)
        SetControlEnabled(Me.UltraTabPageControl1)
        SetControlEnabled(Me.UltraTabPageControl2)
        SetControlEnabled(Me.UltraTabPageControl3)
        SetControlEnabled(Me.UltraTabPageControl4)
        SetControlEnabled(Me.UltraTabPageControl5)
        SetControlEnabled(Me.UltraTabPageControl6)
        SetControlEnabled(Me.UltraTabPageControl7)


        cboID.Enabled = (CurrActionMode <> FormActionMode.AddMode)

        butFindNo.Visible = (CurrActionMode = FormActionMode.AddMode)

        ucTree.Enabled = (CurrActionMode <> FormActionMode.AddMode)

        chkIsDead.Enabled = (CurrActionMode = FormActionMode.AddMode Or CurrActionMode = FormActionMode.ModifyMode)

        butCopy1.Enabled = (CurrActionMode = FormActionMode.AddMode Or CurrActionMode = FormActionMode.ModifyMode)

        chkRBirthday.Enabled = (CurrActionMode = FormActionMode.AddMode Or CurrActionMode = FormActionMode.ModifyMode)

        chkRMarriageDate.Enabled = (CurrActionMode = FormActionMode.AddMode Or CurrActionMode = FormActionMode.ModifyMode)

        chkRImportantDate.Enabled = (CurrActionMode = FormActionMode.AddMode Or CurrActionMode = FormActionMode.ModifyMode)


    End Sub

    Protected Overrides Sub RunAfterUpdate()
        GenerateUcTreeView()

    End Sub

    ''' <summary>
    ''' Keeps the tree selection on the person now shown after a record move.
    ''' </summary>
    Protected Overrides Sub RunAfterMove()
        MoveTreeSelection(txPersonID.Text.Trim)

    End Sub


    Protected Overrides Sub RunAfterCancel()
        RefreshGrid()

    End Sub

    ''' <summary>
    ''' Checks run in this order and stop at the first blank field, which gets focus, so the user
    ''' sees one message at a time. They test the text box text, not the row values.
    ''' </summary>
    Protected Overrides Function BeforeUpdateToDataBase() As Boolean
        If txPersonID.Text.Trim = "" Then
            ShowMessage("人員編號不允許空白!!", MessageBoxIcon.Warning)
            txPersonID.Focus()
            Return False
        End If

        If txChnName.Text.Trim = "" Then
            ShowMessage("中文名字不允許空白!!", MessageBoxIcon.Warning)
            txChnName.Focus()
            Return False
        End If

        If txRelationID.Text.Trim = "" Then
            ShowMessage("與我關係不允許空白!!", MessageBoxIcon.Warning)
            txRelationID.Focus()
            Return False
        End If

        If txCategoryNo1.Text.Trim = "" Then
            ShowMessage("關係大類不允許空白!!", MessageBoxIcon.Warning)
            txCategoryNo1.Focus()
            Return False
        End If

        Return True

    End Function

    Protected Overrides Sub RunBeforeModify()
        ' Written through the bound text box, so the column gets it when the edit ends. CStr uses
        ' the current culture's date format, not the yyyy/MM/dd used for the defaults.
        txEditDate.Text = CStr(Today)
    End Sub

    ''' <summary>
    ''' Each detail loader queries by the current person ID, passing Chr(255) instead of a blank ID,
    ''' then rebinds its grid to the returned dataset.
    ''' </summary>
    Private Sub LoadQCF302()

        If txPersonID.Text.Trim <> "" Then
            dsQCF302 = objQCF220.CreateQCF302(txPersonID.Text)
        Else
            dsQCF302 = objQCF220.CreateQCF302(Chr(255))
        End If
        DataGrid2.DataSource = dsQCF302
        DataGrid2.DataMember = "QCF302"
    End Sub

    Private Sub LoadQCF303()

        If txPersonID.Text.Trim <> "" Then
            dsQCF303 = objQCF220.CreateQCF303(txPersonID.Text)
        Else
            dsQCF303 = objQCF220.CreateQCF303(Chr(255))
        End If
        DataGrid3.DataSource = dsQCF303
        DataGrid3.DataMember = "QCF303"
    End Sub

    Private Sub LoadQCF304()

        If txPersonID.Text.Trim <> "" Then
            dsQCF304 = objQCF220.CreateQCF304(txPersonID.Text)
        Else
            dsQCF304 = objQCF220.CreateQCF304(Chr(255))
        End If
        DataGrid4.DataSource = dsQCF304
        DataGrid4.DataMember = "QCF304"
    End Sub

    Private Sub LoadQCF305()

        If txPersonID.Text.Trim <> "" Then
            dsQCF305 = objQCF220.CreateQCF305(txPersonID.Text)
        Else
            dsQCF305 = objQCF220.CreateQCF305(Chr(255))
        End If
        DataGrid1.DataSource = dsQCF305
        DataGrid1.DataMember = "QCF305"

    End Sub

    ''' <summary>
    ''' Shows the first QCF221 row's Photo bytes, or clears the picture when no row comes back.
    ''' DrawImage scales the whole image into a box capped at 104×120: a 208×240 photo becomes
    ''' 104×120, a 300×100 one becomes 104×100 (stretched), and an 80×90 one stays the same.
    ''' </summary>
    Private Sub LoadQCF221()
        Dim arrPhoto() As Byte
        Dim oMemoryStream As System.IO.MemoryStream
        Dim oImage As System.Drawing.Bitmap
        Dim b As System.Drawing.Bitmap
        Dim g As System.Drawing.Graphics

        If txPersonID.Text.Trim <> "" Then
            dsQCF221 = objQCF220.CreateQCF221(txPersonID.Text)
        Else
            dsQCF221 = objQCF220.CreateQCF221(Chr(255))
        End If

        If dsQCF221.QCF221.Rows.Count = 0 Then
            picPhoto.Image = Nothing
        Else
            arrPhoto = CType(dsQCF221.QCF221.Rows(0).Item("Photo"), Byte())
            oMemoryStream = New System.IO.MemoryStream(arrPhoto)

            oImage = New System.Drawing.Bitmap(oMemoryStream)


            Dim x As Integer = 0
            Dim y As Integer = 0
            Dim w, h As Integer

            w = CType(IIf(oImage.Width >= 104, 104, oImage.Width), Integer)
            h = CType(IIf(oImage.Height >= 120, 120, oImage.Height), Integer)

            ' Copying into a new bitmap frees picPhoto from the decoded image, so oImage can be
            ' disposed right after drawing.
            b = New System.Drawing.Bitmap(w, h)
            g = Graphics.FromImage(b)
            g.DrawImage(oImage, x, y, w, h)
            g.Dispose()
            oImage.Dispose()

            picPhoto.Image = b

        End If
    End Sub


    ''' <summary>
    ''' Each detail button does nothing without a person ID; otherwise it shows its dialog modally
    ''' and reloads the matching data only after the dialog closes.
    ''' </summary>
    Private Sub butEdu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butEdu.Click
        Dim objfm As Form
        If txPersonID.Text.Trim = "" Then
            Exit Sub
        Else

            objfm = New frmQCF305(txPersonID.Text)
        End If

        objfm.ShowDialog()
        objfm.Dispose()

        LoadQCF305()

    End Sub

    Private Sub butEditFamily_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butFamily.Click
        Dim objfm As Form
        If txPersonID.Text.Trim = "" Then
            Exit Sub
        Else

            objfm = New frmQCF302(txPersonID.Text)
        End If

        objfm.ShowDialog()
        objfm.Dispose()

        LoadQCF302()

    End Sub

    Private Sub butPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPicture.Click
        Dim objfm As Form
        If txPersonID.Text.Trim = "" Then
            Exit Sub
        Else

            objfm = New frmQCF221(txPersonID.Text.Trim, txChnName.Text.Trim)
        End If

        objfm.ShowDialog()
        objfm.Dispose()

        LoadQCF221()
    End Sub

    ''' <summary>
    ''' Reloads the photo, not a grid, after the card dialog closes.
    ''' </summary>
    Private Sub butCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCard.Click
        Dim objfm As Form
        If txPersonID.Text.Trim = "" Then
            Exit Sub
        Else

            objfm = New frmQCF300(txPersonID.Text.Trim)
        End If

        objfm.ShowDialog()
        objfm.Dispose()

        LoadQCF221()

    End Sub

    Private Sub butExperience_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butExperience.Click
        Dim objfm As Form
        If txPersonID.Text.Trim = "" Then
            Exit Sub
        Else

            objfm = New PersonExperienceForm(txPersonID.Text)
        End If

        objfm.ShowDialog()
        objfm.Dispose()

        LoadQCF303()
    End Sub

    Private Sub butRelationShip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRelationShip.Click
        Dim objfm As Form
        If txPersonID.Text.Trim = "" Then
            Exit Sub
        Else

            objfm = New frmQCF304(txPersonID.Text)
        End If

        objfm.ShowDialog()
        objfm.Dispose()

        LoadQCF304()

    End Sub

    ''' <summary>
    ''' Fills txPersonID with the next number from objQCF220 for the given criterion.
    ''' </summary>
    Private Sub CallAddNo(ByVal strCriterion As String)
        txPersonID.Text = objQCF220.AddNo(strCriterion)
    End Sub
    ''' <summary>
    ''' EndCurrentEdit moves pending control values into the row before saving. AcceptChanges and
    ''' the mode switch run only when UpdateMaster succeeds, so a failed save keeps the row's
    ''' changes for another try.
    ''' </summary>
    Private Sub SaveMasterData()
        bmMaster.EndCurrentEdit()

        If objQCF220.UpdateMaster(dsQCF220) Then
            dsQCF220.AcceptChanges()
            ChangeActionMode()
        End If
    End Sub

    ''' <summary>
    ''' Clears the list, then adds each comma-separated part once, e.g. "A,B,A" gives A and B; an
    ''' empty string adds one empty item.
    ''' </summary>
    Private Sub AddItem(ByVal cbo As ComboBox, ByVal cboString As String)
        Dim i As Integer

        cbo.Items.Clear()
        For i = 0 To cboString.Split(",").Length - 1
            If cbo.Items.Contains(cboString.Split(",")(i)) = False Then
                cbo.Items.Add(cboString.Split(",")(i))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The five SelectedIndex bindings store the item's position in the column, e.g. "0" is the
    ''' first item, so these combos need their items already in a fixed order. The lookup combos
    ''' read other tables in the same dataset through "Table.Column" paths. cboID uses the QCF220
    ''' path, so picking a name moves the shared current row.
    ''' </summary>
    Private Sub SetComItem()
        Dim strNation As String = ""

        cboMarriage.DataBindings.Clear()
        cboMarriage.DataBindings.Add(New Binding("SelectedIndex", dsQCF220, "QCF220.Marriage"))

        cboMasterEmail.DataBindings.Clear()
        cboMasterEmail.DataBindings.Add(New Binding("SelectedIndex", dsQCF220, "QCF220.MasterEmail"))

        cboEscuage.DataBindings.Clear()
        cboEscuage.DataBindings.Add(New Binding("SelectedIndex", dsQCF220, "QCF220.Escuage"))

        cboConstellation.DataBindings.Clear()
        cboConstellation.DataBindings.Add(New Binding("SelectedIndex", dsQCF220, "QCF220.Constellation"))

        cboFM.DataBindings.Clear()
        cboFM.DataBindings.Add(New Binding("SelectedIndex", dsQCF220, "QCF220.FM"))

        cboBelieft.DataSource = dsQCF220
        cboBelieft.ValueMember = "Belieft.Belieft"

        cboClan.DataSource = dsQCF220
        cboClan.ValueMember = "Clan.Clan"

        cboBlood.DataSource = dsQCF220
        cboBlood.ValueMember = "Blood.Blood"

        cboID.DataSource = dsQCF220
        cboID.DisplayMember = "QCF220.ChnName"
        cboID.ValueMember = "QCF220.PersonID"

        cboCategoryNo1.DataSource = dsQCF220
        cboCategoryNo1.DisplayMember = "QCF110.CategoryName1"
        cboCategoryNo1.ValueMember = "QCF110.CategoryNo1"

        cboCategoryNo2.DataSource = dsQCF220
        cboCategoryNo2.DisplayMember = "QCF120.CategoryName2"
        cboCategoryNo2.ValueMember = "QCF120.CategoryNo2"

        cboRelationID.DataSource = dsQCF220
        cboRelationID.DisplayMember = "QCF100.RelationName"
        cboRelationID.ValueMember = "QCF100.RelationID"


        cboLevelNo.DataSource = dsQCF220
        cboLevelNo.DisplayMember = "QCF130.LevelName"
        cboLevelNo.ValueMember = "QCF130.LevelNo"


        cboEduNo.DataSource = dsQCF220
        cboEduNo.DisplayMember = "QCF150.EduName"
        cboEduNo.ValueMember = "QCF150.EduNo"


        cboIndustryNo.DataSource = dsQCF220
        cboIndustryNo.DisplayMember = "QCF140.IndustryName"
        cboIndustryNo.ValueMember = "QCF140.IndustryNo"


        ' These combos are cut off from any list source here.
        cboBirthplace.DataSource = Nothing
        cboBirthplace.ValueMember = ""

        cboCompanyName.DataSource = Nothing
        cboCompanyName.ValueMember = ""

        cboDepartment.DataSource = Nothing
        cboDepartment.ValueMember = ""

        cboChnTitle.DataSource = Nothing
        cboChnTitle.ValueMember = ""

        cboEngTitle.DataSource = Nothing
        cboEngTitle.ValueMember = ""

    End Sub

#End Region


#Region "Setting"
    ''' <summary>
    ''' Saves a named setting through objUtility, creating it when needed.
    ''' </summary>
    Private Sub SetSetting(ByVal ParName As String, ByVal ParValue As String)
        objUtility.CreateUpdateParValue(ParName, ParValue)
    End Sub
    ''' <summary>
    ''' Reads a named setting back through objUtility; the return value is untyped.
    ''' </summary>
    Private Function GetSetting(ByVal ParName As String) As Object
        Return objUtility.GetParValue(ParName)
    End Function
#End Region


    ''' <summary>
    ''' Applies the common grid layout to all four detail grids and the text-box selection setup to
    ''' the form.
    ''' </summary>
    Private Sub frmQCF220_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetGridUIFormat(Me.DataGrid1)
        SetGridUIFormat(Me.DataGrid2)
        SetGridUIFormat(Me.DataGrid3)
        SetGridUIFormat(Me.DataGrid4)

        SetTextBoxSelectionLength(Me)


    End Sub

    ''' <summary>
    ''' Both values are saved as strings; CStr of the check state gives "True" or "False".
    ''' </summary>
    Private Sub frmQCF220_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        SetSetting("pnlTreeWidth", CStr(pnlTree.Width))

        SetSetting("OpenTree", CStr(chkOpenTree.Checked))

    End Sub

End Class
