Partial Public Class frmQCF302
    Inherits QCRMBase.frmBase

    'Form 覆寫 Dispose 以清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbCustomerID As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txBirthday As System.Windows.Forms.TextBox
    Friend WithEvents dtBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboRelation As System.Windows.Forms.ComboBox
    Friend WithEvents txNotes As System.Windows.Forms.TextBox
    Friend WithEvents txKinName As System.Windows.Forms.TextBox
    Friend WithEvents txInterest As System.Windows.Forms.TextBox
    Friend WithEvents txTel As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dRelation As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dKinName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dInterest As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dBirthday As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dTel As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dNotes As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents dCompanyName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents txRelation As System.Windows.Forms.TextBox
    'NOTE: 開發人員必須在本位置插入更多 Form 成員。
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.dKinName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dRelation = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dInterest = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dBirthday = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dTel = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dCompanyName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dNotes = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbCustomerID = New System.Windows.Forms.Label
        Me.cboRelation = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txNotes = New System.Windows.Forms.TextBox
        Me.txKinName = New System.Windows.Forms.TextBox
        Me.txInterest = New System.Windows.Forms.TextBox
        Me.txBirthday = New System.Windows.Forms.TextBox
        Me.dtBirthday = New System.Windows.Forms.DateTimePicker
        Me.txTel = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txCompanyName = New System.Windows.Forms.TextBox
        Me.txRelation = New System.Windows.Forms.TextBox
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGrid1.CaptionText = "親友資料一覽表"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(24, 176)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(592, 144)
        Me.DataGrid1.TabIndex = 8
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dKinName, Me.dRelation, Me.dInterest, Me.dBirthday, Me.dTel, Me.dCompanyName, Me.dNotes})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "QCF302"
        '
        'dKinName
        '
        Me.dKinName.Format = ""
        Me.dKinName.FormatInfo = Nothing
        Me.dKinName.HeaderText = "親友姓名"
        Me.dKinName.MappingName = "KinName"
        Me.dKinName.Width = 65
        '
        'dRelation
        '
        Me.dRelation.Format = ""
        Me.dRelation.FormatInfo = Nothing
        Me.dRelation.HeaderText = "關係"
        Me.dRelation.MappingName = "Relation"
        Me.dRelation.Width = 55
        '
        'dInterest
        '
        Me.dInterest.Format = ""
        Me.dInterest.FormatInfo = Nothing
        Me.dInterest.HeaderText = "興趣愛好"
        Me.dInterest.MappingName = "Interest"
        Me.dInterest.Width = 80
        '
        'dBirthday
        '
        Me.dBirthday.Format = ""
        Me.dBirthday.FormatInfo = Nothing
        Me.dBirthday.HeaderText = "生日"
        Me.dBirthday.MappingName = "Birthday"
        Me.dBirthday.Width = 65
        '
        'dTel
        '
        Me.dTel.Format = ""
        Me.dTel.FormatInfo = Nothing
        Me.dTel.HeaderText = "電話"
        Me.dTel.MappingName = "Tel"
        Me.dTel.Width = 70
        '
        'dCompanyName
        '
        Me.dCompanyName.Format = ""
        Me.dCompanyName.FormatInfo = Nothing
        Me.dCompanyName.HeaderText = "公司名稱"
        Me.dCompanyName.MappingName = "CompanyName"
        Me.dCompanyName.Width = 110
        '
        'dNotes
        '
        Me.dNotes.Format = ""
        Me.dNotes.FormatInfo = Nothing
        Me.dNotes.HeaderText = "備註"
        Me.dNotes.MappingName = "Notes"
        Me.dNotes.Width = 65
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "備　　註"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(24, 72)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 138
        Me.lbCustomerID.Text = "關　　係"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboRelation
        '
        Me.cboRelation.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboRelation.Location = New System.Drawing.Point(96, 72)
        Me.cboRelation.Name = "cboRelation"
        Me.cboRelation.Size = New System.Drawing.Size(128, 23)
        Me.cboRelation.TabIndex = 1
        Me.cboRelation.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 24)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "親友姓名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 24)
        Me.Label3.TabIndex = 147
        Me.Label3.Text = "興趣愛好"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(232, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 24)
        Me.Label4.TabIndex = 148
        Me.Label4.Text = "生　　日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(232, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 24)
        Me.Label5.TabIndex = 149
        Me.Label5.Text = "電　　話"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txNotes
        '
        Me.txNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txNotes.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txNotes.Location = New System.Drawing.Point(96, 120)
        Me.txNotes.MaxLength = 50
        Me.txNotes.Multiline = True
        Me.txNotes.Name = "txNotes"
        Me.txNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txNotes.Size = New System.Drawing.Size(520, 48)
        Me.txNotes.TabIndex = 7
        Me.txNotes.Text = ""
        '
        'txKinName
        '
        Me.txKinName.AcceptsReturn = True
        Me.txKinName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txKinName.Location = New System.Drawing.Point(96, 48)
        Me.txKinName.MaxLength = 10
        Me.txKinName.Name = "txKinName"
        Me.txKinName.Size = New System.Drawing.Size(128, 23)
        Me.txKinName.TabIndex = 0
        Me.txKinName.Text = ""
        '
        'txInterest
        '
        Me.txInterest.AcceptsReturn = True
        Me.txInterest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txInterest.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txInterest.Location = New System.Drawing.Point(96, 96)
        Me.txInterest.MaxLength = 20
        Me.txInterest.Name = "txInterest"
        Me.txInterest.Size = New System.Drawing.Size(504, 23)
        Me.txInterest.TabIndex = 6
        Me.txInterest.Text = ""
        '
        'txBirthday
        '
        Me.txBirthday.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txBirthday.Location = New System.Drawing.Point(296, 48)
        Me.txBirthday.MaxLength = 10
        Me.txBirthday.Name = "txBirthday"
        Me.txBirthday.Size = New System.Drawing.Size(80, 23)
        Me.txBirthday.TabIndex = 2
        Me.txBirthday.Text = ""
        '
        'dtBirthday
        '
        Me.dtBirthday.CustomFormat = "yyyy/MM/dd"
        Me.dtBirthday.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.dtBirthday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBirthday.Location = New System.Drawing.Point(296, 48)
        Me.dtBirthday.Name = "dtBirthday"
        Me.dtBirthday.Size = New System.Drawing.Size(96, 23)
        Me.dtBirthday.TabIndex = 174
        Me.dtBirthday.TabStop = False
        '
        'txTel
        '
        Me.txTel.AcceptsReturn = True
        Me.txTel.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txTel.Location = New System.Drawing.Point(296, 72)
        Me.txTel.MaxLength = 20
        Me.txTel.Name = "txTel"
        Me.txTel.Size = New System.Drawing.Size(96, 23)
        Me.txTel.TabIndex = 3
        Me.txTel.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.Location = New System.Drawing.Point(400, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 175
        Me.Label6.Text = "公司名稱"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txCompanyName
        '
        Me.txCompanyName.AcceptsReturn = True
        Me.txCompanyName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txCompanyName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCompanyName.Location = New System.Drawing.Point(464, 72)
        Me.txCompanyName.MaxLength = 50
        Me.txCompanyName.Name = "txCompanyName"
        Me.txCompanyName.Size = New System.Drawing.Size(136, 23)
        Me.txCompanyName.TabIndex = 5
        Me.txCompanyName.Text = ""
        '
        'txRelation
        '
        Me.txRelation.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txRelation.Location = New System.Drawing.Point(96, 72)
        Me.txRelation.MaxLength = 5
        Me.txRelation.Name = "txRelation"
        Me.txRelation.Size = New System.Drawing.Size(112, 23)
        Me.txRelation.TabIndex = 1
        Me.txRelation.Text = ""
        '
        'frmQCF302
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(634, 351)
        Me.Controls.Add(Me.txRelation)
        Me.Controls.Add(Me.txCompanyName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txTel)
        Me.Controls.Add(Me.txBirthday)
        Me.Controls.Add(Me.dtBirthday)
        Me.Controls.Add(Me.txInterest)
        Me.Controls.Add(Me.txKinName)
        Me.Controls.Add(Me.txNotes)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbCustomerID)
        Me.Controls.Add(Me.cboRelation)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQCF302"
        Me.Text = "親友資料"
        Me.Controls.SetChildIndex(Me.cboRelation, 0)
        Me.Controls.SetChildIndex(Me.lbCustomerID, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.DataGrid1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.txNotes, 0)
        Me.Controls.SetChildIndex(Me.txKinName, 0)
        Me.Controls.SetChildIndex(Me.txInterest, 0)
        Me.Controls.SetChildIndex(Me.dtBirthday, 0)
        Me.Controls.SetChildIndex(Me.txBirthday, 0)
        Me.Controls.SetChildIndex(Me.txTel, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txCompanyName, 0)
        Me.Controls.SetChildIndex(Me.txRelation, 0)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
