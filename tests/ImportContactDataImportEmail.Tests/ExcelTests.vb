Imports NPOI.HSSF.UserModel

Public Class ExcelTests

    ''' <summary>
    ''' An .xls with a People sheet (header row and two people) and an Empty sheet (header only).
    ''' </summary>
    Private Shared Function Workbook() As String
        ' Builds the workbook in memory with NPOI's HSSF classes, which write the binary .xls
        ' format, and saves it under a new random temp name, so no two tests share a file.
        Dim book As New HSSFWorkbook
        ' rows(0) is the header row. People gets all three rows, and Empty gets only the header.
        Dim rows As String()() = {
            New String() {"編號", "姓名", "郵件", "郵遞區號", "住址"},
            New String() {"E01", "林一", "lin@example.com", "300", "新竹市東區"},
            New String() {"E02", "周二", "chou@example.com", "100", "台北市中正區"}}
        For Each sheetName As String In {"People", "Empty"}
            Dim sheet = book.CreateSheet(sheetName)
            ' The upper bound is 0 for "Empty", giving one row, and rows.Length - 1 = 2 for
            ' People, giving rows 0 to 2.
            For r As Integer = 0 To If(sheetName = "Empty", 0, rows.Length - 1)
                Dim row = sheet.CreateRow(r)
                For c As Integer = 0 To rows(r).Length - 1
                    row.CreateCell(c).SetCellValue(rows(r)(c))
                Next
            Next
        Next
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".xls")
        Using stream As New FileStream(path, FileMode.Create)
            book.Write(stream)
        End Using
        Return path
    End Function

    <Fact>
    Public Sub Excel1_TestChecksTheFileAndTheSheet()
        Dim file As String = Workbook()
        ' The driver has no handler, so it only records each message box and answers it with OK,
        ' while the page is shown modelessly.
        Using driver As New ModalDriver(Nothing), page As frmExcel1 = ModalDriver.Show(Of frmExcel1)(New SettingInfo)
            ' Each press of the test button gives exactly one message, so five presses give
            ' Messages.Count = 5. The first press has no file name and the second has no sheet
            ' name.
            page.butTest.PerformClick()
            page.txtFileName.Text = file
            page.butTest.PerformClick()
            ' The lower-case "people" still passes against the People sheet. "Empty" has only a
            ' header row and fails. "Missing" fails with the general failure message.
            For Each sheet As String In {"people", "Empty", "Missing"}
                page.txtSheetName.Text = sheet
                page.butTest.PerformClick()
            Next
            Assert.Equal({"請輸入 Excel 檔案名稱", "請輸入 Excel 工作表名稱", "測試連線 Excel工作表成功.", "測試連線工作表 (Empty) 失敗"}, driver.Messages.Take(4))
            ' Only the first line of the failure text is fixed. Whatever follows vbCrLf is not
            ' compared.
            Assert.StartsWith("測試連線失敗" & vbCrLf, driver.Messages(4))
            Assert.Equal(5, driver.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Excel2_ShowsTheHeaderAndRowsAndRequiresTheKeyFields()
        Dim info As New SettingInfo
        ' The page reads its source from info.List, here an ExcelHelper connection string for a
        ' fresh workbook plus the sheet name.
        info.List("ConnectionString") = New ExcelHelper With {.FileName = Workbook()}.GetConnectionString()
        info.List("SheetName") = "People"
        ' The email column is left unmapped, so Next shows one message and leaves the page open.
        ' ThenAbort then closes it, which is why ShowDialog returns Abort.
        Using driver As New ModalDriver(ModalDriver.ThenAbort(Of frmExcel2)(
                Sub(p)
                    p.cboPersonID.SelectedIndex = 1
                    p.cboChnName.SelectedIndex = 2
                    p.butNext.PerformClick()
                End Sub)), page As New frmExcel2 With {.SetInfo = info}
            Assert.Equal(DialogResult.Abort, page.ShowDialog())
            Dim grid As DataTable = CType(page.DataGrid1.DataSource, DataTable)
            ' The header texts arrive as grid row 0, so the people are rows 1 and 2, and row 2
            ' column 1 is the second name.
            Assert.Equal({"編號", "姓名", "郵件", "郵遞區號", "住址"}, grid.Rows(0).ItemArray)
            Assert.Equal("周二", grid.Rows(2)(1))
            ' There are 6 items for 5 columns, so index 0 is an extra entry and column n is at
            ' index n + 1.
            Assert.Equal(6, page.cboEmail.Items.Count)
            Assert.Equal({"請選擇 Email 欄位"}, driver.Messages)
            ' The refused Next stored no mapping, so PersonID keeps its empty value.
            Assert.Equal("", info.PersonID)
        End Using
        ' A sheet gone since the first page leaves nothing to map, and 下一步 does nothing.
        info.List("SheetName") = "Missing"
        Using driver As New ModalDriver(Nothing), page As frmExcel2 = ModalDriver.Show(Of frmExcel2)(info)
            page.butNext.PerformClick()
            Assert.Equal({"選擇的工作表不存在"}, driver.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ExcelImport_PutsEveryMappedFieldWhereItBelongs()
        CrmDatabase.Clear()
        Dim file As String = Workbook()
        Dim shown As String = Nothing
        ' Each step handles one page, in the order Helper.Start shows them. Forms that open after
        ' the queue is empty are ignored by the handler at 153.
        Dim steps As New Queue(Of Action(Of Form))
        steps.Enqueue(Sub(f)
                          ' The enum value doubles as the list position. Excel is 1, the position
                          ' that leads to frmExcel1.
                          CType(f, frmChooseSource).ListBox1.SelectedIndex = DataSourceType.Excel
                          CType(f, frmBase).butNext.PerformClick()
                      End Sub)
        steps.Enqueue(Sub(f)
                          CType(f, frmExcel1).txtFileName.Text = file
                          CType(f, frmExcel1).txtSheetName.Text = "People"
                          CType(f, frmBase).butNext.PerformClick()
                      End Sub)
        steps.Enqueue(Sub(f)
                          Dim page As frmExcel2 = CType(f, frmExcel2)
                          ' Indices 1 to 5 map the sheet's five columns in order, from ID through
                          ' address.
                          page.cboPersonID.SelectedIndex = 1
                          page.cboChnName.SelectedIndex = 2
                          page.cboEmail.SelectedIndex = 3
                          page.cboPost3.SelectedIndex = 4
                          page.cboHomeAddress.SelectedIndex = 5
                          page.butNext.PerformClick()
                      End Sub)
        steps.Enqueue(Sub(f) ImportTests.Finish(f, Sub(text) shown = text))
        Using driver As New ModalDriver(Sub(f) If steps.Count > 0 Then steps.Dequeue()(f))
            Assert.True(New Helper().Start())
        End Using
        ' The sheet has three rows but the count is 2, so the header row is not imported as a
        ' person.
        Assert.Equal("共計完成匯入連絡人資料 :  2 筆資料", shown)
        Dim person As DataRow = CrmDatabase.Query("SELECT ChnName, Email, Post3, HomeAddress, Post2 FROM QCF220 WHERE PersonID = 'E01'").Rows(0)
        ' Post2 was not mapped and reads as "" after ToString, whether it was stored empty or as
        ' NULL.
        Assert.Equal({"林一", "lin@example.com", "300", "新竹市東區", ""}, person.ItemArray.Select(Function(v) v.ToString()))
    End Sub
End Class
