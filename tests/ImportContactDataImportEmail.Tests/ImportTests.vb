''' <summary>
''' These tests run the whole wizard through Helper.Start, with ModalDriver handing each newly shown
''' page to the next step given to RunWizard. Choose picks the source on the first page and SqlLogin
''' fills in the SQL Server login. Finish polls the import page's private _lbMessage label until it
''' becomes visible, captures its count text and presses Next to close the page. Import tests first
''' empty the target tables, then check both the shown count and the rows in QCF220. A repeated
''' PersonID is skipped, and TranserData stores every member of a group or none, returning -1 when
''' it stores none.
''' </summary>
Public Class ImportTests

    ''' <summary>
    ''' Runs the wizard's Helper.Start, handing each page to its step in turn; the last page is
    ''' closed with 完成 once its import has run.
    ''' </summary>
    Private Shared Function RunWizard(ByVal ParamArray steps() As Action(Of Form)) As Boolean
        Dim index As Integer = 0
        Dim handler As Action(Of Form) =
            Sub(f)
                If index < steps.Length Then
                    index += 1
                    steps(index - 1)(f)
                End If
            End Sub
        Using driver As New ModalDriver(handler)
            Return New Helper().Start()
        End Using
    End Function

    Private Shared Function Choose(ByVal source As DataSourceType) As Action(Of Form)
        Return Sub(f)
                   CType(f, frmChooseSource).ListBox1.SelectedIndex = source
                   CType(f, frmBase).butNext.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' The import page runs from its timer; 完成 is pressed once its count is shown.
    ''' </summary>
    Friend Shared Sub Finish(ByVal f As Form, ByVal result As Action(Of String))
        Dim message As Label = CType(f.GetType().GetField("_lbMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Label)
        Dim wait As New Timer With {.Interval = 100}
        AddHandler wait.Tick,
            Sub()
                If Not message.Visible Then Return
                wait.Stop()
                result(message.Text)
                CType(f, frmBase).butNext.PerformClick()
            End Sub
        wait.Start()
    End Sub

    <Fact>
    Public Sub TextImport_AddsEveryLineAndSkipsADuplicateID()
        CrmDatabase.Clear()
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, "P001,王小明,ming@example.com,0911" & vbCrLf & "P002,李大華,hua@example.com,0922" & vbCrLf & "P001,重複,dup@example.com,0933" & vbCrLf, System.Text.Encoding.Default)
        Dim shown As String = Nothing
        Dim ok As Boolean = RunWizard(
            Choose(DataSourceType.Text),
            Sub(f)
                CType(f, frmText1).txtFileName.Text = file
                CType(f, frmText1).RadioButton3.Checked = True
                CType(f, frmBase).butNext.PerformClick()
            End Sub,
            Sub(f)
                Dim page As frmText2 = CType(f, frmText2)
                page.cboPersonID.SelectedIndex = 1
                page.cboChnName.SelectedIndex = 2
                page.cboEmail.SelectedIndex = 3
                page.cboMobile.SelectedIndex = 4
                page.butNext.PerformClick()
            End Sub,
            Sub(f) Finish(f, Sub(text) shown = text))

        Assert.True(ok)
        Assert.Equal("共計完成匯入人員資料 :  2 筆資料", shown)
        Dim people As DataTable = CrmDatabase.Query("SELECT PersonID, ChnName, Email, Mobile, Fax FROM QCF220 ORDER BY PersonID")
        Assert.Equal({"P001", "王小明", "ming@example.com", "0911", ""}, people.Rows(0).ItemArray.Select(Function(v) v.ToString()))
        Assert.Equal("李大華", people.Rows(1)("ChnName"))
        Assert.Equal(2, people.Rows.Count)
    End Sub

    Private Shared Function SqlLogin(ByVal database As String, ByVal password As String) As Action(Of Form)
        Return Sub(f)
                   Dim page As frmSQLServer1 = CType(f, frmSQLServer1)
                   page.txtServer.Text = "127.0.0.1," & CrmDatabase.Port
                   page.txtDataBase.Text = database
                   page.rbtSQLAuth.Checked = True
                   page.txtUser.Text = "sa"
                   page.txtPwd.Text = password
                   page.butNext.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub SqlServerImport_ListsTheTablesAndImportsTheMappedColumns()
        CrmDatabase.Clear()
        CrmDatabase.Execute("CREATE TABLE Contacts (Code varchar(10), FullName nvarchar(20), Mail varchar(50), Pager varchar(20), Chat varchar(20), Yim varchar(20))", "Source")
        CrmDatabase.Execute("INSERT INTO Contacts VALUES ('S01', N'張三', 'san@example.com', 'icq1', 'msn1', 'y1')", "Source")
        CrmDatabase.Execute("CREATE TABLE Archive (Old int)", "Source")
        Dim tables As String() = Nothing
        Dim columns As String() = Nothing
        Dim shown As String = Nothing
        Dim ok As Boolean = RunWizard(
            Choose(DataSourceType.SQLServer),
            SqlLogin("Source", "crm"),
            Sub(f)
                Dim page As frmSQLServer2 = CType(f, frmSQLServer2)
                tables = CType(page.cbxTable.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("name").ToString()).ToArray()
                page.cbxTable.SelectedIndex = 1
                columns = page.cboYahoo.Items.Cast(Of DataRowView).Select(Function(r) r("name").ToString()).ToArray()
                Dim pick = Sub(combo As ComboBox, column As String) combo.SelectedIndex = Array.IndexOf(columns, column)
                For Each combo As ComboBox In {page.cboPersonID, page.cboChnName, page.cboEngName, page.cboEmail, page.cboNickName, page.cboUnifyNo, page.cboURL, page.cboCompanyEmail, page.cboBossName, page.cboChnTitle, page.cboEngTitle, page.cboPost1, page.cboMobile, page.cboCompanyName, page.cboConnAddress, page.cboPost2, page.cboHomeAddress, page.cboPost3, page.cboCompanyAddress, page.cboDepartment, page.cboDayTel, page.cboCompanyTel, page.cboNightTel, page.cboFax, page.cboIM}
                    pick(combo, "Mail")
                Next
                pick(page.cboPersonID, "Code")
                pick(page.cboChnName, "FullName")
                pick(page.cboICQ, "Pager")
                pick(page.cboMSN, "Chat")
                pick(page.cboYahoo, "Yim")
                page.butNext.PerformClick()
            End Sub,
            Sub(f) Finish(f, Sub(text) shown = text))

        Assert.True(ok)
        Assert.Equal({"Archive", "Contacts"}, tables)
        Assert.Equal({"Chat", "Code", "FullName", "Mail", "Pager", "Yim"}, columns)
        Assert.Equal("共計完成匯入人員資料 :  1 筆資料", shown)
        Dim person As DataRow = CrmDatabase.Query("SELECT ChnName, Email, ICQ, MSN, Yahoo FROM QCF220 WHERE PersonID = 'S01'").Rows(0)
        Assert.Equal({"張三", "san@example.com", "icq1", "msn1", "y1"}, person.ItemArray.Select(Function(v) v.ToString()))

        ' A database with no tables leaves nothing to map, and 下一步 does nothing.
        Dim info As New SettingInfo
        info.List("ConnectionString") = CrmDatabase.ConnectionString("NoTables")
        Using page As frmSQLServer2 = ModalDriver.Show(Of frmSQLServer2)(info)
            page.butNext.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub SqlServer1_RefusesAWrongLoginAndMissingEntries()
        CrmDatabase.Clear()
        Dim info As New SettingInfo
        Using driver As New ModalDriver(ModalDriver.ThenAbort(Of frmSQLServer1)(
                Sub(page)
                    page.rbtSQLAuth.Checked = True
                    page.butTest.PerformClick()
                    page.txtServer.Text = "127.0.0.1," & CrmDatabase.Port
                    page.butTest.PerformClick()
                    page.txtDataBase.Text = "Source"
                    page.butTest.PerformClick()
                    page.txtUser.Text = "sa"
                    page.txtPwd.Text = "wrong"
                    page.butNext.PerformClick()
                    page.txtPwd.Text = "crm"
                    page.butTest.PerformClick()
                End Sub)), form As New frmSQLServer1 With {.SetInfo = info}
            Assert.Equal(DialogResult.Abort, form.ShowDialog())
            Assert.Equal({"請輸入SQL Server名稱", "請輸入資料庫名稱", "請輸入使用者帳戶"}, driver.Messages.Take(3))
            Assert.StartsWith("測試連線失敗" & vbCrLf & "Login failed for user 'sa'", driver.Messages(3))
            Assert.Equal("測試連線資料庫 : Source 成功.", driver.Messages(4))
            Assert.Empty(info.List)
        End Using
    End Sub

    Private Shared Function Members(ByVal ParamArray rows()() As String) As DataTable
        Dim table As New DataTable
        table.Columns.Add("Email")
        table.Columns.Add("User")
        For Each row As String() In rows
            table.Rows.Add(row)
        Next
        Return table
    End Function

    <Fact>
    Public Sub TranserDataToGroup_CommitsAllMembersOrNone()
        CrmDatabase.Clear()
        Using driver As New ModalDriver(Nothing), bar As New ProgressBar, label As New Label
            Dim sql As New SQLHelper
            Assert.Equal(2, sql.TranserData("G1", Members({"a@example.com", "A"}, {"no mail", "X"}, {"b@example.com", "B"}), bar, label))
            Assert.Equal("100", label.Text)
            Assert.Equal(-1, sql.TranserData("G2", Members({"c@example.com", "C"}, {"c@example.com", "C again"}), bar, label))
            Assert.StartsWith("匯入資料發生錯誤 !", driver.Messages.Single())
            Assert.Equal({"G1:a@example.com:A", "G1:b@example.com:B"},
                         CrmDatabase.Query("SELECT Group_ID, User_Email, User_Name FROM EmailGroupMember ORDER BY User_Email").Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray)))
        End Using
    End Sub
End Class
