Partial Public Class frmQCF220
    Inherits QCRMBase.frmBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTree_Override1 As Infragistics.Win.UltraWinTree.Override = New Infragistics.Win.UltraWinTree.Override()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF220))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblConstellation = New System.Windows.Forms.Label()
        Me.txBlood = New System.Windows.Forms.TextBox()
        Me.txClan = New System.Windows.Forms.TextBox()
        Me.txBelieft = New System.Windows.Forms.TextBox()
        Me.lblEduName = New System.Windows.Forms.Label()
        Me.txEduNo = New System.Windows.Forms.TextBox()
        Me.txFond = New System.Windows.Forms.TextBox()
        Me.txSkill = New System.Windows.Forms.TextBox()
        Me.txInterest = New System.Windows.Forms.TextBox()
        Me.cboClan = New System.Windows.Forms.ComboBox()
        Me.cboEscuage = New System.Windows.Forms.ComboBox()
        Me.txCorperation = New System.Windows.Forms.TextBox()
        Me.cboBelieft = New System.Windows.Forms.ComboBox()
        Me.txCha = New System.Windows.Forms.TextBox()
        Me.txSpouseName = New System.Windows.Forms.TextBox()
        Me.cboMarriage = New System.Windows.Forms.ComboBox()
        Me.cboEduNo = New System.Windows.Forms.ComboBox()
        Me.txIdentidyNo = New System.Windows.Forms.TextBox()
        Me.cboBlood = New System.Windows.Forms.ComboBox()
        Me.txBirthplace = New System.Windows.Forms.TextBox()
        Me.txBirthday = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtBirthday = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboFM = New System.Windows.Forms.ComboBox()
        Me.cboBirthplace = New System.Windows.Forms.ComboBox()
        Me.cboConstellation = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.butCard = New Infragistics.Win.Misc.UltraButton()
        Me.lblIndustryName = New System.Windows.Forms.Label()
        Me.txIndustryNo = New System.Windows.Forms.TextBox()
        Me.txCompanyEmail = New System.Windows.Forms.TextBox()
        Me.txURL = New System.Windows.Forms.TextBox()
        Me.txEngTitle = New System.Windows.Forms.TextBox()
        Me.txChnTitle = New System.Windows.Forms.TextBox()
        Me.txBossName = New System.Windows.Forms.TextBox()
        Me.txDepartment = New System.Windows.Forms.TextBox()
        Me.txUnifyNo = New System.Windows.Forms.TextBox()
        Me.txCompanyName = New System.Windows.Forms.TextBox()
        Me.cboIndustryNo = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cboCompanyName = New System.Windows.Forms.ComboBox()
        Me.cboUnifyNo = New System.Windows.Forms.ComboBox()
        Me.cboDepartment = New System.Windows.Forms.ComboBox()
        Me.cboChnTitle = New System.Windows.Forms.ComboBox()
        Me.cboEngTitle = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.butCopy1 = New Infragistics.Win.Misc.UltraButton()
        Me.txYahoo = New System.Windows.Forms.TextBox()
        Me.txMSN = New System.Windows.Forms.TextBox()
        Me.txICQ = New System.Windows.Forms.TextBox()
        Me.txEmail = New System.Windows.Forms.TextBox()
        Me.txIM = New System.Windows.Forms.TextBox()
        Me.txNightTel = New System.Windows.Forms.TextBox()
        Me.txDayTel = New System.Windows.Forms.TextBox()
        Me.txCompanyTel = New System.Windows.Forms.TextBox()
        Me.txCompanyAddress = New System.Windows.Forms.TextBox()
        Me.txHomeAddress = New System.Windows.Forms.TextBox()
        Me.txConnAddress = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txPost3 = New System.Windows.Forms.TextBox()
        Me.txPost2 = New System.Windows.Forms.TextBox()
        Me.txPost1 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboMasterEmail = New System.Windows.Forms.ComboBox()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.DataGrid2 = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle()
        Me.dKinName = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dRelation = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dInterest = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dBirthday = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dCompanyName = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dTel = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dNotes = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.butFamily = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.butExperience = New Infragistics.Win.Misc.UltraButton()
        Me.butEdu = New Infragistics.Win.Misc.UltraButton()
        Me.DataGrid3 = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle2 = New System.Windows.Forms.DataGridTableStyle()
        Me.dBegDate = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dEndDate = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dContent = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dNotes2 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle3 = New System.Windows.Forms.DataGridTableStyle()
        Me.dEduName = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dSchool = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dColDepartment = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dNotes3 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.butRelationShip = New Infragistics.Win.Misc.UltraButton()
        Me.DataGrid4 = New System.Windows.Forms.DataGrid()
        Me.DataGridTableStyle4 = New System.Windows.Forms.DataGridTableStyle()
        Me.dPID = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dChnName = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dRelationName = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.dNotes4 = New System.Windows.Forms.DataGridTextBoxColumn()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txDescriptions = New System.Windows.Forms.TextBox()
        Me.txNotes = New System.Windows.Forms.TextBox()
        Me.txCreateDate = New System.Windows.Forms.TextBox()
        Me.txEditDate = New System.Windows.Forms.TextBox()
        Me.txLastVisitDate = New System.Windows.Forms.TextBox()
        Me.txVisitCycle = New System.Windows.Forms.TextBox()
        Me.txImportantDate = New System.Windows.Forms.TextBox()
        Me.dtImportantDate = New System.Windows.Forms.DateTimePicker()
        Me.txMariageDate = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.dtMariageDate = New System.Windows.Forms.DateTimePicker()
        Me.chkRImportantDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRMarriageDate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRBirthday = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.butQCF272 = New Infragistics.Win.Misc.UltraButton()
        Me.butQCF262 = New Infragistics.Win.Misc.UltraButton()
        Me.butQCF241B = New Infragistics.Win.Misc.UltraButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txPersonID = New System.Windows.Forms.TextBox()
        Me.lbCustomerID = New System.Windows.Forms.Label()
        Me.txChnName = New System.Windows.Forms.TextBox()
        Me.butFindNo = New QCRMBase.ucFindNo()
        Me.cboID = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txEngName = New System.Windows.Forms.TextBox()
        Me.txNickName = New System.Windows.Forms.TextBox()
        Me.ucTab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txLevelNo = New System.Windows.Forms.TextBox()
        Me.txCategoryNo2 = New System.Windows.Forms.TextBox()
        Me.txCategoryNo1 = New System.Windows.Forms.TextBox()
        Me.txRelationID = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.chkIsDead = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txMobile = New System.Windows.Forms.TextBox()
        Me.cboRelationID = New System.Windows.Forms.ComboBox()
        Me.cboCategoryNo1 = New System.Windows.Forms.ComboBox()
        Me.cboCategoryNo2 = New System.Windows.Forms.ComboBox()
        Me.cboLevelNo = New System.Windows.Forms.ComboBox()
        Me.txDeadDate = New System.Windows.Forms.TextBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.butPicture = New Infragistics.Win.Misc.UltraButton()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.lblLevelName = New System.Windows.Forms.Label()
        Me.lblCategoryName2 = New System.Windows.Forms.Label()
        Me.lblCategoryName1 = New System.Windows.Forms.Label()
        Me.lblRelationName = New System.Windows.Forms.Label()
        Me.pnlTree = New System.Windows.Forms.Panel()
        Me.ucTree = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlTreeButton = New System.Windows.Forms.Panel()
        Me.chkOpenTree = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.pnlTree2 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.txFax = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ucTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ucTab.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlTree.SuspendLayout()
        CType(Me.ucTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTreeButton.SuspendLayout()
        Me.pnlTree2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblConstellation)
        Me.UltraTabPageControl1.Controls.Add(Me.txBlood)
        Me.UltraTabPageControl1.Controls.Add(Me.txClan)
        Me.UltraTabPageControl1.Controls.Add(Me.txBelieft)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEduName)
        Me.UltraTabPageControl1.Controls.Add(Me.txEduNo)
        Me.UltraTabPageControl1.Controls.Add(Me.txFond)
        Me.UltraTabPageControl1.Controls.Add(Me.txSkill)
        Me.UltraTabPageControl1.Controls.Add(Me.txInterest)
        Me.UltraTabPageControl1.Controls.Add(Me.cboClan)
        Me.UltraTabPageControl1.Controls.Add(Me.cboEscuage)
        Me.UltraTabPageControl1.Controls.Add(Me.txCorperation)
        Me.UltraTabPageControl1.Controls.Add(Me.cboBelieft)
        Me.UltraTabPageControl1.Controls.Add(Me.txCha)
        Me.UltraTabPageControl1.Controls.Add(Me.txSpouseName)
        Me.UltraTabPageControl1.Controls.Add(Me.cboMarriage)
        Me.UltraTabPageControl1.Controls.Add(Me.cboEduNo)
        Me.UltraTabPageControl1.Controls.Add(Me.txIdentidyNo)
        Me.UltraTabPageControl1.Controls.Add(Me.cboBlood)
        Me.UltraTabPageControl1.Controls.Add(Me.txBirthplace)
        Me.UltraTabPageControl1.Controls.Add(Me.txBirthday)
        Me.UltraTabPageControl1.Controls.Add(Me.Label16)
        Me.UltraTabPageControl1.Controls.Add(Me.Label21)
        Me.UltraTabPageControl1.Controls.Add(Me.Label22)
        Me.UltraTabPageControl1.Controls.Add(Me.Label23)
        Me.UltraTabPageControl1.Controls.Add(Me.Label24)
        Me.UltraTabPageControl1.Controls.Add(Me.Label25)
        Me.UltraTabPageControl1.Controls.Add(Me.Label26)
        Me.UltraTabPageControl1.Controls.Add(Me.Label17)
        Me.UltraTabPageControl1.Controls.Add(Me.Label18)
        Me.UltraTabPageControl1.Controls.Add(Me.Label19)
        Me.UltraTabPageControl1.Controls.Add(Me.Label20)
        Me.UltraTabPageControl1.Controls.Add(Me.Label15)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.Label14)
        Me.UltraTabPageControl1.Controls.Add(Me.dtBirthday)
        Me.UltraTabPageControl1.Controls.Add(Me.Label8)
        Me.UltraTabPageControl1.Controls.Add(Me.cboFM)
        Me.UltraTabPageControl1.Controls.Add(Me.cboBirthplace)
        Me.UltraTabPageControl1.Controls.Add(Me.cboConstellation)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(580, 199)
        '
        'lblConstellation
        '
        Me.lblConstellation.Location = New System.Drawing.Point(168, 20)
        Me.lblConstellation.Name = "lblConstellation"
        Me.lblConstellation.Size = New System.Drawing.Size(72, 16)
        Me.lblConstellation.TabIndex = 194
        '
        'txBlood
        '
        Me.txBlood.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txBlood.Location = New System.Drawing.Point(80, 64)
        Me.txBlood.MaxLength = 3
        Me.txBlood.Name = "txBlood"
        Me.txBlood.Size = New System.Drawing.Size(72, 23)
        Me.txBlood.TabIndex = 12
        Me.txBlood.Text = ""
        '
        'txClan
        '
        Me.txClan.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txClan.Location = New System.Drawing.Point(464, 40)
        Me.txClan.MaxLength = 5
        Me.txClan.Name = "txClan"
        Me.txClan.Size = New System.Drawing.Size(88, 23)
        Me.txClan.TabIndex = 20
        Me.txClan.Text = ""
        '
        'txBelieft
        '
        Me.txBelieft.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txBelieft.Location = New System.Drawing.Point(464, 16)
        Me.txBelieft.MaxLength = 5
        Me.txBelieft.Name = "txBelieft"
        Me.txBelieft.Size = New System.Drawing.Size(88, 23)
        Me.txBelieft.TabIndex = 19
        Me.txBelieft.Text = ""
        '
        'lblEduName
        '
        Me.lblEduName.Location = New System.Drawing.Point(168, 118)
        Me.lblEduName.Name = "lblEduName"
        Me.lblEduName.Size = New System.Drawing.Size(72, 16)
        Me.lblEduName.TabIndex = 189
        '
        'txEduNo
        '
        Me.txEduNo.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txEduNo.Location = New System.Drawing.Point(80, 112)
        Me.txEduNo.MaxLength = 10
        Me.txEduNo.Name = "txEduNo"
        Me.txEduNo.Size = New System.Drawing.Size(72, 23)
        Me.txEduNo.TabIndex = 14
        Me.txEduNo.Text = ""
        Me.ToolTip1.SetToolTip(Me.txEduNo, "輸入學歷編號，按 F8 開窗")
        '
        'txFond
        '
        Me.txFond.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txFond.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txFond.Location = New System.Drawing.Point(320, 160)
        Me.txFond.MaxLength = 20
        Me.txFond.Name = "txFond"
        Me.txFond.Size = New System.Drawing.Size(248, 23)
        Me.txFond.TabIndex = 25
        Me.txFond.Text = ""
        '
        'txSkill
        '
        Me.txSkill.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txSkill.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txSkill.Location = New System.Drawing.Point(320, 136)
        Me.txSkill.MaxLength = 20
        Me.txSkill.Name = "txSkill"
        Me.txSkill.Size = New System.Drawing.Size(248, 23)
        Me.txSkill.TabIndex = 24
        Me.txSkill.Text = ""
        '
        'txInterest
        '
        Me.txInterest.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txInterest.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txInterest.Location = New System.Drawing.Point(320, 112)
        Me.txInterest.MaxLength = 20
        Me.txInterest.Name = "txInterest"
        Me.txInterest.Size = New System.Drawing.Size(248, 23)
        Me.txInterest.TabIndex = 23
        Me.txInterest.Text = ""
        '
        'cboClan
        '
        Me.cboClan.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboClan.Location = New System.Drawing.Point(464, 40)
        Me.cboClan.Name = "cboClan"
        Me.cboClan.Size = New System.Drawing.Size(104, 23)
        Me.cboClan.TabIndex = 20
        Me.cboClan.TabStop = False
        '
        'cboEscuage
        '
        Me.cboEscuage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEscuage.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboEscuage.Items.AddRange(New Object() {"免役", "役畢", "未役", "現役", "國民役", "其它"})
        Me.cboEscuage.Location = New System.Drawing.Point(320, 40)
        Me.cboEscuage.Name = "cboEscuage"
        Me.cboEscuage.Size = New System.Drawing.Size(72, 23)
        Me.cboEscuage.TabIndex = 18
        '
        'txCorperation
        '
        Me.txCorperation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txCorperation.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCorperation.Location = New System.Drawing.Point(320, 88)
        Me.txCorperation.MaxLength = 20
        Me.txCorperation.Name = "txCorperation"
        Me.txCorperation.Size = New System.Drawing.Size(248, 23)
        Me.txCorperation.TabIndex = 22
        Me.txCorperation.Text = ""
        '
        'cboBelieft
        '
        Me.cboBelieft.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboBelieft.Location = New System.Drawing.Point(464, 16)
        Me.cboBelieft.Name = "cboBelieft"
        Me.cboBelieft.Size = New System.Drawing.Size(104, 23)
        Me.cboBelieft.TabIndex = 19
        Me.cboBelieft.TabStop = False
        '
        'txCha
        '
        Me.txCha.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txCha.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCha.Location = New System.Drawing.Point(320, 64)
        Me.txCha.MaxLength = 30
        Me.txCha.Name = "txCha"
        Me.txCha.Size = New System.Drawing.Size(248, 23)
        Me.txCha.TabIndex = 21
        Me.txCha.Text = ""
        '
        'txSpouseName
        '
        Me.txSpouseName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txSpouseName.Location = New System.Drawing.Point(80, 160)
        Me.txSpouseName.MaxLength = 10
        Me.txSpouseName.Name = "txSpouseName"
        Me.txSpouseName.Size = New System.Drawing.Size(168, 23)
        Me.txSpouseName.TabIndex = 16
        Me.txSpouseName.Text = ""
        '
        'cboMarriage
        '
        Me.cboMarriage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMarriage.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboMarriage.Items.AddRange(New Object() {"未婚", "已婚", "離婚", "喪偶", "其它"})
        Me.cboMarriage.Location = New System.Drawing.Point(80, 136)
        Me.cboMarriage.Name = "cboMarriage"
        Me.cboMarriage.Size = New System.Drawing.Size(168, 23)
        Me.cboMarriage.TabIndex = 15
        '
        'cboEduNo
        '
        Me.cboEduNo.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboEduNo.Items.AddRange(New Object() {"O", "A", "B", "AB", ""})
        Me.cboEduNo.Location = New System.Drawing.Point(80, 112)
        Me.cboEduNo.Name = "cboEduNo"
        Me.cboEduNo.Size = New System.Drawing.Size(88, 23)
        Me.cboEduNo.TabIndex = 177
        Me.cboEduNo.TabStop = False
        '
        'txIdentidyNo
        '
        Me.txIdentidyNo.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txIdentidyNo.Location = New System.Drawing.Point(80, 88)
        Me.txIdentidyNo.MaxLength = 10
        Me.txIdentidyNo.Name = "txIdentidyNo"
        Me.txIdentidyNo.Size = New System.Drawing.Size(168, 23)
        Me.txIdentidyNo.TabIndex = 13
        Me.txIdentidyNo.Text = ""
        '
        'cboBlood
        '
        Me.cboBlood.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboBlood.Location = New System.Drawing.Point(80, 64)
        Me.cboBlood.Name = "cboBlood"
        Me.cboBlood.Size = New System.Drawing.Size(88, 23)
        Me.cboBlood.TabIndex = 13
        Me.cboBlood.TabStop = False
        '
        'txBirthplace
        '
        Me.txBirthplace.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txBirthplace.Location = New System.Drawing.Point(80, 40)
        Me.txBirthplace.MaxLength = 10
        Me.txBirthplace.Name = "txBirthplace"
        Me.txBirthplace.Size = New System.Drawing.Size(152, 23)
        Me.txBirthplace.TabIndex = 11
        Me.txBirthplace.Text = ""
        '
        'txBirthday
        '
        Me.txBirthday.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txBirthday.Location = New System.Drawing.Point(80, 16)
        Me.txBirthday.MaxLength = 10
        Me.txBirthday.Name = "txBirthday"
        Me.txBirthday.Size = New System.Drawing.Size(72, 23)
        Me.txBirthday.TabIndex = 10
        Me.txBirthday.Text = ""
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label16.Location = New System.Drawing.Point(256, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 25)
        Me.Label16.TabIndex = 158
        Me.Label16.Text = "專長"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label21.Location = New System.Drawing.Point(256, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 24)
        Me.Label21.TabIndex = 157
        Me.Label21.Text = "喜好"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label22.Location = New System.Drawing.Point(256, 112)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 24)
        Me.Label22.TabIndex = 156
        Me.Label22.Text = "興趣"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label23.Location = New System.Drawing.Point(400, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 24)
        Me.Label23.TabIndex = 155
        Me.Label23.Text = "所屬黨派"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label24.Location = New System.Drawing.Point(256, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 25)
        Me.Label24.TabIndex = 154
        Me.Label24.Text = "參加社團"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label25.Location = New System.Drawing.Point(256, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 24)
        Me.Label25.TabIndex = 153
        Me.Label25.Text = "兵役情況"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label26.Location = New System.Drawing.Point(400, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 25)
        Me.Label26.TabIndex = 152
        Me.Label26.Text = "宗教信仰"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label17.Location = New System.Drawing.Point(16, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 25)
        Me.Label17.TabIndex = 151
        Me.Label17.Text = "婚姻狀況"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label18.Location = New System.Drawing.Point(16, 160)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 24)
        Me.Label18.TabIndex = 150
        Me.Label18.Text = "配偶姓名"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label19.Location = New System.Drawing.Point(256, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 25)
        Me.Label19.TabIndex = 149
        Me.Label19.Text = "外貌特徵"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label20.Location = New System.Drawing.Point(16, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 24)
        Me.Label20.TabIndex = 148
        Me.Label20.Text = "最高學歷"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 88)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 24)
        Me.Label15.TabIndex = 147
        Me.Label15.Text = "身份證號"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 25)
        Me.Label1.TabIndex = 146
        Me.Label1.Text = "出   生  地"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 24)
        Me.Label9.TabIndex = 145
        Me.Label9.Text = "血         型"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 24)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "生　　日"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtBirthday
        '
        Me.dtBirthday.CustomFormat = "yyyy/MM/dd"
        Me.dtBirthday.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.dtBirthday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtBirthday.Location = New System.Drawing.Point(80, 16)
        Me.dtBirthday.Name = "dtBirthday"
        Me.dtBirthday.Size = New System.Drawing.Size(88, 23)
        Me.dtBirthday.TabIndex = 172
        Me.dtBirthday.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label8.Location = New System.Drawing.Point(256, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 24)
        Me.Label8.TabIndex = 143
        Me.Label8.Text = "性　　別"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFM
        '
        Me.cboFM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFM.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboFM.Items.AddRange(New Object() {"男", "女"})
        Me.cboFM.Location = New System.Drawing.Point(320, 16)
        Me.cboFM.Name = "cboFM"
        Me.cboFM.Size = New System.Drawing.Size(72, 23)
        Me.cboFM.TabIndex = 17
        '
        'cboBirthplace
        '
        Me.cboBirthplace.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboBirthplace.Location = New System.Drawing.Point(80, 40)
        Me.cboBirthplace.Name = "cboBirthplace"
        Me.cboBirthplace.Size = New System.Drawing.Size(168, 23)
        Me.cboBirthplace.TabIndex = 190
        Me.cboBirthplace.TabStop = False
        '
        'cboConstellation
        '
        Me.cboConstellation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConstellation.Enabled = False
        Me.cboConstellation.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboConstellation.Items.AddRange(New Object() {"水瓶座", "雙魚座", "白羊座", "金牛座", "雙子座", "巨蟹座", "獅子座", "處女座", "天秤座", "天蠍座", "射手座", "摩羯座"})
        Me.cboConstellation.Location = New System.Drawing.Point(80, 16)
        Me.cboConstellation.Name = "cboConstellation"
        Me.cboConstellation.Size = New System.Drawing.Size(88, 23)
        Me.cboConstellation.TabIndex = 11
        Me.cboConstellation.TabStop = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.butCard)
        Me.UltraTabPageControl3.Controls.Add(Me.lblIndustryName)
        Me.UltraTabPageControl3.Controls.Add(Me.txIndustryNo)
        Me.UltraTabPageControl3.Controls.Add(Me.txCompanyEmail)
        Me.UltraTabPageControl3.Controls.Add(Me.txURL)
        Me.UltraTabPageControl3.Controls.Add(Me.txEngTitle)
        Me.UltraTabPageControl3.Controls.Add(Me.txChnTitle)
        Me.UltraTabPageControl3.Controls.Add(Me.txBossName)
        Me.UltraTabPageControl3.Controls.Add(Me.txDepartment)
        Me.UltraTabPageControl3.Controls.Add(Me.txUnifyNo)
        Me.UltraTabPageControl3.Controls.Add(Me.txCompanyName)
        Me.UltraTabPageControl3.Controls.Add(Me.cboIndustryNo)
        Me.UltraTabPageControl3.Controls.Add(Me.Label35)
        Me.UltraTabPageControl3.Controls.Add(Me.Label27)
        Me.UltraTabPageControl3.Controls.Add(Me.Label28)
        Me.UltraTabPageControl3.Controls.Add(Me.Label29)
        Me.UltraTabPageControl3.Controls.Add(Me.Label30)
        Me.UltraTabPageControl3.Controls.Add(Me.Label31)
        Me.UltraTabPageControl3.Controls.Add(Me.Label32)
        Me.UltraTabPageControl3.Controls.Add(Me.Label33)
        Me.UltraTabPageControl3.Controls.Add(Me.Label34)
        Me.UltraTabPageControl3.Controls.Add(Me.cboCompanyName)
        Me.UltraTabPageControl3.Controls.Add(Me.cboUnifyNo)
        Me.UltraTabPageControl3.Controls.Add(Me.cboDepartment)
        Me.UltraTabPageControl3.Controls.Add(Me.cboChnTitle)
        Me.UltraTabPageControl3.Controls.Add(Me.cboEngTitle)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(580, 199)
        '
        'butCard
        '
        Me.butCard.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butCard.Location = New System.Drawing.Point(392, 72)
        Me.butCard.Name = "butCard"
        Me.butCard.ShowFocusRect = False
        Me.butCard.ShowOutline = False
        Me.butCard.Size = New System.Drawing.Size(72, 23)
        Me.butCard.TabIndex = 197
        Me.butCard.Text = "編輯名片"
        '
        'lblIndustryName
        '
        Me.lblIndustryName.Location = New System.Drawing.Point(194, 18)
        Me.lblIndustryName.Name = "lblIndustryName"
        Me.lblIndustryName.Size = New System.Drawing.Size(126, 16)
        Me.lblIndustryName.TabIndex = 191
        '
        'txIndustryNo
        '
        Me.txIndustryNo.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txIndustryNo.Location = New System.Drawing.Point(80, 16)
        Me.txIndustryNo.MaxLength = 10
        Me.txIndustryNo.Name = "txIndustryNo"
        Me.txIndustryNo.Size = New System.Drawing.Size(96, 23)
        Me.txIndustryNo.TabIndex = 26
        Me.txIndustryNo.Text = ""
        Me.ToolTip1.SetToolTip(Me.txIndustryNo, "按 F8 開窗")
        '
        'txCompanyEmail
        '
        Me.txCompanyEmail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txCompanyEmail.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCompanyEmail.Location = New System.Drawing.Point(392, 16)
        Me.txCompanyEmail.MaxLength = 100
        Me.txCompanyEmail.Name = "txCompanyEmail"
        Me.txCompanyEmail.Size = New System.Drawing.Size(176, 23)
        Me.txCompanyEmail.TabIndex = 33
        Me.txCompanyEmail.Text = ""
        '
        'txURL
        '
        Me.txURL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txURL.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txURL.Location = New System.Drawing.Point(392, 40)
        Me.txURL.MaxLength = 50
        Me.txURL.Name = "txURL"
        Me.txURL.Size = New System.Drawing.Size(176, 23)
        Me.txURL.TabIndex = 34
        Me.txURL.Text = ""
        '
        'txEngTitle
        '
        Me.txEngTitle.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txEngTitle.Location = New System.Drawing.Point(80, 160)
        Me.txEngTitle.MaxLength = 20
        Me.txEngTitle.Name = "txEngTitle"
        Me.txEngTitle.Size = New System.Drawing.Size(224, 23)
        Me.txEngTitle.TabIndex = 32
        Me.txEngTitle.Text = ""
        '
        'txChnTitle
        '
        Me.txChnTitle.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txChnTitle.Location = New System.Drawing.Point(80, 136)
        Me.txChnTitle.MaxLength = 20
        Me.txChnTitle.Name = "txChnTitle"
        Me.txChnTitle.Size = New System.Drawing.Size(224, 23)
        Me.txChnTitle.TabIndex = 31
        Me.txChnTitle.Text = ""
        '
        'txBossName
        '
        Me.txBossName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txBossName.Location = New System.Drawing.Point(80, 112)
        Me.txBossName.MaxLength = 10
        Me.txBossName.Name = "txBossName"
        Me.txBossName.Size = New System.Drawing.Size(240, 23)
        Me.txBossName.TabIndex = 30
        Me.txBossName.Text = ""
        '
        'txDepartment
        '
        Me.txDepartment.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txDepartment.Location = New System.Drawing.Point(80, 88)
        Me.txDepartment.MaxLength = 10
        Me.txDepartment.Name = "txDepartment"
        Me.txDepartment.Size = New System.Drawing.Size(224, 23)
        Me.txDepartment.TabIndex = 29
        Me.txDepartment.Text = ""
        '
        'txUnifyNo
        '
        Me.txUnifyNo.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txUnifyNo.Location = New System.Drawing.Point(80, 64)
        Me.txUnifyNo.MaxLength = 8
        Me.txUnifyNo.Name = "txUnifyNo"
        Me.txUnifyNo.Size = New System.Drawing.Size(96, 23)
        Me.txUnifyNo.TabIndex = 28
        Me.txUnifyNo.Text = ""
        '
        'txCompanyName
        '
        Me.txCompanyName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCompanyName.Location = New System.Drawing.Point(80, 40)
        Me.txCompanyName.MaxLength = 50
        Me.txCompanyName.Name = "txCompanyName"
        Me.txCompanyName.Size = New System.Drawing.Size(224, 23)
        Me.txCompanyName.TabIndex = 27
        Me.txCompanyName.Text = ""
        '
        'cboIndustryNo
        '
        Me.cboIndustryNo.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboIndustryNo.Location = New System.Drawing.Point(80, 16)
        Me.cboIndustryNo.Name = "cboIndustryNo"
        Me.cboIndustryNo.Size = New System.Drawing.Size(112, 23)
        Me.cboIndustryNo.TabIndex = 174
        Me.cboIndustryNo.TabStop = False
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label35.Location = New System.Drawing.Point(16, 160)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(64, 24)
        Me.Label35.TabIndex = 160
        Me.Label35.Text = "英文職稱"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 112)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 25)
        Me.Label27.TabIndex = 159
        Me.Label27.Text = "主管名稱"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label28.Location = New System.Drawing.Point(16, 136)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 24)
        Me.Label28.TabIndex = 158
        Me.Label28.Text = "中文職稱"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label29.Location = New System.Drawing.Point(16, 88)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 24)
        Me.Label29.TabIndex = 157
        Me.Label29.Text = "部門名稱"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label30.Location = New System.Drawing.Point(328, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 24)
        Me.Label30.TabIndex = 156
        Me.Label30.Text = "公司Email"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label31.Location = New System.Drawing.Point(16, 64)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(64, 25)
        Me.Label31.TabIndex = 155
        Me.Label31.Text = "公司統編"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label32.Location = New System.Drawing.Point(328, 40)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(64, 24)
        Me.Label32.TabIndex = 154
        Me.Label32.Text = "公司網頁"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label33.Location = New System.Drawing.Point(16, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(64, 25)
        Me.Label33.TabIndex = 153
        Me.Label33.Text = "公司名稱"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 24)
        Me.Label34.TabIndex = 152
        Me.Label34.Text = "所屬行業"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboCompanyName
        '
        Me.cboCompanyName.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboCompanyName.Location = New System.Drawing.Point(80, 40)
        Me.cboCompanyName.Name = "cboCompanyName"
        Me.cboCompanyName.Size = New System.Drawing.Size(240, 23)
        Me.cboCompanyName.TabIndex = 192
        Me.cboCompanyName.TabStop = False
        '
        'cboUnifyNo
        '
        Me.cboUnifyNo.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboUnifyNo.Location = New System.Drawing.Point(80, 64)
        Me.cboUnifyNo.Name = "cboUnifyNo"
        Me.cboUnifyNo.Size = New System.Drawing.Size(112, 23)
        Me.cboUnifyNo.TabIndex = 193
        Me.cboUnifyNo.TabStop = False
        '
        'cboDepartment
        '
        Me.cboDepartment.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboDepartment.Location = New System.Drawing.Point(80, 88)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(240, 23)
        Me.cboDepartment.TabIndex = 194
        Me.cboDepartment.TabStop = False
        '
        'cboChnTitle
        '
        Me.cboChnTitle.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboChnTitle.Location = New System.Drawing.Point(80, 136)
        Me.cboChnTitle.Name = "cboChnTitle"
        Me.cboChnTitle.Size = New System.Drawing.Size(240, 23)
        Me.cboChnTitle.TabIndex = 195
        Me.cboChnTitle.TabStop = False
        '
        'cboEngTitle
        '
        Me.cboEngTitle.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboEngTitle.Location = New System.Drawing.Point(80, 160)
        Me.cboEngTitle.Name = "cboEngTitle"
        Me.cboEngTitle.Size = New System.Drawing.Size(240, 23)
        Me.cboEngTitle.TabIndex = 196
        Me.cboEngTitle.TabStop = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.Label13)
        Me.UltraTabPageControl2.Controls.Add(Me.txFax)
        Me.UltraTabPageControl2.Controls.Add(Me.butCopy1)
        Me.UltraTabPageControl2.Controls.Add(Me.txYahoo)
        Me.UltraTabPageControl2.Controls.Add(Me.txMSN)
        Me.UltraTabPageControl2.Controls.Add(Me.txICQ)
        Me.UltraTabPageControl2.Controls.Add(Me.txEmail)
        Me.UltraTabPageControl2.Controls.Add(Me.txIM)
        Me.UltraTabPageControl2.Controls.Add(Me.txNightTel)
        Me.UltraTabPageControl2.Controls.Add(Me.txDayTel)
        Me.UltraTabPageControl2.Controls.Add(Me.txCompanyTel)
        Me.UltraTabPageControl2.Controls.Add(Me.txCompanyAddress)
        Me.UltraTabPageControl2.Controls.Add(Me.txHomeAddress)
        Me.UltraTabPageControl2.Controls.Add(Me.txConnAddress)
        Me.UltraTabPageControl2.Controls.Add(Me.Label38)
        Me.UltraTabPageControl2.Controls.Add(Me.Label44)
        Me.UltraTabPageControl2.Controls.Add(Me.Label45)
        Me.UltraTabPageControl2.Controls.Add(Me.Label46)
        Me.UltraTabPageControl2.Controls.Add(Me.txPost3)
        Me.UltraTabPageControl2.Controls.Add(Me.txPost2)
        Me.UltraTabPageControl2.Controls.Add(Me.txPost1)
        Me.UltraTabPageControl2.Controls.Add(Me.Label36)
        Me.UltraTabPageControl2.Controls.Add(Me.Label37)
        Me.UltraTabPageControl2.Controls.Add(Me.Label39)
        Me.UltraTabPageControl2.Controls.Add(Me.Label40)
        Me.UltraTabPageControl2.Controls.Add(Me.Label41)
        Me.UltraTabPageControl2.Controls.Add(Me.Label42)
        Me.UltraTabPageControl2.Controls.Add(Me.Label43)
        Me.UltraTabPageControl2.Controls.Add(Me.Label10)
        Me.UltraTabPageControl2.Controls.Add(Me.cboMasterEmail)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(2, 21)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(580, 199)
        '
        'butCopy1
        '
        Me.butCopy1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCopy1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butCopy1.Location = New System.Drawing.Point(528, 40)
        Me.butCopy1.Name = "butCopy1"
        Me.butCopy1.ShowFocusRect = False
        Me.butCopy1.ShowOutline = False
        Me.butCopy1.Size = New System.Drawing.Size(40, 23)
        Me.butCopy1.TabIndex = 182
        Me.butCopy1.Text = "同上"
        '
        'txYahoo
        '
        Me.txYahoo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txYahoo.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txYahoo.Location = New System.Drawing.Point(384, 160)
        Me.txYahoo.MaxLength = 100
        Me.txYahoo.Name = "txYahoo"
        Me.txYahoo.Size = New System.Drawing.Size(184, 23)
        Me.txYahoo.TabIndex = 50
        Me.txYahoo.Text = ""
        '
        'txMSN
        '
        Me.txMSN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txMSN.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txMSN.Location = New System.Drawing.Point(384, 136)
        Me.txMSN.MaxLength = 100
        Me.txMSN.Name = "txMSN"
        Me.txMSN.Size = New System.Drawing.Size(184, 23)
        Me.txMSN.TabIndex = 49
        Me.txMSN.Text = ""
        '
        'txICQ
        '
        Me.txICQ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txICQ.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txICQ.Location = New System.Drawing.Point(384, 112)
        Me.txICQ.MaxLength = 100
        Me.txICQ.Name = "txICQ"
        Me.txICQ.Size = New System.Drawing.Size(184, 23)
        Me.txICQ.TabIndex = 48
        Me.txICQ.Text = ""
        '
        'txEmail
        '
        Me.txEmail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txEmail.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txEmail.Location = New System.Drawing.Point(384, 88)
        Me.txEmail.MaxLength = 100
        Me.txEmail.Name = "txEmail"
        Me.txEmail.Size = New System.Drawing.Size(184, 23)
        Me.txEmail.TabIndex = 47
        Me.txEmail.Text = ""
        '
        'txIM
        '
        Me.txIM.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txIM.Location = New System.Drawing.Point(248, 112)
        Me.txIM.MaxLength = 100
        Me.txIM.Name = "txIM"
        Me.txIM.Size = New System.Drawing.Size(88, 23)
        Me.txIM.TabIndex = 46
        Me.txIM.Text = ""
        '
        'txNightTel
        '
        Me.txNightTel.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txNightTel.Location = New System.Drawing.Point(80, 136)
        Me.txNightTel.MaxLength = 20
        Me.txNightTel.Name = "txNightTel"
        Me.txNightTel.Size = New System.Drawing.Size(112, 23)
        Me.txNightTel.TabIndex = 43
        Me.txNightTel.Text = ""
        '
        'txDayTel
        '
        Me.txDayTel.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txDayTel.Location = New System.Drawing.Point(80, 112)
        Me.txDayTel.MaxLength = 20
        Me.txDayTel.Name = "txDayTel"
        Me.txDayTel.Size = New System.Drawing.Size(112, 23)
        Me.txDayTel.TabIndex = 42
        Me.txDayTel.Text = ""
        '
        'txCompanyTel
        '
        Me.txCompanyTel.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCompanyTel.Location = New System.Drawing.Point(80, 88)
        Me.txCompanyTel.MaxLength = 20
        Me.txCompanyTel.Name = "txCompanyTel"
        Me.txCompanyTel.Size = New System.Drawing.Size(112, 23)
        Me.txCompanyTel.TabIndex = 41
        Me.txCompanyTel.Text = ""
        '
        'txCompanyAddress
        '
        Me.txCompanyAddress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txCompanyAddress.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCompanyAddress.Location = New System.Drawing.Point(136, 64)
        Me.txCompanyAddress.MaxLength = 50
        Me.txCompanyAddress.Name = "txCompanyAddress"
        Me.txCompanyAddress.Size = New System.Drawing.Size(432, 23)
        Me.txCompanyAddress.TabIndex = 40
        Me.txCompanyAddress.Text = ""
        '
        'txHomeAddress
        '
        Me.txHomeAddress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txHomeAddress.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txHomeAddress.Location = New System.Drawing.Point(136, 40)
        Me.txHomeAddress.MaxLength = 50
        Me.txHomeAddress.Name = "txHomeAddress"
        Me.txHomeAddress.Size = New System.Drawing.Size(392, 23)
        Me.txHomeAddress.TabIndex = 38
        Me.txHomeAddress.Text = ""
        '
        'txConnAddress
        '
        Me.txConnAddress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txConnAddress.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txConnAddress.Location = New System.Drawing.Point(136, 16)
        Me.txConnAddress.MaxLength = 50
        Me.txConnAddress.Name = "txConnAddress"
        Me.txConnAddress.Size = New System.Drawing.Size(432, 23)
        Me.txConnAddress.TabIndex = 36
        Me.txConnAddress.Text = ""
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label38.Location = New System.Drawing.Point(344, 160)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 24)
        Me.Label38.TabIndex = 175
        Me.Label38.Text = "Yahoo"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label44.Location = New System.Drawing.Point(344, 136)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 25)
        Me.Label44.TabIndex = 174
        Me.Label44.Text = "MSN"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label45.Location = New System.Drawing.Point(344, 112)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 25)
        Me.Label45.TabIndex = 173
        Me.Label45.Text = "ICQ"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label46.Location = New System.Drawing.Point(344, 88)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 24)
        Me.Label46.TabIndex = 172
        Me.Label46.Text = "Email"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txPost3
        '
        Me.txPost3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txPost3.Location = New System.Drawing.Point(80, 64)
        Me.txPost3.MaxLength = 10
        Me.txPost3.Name = "txPost3"
        Me.txPost3.Size = New System.Drawing.Size(56, 23)
        Me.txPost3.TabIndex = 39
        Me.txPost3.Text = ""
        '
        'txPost2
        '
        Me.txPost2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txPost2.Location = New System.Drawing.Point(80, 40)
        Me.txPost2.MaxLength = 10
        Me.txPost2.Name = "txPost2"
        Me.txPost2.Size = New System.Drawing.Size(56, 23)
        Me.txPost2.TabIndex = 37
        Me.txPost2.Text = ""
        '
        'txPost1
        '
        Me.txPost1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txPost1.Location = New System.Drawing.Point(80, 16)
        Me.txPost1.MaxLength = 10
        Me.txPost1.Name = "txPost1"
        Me.txPost1.Size = New System.Drawing.Size(56, 23)
        Me.txPost1.TabIndex = 35
        Me.txPost1.Text = ""
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label36.Location = New System.Drawing.Point(16, 88)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 24)
        Me.Label36.TabIndex = 168
        Me.Label36.Text = "公司電話"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label37.Location = New System.Drawing.Point(192, 112)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(24, 25)
        Me.Label37.TabIndex = 167
        Me.Label37.Text = "IM"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label39.Location = New System.Drawing.Point(16, 112)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(64, 24)
        Me.Label39.TabIndex = 165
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
        Me.Label40.TabIndex = 164
        Me.Label40.Text = "公司地址"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label41.Location = New System.Drawing.Point(16, 160)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(64, 24)
        Me.Label41.TabIndex = 163
        Me.Label41.Text = "傳真"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label42.Location = New System.Drawing.Point(16, 40)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(64, 25)
        Me.Label42.TabIndex = 162
        Me.Label42.Text = "戶籍地址"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label43.Location = New System.Drawing.Point(16, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(64, 24)
        Me.Label43.TabIndex = 161
        Me.Label43.Text = "通訊地址"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label10.Location = New System.Drawing.Point(192, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 24)
        Me.Label10.TabIndex = 149
        Me.Label10.Text = "主 Email"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboMasterEmail
        '
        Me.cboMasterEmail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMasterEmail.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboMasterEmail.Items.AddRange(New Object() {"Email", "ICQ", "MSN", "Yahoo", "公司Email"})
        Me.cboMasterEmail.Location = New System.Drawing.Point(248, 88)
        Me.cboMasterEmail.Name = "cboMasterEmail"
        Me.cboMasterEmail.Size = New System.Drawing.Size(88, 21)
        Me.cboMasterEmail.TabIndex = 45
        Me.cboMasterEmail.TabStop = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.DataGrid2)
        Me.UltraTabPageControl4.Controls.Add(Me.butFamily)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(580, 199)
        '
        'DataGrid2
        '
        Me.DataGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid2.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGrid2.CaptionText = "親友資料一覽表"
        Me.DataGrid2.DataMember = ""
        Me.DataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid2.Location = New System.Drawing.Point(16, 40)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.DataGrid2.Size = New System.Drawing.Size(552, 148)
        Me.DataGrid2.TabIndex = 141
        Me.DataGrid2.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.DataGrid2
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dKinName, Me.dRelation, Me.dInterest, Me.dBirthday, Me.dCompanyName, Me.dTel, Me.dNotes})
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
        'dCompanyName
        '
        Me.dCompanyName.Format = ""
        Me.dCompanyName.FormatInfo = Nothing
        Me.dCompanyName.HeaderText = "公司名稱"
        Me.dCompanyName.MappingName = "CompanyName"
        Me.dCompanyName.Width = 70
        '
        'dTel
        '
        Me.dTel.Format = ""
        Me.dTel.FormatInfo = Nothing
        Me.dTel.HeaderText = "電話"
        Me.dTel.MappingName = "Tel"
        Me.dTel.Width = 110
        '
        'dNotes
        '
        Me.dNotes.Format = ""
        Me.dNotes.FormatInfo = Nothing
        Me.dNotes.HeaderText = "備註"
        Me.dNotes.MappingName = "Notes"
        Me.dNotes.Width = 65
        '
        'butFamily
        '
        Me.butFamily.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butFamily.Location = New System.Drawing.Point(16, 8)
        Me.butFamily.Name = "butFamily"
        Me.butFamily.ShowFocusRect = False
        Me.butFamily.ShowOutline = False
        Me.butFamily.Size = New System.Drawing.Size(96, 23)
        Me.butFamily.TabIndex = 140
        Me.butFamily.Text = "編輯親友資料"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.butExperience)
        Me.UltraTabPageControl5.Controls.Add(Me.butEdu)
        Me.UltraTabPageControl5.Controls.Add(Me.DataGrid3)
        Me.UltraTabPageControl5.Controls.Add(Me.DataGrid1)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(580, 199)
        '
        'butExperience
        '
        Me.butExperience.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butExperience.Location = New System.Drawing.Point(104, 8)
        Me.butExperience.Name = "butExperience"
        Me.butExperience.ShowFocusRect = False
        Me.butExperience.ShowOutline = False
        Me.butExperience.Size = New System.Drawing.Size(80, 23)
        Me.butExperience.TabIndex = 142
        Me.butExperience.Text = "編輯經歷"
        '
        'butEdu
        '
        Me.butEdu.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butEdu.Location = New System.Drawing.Point(16, 8)
        Me.butEdu.Name = "butEdu"
        Me.butEdu.ShowFocusRect = False
        Me.butEdu.ShowOutline = False
        Me.butEdu.Size = New System.Drawing.Size(80, 23)
        Me.butEdu.TabIndex = 141
        Me.butEdu.Text = "編輯學歷"
        '
        'DataGrid3
        '
        Me.DataGrid3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid3.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGrid3.CaptionText = "經歷"
        Me.DataGrid3.DataMember = ""
        Me.DataGrid3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid3.Location = New System.Drawing.Point(16, 136)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ReadOnly = True
        Me.DataGrid3.Size = New System.Drawing.Size(552, 52)
        Me.DataGrid3.TabIndex = 139
        Me.DataGrid3.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle2})
        '
        'DataGridTableStyle2
        '
        Me.DataGridTableStyle2.DataGrid = Me.DataGrid3
        Me.DataGridTableStyle2.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dBegDate, Me.dEndDate, Me.dContent, Me.dNotes2})
        Me.DataGridTableStyle2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle2.MappingName = "QCF303"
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
        'dNotes2
        '
        Me.dNotes2.Format = ""
        Me.dNotes2.FormatInfo = Nothing
        Me.dNotes2.HeaderText = "備註"
        Me.dNotes2.MappingName = "Notes"
        Me.dNotes2.Width = 150
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGrid1.CaptionText = "學歷"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(16, 40)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(552, 96)
        Me.DataGrid1.TabIndex = 138
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle3})
        '
        'DataGridTableStyle3
        '
        Me.DataGridTableStyle3.DataGrid = Me.DataGrid1
        Me.DataGridTableStyle3.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dEduName, Me.dSchool, Me.dColDepartment, Me.dNotes3})
        Me.DataGridTableStyle3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle3.MappingName = "QCF305"
        '
        'dEduName
        '
        Me.dEduName.Format = ""
        Me.dEduName.FormatInfo = Nothing
        Me.dEduName.HeaderText = "學歷"
        Me.dEduName.MappingName = "EduName"
        Me.dEduName.Width = 80
        '
        'dSchool
        '
        Me.dSchool.Format = ""
        Me.dSchool.FormatInfo = Nothing
        Me.dSchool.HeaderText = "學校名稱"
        Me.dSchool.MappingName = "School"
        Me.dSchool.Width = 200
        '
        'dColDepartment
        '
        Me.dColDepartment.Format = ""
        Me.dColDepartment.FormatInfo = Nothing
        Me.dColDepartment.HeaderText = "科系"
        Me.dColDepartment.MappingName = "ColDepartment"
        Me.dColDepartment.Width = 150
        '
        'dNotes3
        '
        Me.dNotes3.Format = ""
        Me.dNotes3.FormatInfo = Nothing
        Me.dNotes3.HeaderText = "備註"
        Me.dNotes3.MappingName = "Notes"
        Me.dNotes3.Width = 120
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.butRelationShip)
        Me.UltraTabPageControl6.Controls.Add(Me.DataGrid4)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(580, 199)
        '
        'butRelationShip
        '
        Me.butRelationShip.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butRelationShip.Location = New System.Drawing.Point(16, 8)
        Me.butRelationShip.Name = "butRelationShip"
        Me.butRelationShip.ShowFocusRect = False
        Me.butRelationShip.ShowOutline = False
        Me.butRelationShip.Size = New System.Drawing.Size(104, 23)
        Me.butRelationShip.TabIndex = 143
        Me.butRelationShip.Text = "編輯人員關係"
        '
        'DataGrid4
        '
        Me.DataGrid4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid4.BackgroundColor = System.Drawing.Color.LightGray
        Me.DataGrid4.CaptionText = "人員關係一覽表"
        Me.DataGrid4.DataMember = ""
        Me.DataGrid4.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid4.Location = New System.Drawing.Point(16, 40)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.Size = New System.Drawing.Size(552, 148)
        Me.DataGrid4.TabIndex = 140
        Me.DataGrid4.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle4})
        '
        'DataGridTableStyle4
        '
        Me.DataGridTableStyle4.DataGrid = Me.DataGrid4
        Me.DataGridTableStyle4.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.dPID, Me.dChnName, Me.dRelationName, Me.dNotes4})
        Me.DataGridTableStyle4.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle4.MappingName = "QCF304"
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
        'dNotes4
        '
        Me.dNotes4.Format = ""
        Me.dNotes4.FormatInfo = Nothing
        Me.dNotes4.HeaderText = "備註"
        Me.dNotes4.MappingName = "Notes"
        Me.dNotes4.Width = 150
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.txDescriptions)
        Me.UltraTabPageControl7.Controls.Add(Me.txNotes)
        Me.UltraTabPageControl7.Controls.Add(Me.txCreateDate)
        Me.UltraTabPageControl7.Controls.Add(Me.txEditDate)
        Me.UltraTabPageControl7.Controls.Add(Me.txLastVisitDate)
        Me.UltraTabPageControl7.Controls.Add(Me.txVisitCycle)
        Me.UltraTabPageControl7.Controls.Add(Me.txImportantDate)
        Me.UltraTabPageControl7.Controls.Add(Me.dtImportantDate)
        Me.UltraTabPageControl7.Controls.Add(Me.txMariageDate)
        Me.UltraTabPageControl7.Controls.Add(Me.Label58)
        Me.UltraTabPageControl7.Controls.Add(Me.Label51)
        Me.UltraTabPageControl7.Controls.Add(Me.Label56)
        Me.UltraTabPageControl7.Controls.Add(Me.Label57)
        Me.UltraTabPageControl7.Controls.Add(Me.Label49)
        Me.UltraTabPageControl7.Controls.Add(Me.Label50)
        Me.UltraTabPageControl7.Controls.Add(Me.Label53)
        Me.UltraTabPageControl7.Controls.Add(Me.Label54)
        Me.UltraTabPageControl7.Controls.Add(Me.dtMariageDate)
        Me.UltraTabPageControl7.Controls.Add(Me.chkRImportantDate)
        Me.UltraTabPageControl7.Controls.Add(Me.chkRMarriageDate)
        Me.UltraTabPageControl7.Controls.Add(Me.chkRBirthday)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(580, 199)
        '
        'txDescriptions
        '
        Me.txDescriptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txDescriptions.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txDescriptions.Location = New System.Drawing.Point(96, 96)
        Me.txDescriptions.MaxLength = 200
        Me.txDescriptions.Multiline = True
        Me.txDescriptions.Name = "txDescriptions"
        Me.txDescriptions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txDescriptions.Size = New System.Drawing.Size(472, 72)
        Me.txDescriptions.TabIndex = 57
        Me.txDescriptions.Text = ""
        '
        'txNotes
        '
        Me.txNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txNotes.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txNotes.Location = New System.Drawing.Point(96, 168)
        Me.txNotes.MaxLength = 100
        Me.txNotes.Name = "txNotes"
        Me.txNotes.Size = New System.Drawing.Size(472, 23)
        Me.txNotes.TabIndex = 58
        Me.txNotes.Text = ""
        '
        'txCreateDate
        '
        Me.txCreateDate.Enabled = False
        Me.txCreateDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCreateDate.Location = New System.Drawing.Point(464, 16)
        Me.txCreateDate.MaxLength = 10
        Me.txCreateDate.Name = "txCreateDate"
        Me.txCreateDate.Size = New System.Drawing.Size(104, 23)
        Me.txCreateDate.TabIndex = 184
        Me.txCreateDate.Text = ""
        '
        'txEditDate
        '
        Me.txEditDate.Enabled = False
        Me.txEditDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txEditDate.Location = New System.Drawing.Point(464, 40)
        Me.txEditDate.MaxLength = 10
        Me.txEditDate.Name = "txEditDate"
        Me.txEditDate.Size = New System.Drawing.Size(104, 23)
        Me.txEditDate.TabIndex = 183
        Me.txEditDate.Text = ""
        '
        'txLastVisitDate
        '
        Me.txLastVisitDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txLastVisitDate.Location = New System.Drawing.Point(296, 40)
        Me.txLastVisitDate.MaxLength = 10
        Me.txLastVisitDate.Name = "txLastVisitDate"
        Me.txLastVisitDate.Size = New System.Drawing.Size(96, 23)
        Me.txLastVisitDate.TabIndex = 53
        Me.txLastVisitDate.Text = ""
        Me.ToolTip1.SetToolTip(Me.txLastVisitDate, "系統由人際拜訪日期填入")
        '
        'txVisitCycle
        '
        Me.txVisitCycle.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txVisitCycle.Location = New System.Drawing.Point(96, 40)
        Me.txVisitCycle.MaxLength = 10
        Me.txVisitCycle.Name = "txVisitCycle"
        Me.txVisitCycle.Size = New System.Drawing.Size(112, 23)
        Me.txVisitCycle.TabIndex = 52
        Me.txVisitCycle.Text = ""
        Me.txVisitCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txImportantDate
        '
        Me.txImportantDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txImportantDate.Location = New System.Drawing.Point(296, 16)
        Me.txImportantDate.MaxLength = 10
        Me.txImportantDate.Name = "txImportantDate"
        Me.txImportantDate.Size = New System.Drawing.Size(80, 23)
        Me.txImportantDate.TabIndex = 51
        Me.txImportantDate.Text = ""
        '
        'dtImportantDate
        '
        Me.dtImportantDate.CustomFormat = "yyyy/MM/dd"
        Me.dtImportantDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.dtImportantDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtImportantDate.Location = New System.Drawing.Point(296, 16)
        Me.dtImportantDate.Name = "dtImportantDate"
        Me.dtImportantDate.Size = New System.Drawing.Size(96, 23)
        Me.dtImportantDate.TabIndex = 175
        Me.dtImportantDate.TabStop = False
        '
        'txMariageDate
        '
        Me.txMariageDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txMariageDate.Location = New System.Drawing.Point(96, 16)
        Me.txMariageDate.MaxLength = 10
        Me.txMariageDate.Name = "txMariageDate"
        Me.txMariageDate.Size = New System.Drawing.Size(96, 23)
        Me.txMariageDate.TabIndex = 50
        Me.txMariageDate.Text = ""
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label58.Location = New System.Drawing.Point(400, 40)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(80, 25)
        Me.Label58.TabIndex = 165
        Me.Label58.Text = "修改日期"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label51.Location = New System.Drawing.Point(400, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(80, 25)
        Me.Label51.TabIndex = 164
        Me.Label51.Text = "建檔日期"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label56.Location = New System.Drawing.Point(16, 168)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(56, 24)
        Me.Label56.TabIndex = 163
        Me.Label56.Text = "備註"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label57.Location = New System.Drawing.Point(16, 96)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(80, 24)
        Me.Label57.TabIndex = 162
        Me.Label57.Text = "注意事項"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label49.Location = New System.Drawing.Point(216, 40)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(80, 24)
        Me.Label49.TabIndex = 157
        Me.Label49.Text = "上次拜訪日"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label50.Location = New System.Drawing.Point(16, 40)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(80, 24)
        Me.Label50.TabIndex = 156
        Me.Label50.Text = "拜訪週期"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label53.Location = New System.Drawing.Point(216, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(80, 25)
        Me.Label53.TabIndex = 153
        Me.Label53.Text = "特殊紀念日"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label54.Location = New System.Drawing.Point(16, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 24)
        Me.Label54.TabIndex = 152
        Me.Label54.Text = "結婚紀念日"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtMariageDate
        '
        Me.dtMariageDate.CustomFormat = "yyyy/MM/dd"
        Me.dtMariageDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.dtMariageDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtMariageDate.Location = New System.Drawing.Point(96, 16)
        Me.dtMariageDate.Name = "dtMariageDate"
        Me.dtMariageDate.Size = New System.Drawing.Size(112, 23)
        Me.dtMariageDate.TabIndex = 173
        Me.dtMariageDate.TabStop = False
        '
        'chkRImportantDate
        '
        Me.chkRImportantDate.FlatMode = True
        Me.chkRImportantDate.Location = New System.Drawing.Point(400, 72)
        Me.chkRImportantDate.Name = "chkRImportantDate"
        Me.chkRImportantDate.Size = New System.Drawing.Size(152, 24)
        Me.chkRImportantDate.TabIndex = 187
        Me.chkRImportantDate.Text = "人員特殊紀念日提醒"
        '
        'chkRMarriageDate
        '
        Me.chkRMarriageDate.FlatMode = True
        Me.chkRMarriageDate.Location = New System.Drawing.Point(216, 72)
        Me.chkRMarriageDate.Name = "chkRMarriageDate"
        Me.chkRMarriageDate.Size = New System.Drawing.Size(176, 24)
        Me.chkRMarriageDate.TabIndex = 186
        Me.chkRMarriageDate.Text = "人員結婚紀念日提醒"
        '
        'chkRBirthday
        '
        Me.chkRBirthday.FlatMode = True
        Me.chkRBirthday.Location = New System.Drawing.Point(96, 72)
        Me.chkRBirthday.Name = "chkRBirthday"
        Me.chkRBirthday.Size = New System.Drawing.Size(112, 24)
        Me.chkRBirthday.TabIndex = 185
        Me.chkRBirthday.Text = "人員生日提醒"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.butQCF272)
        Me.GroupBox1.Controls.Add(Me.butQCF262)
        Me.GroupBox1.Controls.Add(Me.butQCF241B)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 104)
        Me.GroupBox1.TabIndex = 189
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "互動資訊"
        '
        'butQCF272
        '
        Me.butQCF272.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butQCF272.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butQCF272.Location = New System.Drawing.Point(24, 48)
        Me.butQCF272.Name = "butQCF272"
        Me.butQCF272.ShowFocusRect = False
        Me.butQCF272.ShowOutline = False
        Me.butQCF272.Size = New System.Drawing.Size(104, 23)
        Me.butQCF272.TabIndex = 190
        Me.butQCF272.TabStop = False
        Me.butQCF272.Text = "禮金往來"
        '
        'butQCF262
        '
        Me.butQCF262.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butQCF262.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butQCF262.Location = New System.Drawing.Point(24, 72)
        Me.butQCF262.Name = "butQCF262"
        Me.butQCF262.ShowFocusRect = False
        Me.butQCF262.ShowOutline = False
        Me.butQCF262.Size = New System.Drawing.Size(104, 23)
        Me.butQCF262.TabIndex = 189
        Me.butQCF262.TabStop = False
        Me.butQCF262.Text = "婚喪禮儀往來"
        '
        'butQCF241B
        '
        Me.butQCF241B.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butQCF241B.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butQCF241B.Location = New System.Drawing.Point(24, 24)
        Me.butQCF241B.Name = "butQCF241B"
        Me.butQCF241B.ShowFocusRect = False
        Me.butQCF241B.ShowOutline = False
        Me.butQCF241B.Size = New System.Drawing.Size(104, 23)
        Me.butQCF241B.TabIndex = 188
        Me.butQCF241B.TabStop = False
        Me.butQCF241B.Text = "拜訪紀錄"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 25)
        Me.Label5.TabIndex = 136
        Me.Label5.Text = "中文名字"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txPersonID
        '
        Me.txPersonID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txPersonID.Location = New System.Drawing.Point(80, 24)
        Me.txPersonID.MaxLength = 10
        Me.txPersonID.Name = "txPersonID"
        Me.txPersonID.Size = New System.Drawing.Size(80, 23)
        Me.txPersonID.TabIndex = 0
        Me.txPersonID.Text = ""
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(16, 24)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 135
        Me.lbCustomerID.Text = "人員編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txChnName
        '
        Me.txChnName.AcceptsReturn = True
        Me.txChnName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txChnName.Location = New System.Drawing.Point(80, 48)
        Me.txChnName.MaxLength = 10
        Me.txChnName.Name = "txChnName"
        Me.txChnName.Size = New System.Drawing.Size(128, 23)
        Me.txChnName.TabIndex = 1
        Me.txChnName.Text = ""
        '
        'butFindNo
        '
        Me.butFindNo.Location = New System.Drawing.Point(184, 24)
        Me.butFindNo.Name = "butFindNo"
        Me.butFindNo.Size = New System.Drawing.Size(18, 18)
        Me.butFindNo.TabIndex = 140
        Me.butFindNo.Tooltip = "搜尋號碼"
        '
        'cboID
        '
        Me.cboID.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboID.Location = New System.Drawing.Point(80, 24)
        Me.cboID.Name = "cboID"
        Me.cboID.Size = New System.Drawing.Size(96, 23)
        Me.cboID.TabIndex = 139
        Me.cboID.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 25)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "英文名字"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 24)
        Me.Label3.TabIndex = 141
        Me.Label3.Text = "暱         稱"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(216, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 25)
        Me.Label4.TabIndex = 146
        Me.Label4.Text = "與我關係"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.Location = New System.Drawing.Point(216, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 145
        Me.Label6.Text = "關係小類"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label7.Location = New System.Drawing.Point(216, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 25)
        Me.Label7.TabIndex = 144
        Me.Label7.Text = "關係大類"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 25)
        Me.Label11.TabIndex = 148
        Me.Label11.Text = "行動電話"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label12.Location = New System.Drawing.Point(216, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 24)
        Me.Label12.TabIndex = 147
        Me.Label12.Text = "關係等級"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txEngName
        '
        Me.txEngName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txEngName.Location = New System.Drawing.Point(80, 72)
        Me.txEngName.MaxLength = 100
        Me.txEngName.Name = "txEngName"
        Me.txEngName.Size = New System.Drawing.Size(128, 23)
        Me.txEngName.TabIndex = 2
        Me.txEngName.Text = ""
        '
        'txNickName
        '
        Me.txNickName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txNickName.Location = New System.Drawing.Point(80, 96)
        Me.txNickName.MaxLength = 10
        Me.txNickName.Name = "txNickName"
        Me.txNickName.Size = New System.Drawing.Size(128, 23)
        Me.txNickName.TabIndex = 3
        Me.txNickName.Text = ""
        '
        'ucTab
        '
        Me.ucTab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance1.BackColor2 = System.Drawing.Color.White
        Me.ucTab.Appearance = Appearance1
        Me.ucTab.BackColor = System.Drawing.Color.Transparent
        Me.ucTab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl1)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl2)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl3)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl4)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl5)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl6)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl7)
        Me.ucTab.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ucTab.Location = New System.Drawing.Point(8, 152)
        Me.ucTab.Name = "ucTab"
        Me.ucTab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.ucTab.Size = New System.Drawing.Size(584, 222)
        Me.ucTab.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Me.ucTab.TabIndex = 153
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "基本資料"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "公司資料"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "通訊資料"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "親友資料"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "學經歷"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "人員關係"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "其它"
        Me.ucTab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7})
        Me.ucTab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(580, 199)
        '
        'txLevelNo
        '
        Me.txLevelNo.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txLevelNo.Location = New System.Drawing.Point(280, 96)
        Me.txLevelNo.MaxLength = 10
        Me.txLevelNo.Name = "txLevelNo"
        Me.txLevelNo.Size = New System.Drawing.Size(96, 23)
        Me.txLevelNo.TabIndex = 8
        Me.txLevelNo.Text = ""
        Me.ToolTip1.SetToolTip(Me.txLevelNo, "輸入等級編號，按 F8 開窗")
        '
        'txCategoryNo2
        '
        Me.txCategoryNo2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCategoryNo2.Location = New System.Drawing.Point(280, 72)
        Me.txCategoryNo2.MaxLength = 10
        Me.txCategoryNo2.Name = "txCategoryNo2"
        Me.txCategoryNo2.Size = New System.Drawing.Size(96, 23)
        Me.txCategoryNo2.TabIndex = 7
        Me.txCategoryNo2.Text = ""
        Me.ToolTip1.SetToolTip(Me.txCategoryNo2, "輸入小類編號，按 F8 開窗")
        '
        'txCategoryNo1
        '
        Me.txCategoryNo1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txCategoryNo1.Location = New System.Drawing.Point(280, 48)
        Me.txCategoryNo1.MaxLength = 10
        Me.txCategoryNo1.Name = "txCategoryNo1"
        Me.txCategoryNo1.Size = New System.Drawing.Size(96, 23)
        Me.txCategoryNo1.TabIndex = 6
        Me.txCategoryNo1.Text = ""
        Me.ToolTip1.SetToolTip(Me.txCategoryNo1, "輸入大類編號，按 F8 開窗")
        '
        'txRelationID
        '
        Me.txRelationID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txRelationID.Location = New System.Drawing.Point(280, 24)
        Me.txRelationID.MaxLength = 10
        Me.txRelationID.Name = "txRelationID"
        Me.txRelationID.Size = New System.Drawing.Size(96, 23)
        Me.txRelationID.TabIndex = 5
        Me.txRelationID.Text = ""
        Me.ToolTip1.SetToolTip(Me.txRelationID, "輸入關係編號，按 F8 開窗")
        '
        'Label52
        '
        Me.Label52.Enabled = False
        Me.Label52.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label52.Location = New System.Drawing.Point(280, 120)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(64, 24)
        Me.Label52.TabIndex = 154
        Me.Label52.Text = "日期"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkIsDead
        '
        Me.chkIsDead.FlatMode = True
        Me.chkIsDead.Location = New System.Drawing.Point(216, 120)
        Me.chkIsDead.Name = "chkIsDead"
        Me.chkIsDead.Size = New System.Drawing.Size(64, 24)
        Me.chkIsDead.TabIndex = 161
        Me.chkIsDead.Text = "已往生"
        '
        'txMobile
        '
        Me.txMobile.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txMobile.Location = New System.Drawing.Point(80, 120)
        Me.txMobile.MaxLength = 10
        Me.txMobile.Name = "txMobile"
        Me.txMobile.Size = New System.Drawing.Size(128, 23)
        Me.txMobile.TabIndex = 4
        Me.txMobile.Text = ""
        '
        'cboRelationID
        '
        Me.cboRelationID.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboRelationID.Location = New System.Drawing.Point(280, 24)
        Me.cboRelationID.Name = "cboRelationID"
        Me.cboRelationID.Size = New System.Drawing.Size(112, 23)
        Me.cboRelationID.TabIndex = 164
        Me.cboRelationID.TabStop = False
        '
        'cboCategoryNo1
        '
        Me.cboCategoryNo1.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboCategoryNo1.Location = New System.Drawing.Point(280, 48)
        Me.cboCategoryNo1.Name = "cboCategoryNo1"
        Me.cboCategoryNo1.Size = New System.Drawing.Size(112, 23)
        Me.cboCategoryNo1.TabIndex = 166
        Me.cboCategoryNo1.TabStop = False
        '
        'cboCategoryNo2
        '
        Me.cboCategoryNo2.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboCategoryNo2.Location = New System.Drawing.Point(280, 72)
        Me.cboCategoryNo2.Name = "cboCategoryNo2"
        Me.cboCategoryNo2.Size = New System.Drawing.Size(112, 23)
        Me.cboCategoryNo2.TabIndex = 167
        Me.cboCategoryNo2.TabStop = False
        '
        'cboLevelNo
        '
        Me.cboLevelNo.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboLevelNo.Location = New System.Drawing.Point(280, 96)
        Me.cboLevelNo.Name = "cboLevelNo"
        Me.cboLevelNo.Size = New System.Drawing.Size(112, 23)
        Me.cboLevelNo.TabIndex = 168
        Me.cboLevelNo.TabStop = False
        '
        'txDeadDate
        '
        Me.txDeadDate.Enabled = False
        Me.txDeadDate.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txDeadDate.Location = New System.Drawing.Point(320, 120)
        Me.txDeadDate.MaxLength = 10
        Me.txDeadDate.Name = "txDeadDate"
        Me.txDeadDate.Size = New System.Drawing.Size(72, 23)
        Me.txDeadDate.TabIndex = 170
        Me.txDeadDate.Text = ""
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMain.Controls.Add(Me.butPicture)
        Me.pnlMain.Controls.Add(Me.picPhoto)
        Me.pnlMain.Controls.Add(Me.lblLevelName)
        Me.pnlMain.Controls.Add(Me.lblCategoryName2)
        Me.pnlMain.Controls.Add(Me.lblCategoryName1)
        Me.pnlMain.Controls.Add(Me.lblRelationName)
        Me.pnlMain.Controls.Add(Me.txLevelNo)
        Me.pnlMain.Controls.Add(Me.txCategoryNo2)
        Me.pnlMain.Controls.Add(Me.txCategoryNo1)
        Me.pnlMain.Controls.Add(Me.txRelationID)
        Me.pnlMain.Controls.Add(Me.txNickName)
        Me.pnlMain.Controls.Add(Me.txDeadDate)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.txChnName)
        Me.pnlMain.Controls.Add(Me.txMobile)
        Me.pnlMain.Controls.Add(Me.ucTab)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.cboRelationID)
        Me.pnlMain.Controls.Add(Me.cboCategoryNo1)
        Me.pnlMain.Controls.Add(Me.Label7)
        Me.pnlMain.Controls.Add(Me.Label12)
        Me.pnlMain.Controls.Add(Me.butFindNo)
        Me.pnlMain.Controls.Add(Me.cboLevelNo)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.txPersonID)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.Label11)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.lbCustomerID)
        Me.pnlMain.Controls.Add(Me.cboCategoryNo2)
        Me.pnlMain.Controls.Add(Me.txEngName)
        Me.pnlMain.Controls.Add(Me.chkIsDead)
        Me.pnlMain.Controls.Add(Me.Label52)
        Me.pnlMain.Controls.Add(Me.cboID)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(155, 29)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(605, 402)
        Me.pnlMain.TabIndex = 172
        '
        'butPicture
        '
        Me.butPicture.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.butPicture.Location = New System.Drawing.Point(400, 120)
        Me.butPicture.Name = "butPicture"
        Me.butPicture.ShowFocusRect = False
        Me.butPicture.ShowOutline = False
        Me.butPicture.Size = New System.Drawing.Size(72, 23)
        Me.butPicture.TabIndex = 181
        Me.butPicture.Text = "編輯相片"
        '
        'picPhoto
        '
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPhoto.Location = New System.Drawing.Point(480, 24)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(104, 120)
        Me.picPhoto.TabIndex = 180
        Me.picPhoto.TabStop = False
        '
        'lblLevelName
        '
        Me.lblLevelName.Location = New System.Drawing.Point(392, 104)
        Me.lblLevelName.Name = "lblLevelName"
        Me.lblLevelName.Size = New System.Drawing.Size(88, 16)
        Me.lblLevelName.TabIndex = 179
        '
        'lblCategoryName2
        '
        Me.lblCategoryName2.Location = New System.Drawing.Point(392, 80)
        Me.lblCategoryName2.Name = "lblCategoryName2"
        Me.lblCategoryName2.Size = New System.Drawing.Size(88, 16)
        Me.lblCategoryName2.TabIndex = 178
        '
        'lblCategoryName1
        '
        Me.lblCategoryName1.Location = New System.Drawing.Point(392, 56)
        Me.lblCategoryName1.Name = "lblCategoryName1"
        Me.lblCategoryName1.Size = New System.Drawing.Size(88, 16)
        Me.lblCategoryName1.TabIndex = 177
        '
        'lblRelationName
        '
        Me.lblRelationName.Location = New System.Drawing.Point(392, 32)
        Me.lblRelationName.Name = "lblRelationName"
        Me.lblRelationName.Size = New System.Drawing.Size(88, 16)
        Me.lblRelationName.TabIndex = 176
        '
        'pnlTree
        '
        Me.pnlTree.Controls.Add(Me.ucTree)
        Me.pnlTree.Controls.Add(Me.pnlTreeButton)
        Me.pnlTree.Controls.Add(Me.pnlTree2)
        Me.pnlTree.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTree.Location = New System.Drawing.Point(0, 29)
        Me.pnlTree.Name = "pnlTree"
        Me.pnlTree.Size = New System.Drawing.Size(152, 402)
        Me.pnlTree.TabIndex = 173
        '
        'ucTree
        '
        Me.ucTree.BorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ucTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ucTree.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ucTree.HideSelection = False
        Me.ucTree.ImageList = Me.ImageList1
        Me.ucTree.Location = New System.Drawing.Point(0, 0)
        Me.ucTree.Name = "ucTree"
        UltraTree_Override1.SelectionType = Infragistics.Win.UltraWinTree.SelectType.SingleAutoDrag
        Me.ucTree.Override = UltraTree_Override1
        Me.ucTree.Size = New System.Drawing.Size(152, 266)
        Me.ucTree.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlTreeButton
        '
        Me.pnlTreeButton.Controls.Add(Me.chkOpenTree)
        Me.pnlTreeButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTreeButton.Location = New System.Drawing.Point(0, 266)
        Me.pnlTreeButton.Name = "pnlTreeButton"
        Me.pnlTreeButton.Size = New System.Drawing.Size(152, 24)
        Me.pnlTreeButton.TabIndex = 163
        '
        'chkOpenTree
        '
        Me.chkOpenTree.FlatMode = True
        Me.chkOpenTree.Location = New System.Drawing.Point(8, 0)
        Me.chkOpenTree.Name = "chkOpenTree"
        Me.chkOpenTree.Size = New System.Drawing.Size(104, 24)
        Me.chkOpenTree.TabIndex = 162
        Me.chkOpenTree.Text = "展開樹狀圖"
        '
        'pnlTree2
        '
        Me.pnlTree2.Controls.Add(Me.GroupBox1)
        Me.pnlTree2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTree2.Location = New System.Drawing.Point(0, 290)
        Me.pnlTree2.Name = "pnlTree2"
        Me.pnlTree2.Size = New System.Drawing.Size(152, 112)
        Me.pnlTree2.TabIndex = 164
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(152, 29)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 402)
        Me.Splitter1.TabIndex = 174
        Me.Splitter1.TabStop = False
        '
        'txFax
        '
        Me.txFax.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txFax.Location = New System.Drawing.Point(80, 160)
        Me.txFax.MaxLength = 20
        Me.txFax.Name = "txFax"
        Me.txFax.Size = New System.Drawing.Size(112, 23)
        Me.txFax.TabIndex = 44
        Me.txFax.Text = ""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 136)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 24)
        Me.Label13.TabIndex = 184
        Me.Label13.Text = "夜間電話"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmQCF220
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(760, 453)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pnlTree)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Name = "frmQCF220"
        Me.Text = "人員基本資料"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Controls.SetChildIndex(Me.pnlTree, 0)
        Me.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.Controls.SetChildIndex(Me.pnlMain, 0)
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ucTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ucTab.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlTree.ResumeLayout(False)
        CType(Me.ucTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTreeButton.ResumeLayout(False)
        Me.pnlTree2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
