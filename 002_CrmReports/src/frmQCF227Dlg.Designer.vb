Partial Public Class frmQCF227Dlg
    Inherits QCRMBase.PrintFormBase

    '覆寫 Dispose 以清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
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
    Friend WithEvents cboEduName As QCRMBase.ucDropButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txEduName As System.Windows.Forms.TextBox
    '注意: 以下的程序為 Windows Form 設計工具所需的
    '可以使用 Windows Form 設計工具進行修改。
    '請以程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF227Dlg))
        Me.cboChnName = New QCRMBase.ucDropButton
        Me.txPersonName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txEndID = New System.Windows.Forms.TextBox
        Me.txBegID = New System.Windows.Forms.TextBox
        Me.cboEndPersonID = New QCRMBase.ucDropButton
        Me.cboBegPersonID = New QCRMBase.ucDropButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbCustomerID = New System.Windows.Forms.Label
        Me.cboEduName = New QCRMBase.ucDropButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txEduName = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboEduName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txEduName)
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
        Me.butOK.TabIndex = 4
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(336, 216)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 5
        '
        'cboChnName
        '
        Me.cboChnName.BackColor = System.Drawing.Color.Lavender
        Me.cboChnName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboChnName.Location = New System.Drawing.Point(304, 64)
        Me.cboChnName.Name = "cboChnName"
        Me.cboChnName.Size = New System.Drawing.Size(20, 23)
        Me.cboChnName.TabIndex = 201
        Me.cboChnName.Tooltip = "開窗查詢"
        '
        'txPersonName
        '
        Me.txPersonName.ImeMode = System.Windows.Forms.ImeMode.On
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
        Me.Label5.TabIndex = 200
        Me.Label5.Text = "名　　稱"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.cboEndPersonID.TabIndex = 199
        Me.cboEndPersonID.Tooltip = "開窗查詢"
        '
        'cboBegPersonID
        '
        Me.cboBegPersonID.Location = New System.Drawing.Point(176, 32)
        Me.cboBegPersonID.Name = "cboBegPersonID"
        Me.cboBegPersonID.Size = New System.Drawing.Size(20, 23)
        Me.cboBegPersonID.TabIndex = 198
        Me.cboBegPersonID.Tooltip = "開窗查詢"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 24)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(32, 32)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 196
        Me.lbCustomerID.Text = "人員編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboEduName
        '
        Me.cboEduName.Location = New System.Drawing.Point(304, 96)
        Me.cboEduName.Name = "cboEduName"
        Me.cboEduName.Size = New System.Drawing.Size(20, 23)
        Me.cboEduName.TabIndex = 204
        Me.cboEduName.Tooltip = "開窗查詢"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 203
        Me.Label1.Text = "學歷名稱"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txEduName
        '
        Me.txEduName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txEduName.Location = New System.Drawing.Point(96, 96)
        Me.txEduName.MaxLength = 20
        Me.txEduName.Name = "txEduName"
        Me.txEduName.Size = New System.Drawing.Size(208, 23)
        Me.txEduName.TabIndex = 3
        Me.txEduName.Text = ""
        '
        'frmQCF227Dlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(440, 264)
        Me.Name = "frmQCF227Dlg"
        Me.Text = "人員學歷一覽表"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
