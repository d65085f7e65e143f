Partial Class frmSQLServer1
    Inherits ImportContactData.ImportEmail.frmBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtDataBase As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents rbtNTAuth As System.Windows.Forms.RadioButton
    Friend WithEvents rbtSQLAuth As System.Windows.Forms.RadioButton
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents butTest As MyXPButton.MyXPButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtDataBase = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPwd = New System.Windows.Forms.TextBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.rbtNTAuth = New System.Windows.Forms.RadioButton
        Me.rbtSQLAuth = New System.Windows.Forms.RadioButton
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.butTest = New MyXPButton.MyXPButton
        Me.SuspendLayout()
        '
        'txtDataBase
        '
        Me.txtDataBase.Location = New System.Drawing.Point(240, 200)
        Me.txtDataBase.Name = "txtDataBase"
        Me.txtDataBase.Size = New System.Drawing.Size(160, 22)
        Me.txtDataBase.TabIndex = 5
        Me.txtDataBase.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(168, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 23)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "資料庫名稱 :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(288, 160)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(112, 22)
        Me.txtPwd.TabIndex = 4
        Me.txtPwd.Text = ""
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(288, 128)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(112, 22)
        Me.txtUser.TabIndex = 3
        Me.txtUser.Text = ""
        '
        'rbtNTAuth
        '
        Me.rbtNTAuth.Location = New System.Drawing.Point(192, 80)
        Me.rbtNTAuth.Name = "rbtNTAuth"
        Me.rbtNTAuth.Size = New System.Drawing.Size(152, 24)
        Me.rbtNTAuth.TabIndex = 1
        Me.rbtNTAuth.TabStop = True
        Me.rbtNTAuth.Text = "Window NT 帳戶驗證"
        '
        'rbtSQLAuth
        '
        Me.rbtSQLAuth.Checked = True
        Me.rbtSQLAuth.Location = New System.Drawing.Point(192, 104)
        Me.rbtSQLAuth.Name = "rbtSQLAuth"
        Me.rbtSQLAuth.Size = New System.Drawing.Size(152, 24)
        Me.rbtSQLAuth.TabIndex = 2
        Me.rbtSQLAuth.TabStop = True
        Me.rbtSQLAuth.Text = "SQL Server 帳戶驗證"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(240, 16)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(160, 22)
        Me.txtServer.TabIndex = 0
        Me.txtServer.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(168, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "登入驗證方式 :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(168, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 23)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "SQL Server :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(208, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 23)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "密碼 :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(208, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 23)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "使用者帳戶 :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butTest
        '
        Me.butTest.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.butTest.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
        Me.butTest.BtnStyle = MyXPButton.emunType.XPStyle.OfficeXP
        Me.butTest.Location = New System.Drawing.Point(408, 198)
        Me.butTest.Name = "butTest"
        Me.butTest.Size = New System.Drawing.Size(72, 24)
        Me.butTest.TabIndex = 6
        Me.butTest.Text = "測試連線"
        '
        'frmSQLServer1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(494, 295)
        Me.Controls.Add(Me.butTest)
        Me.Controls.Add(Me.txtDataBase)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPwd)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.rbtNTAuth)
        Me.Controls.Add(Me.rbtSQLAuth)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Name = "frmSQLServer1"
        Me.Text = "建立新的資料來源至 SQL Server"
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.txtServer, 0)
        Me.Controls.SetChildIndex(Me.rbtSQLAuth, 0)
        Me.Controls.SetChildIndex(Me.rbtNTAuth, 0)
        Me.Controls.SetChildIndex(Me.txtUser, 0)
        Me.Controls.SetChildIndex(Me.txtPwd, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txtDataBase, 0)
        Me.Controls.SetChildIndex(Me.butTest, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
