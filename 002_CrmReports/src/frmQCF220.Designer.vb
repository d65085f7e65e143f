Partial Public Class frmQCF220
    Inherits QCRMBase.frmBase

#Region " Windows 窗体设计器生成的代码 "

    Friend WithEvents cboLevelNo As System.Windows.Forms.ComboBox
    Friend WithEvents txDeadDate As System.Windows.Forms.TextBox
    Friend WithEvents cboFM As System.Windows.Forms.ComboBox
    Friend WithEvents txBirthday As System.Windows.Forms.TextBox
    Friend WithEvents cboConstellation As System.Windows.Forms.ComboBox
    Friend WithEvents txBirthplace As System.Windows.Forms.TextBox
    Friend WithEvents cboBlood As System.Windows.Forms.ComboBox
    Friend WithEvents txIdentidyNo As System.Windows.Forms.TextBox
    Friend WithEvents cboEduNo As System.Windows.Forms.ComboBox
    Friend WithEvents cboMarriage As System.Windows.Forms.ComboBox
    Friend WithEvents txSpouseName As System.Windows.Forms.TextBox
    Friend WithEvents txCha As System.Windows.Forms.TextBox
    Friend WithEvents cboBelieft As System.Windows.Forms.ComboBox
    Friend WithEvents txCorperation As System.Windows.Forms.TextBox
    Friend WithEvents cboEscuage As System.Windows.Forms.ComboBox
    Friend WithEvents cboClan As System.Windows.Forms.ComboBox
    Friend WithEvents txInterest As System.Windows.Forms.TextBox
    Friend WithEvents txSkill As System.Windows.Forms.TextBox
    Friend WithEvents txFond As System.Windows.Forms.TextBox
    Friend WithEvents cboIndustryNo As System.Windows.Forms.ComboBox
    Friend WithEvents txCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txUnifyNo As System.Windows.Forms.TextBox
    Friend WithEvents txDepartment As System.Windows.Forms.TextBox
    Friend WithEvents txBossName As System.Windows.Forms.TextBox
    Friend WithEvents txChnTitle As System.Windows.Forms.TextBox
    Friend WithEvents txEngTitle As System.Windows.Forms.TextBox
    Friend WithEvents txURL As System.Windows.Forms.TextBox
    Friend WithEvents txCompanyEmail As System.Windows.Forms.TextBox
    Friend WithEvents txPost1 As System.Windows.Forms.TextBox
    Friend WithEvents txPost2 As System.Windows.Forms.TextBox
    Friend WithEvents txPost3 As System.Windows.Forms.TextBox
    Friend WithEvents txConnAddress As System.Windows.Forms.TextBox
    Friend WithEvents txHomeAddress As System.Windows.Forms.TextBox
    Friend WithEvents txCompanyAddress As System.Windows.Forms.TextBox
    Friend WithEvents txCompanyTel As System.Windows.Forms.TextBox
    Friend WithEvents txDayTel As System.Windows.Forms.TextBox
    Friend WithEvents txNightTel As System.Windows.Forms.TextBox
    Friend WithEvents txIM As System.Windows.Forms.TextBox
    Friend WithEvents txEmail As System.Windows.Forms.TextBox
    Friend WithEvents txICQ As System.Windows.Forms.TextBox
    Friend WithEvents txMSN As System.Windows.Forms.TextBox
    Friend WithEvents txYahoo As System.Windows.Forms.TextBox
    Friend WithEvents txMariageDate As System.Windows.Forms.TextBox
    Friend WithEvents txVisitCycle As System.Windows.Forms.TextBox
    Friend WithEvents txImportantDate As System.Windows.Forms.TextBox
    Friend WithEvents txLastVisitDate As System.Windows.Forms.TextBox
    Friend WithEvents txEditDate As System.Windows.Forms.TextBox
    Friend WithEvents txCreateDate As System.Windows.Forms.TextBox
    Friend WithEvents pnlTree As System.Windows.Forms.Panel
    Friend WithEvents ucTab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents txNotes As System.Windows.Forms.TextBox
    Friend WithEvents txDescriptions As System.Windows.Forms.TextBox
    Friend WithEvents cboCategoryNo1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboRelationID As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents txRelationID As System.Windows.Forms.TextBox
    Friend WithEvents txCategoryNo1 As System.Windows.Forms.TextBox
    Friend WithEvents txCategoryNo2 As System.Windows.Forms.TextBox
    Friend WithEvents txEduNo As System.Windows.Forms.TextBox
    Friend WithEvents txLevelNo As System.Windows.Forms.TextBox
    Friend WithEvents lblRelationName As System.Windows.Forms.Label
    Friend WithEvents lblCategoryName1 As System.Windows.Forms.Label
    Friend WithEvents lblCategoryName2 As System.Windows.Forms.Label
    Friend WithEvents lblLevelName As System.Windows.Forms.Label
    Friend WithEvents lblEduName As System.Windows.Forms.Label
    Friend WithEvents lblIndustryName As System.Windows.Forms.Label
    Friend WithEvents txIndustryNo As System.Windows.Forms.TextBox
#End Region


End Class
