''' <summary>
''' Maintains one code table through the base toolbar: the code and name of each row, listed in a
''' grid. The key names the table: QCF100 relation, QCF110 category 1, QCF120 category 2, QCF130
''' level, QCF140 industry, QCF150 education.
''' </summary>
Public Class frmCodeTable
    Inherits QCRMBase.frmBase

    ''' <summary>
    ''' The key picks the table, its code and name columns, and the title. The Select runs before
    ''' InitializeComponent because the layout reads strTitle for the labels and headers, and
    ''' objCode for the grid mappings and caption. For example, "QCF130" gives the labels "等級編號" and
    ''' "等級名稱".
    ''' </summary>
    Public Sub New(ByVal FormKey As String)
        MyBase.New()
        Select Case FormKey
            Case "QCF100" : objCode = New QCRMDBDAL.CodeTable(FormKey, "RelationID", "RelationName") : strTitle = "關係"
            Case "QCF110" : objCode = New QCRMDBDAL.CodeTable(FormKey, "CategoryNo1", "CategoryName1") : strTitle = "大類"
            Case "QCF120" : objCode = New QCRMDBDAL.CodeTable(FormKey, "CategoryNo2", "CategoryName2") : strTitle = "小類"
            Case "QCF130" : objCode = New QCRMDBDAL.CodeTable(FormKey, "LevelNo", "LevelName") : strTitle = "等級"
            Case "QCF140" : objCode = New QCRMDBDAL.CodeTable(FormKey, "IndustryNo", "IndustryName") : strTitle = "行業"
            Case "QCF150" : objCode = New QCRMDBDAL.CodeTable(FormKey, "EduNo", "EduName") : strTitle = "學歷"
        End Select
        InitializeComponent()
        MyBase.InitButtonHide(ButtonType.QueryButton)
    End Sub

    ''' <summary>
    ''' It supplies the table name and the code and name field names, builds the dataset, and is
    ''' handed to the base as the data access object.
    ''' </summary>
    Private objCode As QCRMDBDAL.CodeTable
    ''' <summary>
    ''' Each RunLoadData replaces it, and the bindings and grid are rebuilt against the new set.
    ''' </summary>
    Private dsCode As DataSet
    Private strTitle As String

    Friend WithEvents lblCode As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txCode As System.Windows.Forms.TextBox
    Friend WithEvents txName As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dCode As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dName As System.Windows.Forms.DataGridTextBoxColumn

    Private Sub InitializeComponent()
        Me.lblCode = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.txCode = New System.Windows.Forms.TextBox
        Me.txName = New System.Windows.Forms.TextBox
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.dCode = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.SuspendLayout()
        Me.lblCode.Location = New System.Drawing.Point(16, 44)
        Me.lblCode.Size = New System.Drawing.Size(72, 16)
        Me.lblCode.Text = strTitle & "編號"
        Me.txCode.Location = New System.Drawing.Point(96, 40)
        Me.txCode.MaxLength = 10
        Me.txCode.Size = New System.Drawing.Size(100, 22)
        Me.txCode.TabIndex = 0
        Me.lblName.Location = New System.Drawing.Point(16, 72)
        Me.lblName.Size = New System.Drawing.Size(72, 16)
        Me.lblName.Text = strTitle & "名稱"
        Me.txName.Location = New System.Drawing.Point(96, 68)
        Me.txName.MaxLength = 20
        Me.txName.Size = New System.Drawing.Size(200, 22)
        Me.txName.TabIndex = 1
        Me.dCode.HeaderText = strTitle & "編號"
        Me.dCode.MappingName = objCode.CodeField
        Me.dCode.Width = 100
        Me.dName.HeaderText = strTitle & "名稱"
        Me.dName.MappingName = objCode.NameField
        Me.dName.Width = 200
        Me.DataGridTableStyle1.MappingName = objCode.TableName
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dCode, Me.dName})
        Me.DataGrid1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.DataGrid1.Location = New System.Drawing.Point(16, 100)
        Me.DataGrid1.Size = New System.Drawing.Size(352, 232)
        Me.DataGrid1.TabIndex = 2
        Me.DataGrid1.TableStyles.Add(Me.DataGridTableStyle1)
        Me.ClientSize = New System.Drawing.Size(384, 348)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCode, Me.txCode, Me.lblName, Me.txName, Me.DataGrid1})
        Me.Text = strTitle & "資料維護 (" & objCode.TableName & ")"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' The bindings are cleared before they are added, so a reload does not put a second binding on
    ''' Text. The text boxes and the grid use the same dataset and table name, so they share one
    ''' position: picking a grid row shows that row's code and name in the boxes.
    ''' </summary>
    Protected Overrides Sub RunLoadData()
        dsCode = objCode.CreateDataSet()
        txCode.DataBindings.Clear()
        txCode.DataBindings.Add(New Binding("Text", dsCode, objCode.TableName & "." & objCode.CodeField))
        txName.DataBindings.Clear()
        txName.DataBindings.Add(New Binding("Text", dsCode, objCode.TableName & "." & objCode.NameField))
        DataGrid1.DataSource = dsCode
        DataGrid1.DataMember = objCode.TableName
        ' The grid gets the base format only after its data source is set.
        MyBase.SetGridUIFormat(DataGrid1)
        MyBase.InitDataAccessObject(dsCode, objCode.TableName, objCode)
    End Sub

    ''' <summary>
    ''' The code is typed only for a new row, as the people keep it; the grid picks rows only
    ''' while browsing.
    ''' </summary>
    Protected Overrides Sub RunControlEnabled()
        MyBase.SetControlEnabled(Me)
        txCode.ReadOnly = (CurrActionMode <> FormActionMode.Add)
        DataGrid1.Enabled = Not (CurrActionMode = FormActionMode.Add Or CurrActionMode = FormActionMode.Edit)
    End Sub

    Protected Overrides Sub RunAfterAdd()
        ' Focus goes to the code because a new row is the only case where it can be typed.
        txCode.Focus()
    End Sub

    ''' <summary>
    ''' Returning False stops the save. Only the code is checked, so an empty name is accepted here,
    ''' and a code of only spaces counts as blank.
    ''' </summary>
    Protected Overrides Function BeforeUpdateToDataBase() As Boolean
        If txCode.Text.Trim = "" Then
            ShowMessage(strTitle & "編號不允許空白!!", MessageBoxIcon.Warning)
            txCode.Focus()
            Return False
        End If
        Return True
    End Function

End Class
