Imports QCRMBase

Partial Public Class frmQCF226Dlg
    Inherits PrintFormBase

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboChnName As QCRMBase.ucDropButton
    Friend WithEvents txPersonName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txEndID As System.Windows.Forms.TextBox
    Friend WithEvents txBegID As System.Windows.Forms.TextBox
    Friend WithEvents cboEndPersonID As QCRMBase.ucDropButton
    Friend WithEvents cboBegPersonID As QCRMBase.ucDropButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbCustomerID As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txEndDate As System.Windows.Forms.TextBox
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txBegDate As System.Windows.Forms.TextBox
    Friend WithEvents dtBegDate As System.Windows.Forms.DateTimePicker

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF226Dlg))
        Me.cboChnName = New QCRMBase.ucDropButton
        Me.txPersonName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txEndID = New System.Windows.Forms.TextBox
        Me.txBegID = New System.Windows.Forms.TextBox
        Me.cboEndPersonID = New QCRMBase.ucDropButton
        Me.cboBegPersonID = New QCRMBase.ucDropButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbCustomerID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txEndDate = New System.Windows.Forms.TextBox
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txBegDate = New System.Windows.Forms.TextBox
        Me.dtBegDate = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txEndDate)
        Me.GroupBox1.Controls.Add(Me.dtEndDate)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txBegDate)
        Me.GroupBox1.Controls.Add(Me.dtBegDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboChnName)
        Me.GroupBox1.Controls.Add(Me.txPersonName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txEndID)
        Me.GroupBox1.Controls.Add(Me.txBegID)
        Me.GroupBox1.Controls.Add(Me.cboEndPersonID)
        Me.GroupBox1.Controls.Add(Me.cboBegPersonID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lbCustomerID)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 144)
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(256, 216)
        Me.butOK.Name = "butOK"
        Me.butOK.TabIndex = 5
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(336, 216)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 6
        '
        'cboChnName
        '
        Me.cboChnName.BackColor = System.Drawing.Color.Lavender
        Me.cboChnName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboChnName.Location = New System.Drawing.Point(304, 64)
        Me.cboChnName.Name = "cboChnName"
        Me.cboChnName.Size = New System.Drawing.Size(20, 23)
        Me.cboChnName.TabIndex = 192
        Me.cboChnName.Tooltip = "開窗查詢"
        '
        'txPersonName
        '
        Me.txPersonName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txPersonName.Location = New System.Drawing.Point(96, 64)
        Me.txPersonName.MaxLength = 20
        Me.txPersonName.Name = "txPersonName"
        Me.txPersonName.Size = New System.Drawing.Size(208, 23)
        Me.txPersonName.TabIndex = 2
        Me.txPersonName.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 191
        Me.Label5.Text = "名　　稱"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txEndID
        '
        Me.txEndID.Location = New System.Drawing.Point(224, 32)
        Me.txEndID.MaxLength = 10
        Me.txEndID.Name = "txEndID"
        Me.txEndID.Size = New System.Drawing.Size(80, 23)
        Me.txEndID.TabIndex = 1
        Me.txEndID.Text = ""
        '
        'txBegID
        '
        Me.txBegID.Location = New System.Drawing.Point(96, 32)
        Me.txBegID.MaxLength = 10
        Me.txBegID.Name = "txBegID"
        Me.txBegID.Size = New System.Drawing.Size(80, 23)
        Me.txBegID.TabIndex = 0
        Me.txBegID.Text = ""
        '
        'cboEndPersonID
        '
        Me.cboEndPersonID.Location = New System.Drawing.Point(304, 32)
        Me.cboEndPersonID.Name = "cboEndPersonID"
        Me.cboEndPersonID.Size = New System.Drawing.Size(20, 23)
        Me.cboEndPersonID.TabIndex = 190
        Me.cboEndPersonID.Tooltip = "開窗查詢"
        '
        'cboBegPersonID
        '
        Me.cboBegPersonID.Location = New System.Drawing.Point(176, 32)
        Me.cboBegPersonID.Name = "cboBegPersonID"
        Me.cboBegPersonID.Size = New System.Drawing.Size(20, 23)
        Me.cboBegPersonID.TabIndex = 189
        Me.cboBegPersonID.Tooltip = "開窗查詢"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 24)
        Me.Label2.TabIndex = 188
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(32, 32)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 187
        Me.lbCustomerID.Text = "人員編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "起迄日期"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txEndDate
        '
        Me.txEndDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txEndDate.Location = New System.Drawing.Point(224, 96)
        Me.txEndDate.MaxLength = 10
        Me.txEndDate.Name = "txEndDate"
        Me.txEndDate.Size = New System.Drawing.Size(80, 23)
        Me.txEndDate.TabIndex = 4
        Me.txEndDate.Text = ""
        '
        'dtEndDate
        '
        Me.dtEndDate.CustomFormat = "yyyy/MM/dd"
        Me.dtEndDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEndDate.Location = New System.Drawing.Point(224, 96)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(98, 23)
        Me.dtEndDate.TabIndex = 198
        Me.dtEndDate.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(200, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 24)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "～"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txBegDate
        '
        Me.txBegDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txBegDate.Location = New System.Drawing.Point(96, 96)
        Me.txBegDate.MaxLength = 10
        Me.txBegDate.Name = "txBegDate"
        Me.txBegDate.Size = New System.Drawing.Size(80, 23)
        Me.txBegDate.TabIndex = 3
        Me.txBegDate.Text = ""
        '
        'dtBegDate
        '
        Me.dtBegDate.CustomFormat = "yyyy/MM/dd"
        Me.dtBegDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.dtBegDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBegDate.Location = New System.Drawing.Point(96, 96)
        Me.dtBegDate.Name = "dtBegDate"
        Me.dtBegDate.Size = New System.Drawing.Size(98, 23)
        Me.dtBegDate.TabIndex = 196
        Me.dtBegDate.TabStop = False
        '
        'frmQCF226Dlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(440, 264)
        Me.Name = "frmQCF226Dlg"
        Me.Text = "人員經歷一覽表" & ChrW(13) & ChrW(10)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
