Imports System.Data.SqlClient
Imports jalroNex.WinControls
Imports System.Data.OleDb
Imports Excel

''' <summary>
''' Second wizard step. Each combo maps one contact field to a sheet column by position, and the
''' chosen numbers are handed on through SetInfo.
''' </summary>
Public Class frmExcel2
    Inherits frmBase

    ''' <summary>
    ''' Set in Load from SetInfo.List("ConnectionString"). It must be assigned before
    ''' RetrieveColumns opens the connection.
    ''' </summary>
    Private connectionString As String

    Public Sub New()
        MyBase.New()

        '此為 Windows 表單設計工具所需的呼叫。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Going back never validates or writes SetInfo, so mappings chosen here are not stored.
    ''' </summary>
    Private Sub frmExcel2_ClickPriorButton(ByVal sender As Object) Handles Me.ClickPriorButton
        ActionForm = GetType(frmExcel1)
    End Sub

    ''' <summary>
    ''' DialogResult.None keeps the form open after a failed check. Only a passing check moves on to
    ''' frmExcel3.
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
    ''' Turns each combo's "第 N 欄" item into the column number N as text, where "0" means no column.
    ''' SetInfo is written only when person ID, Chinese name and e-mail are all mapped.
    ''' </summary>
    Private Function BeforeNextCheck() As Boolean
        ' Each combo must have been bound by RetrieveColumns. With an ArrayList source and no
        ' ValueMember, SelectedValue is the item string itself.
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

        ' The number starts after "第 " and ends one space before "欄". For "第 12 欄", IndexOf gives
        ' 5 and Substring(2, 2) gives "12". For "第 0 欄" it gives "0".
        Dim iTemp As Integer = 0
        iTemp = Email.IndexOf("欄")
        Email = Email.Substring(2, iTemp - 3)

        iTemp = 0
        iTemp = ChnName.IndexOf("欄")
        ChnName = ChnName.Substring(2, iTemp - 3)

        iTemp = 0
        iTemp = PersonID.IndexOf("欄")
        PersonID = PersonID.Substring(2, iTemp - 3)

        ' The required fields are parsed and checked first. That way a missing one returns False
        ' before any optional field is parsed or SetInfo is touched.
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

            ' Optional fields left at "第 0 欄" pass through as "0" rather than being dropped.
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
            ' PersonID is stored last. Every value stored is a 1-based column position, not a
            ' header name.
            SetInfo.PersonID = PersonID
            Return True
        End If
    End Function

    Private Sub frmExcel2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PictureBox1.Visible = False
        ' 560 + 56 gives a width of 616, enough for the 576-wide tab control and grid placed at x
        ' = 16.
        Me.Size = New System.Drawing.Size(560 + 56, 400)

        connectionString = SetInfo.List("ConnectionString").ToString()
        Dim ehExcel As New ExcelHelper
        ehExcel.Parse(connectionString)
        Dim FileName As String = ehExcel.FileName
        Dim SheetName As String = SetInfo.List("SheetName").ToString()
        ' Called before a DataSource is bound, then RetrieveColumns binds oTable.
        DataGrid1.GenerateTableStyles()

        RetrieveColumns(SheetName)
    End Sub

    ''' <summary>
    ''' Fills every mapping combo with "第 0 欄" plus one "第 N 欄" entry per sheet column. It also
    ''' shows the sheet in DataGrid1.
    ''' </summary>
    Private Sub RetrieveColumns(ByVal sheetName As String)
        Dim objConnection As New OleDbConnection(connectionString)
        ' A worksheet is addressed as [name$], and any "]" in the name is doubled so it stays
        ' inside the brackets. Sheet1 becomes SELECT * FROM [Sheet1$].
        Dim strSQL As String = "SELECT * FROM [" & Replace(sheetName, "]", "]]") & "$]"

        Dim objCmd As New OleDbDataAdapter(strSQL, objConnection)
        Dim objDataSet As New DataSet

        Try
            objCmd.Fill(objDataSet)
        Catch ex As Exception
            MessageBox.Show("選擇的工作表不存在", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' With no columns to map, the page can only go back.
            butNext.Enabled = False
            Exit Sub
        End Try

        ' Each combo gets its own list. Combos bound to one shared list object would share a
        ' single CurrencyManager, so picking a column in one would change them all.
        Dim arrLists1 As New ArrayList
        Dim arrLists11 As New ArrayList
        Dim arrLists21 As New ArrayList
        Dim arrLists31 As New ArrayList
        Dim arrLists41 As New ArrayList
        Dim arrLists51 As New ArrayList
        Dim arrLists61 As New ArrayList
        Dim arrLists71 As New ArrayList
        Dim arrLists81 As New ArrayList

        Dim arrLists2 As New ArrayList
        Dim arrLists3 As New ArrayList
        Dim arrLists4 As New ArrayList
        Dim arrLists5 As New ArrayList
        Dim arrLists6 As New ArrayList
        Dim arrLists7 As New ArrayList
        Dim arrLists8 As New ArrayList
        Dim arrLists9 As New ArrayList

        Dim arrLists12 As New ArrayList
        Dim arrLists13 As New ArrayList
        Dim arrLists14 As New ArrayList
        Dim arrLists15 As New ArrayList
        Dim arrLists16 As New ArrayList
        Dim arrLists17 As New ArrayList
        Dim arrLists18 As New ArrayList
        Dim arrLists19 As New ArrayList
        Dim arrLists22 As New ArrayList
        Dim arrLists23 As New ArrayList
        Dim arrLists29 As New ArrayList

        ' Holds the sheet's own header names, one per column.
        Dim RowValues(objDataSet.Tables(0).Columns.Count - 1) As String
        Dim oTable As New DataTable()

        Dim iCount As Integer
        Dim ColumnName As String

        ' Item 0 is the "not mapped" choice, and it stays selected by default after binding.
        arrLists1.Add(("第 0 欄"))
        arrLists11.Add(("第 0 欄"))
        arrLists21.Add(("第 0 欄"))
        arrLists31.Add(("第 0 欄"))
        arrLists41.Add(("第 0 欄"))
        arrLists51.Add(("第 0 欄"))
        arrLists61.Add(("第 0 欄"))
        arrLists71.Add(("第 0 欄"))
        arrLists81.Add(("第 0 欄"))

        arrLists2.Add(("第 0 欄"))
        arrLists3.Add(("第 0 欄"))
        arrLists4.Add(("第 0 欄"))
        arrLists5.Add(("第 0 欄"))
        arrLists6.Add(("第 0 欄"))
        arrLists7.Add(("第 0 欄"))
        arrLists8.Add(("第 0 欄"))
        arrLists9.Add(("第 0 欄"))

        arrLists12.Add(("第 0 欄"))
        arrLists13.Add(("第 0 欄"))
        arrLists14.Add(("第 0 欄"))
        arrLists15.Add(("第 0 欄"))
        arrLists16.Add(("第 0 欄"))
        arrLists17.Add(("第 0 欄"))
        arrLists18.Add(("第 0 欄"))
        arrLists19.Add(("第 0 欄"))

        arrLists22.Add(("第 0 欄"))
        arrLists23.Add(("第 0 欄"))
        arrLists29.Add(("第 0 欄"))

        For iCount = 0 To objDataSet.Tables(0).Columns.Count - 1
            ' Positions are 1-based, so the first sheet column is "第 1 欄". This leaves 0 free to
            ' mean none.
            ColumnName = "第 " & (iCount + 1).ToString & " 欄"

            RowValues(iCount) = objDataSet.Tables(0).Columns(iCount).ColumnName
            ' The grid columns carry the same "第 N 欄" labels as the combos, so users can match a
            ' choice to what they see.
            oTable.Columns.Add(ColumnName)

            arrLists1.Add(ColumnName)
            arrLists11.Add(ColumnName)
            arrLists21.Add(ColumnName)
            arrLists31.Add(ColumnName)
            arrLists41.Add(ColumnName)
            arrLists51.Add(ColumnName)
            arrLists61.Add(ColumnName)
            arrLists71.Add(ColumnName)
            arrLists81.Add(ColumnName)
            arrLists2.Add(ColumnName)
            arrLists3.Add(ColumnName)
            arrLists4.Add(ColumnName)
            arrLists5.Add(ColumnName)
            arrLists6.Add(ColumnName)
            arrLists7.Add(ColumnName)
            arrLists8.Add(ColumnName)
            arrLists9.Add(ColumnName)

            arrLists12.Add(ColumnName)
            arrLists13.Add(ColumnName)
            arrLists14.Add(ColumnName)
            arrLists15.Add(ColumnName)
            arrLists16.Add(ColumnName)
            arrLists17.Add(ColumnName)
            arrLists18.Add(ColumnName)
            arrLists19.Add(ColumnName)

            arrLists22.Add(ColumnName)
            arrLists23.Add(ColumnName)
            arrLists29.Add(ColumnName)

        Next

        ' The original header names go in as the first grid row, above the data. With no key on
        ' oTable, LoadDataRow always appends.
        oTable.LoadDataRow(RowValues, False)

        Dim RowData(objDataSet.Tables(0).Rows.Count - 1) As DataRow
        objDataSet.Tables(0).Rows.CopyTo(RowData, 0)

        ' Copies each data row's values by position into the relabelled columns.
        For iCount = 0 To RowData.Length - 1
            oTable.LoadDataRow(RowData(iCount).ItemArray, False)

        Next

        ' Binding order only matters for the grid, which is bound last once the table is complete.
        cboChnName.DataSource = arrLists1
        cboEngName.DataSource = arrLists11
        cboNickName.DataSource = arrLists21
        cboMobile.DataSource = arrLists31
        cboCompanyName.DataSource = arrLists41
        cboUnifyNo.DataSource = arrLists51
        cboURL.DataSource = arrLists61
        cboCompanyEmail.DataSource = arrLists71
        cboDepartment.DataSource = arrLists81
        cboBossName.DataSource = arrLists2
        cboChnTitle.DataSource = arrLists3
        cboEngTitle.DataSource = arrLists4
        cboPost1.DataSource = arrLists5
        cboConnAddress.DataSource = arrLists6
        cboPost2.DataSource = arrLists7
        cboHomeAddress.DataSource = arrLists8
        cboPost3.DataSource = arrLists9
        cboCompanyAddress.DataSource = arrLists12
        cboDayTel.DataSource = arrLists13
        cboNightTel.DataSource = arrLists14
        cboCompanyTel.DataSource = arrLists15
        cboFax.DataSource = arrLists16
        cboIM.DataSource = arrLists17
        cboEmail.DataSource = arrLists18
        cboICQ.DataSource = arrLists19
        cboMSN.DataSource = arrLists22
        cboYahoo.DataSource = arrLists23
        cboPersonID.DataSource = arrLists29
        DataGrid1.DataSource = oTable
    End Sub

    ''' <summary>
    ''' Unbinds every mapping combo. RetrieveColumns has to bind them again before BeforeNextCheck
    ''' reads SelectedValue.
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
