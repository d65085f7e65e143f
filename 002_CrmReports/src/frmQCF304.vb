' Edits the relationship rows of one person. RunLoadData fills a dataset through the QCF304
' data-access object, binds text boxes, labels, grid and combo boxes to it, and passes the dataset
' to the base form's InitDataAccessObject. Entered IDs are checked twice: when leaving the ID text
' boxes in Validating, and again in BeforeUpdateToDataBase before saving. The combo boxes only
' copy their selection into those text boxes. After each successful update, RunAfterUpdate calls
' RunLoadData again, which rebuilds the dataset and every binding.
Imports System.ComponentModel
Imports QCRMBase
Imports QCRMDBDAL
Imports QCRMDBDAL.ErrorCatch
Partial Public Class frmQCF304
    Inherits QCRMBase.frmBase

    ''' <summary>
    ''' This constructor leaves _CurrPersonID empty, so RunLoadData loads with an empty ID and
    ''' RunPrintReport passes no ID range to the dialog.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New(ByVal currPersonID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        '設定目前執行人員所代入之人員代碼
        _CurrPersonID = currPersonID
        '隱藏查詢刪除按鈕
        InitButtonHide(ButtonType.QueryButton Or ButtonType.DeleteButton)
    End Sub

#Region "ViewModel"
    '當前執行人員代碼
    Private _CurrPersonID As String = ""
    '人員關係Data Access物件宣告
    Private objQCF304 As New QCF304
    '取得單頭資料Data Access物件宣告
    Private objGetData As New GetData
    '單頭檔主管
    Private dsQCF304 As DataSet

    '載入關係資料
    Private WithEvents bmMaster As BindingManagerBase
    Protected Overrides Sub RunLoadData()
        Dim objControl As Object
        Dim DataLinkTextBox As TextBox

        'Step1.設定Data Access object相關參數
        objQCF304.BegID = _CurrPersonID
        objQCF304.EndID = _CurrPersonID

        'Step2.建立DataSet
        dsQCF304 = CType(objQCF304.CreateDataSet, QCRMDBDAL.dsQCF304)

        'Step2-1.繫結資料
        For Each objControl In Me.Controls
            If UCase(objControl.GetType.Name) = "TEXTBOX" Then
                DataLinkTextBox = objControl
                ' Old bindings must be cleared first because RunLoadData runs again after every
                ' update, and adding a second binding for Text on the same control throws.
                DataLinkTextBox.DataBindings.Clear()
                ' Mid from position 3 drops a two-character prefix, so txRelationID binds to
                ' QCF304.RelationID and txPID to QCF304.PID. Every top-level text box must
                ' therefore be named with that prefix followed by a QCF304 column. Text boxes
                ' nested inside containers are not visited.
                DataLinkTextBox.DataBindings.Add(New Binding("Text", dsQCF304, "QCF304." & Mid(DataLinkTextBox.Name, 3)))
            End If
        Next

        '設定顯示關係名稱及人員名稱
        lblChnName.DataBindings.Clear()
        lblChnName.DataBindings.Add(New Binding("Text", dsQCF304, "QCF304.ChnName"))
        lblRelationName.DataBindings.Clear()
        lblRelationName.DataBindings.Add(New Binding("Text", dsQCF304, "QCF304.RelationName"))

        '設定GRID之資料來源
        Me.DataGrid1.DataSource = dsQCF304
        Me.DataGrid1.DataMember = "QCF304"


        '設定關係編號之來源
        cboRelationID.DataSource = dsQCF304
        ' Both combo boxes list rows from other tables of the same dataset, QCF100 for relations
        ' and QCF220 for persons, as lookup lists.
        cboRelationID.DisplayMember = "QCF100.RelationName"
        cboRelationID.ValueMember = "QCF100.RelationID"

        '設定人員代碼之來源
        cboPID.DataSource = dsQCF304
        cboPID.DisplayMember = "QCF220.ChnName"
        cboPID.ValueMember = "QCF220.PersonID"


        '設定預設值
        With dsQCF304.Tables("QCF304")
            ' New rows start with the current person as PersonID and an empty Notes value instead
            ' of DBNull.
            .Columns("PersonID").DefaultValue = _CurrPersonID
            .Columns("Notes").DefaultValue = ""
        End With
        'Step4.設定Bindingmanagerbase,結束程式之前，釋放BindingContext
        bmMaster = Me.BindingContext(dsQCF304, "QCF304")

        'Step5.呼叫底層InitDataAccessObject方法
        InitDataAccessObject(dsQCF304, "QCF304", objQCF304)

        txRelationID.Focus()
    End Sub

    '顯示必須輸入欄位訊息
    Protected Overrides Sub ShowMessageNoNullAllowed(ByVal ColumnID As String)
        Dim objErr As New ErrorCatch
        '未增加資料顯示此訊息
        ColumnID = objErr.GetCHFieldName(ColumnID)
        ' The column ID is first turned into its display name through ErrorCatch, so the base
        ' message shows that name.
        MyBase.ShowMessageNoNullAllowed(ColumnID)

    End Sub

    '資料列印
    Protected Overrides Sub RunPrintReport()
        Dim form222Dlg As New frmQCF222Dlg
        ' With no current person, BegID and EndID are left at the dialog's own values.
        If _CurrPersonID <> "" Then
            form222Dlg.BegID = _CurrPersonID
            form222Dlg.EndID = _CurrPersonID
        End If
        form222Dlg.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        form222Dlg.Dispose()
    End Sub

    '功能鎖定設定
    Protected Overrides Sub RunControlEnabled()
        SetControlEnabled(Me)
        '設定修改及新增時不可點選，其餘可作點選
        Me.DataGrid1.Enabled = Not (CurrActionMode = FormActionMode.Edit Or CurrActionMode = FormActionMode.Add)
    End Sub

    '更新資料庫之前檢查
    Protected Overrides Function BeforeUpdateToDataBase() As Boolean
        ' Each ID must be non-blank and must resolve through GetDataValue, which gives "" when the
        ' ID is unknown. A blank field moves focus back to its box. An unknown ID instead clears
        ' the box and leaves focus where it is.
        If Me.txRelationID.Text.Trim = "" Then
            ShowMessage("關係編號不允許空白!!", _
                        MessageBoxIcon.Warning)
            txRelationID.Focus()
            BeforeUpdateToDataBase = False
            Exit Function
        Else
            If objGetData.GetDataValue(Me.txRelationID.Text.Trim, "RelationName", "RelationID") = "" Then
                MessageBox.Show("無此關係編號，請重新輸入！", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txRelationID.Text = ""
                Return False
            End If
        End If
        If Me.txPID.Text.Trim = "" Then
            ShowMessage("人員編號不允許空白!!", _
                        MessageBoxIcon.Warning)
            txPID.Focus()
            BeforeUpdateToDataBase = False
            Exit Function
        Else
            If objGetData.GetDataValue(Me.txPID.Text.Trim, "ChnName", "PersonID") = "" Then
                MessageBox.Show("無此人員編號，請重新輸入！", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txPID.Text = ""
                Return False
            End If
        End If
        txRelationID.Focus()
        Return True
    End Function
    '更新成功後執行
    Protected Overrides Sub RunAfterUpdate()
        ' Reloading rebuilds the dataset, so the grid and fields show the saved data.
        RunLoadData()
    End Sub

    '新增後執行
    Protected Overrides Sub RunAfterAdd()
        txRelationID.Focus()
    End Sub

    '新增資料前執行
    Protected Overrides Sub RunBeforeAdd()
        ' This runs before the add starts and locks the grid straight away.
        Me.DataGrid1.Enabled = False
    End Sub

    Private Sub frmQCF304_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetGridUIFormat(DataGrid1)
        SetTextBoxSelectionLength(Me)
    End Sub
#End Region

#Region "Control Event"
    '按下關係編號ComboBox事件處理
    Private Sub cboRelationID_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRelationID.SelectionChangeCommitted
        ' Only the text box and label change here. The text box then goes through the same
        ' Validating checks when it loses focus.
        txRelationID.Text = cboRelationID.SelectedValue
        lblRelationName.Text = cboRelationID.Text
    End Sub
    '按下人員編號ComboBox事件處理
    Private Sub cboPID_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPID.SelectionChangeCommitted
        txPID.Text = cboPID.SelectedValue
        lblChnName.Text = cboPID.Text
    End Sub
    '檢查輸入關係編號
    Private Sub txRelationID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txRelationID.Validating, txPID.Validating
        ' One handler serves both ID boxes. Browse, Query and Delete skip every check.
        Dim ID As String = ""            '輸入編欄位編號值
        Dim ChkExistence As String       '檢查輸入人員是否存在
        Dim tb As TextBox
        Dim Position As Integer
        Dim IDbyDb As String = ""        '原資料庫欄位編號值
        Select Case CurrActionMode
            Case FormActionMode.Browse, FormActionMode.Query, _
                 FormActionMode.Delete
            Case Else
                tb = sender
                Position = bmMaster.Position
                ' The typed ID is uppercased, and so is the stored value, so a change in case
                ' alone needs no lookup. For example, if the stored value is "r01", typing "R01"
                ' is accepted as is. Typing "r02" looks up "R02", and on a hit the box is
                ' rewritten as "R02".
                ID = tb.Text.ToUpper
                Select Case (tb.Name)
                    Case "txRelationID"
                        If txRelationID.Text <> "" Then
                            ' In Add mode IDbyDb stays empty (the new row is not in the table yet),
                            ' so any non-empty ID is looked up. In other modes, an ID matching the
                            ' current row's stored value skips the lookup.
                            If Me.CurrActionMode <> FormActionMode.Add Then
                                ' A DBNull in the stored value leaves IDbyDb empty, so any typed
                                ' ID is looked up.
                                If Not TypeOf Me.dsQCF304.Tables("QCF304").Rows(Position)("RelationID") Is DBNull Then
                                    IDbyDb = Me.dsQCF304.Tables("QCF304").Rows(Position)("RelationID")
                                    IDbyDb = IDbyDb.ToUpper
                                End If
                                If ID = IDbyDb Then
                                    Exit Select
                                End If
                            End If
                            If ID <> IDbyDb Then
                                ChkExistence = objGetData.GetDataValue(ID, "RelationName", "RelationID")
                                If ChkExistence <> "" Then
                                    Me.txRelationID.Text = ID
                                    Me.lblRelationName.Text = ChkExistence
                                Else
                                    MessageBox.Show("無此關係編號，請重新輸入！", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Me.txRelationID.Text = ""
                                    ' Setting Cancel keeps focus in the box until a valid ID is
                                    ' entered or the box is emptied.
                                    e.Cancel = True
                                End If
                            End If
                        Else
                            ' An empty box only clears the name label. BeforeUpdateToDataBase
                            ' rejects the blank value later.
                            Me.lblRelationName.Text = ""
                        End If
                    Case "txPID"
                        If Me.txPID.Text <> "" Then
                            ' A person may not be related to themselves, so an ID equal to the
                            ' current person ID is refused before any lookup.
                            If ID = _CurrPersonID Then
                                ShowMessage("不能與人員自己建立關係!", MessageBoxIcon.Warning)
                                Me.txPID.Text = ""
                                e.Cancel = True
                                Exit Select
                            End If
                            If Me.CurrActionMode <> FormActionMode.Add Then
                                ' This uses the same position-based comparison as the relation ID,
                                ' but on the PID column.
                                If Not TypeOf Me.dsQCF304.Tables("QCF304").Rows(Position)("PID") Is DBNull Then
                                    IDbyDb = Me.dsQCF304.Tables("QCF304").Rows(Position)("PID")
                                    IDbyDb = IDbyDb.ToUpper
                                End If
                                If ID = IDbyDb Then
                                    Exit Select
                                End If
                            End If
                            If ID <> IDbyDb Then
                                ChkExistence = objGetData.GetDataValue(ID, "ChnName", "PersonID")
                                If ChkExistence <> "" Then
                                    Me.txPID.Text = ID
                                    Me.lblChnName.Text = ChkExistence
                                Else
                                    MessageBox.Show("無此人員編號，請重新輸入！", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Me.txPID.Text = ""
                                    e.Cancel = True
                                End If
                            End If
                        Else
                            ' This clears the person name label, in the same way as the empty
                            ' relation case.
                            Me.lblChnName.Text = ""
                        End If
                End Select
        End Select
    End Sub
#End Region

End Class
