<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQCF300Query
    Inherits QCRMBase.QueryFormBase

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboChnName As QCRMBase.ucDropButton
    Friend WithEvents txPersonName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txEndID As System.Windows.Forms.TextBox
    Friend WithEvents txBegID As System.Windows.Forms.TextBox
    Friend WithEvents cboEndPersonID As QCRMBase.ucDropButton
    Friend WithEvents cboBegPersonID As QCRMBase.ucDropButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbCustomerID As System.Windows.Forms.Label

    'Windows Form 設計工具所需的
    Private components As System.ComponentModel.IContainer

    '注意: 下列程序為 Windows Form 設計工具所需的
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF300Query))
        Me.cboChnName = New QCRMBase.ucDropButton
        Me.txPersonName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txEndID = New System.Windows.Forms.TextBox
        Me.txBegID = New System.Windows.Forms.TextBox
        Me.cboEndPersonID = New QCRMBase.ucDropButton
        Me.cboBegPersonID = New QCRMBase.ucDropButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbCustomerID = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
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
        '
        'butCancel
        '
        Me.butCancel.Name = "butCancel"
        '
        'butOK
        '
        Me.butOK.Name = "butOK"
        '
        'cboChnName
        '
        Me.cboChnName.BackColor = System.Drawing.Color.Lavender
        Me.cboChnName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboChnName.Location = New System.Drawing.Point(304, 64)
        Me.cboChnName.Name = "cboChnName"
        Me.cboChnName.Size = New System.Drawing.Size(20, 23)
        Me.cboChnName.TabIndex = 174
        Me.cboChnName.Tooltip = "開窗查詢"
        '
        'txPersonName
        '
        Me.txPersonName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txPersonName.Location = New System.Drawing.Point(96, 64)
        Me.txPersonName.MaxLength = 20
        Me.txPersonName.Name = "txPersonName"
        Me.txPersonName.Size = New System.Drawing.Size(208, 23)
        Me.txPersonName.TabIndex = 168
        Me.txPersonName.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "名　　稱"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txEndID
        '
        Me.txEndID.Location = New System.Drawing.Point(224, 32)
        Me.txEndID.MaxLength = 10
        Me.txEndID.Name = "txEndID"
        Me.txEndID.Size = New System.Drawing.Size(80, 23)
        Me.txEndID.TabIndex = 167
        Me.txEndID.Text = ""
        '
        'txBegID
        '
        Me.txBegID.Location = New System.Drawing.Point(96, 32)
        Me.txBegID.MaxLength = 10
        Me.txBegID.Name = "txBegID"
        Me.txBegID.Size = New System.Drawing.Size(80, 23)
        Me.txBegID.TabIndex = 166
        Me.txBegID.Text = ""
        '
        'cboEndPersonID
        '
        Me.cboEndPersonID.Location = New System.Drawing.Point(304, 32)
        Me.cboEndPersonID.Name = "cboEndPersonID"
        Me.cboEndPersonID.Size = New System.Drawing.Size(20, 23)
        Me.cboEndPersonID.TabIndex = 172
        Me.cboEndPersonID.Tooltip = "開窗查詢"
        '
        'cboBegPersonID
        '
        Me.cboBegPersonID.Location = New System.Drawing.Point(176, 32)
        Me.cboBegPersonID.Name = "cboBegPersonID"
        Me.cboBegPersonID.Size = New System.Drawing.Size(20, 23)
        Me.cboBegPersonID.TabIndex = 171
        Me.cboBegPersonID.Tooltip = "開窗查詢"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 24)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(32, 32)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 169
        Me.lbCustomerID.Text = "人員編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmQCF300Query
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(432, 230)
        Me.Name = "frmQCF300Query"
        Me.Text = "編輯名片"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
