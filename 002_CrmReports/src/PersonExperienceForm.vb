' Edits the work-experience records of one person, loaded from QCF303 and filtered to that
' person's ID. RunLoadData fills the data set, binds each text box and the grid to it, sets
' defaults for new rows and hands the data set to the base form's data-access layer. The base form
' then calls the Run* overrides around add, update, print and control-enabling steps. Date pickers
' copy their chosen date into the matching text box.
Imports QCRMDBDAL.ErrorCatch
Imports System.Data.SqlClient
Partial Public Class PersonExperienceForm

    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定
    End Sub

    ''' <summary>
    ''' The ID given here is used as both the lower and upper bound of the query, as the default
    ''' PersonID for new rows and as the print range.
    ''' </summary>
    Public Sub New(ByVal currPersonID As String)
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定
        _CurrPersonID = currPersonID
        MyBase.InitButtonHide(QCRMBase.ButtonType.frmAdd)
    End Sub

    Private WithEvents bmMaster As BindingManagerBase
    Private _CurrPersonID As String = ""
    Private objQCF303 As New QCRMDBDAL.QCF303
    Private dsQCF303 As DataSet
    Private objUtility As New QCRMDBDAL.Utility

    Protected Overrides Sub RunLoadData()
        Call objQCF303.CreateDataSet()
        objQCF303.BegID = _CurrPersonID
        objQCF303.EndID = _CurrPersonID
        dsQCF303 = objQCF303.CreateDataSet
        Dim ctrlText As TextBox
        Dim vCtl As Object
        For Each vCtl In Me.Controls
            If UCase(vCtl.GetType.Name) = "TEXTBOX" Then
                ctrlText = vCtl
                ctrlText.DataBindings.Clear()
                ' Each text box binds to the column named by its name minus the first two
                ' characters, so txBegDate binds to QCF303.BegDate.
                ctrlText.DataBindings.Add(New Binding("Text", dsQCF303, "QCF303." & Mid(ctrlText.Name, 3)))
            End If
        Next
        DataGrid1.DataSource = dsQCF303
        DataGrid1.DataMember = "QCF303"

        '設定新增記錄時顯示欄位的預設值
        Dim vTable As DataTable
        vTable = dsQCF303.Tables("QCF303")
        ' New rows start with the current person's ID and today's date as both begin and end date.
        vTable.Columns("PersonID").DefaultValue = _CurrPersonID
        vTable.Columns("BegDate").DefaultValue = Format(Date.Today.Date, "yyyy/MM/dd")
        vTable.Columns("EndDate").DefaultValue = Format(Date.Today.Date, "yyyy/MM/dd")
        vTable.Columns("Content").DefaultValue = ""
        vTable.Columns("Notes").DefaultValue = ""
        vTable = Nothing
        ' Binding manager for the same table and data member the controls use, so it tracks their
        ' current row.
        bmMaster = Me.BindingContext(dsQCF303, "QCF303")
        MyBase.InitDataAccessObject(dsQCF303, "QCF303", objQCF303)

        txBegDate.Focus()
    End Sub

    Protected Overrides Sub ShowMessageNoNullAllowed(ByVal ColumnID As String)
        Dim objErrorCatch As New QCRMDBDAL.ErrorCatch
        Dim vChineseFieldName As String = objErrorCatch.GetCHFieldName(ColumnID)
        MyBase.ShowMessageNoNullAllowed(vChineseFieldName)
    End Sub

    Protected Overrides Sub RunPrintReport()
        Dim frm As New frmQCF226Dlg
        ' A form built with the parameterless constructor leaves the dialog's ID range unset.
        If _CurrPersonID <> "" Then
            frm.BegID = _CurrPersonID
            frm.EndID = _CurrPersonID
        End If
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Protected Overrides Sub RunControlEnabled()
        MyBase.SetControlEnabled(Me)
        ' The grid stays locked while the form is in the after-delete or after-update mode.
        DataGrid1.Enabled = Not (CurrActionMode = FormActionMode.AfterDelete Or CurrActionMode = FormActionMode.AfterUpdate)
    End Sub

    Protected Overrides Sub RunAfterUpdate()
        ' Reloading rebinds every control to a freshly queried data set after a save.
        Call RunLoadData()
    End Sub
    Protected Overrides Sub RunAfterAdd()
        txBegDate.Focus()
    End Sub
    Protected Overrides Sub RunBeforeAdd()
        ' Locking the grid while adding stops the user from moving to another row mid-entry.
        DataGrid1.Enabled = False
    End Sub
    Private Sub PersonExperienceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.SetGridUIFormat(DataGrid1)
        MyBase.SetTextBoxSelectionLength(Me)
    End Sub

    ''' <summary>
    ''' Shared by both pickers; the sender's name picks which text box receives the formatted date,
    ''' and focus moves there.
    ''' </summary>
    Private Sub dtBegDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtBegDate.ValueChanged, dtEndDate.ValueChanged
        Dim dtpSender As DateTimePicker = sender
        Dim txtName As TextBox
        Select Case sender.name
            Case "dtEndDate" : txtName = Me.txEndDate
            Case "dtBegDate" : txtName = Me.txBegDate
        End Select

        txtName.Text = objUtility.FormatDateString(dtpSender.Value)

        txtName.Focus()
    End Sub
End Class
