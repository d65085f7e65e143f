Partial Class frmQCF305
    Inherits QCRMBase.frmBase

    '提供覆寫 Dispose 以清除元件清單。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txNotes As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dNotes As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txEduNo As System.Windows.Forms.TextBox
    Friend WithEvents lblEduName As System.Windows.Forms.Label
    Friend WithEvents txColDepartment As System.Windows.Forms.TextBox
    Friend WithEvents txSchool As System.Windows.Forms.TextBox
    Friend WithEvents dEduNo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dEduName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dSchool As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dColDepartment As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents cboEduNo As System.Windows.Forms.ComboBox
    Friend WithEvents cboSchool As System.Windows.Forms.ComboBox
    Friend WithEvents cboColDepartment As System.Windows.Forms.ComboBox
    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.dEduNo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dEduName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dSchool = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dColDepartment = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dNotes = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txNotes = New System.Windows.Forms.TextBox
        Me.txColDepartment = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txSchool = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txEduNo = New System.Windows.Forms.TextBox
        Me.cboEduNo = New System.Windows.Forms.ComboBox
        Me.lblEduName = New System.Windows.Forms.Label
        Me.cboSchool = New System.Windows.Forms.ComboBox
        Me.cboColDepartment = New System.Windows.Forms.ComboBox
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGrid1.CaptionText = "人員學歷一覽表"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(24, 168)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(592, 120)
        Me.DataGrid1.TabIndex = 5
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dEduNo, Me.dEduName, Me.dSchool, Me.dColDepartment, Me.dNotes})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "QCF305"
        '
        'dEduNo
        '
        Me.dEduNo.Format = ""
        Me.dEduNo.FormatInfo = Nothing
        Me.dEduNo.HeaderText = "學歷編號"
        Me.dEduNo.MappingName = "EduNo"
        Me.dEduNo.Width = 70
        '
        'dEduName
        '
        Me.dEduName.Format = ""
        Me.dEduName.FormatInfo = Nothing
        Me.dEduName.HeaderText = "學歷名稱"
        Me.dEduName.MappingName = "EduName"
        Me.dEduName.Width = 80
        '
        'dSchool
        '
        Me.dSchool.Format = ""
        Me.dSchool.FormatInfo = Nothing
        Me.dSchool.HeaderText = "學校名稱"
        Me.dSchool.MappingName = "School"
        Me.dSchool.Width = 170
        '
        'dColDepartment
        '
        Me.dColDepartment.Format = ""
        Me.dColDepartment.FormatInfo = Nothing
        Me.dColDepartment.HeaderText = "科系"
        Me.dColDepartment.MappingName = "ColDepartment"
        Me.dColDepartment.Width = 150
        '
        'dNotes
        '
        Me.dNotes.Format = ""
        Me.dNotes.FormatInfo = Nothing
        Me.dNotes.HeaderText = "備註"
        Me.dNotes.MappingName = "Notes"
        Me.dNotes.Width = 75
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "學校名稱"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 24)
        Me.Label4.TabIndex = 148
        Me.Label4.Text = "學歷編號"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txNotes
        '
        Me.txNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txNotes.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txNotes.Location = New System.Drawing.Point(88, 120)
        Me.txNotes.MaxLength = 50
        Me.txNotes.Multiline = True
        Me.txNotes.Name = "txNotes"
        Me.txNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txNotes.Size = New System.Drawing.Size(528, 40)
        Me.txNotes.TabIndex = 4
        Me.txNotes.Text = ""
        '
        'txColDepartment
        '
        Me.txColDepartment.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txColDepartment.Location = New System.Drawing.Point(88, 96)
        Me.txColDepartment.MaxLength = 10
        Me.txColDepartment.Name = "txColDepartment"
        Me.txColDepartment.Size = New System.Drawing.Size(224, 23)
        Me.txColDepartment.TabIndex = 2
        Me.txColDepartment.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 24)
        Me.Label3.TabIndex = 178
        Me.Label3.Text = "備　　註"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txSchool
        '
        Me.txSchool.AcceptsReturn = True
        Me.txSchool.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txSchool.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txSchool.Location = New System.Drawing.Point(88, 72)
        Me.txSchool.MaxLength = 20
        Me.txSchool.Name = "txSchool"
        Me.txSchool.Size = New System.Drawing.Size(224, 23)
        Me.txSchool.TabIndex = 1
        Me.txSchool.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 24)
        Me.Label5.TabIndex = 179
        Me.Label5.Text = "科　　系"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txEduNo
        '
        Me.txEduNo.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txEduNo.Location = New System.Drawing.Point(88, 48)
        Me.txEduNo.MaxLength = 10
        Me.txEduNo.Name = "txEduNo"
        Me.txEduNo.Size = New System.Drawing.Size(115, 23)
        Me.txEduNo.TabIndex = 0
        Me.txEduNo.Text = ""
        '
        'cboEduNo
        '
        Me.cboEduNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEduNo.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboEduNo.Location = New System.Drawing.Point(88, 48)
        Me.cboEduNo.Name = "cboEduNo"
        Me.cboEduNo.Size = New System.Drawing.Size(132, 23)
        Me.cboEduNo.TabIndex = 181
        Me.cboEduNo.TabStop = False
        '
        'lblEduName
        '
        Me.lblEduName.Location = New System.Drawing.Point(224, 50)
        Me.lblEduName.Name = "lblEduName"
        Me.lblEduName.Size = New System.Drawing.Size(168, 14)
        Me.lblEduName.TabIndex = 182
        '
        'cboSchool
        '
        Me.cboSchool.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSchool.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboSchool.Location = New System.Drawing.Point(88, 72)
        Me.cboSchool.Name = "cboSchool"
        Me.cboSchool.Size = New System.Drawing.Size(240, 23)
        Me.cboSchool.TabIndex = 183
        Me.cboSchool.TabStop = False
        '
        'cboColDepartment
        '
        Me.cboColDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColDepartment.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboColDepartment.Location = New System.Drawing.Point(88, 96)
        Me.cboColDepartment.Name = "cboColDepartment"
        Me.cboColDepartment.Size = New System.Drawing.Size(240, 23)
        Me.cboColDepartment.TabIndex = 184
        Me.cboColDepartment.TabStop = False
        '
        'frmQCF305
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(634, 319)
        Me.Controls.Add(Me.lblEduName)
        Me.Controls.Add(Me.txEduNo)
        Me.Controls.Add(Me.cboEduNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txSchool)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txColDepartment)
        Me.Controls.Add(Me.txNotes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboSchool)
        Me.Controls.Add(Me.cboColDepartment)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQCF305"
        Me.Text = "人員學歷"
        Me.Controls.SetChildIndex(Me.cboColDepartment, 0)
        Me.Controls.SetChildIndex(Me.cboSchool, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.DataGrid1, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.txNotes, 0)
        Me.Controls.SetChildIndex(Me.txColDepartment, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txSchool, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.cboEduNo, 0)
        Me.Controls.SetChildIndex(Me.txEduNo, 0)
        Me.Controls.SetChildIndex(Me.lblEduName, 0)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
