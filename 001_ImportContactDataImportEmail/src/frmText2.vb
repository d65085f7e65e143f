' Second step of a text-file contact import wizard. On load it reads a delimited text file, using
' the path and delimiter held in SetInfo.List, shows the contents in a preview grid, and fills
' every contact-field combo box with a list of column choices. When the user presses Next,
' BeforeNextCheck turns each combo's selection back into a column number. It will not proceed
' unless PersonID, ChnName and Email are mapped, and it writes every number into SetInfo for
' frmText3. Prior returns to frmText1 without checking or saving anything, and the combos have no
' items until the Load handler has run RetrieveData.
Imports System.Collections
Imports iFreelancer.WinControls
Imports Microsoft.Win32
Imports eDmMaster.DataAccess
Imports System.Data.SqlClient

Public Class frmText2
    Inherits ImportContactData.ImportEmail.frmBase

    ''' <summary>
    ''' Path of the text file. It is copied from SetInfo.List("FilePath") on load and handed to
    ''' TextHelper as its FileName.
    ''' </summary>
    Private _FilePath As String
    ''' <summary>
    ''' Delimiter character given to TextHelper. CChar keeps only the first character of the stored
    ''' QuoteText value.
    ''' </summary>
    Private _QuoteText As Char

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Navigates back by setting ActionForm only, so no mapping is checked and SetInfo keeps
    ''' whatever values it already held.
    ''' </summary>
    Private Sub frmText2_ClickPriorButton(ByVal sender As Object) Handles MyBase.ClickPriorButton
        ActionForm = GetType(frmText1)
    End Sub

    ''' <summary>
    ''' DialogResult None keeps the form open after a failed check. Yes together with ActionForm
    ''' frmText3 moves forward, and by then BeforeNextCheck has already filled SetInfo.
    ''' </summary>
    Private Sub frmText2_ClickNextButton(ByVal sender As Object) Handles MyBase.ClickNextButton
        If BeforeNextCheck() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            ActionForm = GetType(frmText3)
        Else
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub

    ''' <summary>
    ''' Reads every combo's selected label, cuts it down to its column number, checks the three
    ''' required fields, then stores every number as a string in SetInfo. It returns False before
    ''' SetInfo is touched if a required field is still on the placeholder.
    ''' </summary>
    Private Function BeforeNextCheck() As Boolean
        Dim BossName As String = cboBossName.SelectedValue.ToString
        Dim ChnTitle As String = cboChnTitle.SelectedValue.ToString
        Dim EngTitle As String = cboEngTitle.SelectedValue.ToString
        Dim Post1 As String = cboPost1.SelectedValue.ToString
        Dim ConnAddress As String = cboConnAddress.SelectedValue.ToString
        Dim Post2 As String = cboPost2.SelectedValue.ToString
        Dim HomeAddress As String = cboHomeAddress.SelectedValue.ToString
        Dim Post3 As String = cboPost3.SelectedValue.ToString
        Dim CompanyAddress As String = cboCompanyAddress.SelectedValue.ToString
        Dim DayTel As String = cboDayTel.SelectedValue.ToString
        Dim NightTel As String = cboNightTel.SelectedValue.ToString
        Dim CompanyTel As String = cboCompanyTel.SelectedValue.ToString
        Dim Fax As String = cboFax.SelectedValue.ToString
        Dim IM As String = cboIM.SelectedValue.ToString
        Dim Email As String = cboEmail.SelectedValue.ToString
        Dim ICQ As String = cboICQ.SelectedValue.ToString
        Dim MSN As String = cboMSN.SelectedValue.ToString
        Dim Yahoo As String = cboYahoo.SelectedValue.ToString
        Dim PersonID As String = cboPersonID.SelectedValue.ToString

        Dim ChnName As String = cboChnName.SelectedValue.ToString
        Dim EngName As String = cboEngName.SelectedValue.ToString
        Dim NickName As String = cboNickName.SelectedValue.ToString
        Dim Mobile As String = cboMobile.SelectedValue.ToString
        Dim CompanyName As String = cboCompanyName.SelectedValue.ToString
        Dim UnifyNo As String = cboUnifyNo.SelectedValue.ToString
        Dim URL As String = cboURL.SelectedValue.ToString
        Dim CompanyEmail As String = cboCompanyEmail.SelectedValue.ToString
        Dim Department As String = cboDepartment.SelectedValue.ToString

        ' Labels look like "第 12 欄": the number starts at index 2 and the marker sits at index 5,
        ' so Substring(2, 5 - 3) yields "12". The placeholder "第 0 欄" has its marker at index 4
        ' and yields "0". The length idx - 3 relies on exactly one space before the marker, as
        ' RetrieveData builds the labels.
        Dim idx As Integer = Email.IndexOf("欄")
        Email = Email.Substring(2, idx - 3)

        idx = ChnName.IndexOf("欄")
        ChnName = ChnName.Substring(2, idx - 3)

        idx = PersonID.IndexOf("欄")
        PersonID = PersonID.Substring(2, idx - 3)

        ' Only these three fields are parsed before the checks. The checks run in the order
        ' PersonID, ChnName, Email and stop at the first one still set to "0", showing an
        ' information message.
        If PersonID = "0" Then
            MessageBox.Show("請選擇人員編號欄位", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If ChnName = "0" Then
            MessageBox.Show("請選擇中文名字的欄位", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If Email = "0" Then
            MessageBox.Show("請選擇 Email 欄位", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ' The remaining fields are optional, so any field left on the placeholder is stored as
        ' "0".
        idx = EngName.IndexOf("欄")
        EngName = EngName.Substring(2, idx - 3)

        idx = NickName.IndexOf("欄")
        NickName = NickName.Substring(2, idx - 3)

        idx = Mobile.IndexOf("欄")
        Mobile = Mobile.Substring(2, idx - 3)

        idx = CompanyName.IndexOf("欄")
        CompanyName = CompanyName.Substring(2, idx - 3)

        idx = UnifyNo.IndexOf("欄")
        UnifyNo = UnifyNo.Substring(2, idx - 3)

        idx = URL.IndexOf("欄")
        URL = URL.Substring(2, idx - 3)

        idx = CompanyEmail.IndexOf("欄")
        CompanyEmail = CompanyEmail.Substring(2, idx - 3)

        idx = Department.IndexOf("欄")
        Department = Department.Substring(2, idx - 3)

        idx = BossName.IndexOf("欄")
        BossName = BossName.Substring(2, idx - 3)

        idx = ChnTitle.IndexOf("欄")
        ChnTitle = ChnTitle.Substring(2, idx - 3)

        idx = EngTitle.IndexOf("欄")
        EngTitle = EngTitle.Substring(2, idx - 3)

        idx = Post1.IndexOf("欄")
        Post1 = Post1.Substring(2, idx - 3)

        idx = ConnAddress.IndexOf("欄")
        ConnAddress = ConnAddress.Substring(2, idx - 3)

        idx = Post2.IndexOf("欄")
        Post2 = Post2.Substring(2, idx - 3)

        idx = HomeAddress.IndexOf("欄")
        HomeAddress = HomeAddress.Substring(2, idx - 3)

        idx = Post3.IndexOf("欄")
        Post3 = Post3.Substring(2, idx - 3)

        idx = CompanyAddress.IndexOf("欄")
        CompanyAddress = CompanyAddress.Substring(2, idx - 3)

        idx = DayTel.IndexOf("欄")
        DayTel = DayTel.Substring(2, idx - 3)

        idx = NightTel.IndexOf("欄")
        NightTel = NightTel.Substring(2, idx - 3)

        idx = CompanyTel.IndexOf("欄")
        CompanyTel = CompanyTel.Substring(2, idx - 3)

        idx = Fax.IndexOf("欄")
        Fax = Fax.Substring(2, idx - 3)

        idx = IM.IndexOf("欄")
        IM = IM.Substring(2, idx - 3)

        idx = ICQ.IndexOf("欄")
        ICQ = ICQ.Substring(2, idx - 3)

        idx = MSN.IndexOf("欄")
        MSN = MSN.Substring(2, idx - 3)

        idx = Yahoo.IndexOf("欄")
        Yahoo = Yahoo.Substring(2, idx - 3)

        ' Every value is a column number held as text and numbered from 1 to match the grid
        ' headers. The matching index into the file data is one less.
        SetInfo.ChnName = ChnName
        SetInfo.EngName = EngName
        SetInfo.NickName = NickName
        SetInfo.Mobile = Mobile
        SetInfo.CompanyName = CompanyName
        SetInfo.UnifyNo = UnifyNo
        SetInfo.URL = URL
        SetInfo.CompanyEmail = CompanyEmail
        SetInfo.Department = Department

        SetInfo.BossName = BossName
        SetInfo.ChnTitle = ChnTitle
        SetInfo.EngTitle = EngTitle
        SetInfo.Post1 = Post1
        SetInfo.ConnAddress = ConnAddress
        SetInfo.Post2 = Post2
        SetInfo.HomeAddress = HomeAddress
        SetInfo.Post3 = Post3
        SetInfo.CompanyAddress = CompanyAddress
        SetInfo.DayTel = DayTel
        SetInfo.NightTel = NightTel
        SetInfo.CompanyTel = CompanyTel
        SetInfo.Fax = Fax
        SetInfo.IM = IM
        SetInfo.Email = Email
        SetInfo.ICQ = ICQ
        SetInfo.MSN = MSN
        SetInfo.Yahoo = Yahoo
        SetInfo.PersonID = PersonID

        Return True
    End Function

    Private Sub frmText2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBox1.Visible = False
        Me.Size = New Size(624, 392)

        ' The form expects SetInfo.List to already hold both FilePath and QuoteText when it loads,
        ' because RetrieveData depends on them.
        _FilePath = SetInfo.List("FilePath").ToString
        _QuoteText = CChar(SetInfo.List("QuoteText"))

        DataGrid1.GenerateTableStyles()
        Call RetrieveData()
    End Sub

    ''' <summary>
    ''' Loads the file through TextHelper into a column-by-row string array and builds an all-string
    ''' DataTable named Preview with one column per file column. It also gives each mapping combo
    ''' its own list of column labels.
    ''' </summary>
    Private Sub RetrieveData()
        Dim oText As New TextHelper
        oText.FileName = _FilePath
        oText.Delimiter = _QuoteText

        Dim sData(,) As String = oText.Retrieve
        ' Dimension 0 is the column and dimension 1 is the row, as the fill loop reads sData(j,
        ' i). Upper bounds are inclusive, so a file with 3 columns and 5 rows gives MaxColumn 2
        ' and MaxRow 4.
        Dim MaxColumn As Integer = sData.GetUpperBound(0)
        Dim MaxRow As Integer = sData.GetUpperBound(1)

        Dim oDT As New DataTable("Preview")
        Dim oDR As DataRow
        Dim oDC As DataColumn
        Dim strName As String

        Dim ChnNameArr As ArrayList
        Dim EngNameArr As ArrayList
        Dim NickNameArr As ArrayList
        Dim MobileArr As ArrayList
        Dim CompanyNameArr As ArrayList
        Dim UnifyNoArr As ArrayList
        Dim URLArr As ArrayList
        Dim CompanyEmailArr As ArrayList
        Dim DepartmentArr As ArrayList
        Dim BossNameArr As ArrayList
        Dim ChnTitleArr As ArrayList
        Dim EngTitleArr As ArrayList
        Dim Post1Arr As ArrayList
        Dim ConnAddressArr As ArrayList
        Dim Post2Arr As ArrayList
        Dim HomeAddressArr As ArrayList
        Dim Post3Arr As ArrayList
        Dim CompanyAddressArr As ArrayList
        Dim DayTelArr As ArrayList
        Dim NightTelArr As ArrayList
        Dim CompanyTelArr As ArrayList
        Dim FaxArr As ArrayList
        Dim IMArr As ArrayList
        Dim EmailArr As ArrayList
        Dim ICQArr As ArrayList
        Dim MSNArr As ArrayList
        Dim YahooArr As ArrayList
        Dim PersonIDArr As ArrayList

        ' Each combo gets a separate ArrayList. In WinForms, combos bound to the same list object
        ' share one binding position, so picking a column in one would move all the others.
        ChnNameArr = New ArrayList
        EngNameArr = New ArrayList
        NickNameArr = New ArrayList
        MobileArr = New ArrayList
        CompanyNameArr = New ArrayList
        UnifyNoArr = New ArrayList
        URLArr = New ArrayList
        CompanyEmailArr = New ArrayList
        DepartmentArr = New ArrayList
        BossNameArr = New ArrayList
        ChnTitleArr = New ArrayList
        EngTitleArr = New ArrayList
        Post1Arr = New ArrayList
        ConnAddressArr = New ArrayList
        Post2Arr = New ArrayList
        HomeAddressArr = New ArrayList
        Post3Arr = New ArrayList
        CompanyAddressArr = New ArrayList
        DayTelArr = New ArrayList
        NightTelArr = New ArrayList
        CompanyTelArr = New ArrayList
        FaxArr = New ArrayList
        IMArr = New ArrayList
        EmailArr = New ArrayList
        ICQArr = New ArrayList
        MSNArr = New ArrayList
        YahooArr = New ArrayList
        PersonIDArr = New ArrayList

        ' Index 0 of every list is the placeholder that BeforeNextCheck reads as "0". It is also
        ' the default selection once the list is bound.
        ChnNameArr.Add("第 0 欄")
        EngNameArr.Add("第 0 欄")
        NickNameArr.Add("第 0 欄")
        MobileArr.Add("第 0 欄")
        CompanyNameArr.Add("第 0 欄")
        UnifyNoArr.Add("第 0 欄")
        URLArr.Add("第 0 欄")
        CompanyEmailArr.Add("第 0 欄")
        DepartmentArr.Add("第 0 欄")
        BossNameArr.Add("第 0 欄")
        ChnTitleArr.Add("第 0 欄")
        EngTitleArr.Add("第 0 欄")
        Post1Arr.Add("第 0 欄")
        ConnAddressArr.Add("第 0 欄")
        Post2Arr.Add("第 0 欄")
        HomeAddressArr.Add("第 0 欄")
        Post3Arr.Add("第 0 欄")
        CompanyAddressArr.Add("第 0 欄")
        DayTelArr.Add("第 0 欄")
        NightTelArr.Add("第 0 欄")
        CompanyTelArr.Add("第 0 欄")
        FaxArr.Add("第 0 欄")
        IMArr.Add("第 0 欄")
        EmailArr.Add("第 0 欄")
        ICQArr.Add("第 0 欄")
        MSNArr.Add("第 0 欄")
        YahooArr.Add("第 0 欄")
        PersonIDArr.Add("第 0 欄")

        For i As Integer = 0 To MaxColumn
            ' Labels count from 1, so data column i is shown as number i + 1. With MaxColumn 2 the
            ' combo lists read 0, 1, 2, 3 and the grid headers 1, 2, 3. The same text serves as
            ' both the DataColumn name and the combo item, and its format must keep matching the
            ' parsing in BeforeNextCheck.
            strName = "第 " & (i + 1).ToString & " 欄"
            oDC = New DataColumn(strName)
            oDC.DataType = GetType(String)
            oDT.Columns.Add(oDC)

            ChnNameArr.Add(strName)
            EngNameArr.Add(strName)
            NickNameArr.Add(strName)
            MobileArr.Add(strName)
            CompanyNameArr.Add(strName)
            UnifyNoArr.Add(strName)
            URLArr.Add(strName)
            CompanyEmailArr.Add(strName)
            DepartmentArr.Add(strName)
            BossNameArr.Add(strName)
            ChnTitleArr.Add(strName)
            EngTitleArr.Add(strName)
            Post1Arr.Add(strName)
            ConnAddressArr.Add(strName)
            Post2Arr.Add(strName)
            HomeAddressArr.Add(strName)
            Post3Arr.Add(strName)
            CompanyAddressArr.Add(strName)
            DayTelArr.Add(strName)
            NightTelArr.Add(strName)
            CompanyTelArr.Add(strName)
            FaxArr.Add(strName)
            IMArr.Add(strName)
            EmailArr.Add(strName)
            ICQArr.Add(strName)
            MSNArr.Add(strName)
            YahooArr.Add(strName)
            PersonIDArr.Add(strName)
        Next

        cboChnName.DataSource = ChnNameArr
        cboEngName.DataSource = EngNameArr
        cboNickName.DataSource = NickNameArr
        cboMobile.DataSource = MobileArr
        cboCompanyName.DataSource = CompanyNameArr
        cboUnifyNo.DataSource = UnifyNoArr
        cboURL.DataSource = URLArr
        cboCompanyEmail.DataSource = CompanyEmailArr
        cboDepartment.DataSource = DepartmentArr
        cboBossName.DataSource = BossNameArr
        cboChnTitle.DataSource = ChnTitleArr
        cboEngTitle.DataSource = EngTitleArr

        cboPost1.DataSource = Post1Arr
        cboConnAddress.DataSource = ConnAddressArr

        cboPost2.DataSource = Post2Arr
        cboHomeAddress.DataSource = HomeAddressArr

        cboPost3.DataSource = Post3Arr
        cboCompanyAddress.DataSource = CompanyAddressArr

        cboDayTel.DataSource = DayTelArr
        cboNightTel.DataSource = NightTelArr
        cboCompanyTel.DataSource = CompanyTelArr
        cboFax.DataSource = FaxArr
        cboIM.DataSource = IMArr
        cboEmail.DataSource = EmailArr
        cboICQ.DataSource = ICQArr
        cboMSN.DataSource = MSNArr
        cboYahoo.DataSource = YahooArr
        cboPersonID.DataSource = PersonIDArr

        ' Rows are added in file order, and each DataRow takes its column j from sData(j, i).
        For i As Integer = 0 To MaxRow
            oDR = oDT.NewRow
            For j As Integer = 0 To MaxColumn
                oDR(j) = sData(j, i)
            Next
            oDT.Rows.Add(oDR)
        Next

        ' The table is bound only after every row is added, so the preview grid shows the complete
        ' data in one step.
        DataGrid1.DataSource = oDT
    End Sub

    Private Sub UltraTabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles UltraTabControl1.SelectedTabChanged

    End Sub
End Class
