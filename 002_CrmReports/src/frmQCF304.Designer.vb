Partial Public Class frmQCF304
    Inherits QCRMBase.frmBase

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents txNotes As System.Windows.Forms.TextBox
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dNotes As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents lblRelationName As System.Windows.Forms.Label
    Friend WithEvents lblChnName As System.Windows.Forms.Label
    Friend WithEvents txRelationID As System.Windows.Forms.TextBox
    Friend WithEvents dPID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dChnName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dRelationName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents cboRelationID As System.Windows.Forms.ComboBox
    Friend WithEvents txPID As System.Windows.Forms.TextBox
    Friend WithEvents cboPID As System.Windows.Forms.ComboBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.dPID = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dChnName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dRelationName = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dNotes = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbCustomerID = New System.Windows.Forms.Label
        Me.cboRelationID = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txNotes = New System.Windows.Forms.TextBox
        Me.txPID = New System.Windows.Forms.TextBox
        Me.txRelationID = New System.Windows.Forms.TextBox
        Me.cboPID = New System.Windows.Forms.ComboBox
        Me.lblRelationName = New System.Windows.Forms.Label
        Me.lblChnName = New System.Windows.Forms.Label
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGrid1.CaptionText = "人員關係一覽表"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(24, 152)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(592, 144)
        Me.DataGrid1.TabIndex = 3
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dPID, Me.dChnName, Me.dRelationName, Me.dNotes})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.MappingName = "QCF304"
        '
        'dPID
        '
        Me.dPID.Format = ""
        Me.dPID.FormatInfo = Nothing
        Me.dPID.HeaderText = "人員編號"
        Me.dPID.MappingName = "PID"
        Me.dPID.Width = 75
        '
        'dChnName
        '
        Me.dChnName.Format = ""
        Me.dChnName.FormatInfo = Nothing
        Me.dChnName.HeaderText = "人員姓名"
        Me.dChnName.MappingName = "ChnName"
        Me.dChnName.Width = 110
        '
        'dRelationName
        '
        Me.dRelationName.Format = ""
        Me.dRelationName.FormatInfo = Nothing
        Me.dRelationName.HeaderText = "關係"
        Me.dRelationName.MappingName = "RelationName"
        Me.dRelationName.Width = 90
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
        Me.Label1.Location = New System.Drawing.Point(24, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "備　　註"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(24, 48)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 138
        Me.lbCustomerID.Text = "關係編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboRelationID
        '
        Me.cboRelationID.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboRelationID.Location = New System.Drawing.Point(96, 48)
        Me.cboRelationID.Name = "cboRelationID"
        Me.cboRelationID.Size = New System.Drawing.Size(128, 23)
        Me.cboRelationID.TabIndex = 1
        Me.cboRelationID.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 24)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "人員編號"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txNotes
        '
        Me.txNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txNotes.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txNotes.Location = New System.Drawing.Point(96, 96)
        Me.txNotes.MaxLength = 100
        Me.txNotes.Multiline = True
        Me.txNotes.Name = "txNotes"
        Me.txNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txNotes.Size = New System.Drawing.Size(520, 48)
        Me.txNotes.TabIndex = 2
        Me.txNotes.Text = ""
        '
        'txPID
        '
        Me.txPID.AcceptsReturn = True
        Me.txPID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txPID.Location = New System.Drawing.Point(96, 72)
        Me.txPID.MaxLength = 10
        Me.txPID.Name = "txPID"
        Me.txPID.Size = New System.Drawing.Size(112, 23)
        Me.txPID.TabIndex = 1
        Me.txPID.Text = ""
        '
        'txRelationID
        '
        Me.txRelationID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txRelationID.Location = New System.Drawing.Point(96, 48)
        Me.txRelationID.MaxLength = 10
        Me.txRelationID.Name = "txRelationID"
        Me.txRelationID.Size = New System.Drawing.Size(112, 23)
        Me.txRelationID.TabIndex = 0
        Me.txRelationID.Text = ""
        '
        'cboPID
        '
        Me.cboPID.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboPID.Location = New System.Drawing.Point(96, 72)
        Me.cboPID.Name = "cboPID"
        Me.cboPID.Size = New System.Drawing.Size(128, 23)
        Me.cboPID.TabIndex = 147
        Me.cboPID.TabStop = False
        '
        'lblRelationName
        '
        Me.lblRelationName.Location = New System.Drawing.Point(224, 52)
        Me.lblRelationName.Name = "lblRelationName"
        Me.lblRelationName.Size = New System.Drawing.Size(168, 14)
        Me.lblRelationName.TabIndex = 183
        '
        'lblChnName
        '
        Me.lblChnName.Location = New System.Drawing.Point(224, 76)
        Me.lblChnName.Name = "lblChnName"
        Me.lblChnName.Size = New System.Drawing.Size(168, 14)
        Me.lblChnName.TabIndex = 184
        '
        'frmQCF304
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(634, 327)
        Me.Controls.Add(Me.lblChnName)
        Me.Controls.Add(Me.lblRelationName)
        Me.Controls.Add(Me.txRelationID)
        Me.Controls.Add(Me.txPID)
        Me.Controls.Add(Me.txNotes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbCustomerID)
        Me.Controls.Add(Me.cboRelationID)
        Me.Controls.Add(Me.cboPID)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQCF304"
        Me.Text = "人員關係"
        Me.Controls.SetChildIndex(Me.cboPID, 0)
        Me.Controls.SetChildIndex(Me.cboRelationID, 0)
        Me.Controls.SetChildIndex(Me.lbCustomerID, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.DataGrid1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.txNotes, 0)
        Me.Controls.SetChildIndex(Me.txPID, 0)
        Me.Controls.SetChildIndex(Me.txRelationID, 0)
        Me.Controls.SetChildIndex(Me.lblRelationName, 0)
        Me.Controls.SetChildIndex(Me.lblChnName, 0)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
