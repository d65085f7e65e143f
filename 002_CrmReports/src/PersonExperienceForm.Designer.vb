Partial Public Class PersonExperienceForm
    Inherits QCRMBase.frmBase

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必需項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txNotes As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dNotes As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dBegDate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dEndDate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dContent As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents txBegDate As System.Windows.Forms.TextBox
    Friend WithEvents txEndDate As System.Windows.Forms.TextBox
    Friend WithEvents txContent As System.Windows.Forms.TextBox
    Friend WithEvents dtBegDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.dBegDate = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dEndDate = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dContent = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dNotes = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txNotes = New System.Windows.Forms.TextBox
        Me.txBegDate = New System.Windows.Forms.TextBox
        Me.dtBegDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.txEndDate = New System.Windows.Forms.TextBox
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txContent = New System.Windows.Forms.TextBox
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGrid1.CaptionText = "人員經歷一覽表"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(24, 144)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(592, 136)
        Me.DataGrid1.TabIndex = 4
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dBegDate, Me.dEndDate, Me.dContent, Me.dNotes})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "QCF303"
        '
        'dBegDate
        '
        Me.dBegDate.Format = ""
        Me.dBegDate.FormatInfo = Nothing
        Me.dBegDate.HeaderText = "起始日期"
        Me.dBegDate.MappingName = "BegDate"
        Me.dBegDate.Width = 75
        '
        'dEndDate
        '
        Me.dEndDate.Format = ""
        Me.dEndDate.FormatInfo = Nothing
        Me.dEndDate.HeaderText = "結束日期"
        Me.dEndDate.MappingName = "EndDate"
        Me.dEndDate.Width = 75
        '
        'dContent
        '
        Me.dContent.Format = ""
        Me.dContent.FormatInfo = Nothing
        Me.dContent.HeaderText = "經歷"
        Me.dContent.MappingName = "Content"
        Me.dContent.Width = 250
        '
        'dNotes
        '
        Me.dNotes.Format = ""
        Me.dNotes.FormatInfo = Nothing
        Me.dNotes.HeaderText = "備註"
        Me.dNotes.MappingName = "Notes"
        Me.dNotes.Width = 150
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "經　　歷"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 24)
        Me.Label4.TabIndex = 148
        Me.Label4.Text = "起迄日期"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txNotes
        '
        Me.txNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txNotes.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txNotes.Location = New System.Drawing.Point(88, 96)
        Me.txNotes.MaxLength = 100
        Me.txNotes.Multiline = True
        Me.txNotes.Name = "txNotes"
        Me.txNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txNotes.Size = New System.Drawing.Size(528, 40)
        Me.txNotes.TabIndex = 3
        Me.txNotes.Text = ""
        '
        'txBegDate
        '
        Me.txBegDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txBegDate.Location = New System.Drawing.Point(88, 48)
        Me.txBegDate.MaxLength = 10
        Me.txBegDate.Name = "txBegDate"
        Me.txBegDate.Size = New System.Drawing.Size(80, 23)
        Me.txBegDate.TabIndex = 0
        Me.txBegDate.Text = ""
        '
        'dtBegDate
        '
        Me.dtBegDate.CustomFormat = "yyyy/MM/dd"
        Me.dtBegDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.dtBegDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBegDate.Location = New System.Drawing.Point(88, 48)
        Me.dtBegDate.Name = "dtBegDate"
        Me.dtBegDate.Size = New System.Drawing.Size(96, 23)
        Me.dtBegDate.TabIndex = 174
        Me.dtBegDate.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(192, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 24)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txEndDate
        '
        Me.txEndDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txEndDate.Location = New System.Drawing.Point(216, 48)
        Me.txEndDate.MaxLength = 10
        Me.txEndDate.Name = "txEndDate"
        Me.txEndDate.Size = New System.Drawing.Size(80, 23)
        Me.txEndDate.TabIndex = 1
        Me.txEndDate.Text = ""
        '
        'dtEndDate
        '
        Me.dtEndDate.CustomFormat = "yyyy/MM/dd"
        Me.dtEndDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEndDate.Location = New System.Drawing.Point(216, 48)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(96, 23)
        Me.dtEndDate.TabIndex = 177
        Me.dtEndDate.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 24)
        Me.Label3.TabIndex = 178
        Me.Label3.Text = "備　　註"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txContent
        '
        Me.txContent.AcceptsReturn = True
        Me.txContent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txContent.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txContent.Location = New System.Drawing.Point(88, 72)
        Me.txContent.MaxLength = 100
        Me.txContent.Name = "txContent"
        Me.txContent.Size = New System.Drawing.Size(528, 23)
        Me.txContent.TabIndex = 2
        Me.txContent.Text = ""
        '
        'PersonExperienceForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(634, 311)
        Me.Controls.Add(Me.txContent)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txEndDate)
        Me.Controls.Add(Me.dtEndDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txBegDate)
        Me.Controls.Add(Me.dtBegDate)
        Me.Controls.Add(Me.txNotes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQCF303"
        Me.Text = "人員經歷"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.DataGrid1, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.txNotes, 0)
        Me.Controls.SetChildIndex(Me.dtBegDate, 0)
        Me.Controls.SetChildIndex(Me.txBegDate, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.dtEndDate, 0)
        Me.Controls.SetChildIndex(Me.txEndDate, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txContent, 0)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
