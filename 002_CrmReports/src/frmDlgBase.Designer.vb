Imports QCRMBase

Partial Class frmDlgBase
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

    '為 Windows Form Designer 的必要項
    Private components As System.ComponentModel.IContainer

    Protected WithEvents lblLevelName As System.Windows.Forms.Label
    Protected WithEvents lblCategoryName2 As System.Windows.Forms.Label
    Protected WithEvents lblCategoryName1 As System.Windows.Forms.Label
    Protected WithEvents lblRelationName As System.Windows.Forms.Label
    Protected WithEvents cboLevelNo As ucDropButton
    Protected WithEvents txLevelNo As System.Windows.Forms.TextBox
    Protected WithEvents cboCategoryNo2 As ucDropButton
    Protected WithEvents txCategoryNo2 As System.Windows.Forms.TextBox
    Protected WithEvents cboCategoryNo1 As ucDropButton
    Protected WithEvents txCategoryNo1 As System.Windows.Forms.TextBox
    Protected WithEvents Label12 As System.Windows.Forms.Label
    Protected WithEvents Label4 As System.Windows.Forms.Label
    Protected WithEvents Label3 As System.Windows.Forms.Label
    Protected WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents cboRelationID As ucDropButton
    Protected WithEvents txRelationID As System.Windows.Forms.TextBox
    Protected WithEvents cboChnName As ucDropButton
    Protected WithEvents txPersonName As System.Windows.Forms.TextBox
    Protected WithEvents Label5 As System.Windows.Forms.Label
    Protected WithEvents txEndID As System.Windows.Forms.TextBox
    Protected WithEvents txBegID As System.Windows.Forms.TextBox
    Protected WithEvents cboEndPersonID As ucDropButton
    Protected WithEvents cboBegPersonID As ucDropButton
    Protected WithEvents Label2 As System.Windows.Forms.Label
    Protected WithEvents lbCustomerID As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDlgBase))
        Me.lblLevelName = New System.Windows.Forms.Label()
        Me.lblCategoryName2 = New System.Windows.Forms.Label()
        Me.lblCategoryName1 = New System.Windows.Forms.Label()
        Me.lblRelationName = New System.Windows.Forms.Label()
        Me.cboLevelNo = New QCRMBase.ucDropButton()
        Me.txLevelNo = New System.Windows.Forms.TextBox()
        Me.cboCategoryNo2 = New QCRMBase.ucDropButton()
        Me.txCategoryNo2 = New System.Windows.Forms.TextBox()
        Me.cboCategoryNo1 = New QCRMBase.ucDropButton()
        Me.txCategoryNo1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboRelationID = New QCRMBase.ucDropButton()
        Me.txRelationID = New System.Windows.Forms.TextBox()
        Me.cboChnName = New QCRMBase.ucDropButton()
        Me.txPersonName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txEndID = New System.Windows.Forms.TextBox()
        Me.txBegID = New System.Windows.Forms.TextBox()
        Me.cboEndPersonID = New QCRMBase.ucDropButton()
        Me.cboBegPersonID = New QCRMBase.ucDropButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbCustomerID = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblLevelName)
        Me.GroupBox1.Controls.Add(Me.lblCategoryName2)
        Me.GroupBox1.Controls.Add(Me.lblCategoryName1)
        Me.GroupBox1.Controls.Add(Me.lblRelationName)
        Me.GroupBox1.Controls.Add(Me.cboLevelNo)
        Me.GroupBox1.Controls.Add(Me.txLevelNo)
        Me.GroupBox1.Controls.Add(Me.cboCategoryNo2)
        Me.GroupBox1.Controls.Add(Me.txCategoryNo2)
        Me.GroupBox1.Controls.Add(Me.cboCategoryNo1)
        Me.GroupBox1.Controls.Add(Me.txCategoryNo1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboRelationID)
        Me.GroupBox1.Controls.Add(Me.txRelationID)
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
        Me.GroupBox1.Size = New System.Drawing.Size(392, 232)
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(264, 304)
        Me.butOK.Name = "butOK"
        Me.butOK.TabIndex = 7
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(344, 304)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 8
        '
        'lblLevelName
        '
        Me.lblLevelName.Location = New System.Drawing.Point(200, 192)
        Me.lblLevelName.Name = "lblLevelName"
        Me.lblLevelName.Size = New System.Drawing.Size(128, 23)
        Me.lblLevelName.TabIndex = 217
        '
        'lblCategoryName2
        '
        Me.lblCategoryName2.Location = New System.Drawing.Point(200, 160)
        Me.lblCategoryName2.Name = "lblCategoryName2"
        Me.lblCategoryName2.Size = New System.Drawing.Size(128, 23)
        Me.lblCategoryName2.TabIndex = 216
        '
        'lblCategoryName1
        '
        Me.lblCategoryName1.Location = New System.Drawing.Point(200, 128)
        Me.lblCategoryName1.Name = "lblCategoryName1"
        Me.lblCategoryName1.Size = New System.Drawing.Size(128, 23)
        Me.lblCategoryName1.TabIndex = 215
        '
        'lblRelationName
        '
        Me.lblRelationName.Location = New System.Drawing.Point(200, 96)
        Me.lblRelationName.Name = "lblRelationName"
        Me.lblRelationName.Size = New System.Drawing.Size(128, 23)
        Me.lblRelationName.TabIndex = 214
        '
        'cboLevelNo
        '
        Me.cboLevelNo.Location = New System.Drawing.Point(176, 192)
        Me.cboLevelNo.Name = "cboLevelNo"
        Me.cboLevelNo.Size = New System.Drawing.Size(20, 23)
        Me.cboLevelNo.TabIndex = 213
        Me.cboLevelNo.Tooltip = "開窗查詢"
        '
        'txLevelNo
        '
        Me.txLevelNo.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txLevelNo.Location = New System.Drawing.Point(96, 192)
        Me.txLevelNo.MaxLength = 20
        Me.txLevelNo.Name = "txLevelNo"
        Me.txLevelNo.Size = New System.Drawing.Size(80, 23)
        Me.txLevelNo.TabIndex = 6
        Me.txLevelNo.Text = ""
        '
        'cboCategoryNo2
        '
        Me.cboCategoryNo2.Location = New System.Drawing.Point(176, 160)
        Me.cboCategoryNo2.Name = "cboCategoryNo2"
        Me.cboCategoryNo2.Size = New System.Drawing.Size(20, 23)
        Me.cboCategoryNo2.TabIndex = 212
        Me.cboCategoryNo2.Tooltip = "開窗查詢"
        '
        'txCategoryNo2
        '
        Me.txCategoryNo2.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txCategoryNo2.Location = New System.Drawing.Point(96, 160)
        Me.txCategoryNo2.MaxLength = 20
        Me.txCategoryNo2.Name = "txCategoryNo2"
        Me.txCategoryNo2.Size = New System.Drawing.Size(80, 23)
        Me.txCategoryNo2.TabIndex = 5
        Me.txCategoryNo2.Text = ""
        '
        'cboCategoryNo1
        '
        Me.cboCategoryNo1.Location = New System.Drawing.Point(176, 128)
        Me.cboCategoryNo1.Name = "cboCategoryNo1"
        Me.cboCategoryNo1.Size = New System.Drawing.Size(20, 23)
        Me.cboCategoryNo1.TabIndex = 211
        Me.cboCategoryNo1.Tooltip = "開窗查詢"
        '
        'txCategoryNo1
        '
        Me.txCategoryNo1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txCategoryNo1.Location = New System.Drawing.Point(96, 128)
        Me.txCategoryNo1.MaxLength = 20
        Me.txCategoryNo1.Name = "txCategoryNo1"
        Me.txCategoryNo1.Size = New System.Drawing.Size(80, 23)
        Me.txCategoryNo1.TabIndex = 4
        Me.txCategoryNo1.Text = ""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label12.Location = New System.Drawing.Point(32, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 24)
        Me.Label12.TabIndex = 210
        Me.Label12.Text = "關係等級"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(32, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 23)
        Me.Label4.TabIndex = 209
        Me.Label4.Text = "關係小類"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(32, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 23)
        Me.Label3.TabIndex = 208
        Me.Label3.Text = "關係大類"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "與我關係"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboRelationID
        '
        Me.cboRelationID.Location = New System.Drawing.Point(176, 96)
        Me.cboRelationID.Name = "cboRelationID"
        Me.cboRelationID.Size = New System.Drawing.Size(20, 23)
        Me.cboRelationID.TabIndex = 206
        Me.cboRelationID.Tooltip = "開窗查詢"
        '
        'txRelationID
        '
        Me.txRelationID.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txRelationID.Location = New System.Drawing.Point(96, 96)
        Me.txRelationID.MaxLength = 20
        Me.txRelationID.Name = "txRelationID"
        Me.txRelationID.Size = New System.Drawing.Size(80, 23)
        Me.txRelationID.TabIndex = 3
        Me.txRelationID.Text = ""
        '
        'cboChnName
        '
        Me.cboChnName.BackColor = System.Drawing.Color.Lavender
        Me.cboChnName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboChnName.Location = New System.Drawing.Point(304, 64)
        Me.cboChnName.Name = "cboChnName"
        Me.cboChnName.Size = New System.Drawing.Size(20, 23)
        Me.cboChnName.TabIndex = 205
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
        Me.Label5.TabIndex = 204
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
        Me.cboEndPersonID.TabIndex = 203
        Me.cboEndPersonID.Tooltip = "開窗查詢"
        '
        'cboBegPersonID
        '
        Me.cboBegPersonID.Location = New System.Drawing.Point(176, 32)
        Me.cboBegPersonID.Name = "cboBegPersonID"
        Me.cboBegPersonID.Size = New System.Drawing.Size(20, 23)
        Me.cboBegPersonID.TabIndex = 202
        Me.cboBegPersonID.Tooltip = "開窗查詢"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 24)
        Me.Label2.TabIndex = 201
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(32, 32)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 200
        Me.lbCustomerID.Text = "人員編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDlgBase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(440, 350)
        Me.Name = "frmDlgBase"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
