Partial Class frmText2
    Inherits ImportContactData.ImportEmail.frmBase

#Region " Windows 窗體設計工具產生的程式碼 "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboPost1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As eDmMaster.WinControls.MyDataGrid
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cboConnAddress As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboHomeAddress As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents cboPost2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboCompanyAddress As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboPost3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNightTel As System.Windows.Forms.ComboBox
    Friend WithEvents cboBossName As System.Windows.Forms.ComboBox
    Friend WithEvents cboCompanyTel As System.Windows.Forms.ComboBox
    Friend WithEvents cboCompanyEmail As System.Windows.Forms.ComboBox
    Friend WithEvents cboChnName As System.Windows.Forms.ComboBox
    Friend WithEvents cboDayTel As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cboEngTitle As System.Windows.Forms.ComboBox
    Friend WithEvents cboPersonID As System.Windows.Forms.ComboBox
    Friend WithEvents cboChnTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cboURL As System.Windows.Forms.ComboBox
    Friend WithEvents cboEngName As System.Windows.Forms.ComboBox
    Friend WithEvents cboNickName As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboMobile As System.Windows.Forms.ComboBox
    Friend WithEvents cboEmail As System.Windows.Forms.ComboBox
    Friend WithEvents cboICQ As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSN As System.Windows.Forms.ComboBox
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents cboYahoo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cboCompanyName As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents cboFax As System.Windows.Forms.ComboBox
    Friend WithEvents cboUnifyNo As System.Windows.Forms.ComboBox
    Friend WithEvents cboIM As System.Windows.Forms.ComboBox
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cboPersonID = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboYahoo = New System.Windows.Forms.ComboBox
        Me.cboMSN = New System.Windows.Forms.ComboBox
        Me.cboICQ = New System.Windows.Forms.ComboBox
        Me.cboEmail = New System.Windows.Forms.ComboBox
        Me.cboMobile = New System.Windows.Forms.ComboBox
        Me.cboNickName = New System.Windows.Forms.ComboBox
        Me.cboEngName = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.cboChnName = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cboURL = New System.Windows.Forms.ComboBox
        Me.cboCompanyEmail = New System.Windows.Forms.ComboBox
        Me.cboEngTitle = New System.Windows.Forms.ComboBox
        Me.cboChnTitle = New System.Windows.Forms.ComboBox
        Me.cboBossName = New System.Windows.Forms.ComboBox
        Me.cboDepartment = New System.Windows.Forms.ComboBox
        Me.cboUnifyNo = New System.Windows.Forms.ComboBox
        Me.cboCompanyName = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cboNightTel = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboPost3 = New System.Windows.Forms.ComboBox
        Me.cboPost2 = New System.Windows.Forms.ComboBox
        Me.cboPost1 = New System.Windows.Forms.ComboBox
        Me.cboIM = New System.Windows.Forms.ComboBox
        Me.cboFax = New System.Windows.Forms.ComboBox
        Me.cboDayTel = New System.Windows.Forms.ComboBox
        Me.cboCompanyTel = New System.Windows.Forms.ComboBox
        Me.cboCompanyAddress = New System.Windows.Forms.ComboBox
        Me.cboHomeAddress = New System.Windows.Forms.ComboBox
        Me.cboConnAddress = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.DataGrid1 = New eDmMaster.WinControls.MyDataGrid
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(16, 328)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(584, 8)
        '
        'butPrior
        '
        Me.butPrior.Location = New System.Drawing.Point(368, 336)
        Me.butPrior.Name = "butPrior"
        '
        'butStop
        '
        Me.butStop.Location = New System.Drawing.Point(528, 336)
        Me.butStop.Name = "butStop"
        '
        'butNext
        '
        Me.butNext.Location = New System.Drawing.Point(448, 336)
        Me.butNext.Name = "butNext"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.cboPersonID)
        Me.UltraTabPageControl3.Controls.Add(Me.Label16)
        Me.UltraTabPageControl3.Controls.Add(Me.cboYahoo)
        Me.UltraTabPageControl3.Controls.Add(Me.cboMSN)
        Me.UltraTabPageControl3.Controls.Add(Me.cboICQ)
        Me.UltraTabPageControl3.Controls.Add(Me.cboEmail)
        Me.UltraTabPageControl3.Controls.Add(Me.cboMobile)
        Me.UltraTabPageControl3.Controls.Add(Me.cboNickName)
        Me.UltraTabPageControl3.Controls.Add(Me.cboEngName)
        Me.UltraTabPageControl3.Controls.Add(Me.Label10)
        Me.UltraTabPageControl3.Controls.Add(Me.Label44)
        Me.UltraTabPageControl3.Controls.Add(Me.Label45)
        Me.UltraTabPageControl3.Controls.Add(Me.Label46)
        Me.UltraTabPageControl3.Controls.Add(Me.cboChnName)
        Me.UltraTabPageControl3.Controls.Add(Me.Label6)
        Me.UltraTabPageControl3.Controls.Add(Me.Label4)
        Me.UltraTabPageControl3.Controls.Add(Me.Label5)
        Me.UltraTabPageControl3.Controls.Add(Me.Label1)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(2, 21)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(580, 121)
        '
        'cboPersonID
        '
        Me.cboPersonID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPersonID.Location = New System.Drawing.Point(80, 16)
        Me.cboPersonID.Name = "cboPersonID"
        Me.cboPersonID.Size = New System.Drawing.Size(112, 20)
        Me.cboPersonID.TabIndex = 192
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 25)
        Me.Label16.TabIndex = 191
        Me.Label16.Text = "人員編號"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboYahoo
        '
        Me.cboYahoo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYahoo.Location = New System.Drawing.Point(440, 88)
        Me.cboYahoo.Name = "cboYahoo"
        Me.cboYahoo.Size = New System.Drawing.Size(112, 20)
        Me.cboYahoo.TabIndex = 186
        '
        'cboMSN
        '
        Me.cboMSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMSN.Location = New System.Drawing.Point(440, 64)
        Me.cboMSN.Name = "cboMSN"
        Me.cboMSN.Size = New System.Drawing.Size(112, 20)
        Me.cboMSN.TabIndex = 185
        '
        'cboICQ
        '
        Me.cboICQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboICQ.Location = New System.Drawing.Point(440, 40)
        Me.cboICQ.Name = "cboICQ"
        Me.cboICQ.Size = New System.Drawing.Size(112, 20)
        Me.cboICQ.TabIndex = 184
        '
        'cboEmail
        '
        Me.cboEmail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmail.Location = New System.Drawing.Point(440, 16)
        Me.cboEmail.Name = "cboEmail"
        Me.cboEmail.Size = New System.Drawing.Size(112, 20)
        Me.cboEmail.TabIndex = 183
        '
        'cboMobile
        '
        Me.cboMobile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMobile.Location = New System.Drawing.Point(272, 88)
        Me.cboMobile.Name = "cboMobile"
        Me.cboMobile.Size = New System.Drawing.Size(112, 20)
        Me.cboMobile.TabIndex = 182
        '
        'cboNickName
        '
        Me.cboNickName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNickName.Location = New System.Drawing.Point(272, 64)
        Me.cboNickName.Name = "cboNickName"
        Me.cboNickName.Size = New System.Drawing.Size(112, 20)
        Me.cboNickName.TabIndex = 181
        '
        'cboEngName
        '
        Me.cboEngName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEngName.Location = New System.Drawing.Point(272, 40)
        Me.cboEngName.Name = "cboEngName"
        Me.cboEngName.Size = New System.Drawing.Size(112, 20)
        Me.cboEngName.TabIndex = 180
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label10.Location = New System.Drawing.Point(400, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 24)
        Me.Label10.TabIndex = 179
        Me.Label10.Text = "Yahoo"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label44.Location = New System.Drawing.Point(400, 64)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 25)
        Me.Label44.TabIndex = 178
        Me.Label44.Text = "MSN"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label45.Location = New System.Drawing.Point(400, 40)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 25)
        Me.Label45.TabIndex = 177
        Me.Label45.Text = "ICQ"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label46.Location = New System.Drawing.Point(400, 16)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 24)
        Me.Label46.TabIndex = 176
        Me.Label46.Text = "Email"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboChnName
        '
        Me.cboChnName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChnName.Location = New System.Drawing.Point(272, 16)
        Me.cboChnName.Name = "cboChnName"
        Me.cboChnName.Size = New System.Drawing.Size(112, 20)
        Me.cboChnName.TabIndex = 154
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.Location = New System.Drawing.Point(208, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 25)
        Me.Label6.TabIndex = 153
        Me.Label6.Text = "行動電話"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(208, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 24)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "暱         稱"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(208, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 25)
        Me.Label5.TabIndex = 150
        Me.Label5.Text = "中文名字"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(208, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 25)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "英文名字"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.cboURL)
        Me.UltraTabPageControl4.Controls.Add(Me.cboCompanyEmail)
        Me.UltraTabPageControl4.Controls.Add(Me.cboEngTitle)
        Me.UltraTabPageControl4.Controls.Add(Me.cboChnTitle)
        Me.UltraTabPageControl4.Controls.Add(Me.cboBossName)
        Me.UltraTabPageControl4.Controls.Add(Me.cboDepartment)
        Me.UltraTabPageControl4.Controls.Add(Me.cboUnifyNo)
        Me.UltraTabPageControl4.Controls.Add(Me.cboCompanyName)
        Me.UltraTabPageControl4.Controls.Add(Me.Label37)
        Me.UltraTabPageControl4.Controls.Add(Me.Label38)
        Me.UltraTabPageControl4.Controls.Add(Me.Label35)
        Me.UltraTabPageControl4.Controls.Add(Me.Label7)
        Me.UltraTabPageControl4.Controls.Add(Me.Label8)
        Me.UltraTabPageControl4.Controls.Add(Me.Label9)
        Me.UltraTabPageControl4.Controls.Add(Me.Label34)
        Me.UltraTabPageControl4.Controls.Add(Me.Label36)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(580, 121)
        '
        'cboURL
        '
        Me.cboURL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboURL.Location = New System.Drawing.Point(272, 88)
        Me.cboURL.Name = "cboURL"
        Me.cboURL.Size = New System.Drawing.Size(112, 20)
        Me.cboURL.TabIndex = 194
        '
        'cboCompanyEmail
        '
        Me.cboCompanyEmail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompanyEmail.Location = New System.Drawing.Point(272, 64)
        Me.cboCompanyEmail.Name = "cboCompanyEmail"
        Me.cboCompanyEmail.Size = New System.Drawing.Size(112, 20)
        Me.cboCompanyEmail.TabIndex = 193
        '
        'cboEngTitle
        '
        Me.cboEngTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEngTitle.Location = New System.Drawing.Point(272, 40)
        Me.cboEngTitle.Name = "cboEngTitle"
        Me.cboEngTitle.Size = New System.Drawing.Size(112, 20)
        Me.cboEngTitle.TabIndex = 192
        '
        'cboChnTitle
        '
        Me.cboChnTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChnTitle.Location = New System.Drawing.Point(272, 16)
        Me.cboChnTitle.Name = "cboChnTitle"
        Me.cboChnTitle.Size = New System.Drawing.Size(112, 20)
        Me.cboChnTitle.TabIndex = 191
        '
        'cboBossName
        '
        Me.cboBossName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBossName.Location = New System.Drawing.Point(80, 88)
        Me.cboBossName.Name = "cboBossName"
        Me.cboBossName.Size = New System.Drawing.Size(112, 20)
        Me.cboBossName.TabIndex = 190
        '
        'cboDepartment
        '
        Me.cboDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepartment.Location = New System.Drawing.Point(80, 64)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(112, 20)
        Me.cboDepartment.TabIndex = 189
        '
        'cboUnifyNo
        '
        Me.cboUnifyNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnifyNo.Location = New System.Drawing.Point(80, 40)
        Me.cboUnifyNo.Name = "cboUnifyNo"
        Me.cboUnifyNo.Size = New System.Drawing.Size(112, 20)
        Me.cboUnifyNo.TabIndex = 188
        '
        'cboCompanyName
        '
        Me.cboCompanyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompanyName.Location = New System.Drawing.Point(80, 16)
        Me.cboCompanyName.Name = "cboCompanyName"
        Me.cboCompanyName.Size = New System.Drawing.Size(112, 20)
        Me.cboCompanyName.TabIndex = 187
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label37.Location = New System.Drawing.Point(208, 64)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(64, 24)
        Me.Label37.TabIndex = 168
        Me.Label37.Text = "公司Email"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label38.Location = New System.Drawing.Point(208, 88)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(64, 24)
        Me.Label38.TabIndex = 167
        Me.Label38.Text = "公司網頁"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label35.Location = New System.Drawing.Point(208, 40)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(64, 24)
        Me.Label35.TabIndex = 166
        Me.Label35.Text = "英文職稱"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 25)
        Me.Label7.TabIndex = 165
        Me.Label7.Text = "主管名稱"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label8.Location = New System.Drawing.Point(208, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 24)
        Me.Label8.TabIndex = 164
        Me.Label8.Text = "中文職稱"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 24)
        Me.Label9.TabIndex = 163
        Me.Label9.Text = "部門名稱"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 40)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 25)
        Me.Label34.TabIndex = 162
        Me.Label34.Text = "公司統編"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label36.Location = New System.Drawing.Point(16, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 25)
        Me.Label36.TabIndex = 161
        Me.Label36.Text = "公司名稱"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.cboNightTel)
        Me.UltraTabPageControl5.Controls.Add(Me.Label14)
        Me.UltraTabPageControl5.Controls.Add(Me.cboPost3)
        Me.UltraTabPageControl5.Controls.Add(Me.cboPost2)
        Me.UltraTabPageControl5.Controls.Add(Me.cboPost1)
        Me.UltraTabPageControl5.Controls.Add(Me.cboIM)
        Me.UltraTabPageControl5.Controls.Add(Me.cboFax)
        Me.UltraTabPageControl5.Controls.Add(Me.cboDayTel)
        Me.UltraTabPageControl5.Controls.Add(Me.cboCompanyTel)
        Me.UltraTabPageControl5.Controls.Add(Me.cboCompanyAddress)
        Me.UltraTabPageControl5.Controls.Add(Me.cboHomeAddress)
        Me.UltraTabPageControl5.Controls.Add(Me.cboConnAddress)
        Me.UltraTabPageControl5.Controls.Add(Me.Label2)
        Me.UltraTabPageControl5.Controls.Add(Me.Label3)
        Me.UltraTabPageControl5.Controls.Add(Me.Label39)
        Me.UltraTabPageControl5.Controls.Add(Me.Label40)
        Me.UltraTabPageControl5.Controls.Add(Me.Label41)
        Me.UltraTabPageControl5.Controls.Add(Me.Label42)
        Me.UltraTabPageControl5.Controls.Add(Me.Label43)
        Me.UltraTabPageControl5.Controls.Add(Me.Label11)
        Me.UltraTabPageControl5.Controls.Add(Me.Label12)
        Me.UltraTabPageControl5.Controls.Add(Me.Label13)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(580, 121)
        '
        'cboNightTel
        '
        Me.cboNightTel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNightTel.Location = New System.Drawing.Point(456, 64)
        Me.cboNightTel.Name = "cboNightTel"
        Me.cboNightTel.Size = New System.Drawing.Size(112, 20)
        Me.cboNightTel.TabIndex = 201
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label14.Location = New System.Drawing.Point(392, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 24)
        Me.Label14.TabIndex = 200
        Me.Label14.Text = "夜間電話"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPost3
        '
        Me.cboPost3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPost3.Location = New System.Drawing.Point(272, 64)
        Me.cboPost3.Name = "cboPost3"
        Me.cboPost3.Size = New System.Drawing.Size(112, 20)
        Me.cboPost3.TabIndex = 199
        '
        'cboPost2
        '
        Me.cboPost2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPost2.Location = New System.Drawing.Point(272, 40)
        Me.cboPost2.Name = "cboPost2"
        Me.cboPost2.Size = New System.Drawing.Size(112, 20)
        Me.cboPost2.TabIndex = 198
        '
        'cboPost1
        '
        Me.cboPost1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPost1.Location = New System.Drawing.Point(272, 16)
        Me.cboPost1.Name = "cboPost1"
        Me.cboPost1.Size = New System.Drawing.Size(112, 20)
        Me.cboPost1.TabIndex = 197
        '
        'cboIM
        '
        Me.cboIM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIM.Location = New System.Drawing.Point(272, 88)
        Me.cboIM.Name = "cboIM"
        Me.cboIM.Size = New System.Drawing.Size(112, 20)
        Me.cboIM.TabIndex = 193
        '
        'cboFax
        '
        Me.cboFax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFax.Location = New System.Drawing.Point(456, 88)
        Me.cboFax.Name = "cboFax"
        Me.cboFax.Size = New System.Drawing.Size(112, 20)
        Me.cboFax.TabIndex = 192
        '
        'cboDayTel
        '
        Me.cboDayTel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDayTel.Location = New System.Drawing.Point(456, 40)
        Me.cboDayTel.Name = "cboDayTel"
        Me.cboDayTel.Size = New System.Drawing.Size(112, 20)
        Me.cboDayTel.TabIndex = 191
        '
        'cboCompanyTel
        '
        Me.cboCompanyTel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompanyTel.Location = New System.Drawing.Point(456, 16)
        Me.cboCompanyTel.Name = "cboCompanyTel"
        Me.cboCompanyTel.Size = New System.Drawing.Size(112, 20)
        Me.cboCompanyTel.TabIndex = 190
        '
        'cboCompanyAddress
        '
        Me.cboCompanyAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompanyAddress.Location = New System.Drawing.Point(80, 64)
        Me.cboCompanyAddress.Name = "cboCompanyAddress"
        Me.cboCompanyAddress.Size = New System.Drawing.Size(112, 20)
        Me.cboCompanyAddress.TabIndex = 189
        '
        'cboHomeAddress
        '
        Me.cboHomeAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHomeAddress.Location = New System.Drawing.Point(80, 40)
        Me.cboHomeAddress.Name = "cboHomeAddress"
        Me.cboHomeAddress.Size = New System.Drawing.Size(112, 20)
        Me.cboHomeAddress.TabIndex = 188
        '
        'cboConnAddress
        '
        Me.cboConnAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConnAddress.Location = New System.Drawing.Point(80, 16)
        Me.cboConnAddress.Name = "cboConnAddress"
        Me.cboConnAddress.Size = New System.Drawing.Size(112, 20)
        Me.cboConnAddress.TabIndex = 187
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(392, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 24)
        Me.Label2.TabIndex = 175
        Me.Label2.Text = "公司電話"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(200, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 25)
        Me.Label3.TabIndex = 174
        Me.Label3.Text = "IM"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label39.Location = New System.Drawing.Point(392, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(64, 24)
        Me.Label39.TabIndex = 173
        Me.Label39.Text = "日間電話"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label40.Location = New System.Drawing.Point(16, 64)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(64, 25)
        Me.Label40.TabIndex = 172
        Me.Label40.Text = "公司地址"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label41.Location = New System.Drawing.Point(392, 88)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 24)
        Me.Label41.TabIndex = 171
        Me.Label41.Text = "傳真"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label42.Location = New System.Drawing.Point(16, 40)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(64, 25)
        Me.Label42.TabIndex = 170
        Me.Label42.Text = "戶籍地址"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label43.Location = New System.Drawing.Point(16, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 24)
        Me.Label43.TabIndex = 169
        Me.Label43.Text = "通訊地址"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label11.Location = New System.Drawing.Point(200, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 25)
        Me.Label11.TabIndex = 196
        Me.Label11.Text = "公司地區號"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label12.Location = New System.Drawing.Point(200, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 25)
        Me.Label12.TabIndex = 195
        Me.Label12.Text = "戶籍地區號"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label13.Location = New System.Drawing.Point(200, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 24)
        Me.Label13.TabIndex = 194
        Me.Label13.Text = "通訊地區號"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowDrop = True
        Me.DataGrid1.AlternatingBackColor = System.Drawing.Color.Lavender
        Me.DataGrid1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGrid1.CaptionBackColor = System.Drawing.Color.Lavender
        Me.DataGrid1.CaptionFont = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataGrid1.CaptionForeColor = System.Drawing.Color.Brown
        Me.DataGrid1.CaptionText = "資料內容"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.FlatMode = True
        Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataGrid1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.DataGrid1.GridLineColor = System.Drawing.Color.Gainsboro
        Me.DataGrid1.HeaderBackColor = System.Drawing.Color.LightSteelBlue
        Me.DataGrid1.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.LinkColor = System.Drawing.Color.Teal
        Me.DataGrid1.Location = New System.Drawing.Point(16, 168)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsBackColor = System.Drawing.Color.Gainsboro
        Me.DataGrid1.ParentRowsForeColor = System.Drawing.Color.MidnightBlue
        Me.DataGrid1.PreferredRowHeight = 22
        Me.DataGrid1.RowHeaderWidth = 25
        Me.DataGrid1.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.DataGrid1.SelectionForeColor = System.Drawing.Color.WhiteSmoke
        Me.DataGrid1.Size = New System.Drawing.Size(584, 152)
        Me.DataGrid1.TabIndex = 17
        '
        'UltraTabControl1
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Me.UltraTabControl1.Appearance = Appearance1
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Location = New System.Drawing.Point(16, 16)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(584, 144)
        Me.UltraTabControl1.TabIndex = 45
        UltraTab1.TabPage = Me.UltraTabPageControl3
        UltraTab1.Text = "選擇基本資料欄位"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "選擇公司資料欄位"
        UltraTab3.TabPage = Me.UltraTabPageControl5
        UltraTab3.Text = "選擇通訊資料欄位"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(580, 121)
        '
        'frmText2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(618, 367)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.DataGrid1)
        Me.Name = "frmText2"
        Me.Text = "指定對應的欄位"
        Me.Controls.SetChildIndex(Me.Line1, 0)
        Me.Controls.SetChildIndex(Me.butStop, 0)
        Me.Controls.SetChildIndex(Me.butNext, 0)
        Me.Controls.SetChildIndex(Me.butPrior, 0)
        Me.Controls.SetChildIndex(Me.DataGrid1, 0)
        Me.Controls.SetChildIndex(Me.UltraTabControl1, 0)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
