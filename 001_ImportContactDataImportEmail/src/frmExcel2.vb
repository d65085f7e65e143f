' Implements the second page of a wizard that imports contact data from an Excel sheet, where the
' user matches sheet columns to contact fields. On load, the connection string and sheet name are
' read from SetInfo.List, the sheet is queried through OleDb, and every field combo box is filled
' with position labels of the form "第 N 欄". A grid shows a preview with the sheet's own header
' names as the first row. When Next is pressed, each chosen label is reduced to its column number
' and written back to SetInfo, where 0 means the field is not mapped.
Imports System.Data.SqlClient
Imports jalroNex.WinControls
Imports System.Data.OleDb
Imports Excel

Public Class frmExcel2
    Inherits frmBase

    ''' <summary>
    ''' Set in frmExcel2_Load from SetInfo.List before RetrieveColumns opens its OleDbConnection
    ''' with it, so that order must be kept.
    ''' </summary>
    Private connectionString As String

    Public Sub New()
        MyBase.New()

        '此為 Windows 表單設計工具所需的呼叫。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Stores frmExcel1 in ActionForm, the page this wizard step returns to, without validating any
    ''' of the current selections.
    ''' </summary>
    Private Sub frmExcel2_ClickPriorButton(ByVal sender As Object) Handles Me.ClickPriorButton
        ActionForm = GetType(frmExcel1)
    End Sub

    ''' <summary>
    ''' Moves forward to frmExcel3 only when the mapping passes BeforeNextCheck; otherwise
    ''' DialogResult.None keeps this page open so the user can correct the selection.
    ''' </summary>
    Private Sub frmExcel2_ClickNextButton(ByVal sender As Object) Handles Me.ClickNextButton
        If BeforeNextCheck() Then
            DialogResult = DialogResult.Yes
            ActionForm = GetType(frmExcel3)
        Else
            DialogResult = DialogResult.None
        End If


    End Sub
    ''' <summary>
    ''' Turns each combo's label into a bare column number and returns False, after showing a
    ''' message, if PersonID, ChnName or Email is left at 0. Only when all three are set does it
    ''' parse the optional fields and write every number into SetInfo. SetInfo is left untouched on
    ''' failure.
    ''' </summary>
    Private Function BeforeNextCheck() As Boolean
        ' Because the combos are bound to ArrayLists of strings with no ValueMember, SelectedValue
        ' is the label text itself, for example "第 3 欄".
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

        Dim iTemp As Integer = 0
        ' The number sits between the two-character prefix "第 " and the " 欄" suffix. Substring(2,
        ' iTemp - 3) skips the prefix and drops the space before 欄.
        iTemp = Email.IndexOf("欄")
        ' Worked example: "第 12 欄" has 欄 at index 5, so Substring(2, 2) gives "12". For the
        ' placeholder "第 0 欄", 欄 is at index 4, so Substring(2, 1) gives "0".
        Email = Email.Substring(2, iTemp - 3)

        iTemp = 0
        iTemp = ChnName.IndexOf("欄")
        ChnName = ChnName.Substring(2, iTemp - 3)

        iTemp = 0
        iTemp = PersonID.IndexOf("欄")
        PersonID = PersonID.Substring(2, iTemp - 3)

        ' The checks run in a fixed order, so only the first missing required field is reported in
        ' each attempt.
        If PersonID = "0" Then
            MessageBox.Show("請選擇人員編號欄位", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf ChnName = "0" Then
            MessageBox.Show("請選擇中文名字的欄位", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Email = "0" Then
            MessageBox.Show("請選擇 Email 欄位", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Else

            ' The optional fields may stay at "0", which means unmapped. They are parsed only
            ' after the required fields pass.
            iTemp = 0
            iTemp = EngName.IndexOf("欄")
            EngName = EngName.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = NickName.IndexOf("欄")
            NickName = NickName.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = Mobile.IndexOf("欄")
            Mobile = Mobile.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = CompanyName.IndexOf("欄")
            CompanyName = CompanyName.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = UnifyNo.IndexOf("欄")
            UnifyNo = UnifyNo.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = URL.IndexOf("欄")
            URL = URL.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = CompanyEmail.IndexOf("欄")
            CompanyEmail = CompanyEmail.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = Department.IndexOf("欄")
            Department = Department.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = BossName.IndexOf("欄")
            BossName = BossName.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = ChnTitle.IndexOf("欄")
            ChnTitle = ChnTitle.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = EngTitle.IndexOf("欄")
            EngTitle = EngTitle.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = Post1.IndexOf("欄")
            Post1 = Post1.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = ConnAddress.IndexOf("欄")
            ConnAddress = ConnAddress.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = Post2.IndexOf("欄")
            Post2 = Post2.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = HomeAddress.IndexOf("欄")
            HomeAddress = HomeAddress.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = Post3.IndexOf("欄")
            Post3 = Post3.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = CompanyAddress.IndexOf("欄")
            CompanyAddress = CompanyAddress.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = DayTel.IndexOf("欄")
            DayTel = DayTel.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = NightTel.IndexOf("欄")
            NightTel = NightTel.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = CompanyTel.IndexOf("欄")
            CompanyTel = CompanyTel.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = Fax.IndexOf("欄")
            Fax = Fax.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = IM.IndexOf("欄")
            IM = IM.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = ICQ.IndexOf("欄")
            ICQ = ICQ.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = MSN.IndexOf("欄")
            MSN = MSN.Substring(2, iTemp - 3)
            iTemp = 0
            iTemp = Yahoo.IndexOf("欄")
            Yahoo = Yahoo.Substring(2, iTemp - 3)


            ' The values are stored as strings of 1-based column positions, matching the "第 N 欄"
            ' labels that RetrieveColumns numbers from iCount + 1.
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
        End If
    End Function

    ''' <summary>
    ''' Reads the values an earlier page placed in SetInfo.List and builds the column choices from
    ''' them. The preview image is hidden while this page is shown.
    ''' </summary>
    Private Sub frmExcel2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBox1.Visible = False
        Me.Size = New System.Drawing.Size(560 + 56, 400)

        ' RetrieveColumns reads this field, so it must be assigned before that call.
        connectionString = SetInfo.List("ConnectionString").ToString()
        Dim SheetName As String = SetInfo.List("SheetName").ToString()
        DataGrid1.GenerateTableStyles()

        RetrieveColumns(SheetName)
    End Sub

    ''' <summary>
    ''' Reads the whole sheet into a DataSet, builds one list of column labels per combo, and copies
    ''' the sheet into oTable for the preview grid. The grid's columns are named by position, and
    ''' the sheet's header names become its first data row.
    ''' </summary>
    Private Sub RetrieveColumns(ByVal sheetName As String)
        Dim objConnection As New OleDbConnection(connectionString)
        ' Any "]" in the sheet name is doubled so it stays inside the bracketed identifier. The
        ' trailing "$" is the OleDb Excel form for addressing a whole worksheet.
        Dim strSQL As String = "SELECT * FROM [" & Replace(sheetName, "]", "]]") & "$]"

        Dim objCmd As New OleDbDataAdapter(strSQL, objConnection)
        Dim objDataSet As New DataSet

        Try
            ' Any failure here, such as a missing sheet or an unreadable file, returns before any
            ' combo is bound, so the combos stay without a DataSource.
            objCmd.Fill(objDataSet)
        Catch ex As Exception
            MessageBox.Show("選擇的工作表不存在", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' With no columns to map, the page can only go back.
            butNext.Enabled = False
            Exit Sub
        End Try

        ' Each combo gets its own ArrayList. Combos bound to one shared list would share a
        ' position in the form's BindingContext, so choosing in one would change all the others.
        Dim ChnNameArr As New ArrayList
        Dim EngNameArr As New ArrayList
        Dim NickNameArr As New ArrayList
        Dim MobileArr As New ArrayList
        Dim CompanyNameArr As New ArrayList
        Dim UnifyNoArr As New ArrayList
        Dim URLArr As New ArrayList
        Dim CompanyEmailArr As New ArrayList
        Dim DepartmentArr As New ArrayList

        Dim BossNameArr As New ArrayList
        Dim ChnTitleArr As New ArrayList
        Dim EngTitleArr As New ArrayList
        Dim Post1Arr As New ArrayList
        Dim ConnAddressArr As New ArrayList
        Dim Post2Arr As New ArrayList
        Dim HomeAddressArr As New ArrayList
        Dim Post3Arr As New ArrayList

        Dim CompanyAddressArr As New ArrayList
        Dim DayTelArr As New ArrayList
        Dim NightTelArr As New ArrayList
        Dim CompanyTelArr As New ArrayList
        Dim FaxArr As New ArrayList
        Dim IMArr As New ArrayList
        Dim EmailArr As New ArrayList
        Dim ICQArr As New ArrayList
        Dim MSNArr As New ArrayList
        Dim YahooArr As New ArrayList
        Dim PersonIDArr As New ArrayList

        ' One slot per sheet column to hold the original header names. With zero columns the bound
        ' is -1 and the array is empty.
        Dim RowValues(objDataSet.Tables(0).Columns.Count - 1) As String
        Dim oTable As New DataTable()

        Dim iCount As Integer
        Dim ColumnName As String

        ' Index 0 of every list is the "第 0 欄" placeholder, the default selection. BeforeNextCheck
        ' reads it as "0", meaning no column chosen.
        ChnNameArr.Add(("第 0 欄"))
        EngNameArr.Add(("第 0 欄"))
        NickNameArr.Add(("第 0 欄"))
        MobileArr.Add(("第 0 欄"))
        CompanyNameArr.Add(("第 0 欄"))
        UnifyNoArr.Add(("第 0 欄"))
        URLArr.Add(("第 0 欄"))
        CompanyEmailArr.Add(("第 0 欄"))
        DepartmentArr.Add(("第 0 欄"))

        BossNameArr.Add(("第 0 欄"))
        ChnTitleArr.Add(("第 0 欄"))
        EngTitleArr.Add(("第 0 欄"))
        Post1Arr.Add(("第 0 欄"))
        ConnAddressArr.Add(("第 0 欄"))
        Post2Arr.Add(("第 0 欄"))
        HomeAddressArr.Add(("第 0 欄"))
        Post3Arr.Add(("第 0 欄"))

        CompanyAddressArr.Add(("第 0 欄"))
        DayTelArr.Add(("第 0 欄"))
        NightTelArr.Add(("第 0 欄"))
        CompanyTelArr.Add(("第 0 欄"))
        FaxArr.Add(("第 0 欄"))
        IMArr.Add(("第 0 欄"))
        EmailArr.Add(("第 0 欄"))
        ICQArr.Add(("第 0 欄"))

        MSNArr.Add(("第 0 欄"))
        YahooArr.Add(("第 0 欄"))
        PersonIDArr.Add(("第 0 欄"))

        For iCount = 0 To objDataSet.Tables(0).Columns.Count - 1
            ' Labels start at 1 so they never clash with the 0 placeholder. The third sheet column
            ' (iCount = 2) becomes "第 3 欄".
            ColumnName = "第 " & (iCount + 1).ToString & " 欄"

            ' Keeps the header name OleDb gave this column so it can be shown above the data in
            ' the preview.
            RowValues(iCount) = objDataSet.Tables(0).Columns(iCount).ColumnName
            ' A DataTable column added by name alone is typed as String, so the sheet values
            ' loaded below are shown as text.
            oTable.Columns.Add(ColumnName)

            ChnNameArr.Add(ColumnName)
            EngNameArr.Add(ColumnName)
            NickNameArr.Add(ColumnName)
            MobileArr.Add(ColumnName)
            CompanyNameArr.Add(ColumnName)
            UnifyNoArr.Add(ColumnName)
            URLArr.Add(ColumnName)
            CompanyEmailArr.Add(ColumnName)
            DepartmentArr.Add(ColumnName)
            BossNameArr.Add(ColumnName)
            ChnTitleArr.Add(ColumnName)
            EngTitleArr.Add(ColumnName)
            Post1Arr.Add(ColumnName)
            ConnAddressArr.Add(ColumnName)
            Post2Arr.Add(ColumnName)
            HomeAddressArr.Add(ColumnName)
            Post3Arr.Add(ColumnName)

            CompanyAddressArr.Add(ColumnName)
            DayTelArr.Add(ColumnName)
            NightTelArr.Add(ColumnName)
            CompanyTelArr.Add(ColumnName)
            FaxArr.Add(ColumnName)
            IMArr.Add(ColumnName)
            EmailArr.Add(ColumnName)
            ICQArr.Add(ColumnName)

            MSNArr.Add(ColumnName)
            YahooArr.Add(ColumnName)
            PersonIDArr.Add(ColumnName)

        Next

        ' With no primary key on oTable, LoadDataRow always appends. Loading this row first puts
        ' the header names on top, under the position labels.
        oTable.LoadDataRow(RowValues, False)

        ' Copies the sheet's rows into an array so their ItemArray values can be appended, in the
        ' same order, after the header row.
        Dim RowData(objDataSet.Tables(0).Rows.Count - 1) As DataRow
        objDataSet.Tables(0).Rows.CopyTo(RowData, 0)

        For iCount = 0 To RowData.Length - 1
            oTable.LoadDataRow(RowData(iCount).ItemArray, False)

        Next

        ' Binding selects the first item, the "第 0 欄" placeholder, so every field starts out
        ' unmapped until the user picks a column.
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
        ' The preview's column captions are the same "第 N 欄" labels the combos offer, so the user
        ' can match a choice to a visible column.
        DataGrid1.DataSource = oTable
    End Sub

    ''' <summary>
    ''' Removes the DataSource from each combo so no column labels remain selectable.
    ''' RetrieveColumns must bind them again before BeforeNextCheck reads SelectedValue.
    ''' </summary>
    Private Sub txtTable_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        cboPersonID.DataSource = Nothing
        cboChnName.DataSource = Nothing
        cboEngName.DataSource = Nothing
        cboNickName.DataSource = Nothing
        cboMobile.DataSource = Nothing
        cboCompanyName.DataSource = Nothing
        cboUnifyNo.DataSource = Nothing
        cboURL.DataSource = Nothing
        cboCompanyEmail.DataSource = Nothing
        cboDepartment.DataSource = Nothing
        cboBossName.DataSource = Nothing
        cboChnTitle.DataSource = Nothing
        cboEngTitle.DataSource = Nothing
        cboPost1.DataSource = Nothing
        cboConnAddress.DataSource = Nothing
        cboPost2.DataSource = Nothing
        cboHomeAddress.DataSource = Nothing
        cboPost3.DataSource = Nothing
        cboCompanyAddress.DataSource = Nothing
        cboDayTel.DataSource = Nothing
        cboNightTel.DataSource = Nothing
        cboCompanyTel.DataSource = Nothing
        cboFax.DataSource = Nothing
        cboIM.DataSource = Nothing
        cboEmail.DataSource = Nothing
        cboICQ.DataSource = Nothing
        cboMSN.DataSource = Nothing
        cboYahoo.DataSource = Nothing

    End Sub

End Class
