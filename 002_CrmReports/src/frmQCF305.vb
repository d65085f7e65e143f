' An editing form for one person's education records. It loads a dataset for the person ID given
' at construction and binds text boxes, a label, three lookup combo boxes and a grid to it. The
' overridden members for loading, saving, adding and printing plug this data into the base form's
' actions. Each save or re-query reruns the full load. Education numbers are checked against a
' lookup when the box is left and again before saving. Validating reads the current row through
' bmMaster, which only exists once RunLoadData has run.
Option Strict Off
Option Explicit On 

Imports QCRMDBDAL
Imports QCRMBase

Public Class frmQCF305
    ''' <summary>
    ''' Stays empty with the parameterless constructor. It feeds the query bounds, the default
    ''' PersonID of new rows and the print dialog's range.
    ''' </summary>
    Private _CurrPersonID As String = ""

    Private objQCF305 As New QCF305
    Private objGetData As New GetData
    Private dsQCF305 As DataSet

    Public Sub New()
        MyBase.New()

        '在 InitializeComponent() 呼叫之後加入任何建構函式程式碼
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Also hides the MasterDetail toolbar button, which the parameterless constructor leaves
    ''' visible.
    ''' </summary>
    Public Sub New(ByVal currPersonID As String)
        MyBase.New()

        '在 InitializeComponent() 呼叫之後加入任何建構函式程式碼
        InitializeComponent()

        Me._CurrPersonID = currPersonID

        '隱藏掉 MasterDetail 工具列按鈕
        MyBase.InitButtonHide(ButtonType.MasterDetail)
    End Sub

    ''' <summary>
    ''' Replaced on every RunLoadData, so it always tracks the newest dataset's QCF305 table.
    ''' </summary>
    Private WithEvents bmMaster As System.Windows.Forms.BindingManagerBase

    ''' <summary>
    ''' 資料初始化載入
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub RunLoadData()
        Dim objTextBox As System.Windows.Forms.TextBox
        Dim ctrControl As Object
        Dim objDatatable As DataTable

        '設定DataAdapter查詢所需要的參數
        Me.objQCF305.BegID = Me._CurrPersonID
        Me.objQCF305.EndID = Me._CurrPersonID

        '產生主檔資料集
        Me.dsQCF305 = Me.objQCF305.CreateDataSet

        ' Only direct children of the form are visited, and only controls whose runtime type name
        ' is exactly TextBox. Mid drops the two-letter prefix, so txEduNo binds to QCF305.EduNo.
        ' Clearing first matters because RunLoadData runs again after every update and re-query,
        ' and adding a second Text binding to the same control would fail.
        For Each ctrControl In Me.Controls
            If UCase(ctrControl.GetType.Name) = "TEXTBOX" Then
                objTextBox = ctrControl
                '控制項財銀定
                objTextBox.DataBindings.Clear()
                objTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsQCF305, "QCF305." & Mid(objTextBox.Name, 3)))
            End If
        Next

        '控制項財銀定
        Me.lblEduName.DataBindings.Clear()
        Me.lblEduName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsQCF305, "QCF305.EduName"))

        ' The combos list the QCF150, School and ColDepartment tables of the same dataset. They
        ' are not bound to the QCF305 record, so a selection reaches the record only through the
        ' SelectionChangeCommitted handler.
        Me.cboEduNo.DataSource = Me.dsQCF305
        Me.cboEduNo.DisplayMember = "QCF150.EduName"
        Me.cboEduNo.ValueMember = "QCF150.EduNo"
        Me.cboSchool.DataSource = Me.dsQCF305
        Me.cboSchool.ValueMember = "School.School"

        Me.cboColDepartment.DataSource = Me.dsQCF305
        Me.cboColDepartment.ValueMember = "ColDepartment.ColDepartment"

        Me.DataGrid1.DataSource = Me.dsQCF305
        Me.DataGrid1.DataMember = "QCF305"

        '承載資料表
        objDatatable = Me.dsQCF305.Tables("QCF305")
        ' New rows get the current person and empty strings instead of DBNull in these columns.
        objDatatable.Columns("PersonID").DefaultValue = Me._CurrPersonID
        objDatatable.Columns("School").DefaultValue = ""
        objDatatable.Columns("ColDepartment").DefaultValue = ""
        objDatatable.Columns("Notes").DefaultValue = ""

        objDatatable = Nothing

        ' Validating reads the stored EduNo of this manager's current row.
        Me.bmMaster = Me.BindingContext(Me.dsQCF305, "QCF305")

        '載入[資料是否存在]資訊
        Me.InitDataAccessObject(Me.dsQCF305, "QCF305", Me.objQCF305)

        Me.txEduNo.Focus()
    End Sub

    ''' <summary>
    ''' 針對所指定的欄位欄示出不可為空白訊息
    ''' </summary>
    ''' <param name="ColumnID">指定的欄位欄示</param>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub ShowMessageNoNullAllowed(ByVal ColumnID As String)
        Dim objErr As New QCRMDBDAL.ErrorCatch
        Dim strColumnCHName As String
        ' Swaps the column ID for a display name from ErrorCatch before the base message is shown.
        strColumnCHName = objErr.GetCHFieldName(ColumnID)
        MyBase.ShowMessageNoNullAllowed(strColumnCHName)

    End Sub

    ''' <summary>
    ''' 資料重新查詢
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub RunLookupData()
        ' Re-query rebuilds the dataset and every binding from scratch.
        Call Me.RunLoadData()

    End Sub

    ''' <summary>
    ''' 報表列印
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub RunPrintReport()
        Dim frmQCF227Dlg As frmQCF227Dlg

        '呼叫出查詢條件輸入畫面
        frmQCF227Dlg = New frmQCF227Dlg

        ' With no person ID, the dialog keeps its own range values.
        If Me._CurrPersonID <> "" Then
            frmQCF227Dlg.BegID = Me._CurrPersonID
            frmQCF227Dlg.EndID = Me._CurrPersonID
        End If

        frmQCF227Dlg.ShowDialog()
        ' ShowDialog does not dispose a form when it closes, so it is released here.
        frmQCF227Dlg.Dispose()

    End Sub

    ''' <summary>
    ''' 控制項目是否可以使用
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub RunControlEnabled()
        Call Me.SetControlEnabled(Me)

        ' Disabling the grid in Add and QuerySingle modes stops the user from moving to another
        ' row mid-edit.
        Me.DataGrid1.Enabled = Not (Me.CurrActionMode = FormActionMode.Add_Mode Or Me.CurrActionMode = FormActionMode.QuerySingle_Mode)
    End Sub

    ''' <summary>
    ''' 更新資料庫前之資料檢查
    ''' </summary>
    ''' <returns>資料是否可以更新到資料庫</returns>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Function BeforeUpdateToDataBase() As Boolean
        ' Blank input fails with a warning. A number with no EduName in the lookup is cleared and
        ' fails. Only then may the save go ahead.
        If Me.txEduNo.Text.Trim = "" Then
            Me.ShowMessage("學歷編號不允許空白!!", MessageBoxIcon.Warning)
            Me.txEduNo.Focus()
            Return False
        End If

        If Me.objGetData.GetDataValue(Me.txEduNo.Text, "EduName", "EduNo") = "" Then
            MessageBox.Show("無此學歷編號，請重新輸入！", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txEduNo.Text = ""
            Return False
        End If

        Me.txEduNo.Focus()
        Return True

    End Function

    ''' <summary>
    ''' 更新資料庫後之資料處理
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub RunAfterUpdate()
        Me.RunLoadData()

    End Sub

    ''' <summary>
    ''' 新增狀態後之資料處理
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub RunAfterAdd()
        Me.txEduNo.Focus()

    End Sub

    ''' <summary>
    ''' 新增狀態前之資料處理
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Protected Overrides Sub RunBeforeAdd()
        ' Locks the grid before the base form enters add mode.
        Me.DataGrid1.Enabled = False

    End Sub

    ''' <summary>
    ''' 視窗載入處理
    ''' </summary>
    ''' <param name="sender">本視窗參考</param>
    ''' <param name="e">事件參數</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub frmQCF305_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '設定 DataGrid ReadOnly 的背景顏色、是否可加入資料行，資料列
        Call Me.SetGridUIFormat(Me.DataGrid1)

        '設定文字框選取時顯示全部字串
        Call Me.SetTextBoxSelectionLength(Me)

    End Sub

    ''' <summary>
    ''' ComboBox跳出後的處理
    ''' </summary>
    ''' <param name="sender">本視窗參考</param>
    ''' <param name="e">事件參數</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub cboEduNo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEduNo.SelectionChangeCommitted, cboSchool.SelectionChangeCommitted, cboColDepartment.SelectionChangeCommitted
        ' One handler serves all three combos. Option Strict Off lets sender be assigned to a
        ' ComboBox without a cast.
        Dim ComboBox1 As ComboBox = sender '被選到的combo
        Dim TextBox1 As TextBox

        '設定選取資料時，把值帶入對映的欄位
        Select Case ComboBox1.Name
            Case "cboEduNo"
                TextBox1 = txEduNo
                ' Only the education combo updates the name label, using its displayed EduName.
                Me.lblEduName.Text = Me.cboEduNo.Text
            Case "cboSchool"
                TextBox1 = txSchool
            Case "cboColDepartment"
                TextBox1 = txColDepartment
        End Select

        ' Writing the text box pushes the value into the bound QCF305 column. For cboEduNo,
        ' leaving the focused box later runs txEduNo_Validating.
        TextBox1.Text = ComboBox1.SelectedValue
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' 學歷編號檢查
    ''' </summary>
    ''' <param name="sender">被觸發的物件</param>
    ''' <param name="e">事件參數</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub txEduNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txEduNo.Validating
        Dim strNewData As String = ""
        Dim strOldData As String = ""
        Dim strEduName As String

        '判斷是否為新增模式或刪除模式，否則不作檢核
        Select Case Me.CurrActionMode
            ' Browse, lookup and search modes skip the check entirely.
            Case FormActionMode.Browse_Mode, FormActionMode.Lookup_Mode, FormActionMode.Search_Mode
                Exit Sub
        End Select

        '因為在此事件中，綁的已是新資料，不過置中的還是舊資料
        Dim objTextBox As System.Windows.Forms.TextBox
        Dim intRow As Integer

        '取得目前事件觸發是由那一個物件所產生
        objTextBox = sender

        '目前資料指標的位置
        intRow = Me.dsQCF305.Tables("QCF305").Rows.IndexOf(CType(Me.bmMaster.Current, DataRowView).Row)

        strNewData = ""
        strOldData = ""

        '取出輸入值並且轉成大寫字母
        strNewData = objTextBox.Text.ToUpper

        '比對資料庫中是否已有此資料,有資料才檢查
        Select Case objTextBox.Name
            Case "txEduNo"
                ' An empty box is accepted without a lookup. BeforeUpdateToDataBase rejects it at
                ' save time.
                If Me.txEduNo.Text = "" Then
                    Exit Sub
                End If

                '不是新增模式
                If Me.CurrActionMode <> FormActionMode.Add_Mode Then
                    '資料行內容未被變更過
                    If Me.dsQCF305.Tables("QCF305").Rows(intRow).Item("EduNo") Is DBNull.Value = False Then
                        '取出資料行內容
                        strOldData = Me.dsQCF305.Tables("QCF305").Rows(intRow).Item("EduNo")
                        strOldData = strOldData.ToUpper
                    End If

                    ' The comparison ignores case. Stored "b01" and typed "B01" both become "B01",
                    ' so no lookup runs.
                    If strNewData = strOldData Then
                        Exit Sub
                    End If
                End If
        End Select

        ' In add mode strOldData stays "", so any input that is not all spaces is looked up. In
        ' edit mode the else branch is also reached when only trailing spaces differ, for example
        ' typed "B01 " against stored "B01"; then only the label is refreshed.
        If Trim(strNewData) <> strOldData Then
            '比對資料庫中是否已有此資料
            strEduName = Me.objGetData.GetDataValue(strNewData, "EduName", "EduNo")

            ' A hit rewrites the box in upper case and shows the matching education name.
            If strEduName <> "" Then
                '若系統中有資料,將文字盒文字顯示
                Me.txEduNo.Text = strNewData
                '顯示該編號的學歷名稱
                Me.lblEduName.Text = strEduName
            Else
                MessageBox.Show("無此學歷編號，請重新輸入！", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txEduNo.Text = ""
                ' Cancelling keeps the focus in the now-empty box until a valid number is entered.
                e.Cancel = True
            End If
        Else
            '顯示該編號的學歷名稱
            Me.lblEduName.Text = Me.objGetData.GetDataValue(Trim(strNewData), "EduName", "EduNo")
        End If

    End Sub

End Class
