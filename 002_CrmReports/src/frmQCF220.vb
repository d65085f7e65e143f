' Declares the fields of a Windows form that derives from QCRMBase.frmBase: its designer-made
' controls, among them a tree, four data grids with four table styles, seven tab pages, combo
' boxes, date pickers and check editors, and the private state the form keeps. That state is a
' QCRMDBDAL.QCF220 people object, data sets for the people and for the detail tables QCF221 and
' QCF302 to QCF305, and a report name. The control fields are declared WithEvents, so Handles
' clauses in the class can bind handlers to them.
Imports System.Data.SqlClient
Imports System.Resources
Partial Public Class frmQCF220
    Inherits QCRMBase.frmBase
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' handlers to the new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents chkOpenTree As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    ''' <summary>
    ''' QCF220.GetAuthorization, the people tree query, returns one row per person and related
    ''' person, or one row with a null PID for a person with no QCF304 row. Empty category codes
    ''' come back as NULL, and missing names and FM values come back as '' and 0.
    ''' </summary>
    Friend WithEvents ucTree As Infragistics.Win.UltraWinTree.UltraTree
    ''' <summary>
    ''' A DataGridTableStyle applies only when its MappingName equals the name of the DataTable the
    ''' grid shows. The QCF220 fills name each detail table after its source (QCF302, QCF303,
    ''' QCF304, QCF305), so renaming a table there would leave a grid with default columns.
    ''' </summary>
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    ''' <summary>
    ''' Each DataGridTextBoxColumn shows the bound column whose name equals its MappingName. ChnName
    ''' and RelationName come only from the joins in CreateQCF304, and EduName only from the join in
    ''' CreateQCF305, so a column mapped to one of these names has data only from that query.
    ''' </summary>
    Friend WithEvents dNotes4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents dChnName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dPID As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTableStyle4 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dNotes3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dColDepartment As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents pnlTreeButton As System.Windows.Forms.Panel
    Friend WithEvents dNotes As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents butPicture As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboID As System.Windows.Forms.ComboBox
    Friend WithEvents dSchool As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTableStyle3 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dNotes2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dContent As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dEndDate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dBegDate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridTableStyle2 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents butFindNo As QCRMBase.ucFindNo
    Friend WithEvents cboBirthplace As System.Windows.Forms.ComboBox
    Friend WithEvents cboCompanyName As System.Windows.Forms.ComboBox
    Friend WithEvents butRelationShip As Infragistics.Win.Misc.UltraButton
    Friend WithEvents butExperience As Infragistics.Win.Misc.UltraButton
    Friend WithEvents butEdu As Infragistics.Win.Misc.UltraButton
    Friend WithEvents butFamily As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dTel As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dCompanyName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents cboUnifyNo As System.Windows.Forms.ComboBox
    Friend WithEvents dBirthday As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents cboChnTitle As System.Windows.Forms.ComboBox
    Friend WithEvents dInterest As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dKinName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dRelation As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' A DateTimePicker always holds a date, so its Value alone cannot show that a row's date is
    ''' empty.
    ''' </summary>
    Friend WithEvents dtMariageDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboEngTitle As System.Windows.Forms.ComboBox
    Friend WithEvents txBelieft As System.Windows.Forms.TextBox
    Friend WithEvents txClan As System.Windows.Forms.TextBox
    Friend WithEvents txBlood As System.Windows.Forms.TextBox
    Friend WithEvents dtImportantDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtBirthday As System.Windows.Forms.DateTimePicker
    Friend WithEvents butCard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkRBirthday As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRMarriageDate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkRImportantDate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblConstellation As System.Windows.Forms.Label
    Friend WithEvents butQCF241B As Infragistics.Win.Misc.UltraButton
    Friend WithEvents butQCF262 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dEduName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents cboMasterEmail As System.Windows.Forms.ComboBox
    Friend WithEvents txMobile As System.Windows.Forms.TextBox
    Friend WithEvents txNickName As System.Windows.Forms.TextBox
    Friend WithEvents txEngName As System.Windows.Forms.TextBox
    Friend WithEvents txChnName As System.Windows.Forms.TextBox
    Friend WithEvents txPersonID As System.Windows.Forms.TextBox
    Friend WithEvents butQCF272 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents pnlTree2 As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents butCopy1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txFax As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkIsDead As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboCategoryNo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dRelationName As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lbCustomerID As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGrid
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGrid
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
#End Region
    ''' <summary>
    ''' CreateDataSet reads BegID, EndID, PersonName, CategoryNo1, CategoryNo2, RelationID and
    ''' LevelNo when it is called, so these must be set on this object beforehand; PersonName is
    ''' passed through Criteria.PartOf for a LIKE match. AddNo drops the trailing digits of its
    ''' argument and counts up: given "A12" with A0007, A0012 and AB3 stored, AB3 is skipped because
    ''' its tail is not all digits, which gives A0013. CheckDuplicate returns True when the number
    ''' is still free.
    ''' </summary>
    Private objQCF220 As QCRMDBDAL.QCF220
    ''' <summary>
    ''' CreateDataSet fills table QCF220 ordered by PersonID, plus the distinct-value tables
    ''' Belieft, Clan and Blood and the six code tables QCF100 to QCF150. UpdateMaster saves only
    ''' table QCF220, keyed on PersonID. A deleted person row runs DetailDeletes, which also clears
    ''' the QCF304 rows whose PID names that person.
    ''' </summary>
    Private dsQCF220 As DataSet
    Private objUtility As QCRMDBDAL.Utility
    Private objGetData As QCRMDBDAL.GetData
    ''' <summary>
    ''' Each Create method for a detail table returns a set with one table of that name, holding
    ''' only the given PersonID's rows: QCF302 ordered by KinName, QCF303 by BegDate, QCF304 by PID
    ''' with the related person's ChnName and RelationName, and QCF305 by EduNo with EduName.
    ''' </summary>
    Private dsQCF302, dsQCF303, dsQCF304, dsQCF305 As DataSet
    ''' <summary>
    ''' CreateQCF221 is the only detail fill that returns the typed dsQCF221 rather than a plain
    ''' DataSet, with the given PersonID's rows in its QCF221 table.
    ''' </summary>
    Private dsQCF221 As QCRMDBDAL.dsQCF221
    Private _ReportName As String
End Class
