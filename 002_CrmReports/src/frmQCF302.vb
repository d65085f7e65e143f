' Edits the relatives of one person in a form with a grid and text boxes, built on an inherited
' base form. The constructor that takes a person ID stores it. RunLoadData uses that ID as both
' ends of the ID range to fetch a DataSet, binds each TextBox by its name, and sets default values
' for new rows. The base form calls the overrides here for its actions, and after each update
' RunLoadData runs again, rebuilding the bindings and defaults.
Imports QCRMBase
Imports QCRMDBDAL

Partial Public Class frmQCF302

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

        'Add any initialization after the InitializeComponent() call
        _CurrPersonID = currPersonID

        MyBase.InitButtonHide(ButtonType.ActionAdd)

    End Sub

    ''' <summary>
    ''' Stays empty when the parameterless constructor is used, so loading then queries an empty ID
    ''' range.
    ''' </summary>
    Private _CurrPersonID As String = ""
    Private objQCF302 As New QCF302
    Private dsQCF302 As DataSet

    Private WithEvents bmMaster As System.Windows.Forms.BindingManagerBase

    Protected Overrides Sub RunLoadData()
        Dim ctl As Object
        Dim obj As TextBox

        'Master
        Me.objQCF302.BegID = _CurrPersonID
        ' Equal begin and end IDs limit the query to this one person.
        Me.objQCF302.EndID = _CurrPersonID
        Me.dsQCF302 = Me.objQCF302.CreateDataSet()

        For Each ctl In Me.Controls
            If (UCase(ctl.GetType.Name) = "TEXTBOX") Then
                obj = CType(ctl, TextBox)
                obj.DataBindings.Clear()
                ' The column is the control name minus its first two characters: txKinName binds
                ' to QCF302.KinName. Only direct children of the form are scanned, so each of
                ' those TextBoxes must be named after a column. Clearing first keeps a reload from
                ' adding a second binding.
                obj.DataBindings.Add(New Binding("Text", dsQCF302, "QCF302." & Mid(obj.Name, 3)))
            End If
        Next

        Me.DataGrid1.DataSource = Me.dsQCF302
        Me.DataGrid1.DataMember = "QCF302"

        Me.cboRelation.DataSource = Me.dsQCF302
        ' The list comes from a Relation table in the same DataSet, and the same column serves as
        ' both the display text and the value.
        Me.cboRelation.DisplayMember = "Relation.Relation"
        Me.cboRelation.ValueMember = "Relation.Relation"

        With Me.dsQCF302.Tables("QCF302")
            ' New rows get this person's ID, and the birthday defaults to today's date as
            ' yyyy/MM/dd text.
            .Columns("PersonID").DefaultValue = _CurrPersonID
            .Columns("Relation").DefaultValue = ""
            .Columns("KinName").DefaultValue = ""
            .Columns("CompanyName").DefaultValue = ""
            .Columns("Interest").DefaultValue = ""
            .Columns("Birthday").DefaultValue = Format(Date.Today.Date, "yyyy/MM/dd")
            .Columns("Tel").DefaultValue = ""
            .Columns("Notes").DefaultValue = ""
        End With

        Me.bmMaster = Me.BindingContext(Me.dsQCF302, "QCF302")

        'Controll Setting
        InitDataAccessObject(Me.dsQCF302, "QCF302", Me.objQCF302)

        Me.txKinName.Focus()

    End Sub

    Protected Overrides Sub ShowMessageNoNullAllowed(ByVal ColumnID As String)
        Dim err As QCRMDBDAL.ErrorCatch = New ErrorCatch()
        ' The column ID is swapped for the name returned by GetCHFieldName before the base form
        ' shows the message.
        ColumnID = err.GetCHFieldName(ColumnID)
        MyBase.ShowMessageNoNullAllowed(ColumnID)
    End Sub

    Protected Overrides Sub RunLookupData()

        Call Me.RunLoadData()

    End Sub

    Protected Overrides Sub RunPrintReport()
        Dim dialog As frmQCF225Dlg

        dialog = New frmQCF225Dlg()
        ' The dialog gets an ID range only when a person is known.
        If _CurrPersonID <> "" Then
            dialog.BegID = _CurrPersonID
            dialog.EndID = _CurrPersonID
        End If
        dialog.ShowDialog()
        dialog.Dispose()

    End Sub

    Protected Overrides Sub RunControlEnabled()
        SetControlEnabled(Me)

        ' The grid is disabled in EDIT or INIT mode, so the current row cannot be changed from the
        ' grid.
        Me.DataGrid1.Enabled = Not (MyBase.CurrActionMode = FormActionMode.EDIT _
                           Or MyBase.CurrActionMode = FormActionMode.INIT)

    End Sub

    Protected Overrides Function BeforeUpdateToDataBase() As Boolean

        '檢核使用者輸入值
        If Me.txKinName.Text.Trim() = "" Then
            MyBase.ShowMessage("親友姓名不允許空白!!", MessageBoxIcon.Warning)
            Me.txKinName.Focus()
            Return False
        End If

        Me.txKinName.Focus()

        Return True

    End Function

    Protected Overrides Sub RunBeforeAdd()
        Me.DataGrid1.Enabled = False
    End Sub

    Protected Overrides Sub RunAfterUpdate()
        Me.RunLoadData()
    End Sub

    Protected Overrides Sub RunAfterAdd()
        Me.txKinName.Focus()
    End Sub

    Private Sub frmQCF302_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyBase.SetGridUIFormat(Me.DataGrid1)
        MyBase.SetTextBoxSelectionLength(Me)
    End Sub

    Private Sub cboRelation_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRelation.SelectionChangeCommitted
        ' The combo is bound only for its list, so the choice reaches the row through the bound
        ' txRelation.
        Me.txRelation.Text = Me.cboRelation.SelectedValue
    End Sub

    Private Sub dtBirthday_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtBirthday.ValueChanged
        Dim util As Utility
        util = New Utility()

        ' The picked date is written as text into the bound txBirthday, which carries it into the
        ' row.
        Me.txBirthday.Text = util.FormatDateString(Me.dtBirthday.Value)
        Me.txBirthday.Focus()
    End Sub
End Class
