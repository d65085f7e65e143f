''' <summary>
''' These tests check single pages and the wizard's page flow. A page is shown with ModalDriver.Show
''' and a SettingInfo, and pressing Next records the type of the following page in ActionForm. Pages
''' pass their settings on through SettingInfo.List and the mapping properties. Choosing a source
''' empties List, dropping even a stale FilePath, and sets SelectDataSource. frmText1 restores its
''' file and delimiter from List when it is shown again, and frmText2 stores each mapping as a
''' column number in text, "0" when unmapped. Stopping asks for confirmation: No keeps the page
''' open, and Yes makes Start return False.
''' </summary>
Public Class WizardTests

    Private Shared Function CsvFile() As String
        Dim path As String = IO.Path.GetTempFileName()
        File.WriteAllText(path, "P001,王小明,ming@example.com,0911" & vbCrLf & "P002,李大華,hua@example.com,0922" & vbCrLf, System.Text.Encoding.Default)
        Return path
    End Function

    <Theory>
    <InlineData(0, GetType(frmSQLServer1))>
    <InlineData(1, GetType(frmExcel1))>
    <InlineData(2, GetType(frmText1))>
    Public Sub ChooseSource_NextPicksTheSourcesFirstPage(ByVal index As Integer, ByVal page As Type)
        Dim info As New SettingInfo
        info.List.Add("FilePath", "stale")
        Using form As frmChooseSource = ModalDriver.Show(Of frmChooseSource)(info)
            form.ListBox1.SelectedIndex = index
            form.butNext.PerformClick()
            Assert.Equal(page, form.ActionForm)
            Assert.Equal(CType(index, DataSourceType), info.SelectDataSource)
            Assert.Empty(info.List)
        End Using
    End Sub

    <Fact>
    Public Sub Text1_StoresAndRestoresFileAndDelimiter()
        Dim info As New SettingInfo
        Using form As frmText1 = ModalDriver.Show(Of frmText1)(info)
            form.txtFileName.Text = "/data/people.txt"
            form.RadioButton5.Checked = True
            form.txtQuote.Text = "|"
            form.butNext.PerformClick()
            Assert.Equal(GetType(frmText2), form.ActionForm)
        End Using
        Assert.Equal("/data/people.txt", info.List("FilePath"))
        Assert.Equal("|", info.List("QuoteText"))

        Using form As frmText1 = ModalDriver.Show(Of frmText1)(info)
            Assert.Equal("/data/people.txt", form.txtFileName.Text)
            Assert.True(form.RadioButton5.Checked)
            Assert.Equal("|", form.txtQuote.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Text1_RefusesAnEmptyFileName()
        Dim info As New SettingInfo
        Using driver As New ModalDriver(ModalDriver.ThenAbort(Of frmText1)(Sub(page) page.butNext.PerformClick())), form As New frmText1 With {.SetInfo = info}
            Assert.Equal(DialogResult.Abort, form.ShowDialog())
            Assert.Equal({"請輸入檔案名稱"}, driver.Messages)
            Assert.Empty(info.List)
        End Using
    End Sub

    Private Shared Function Text2Info() As SettingInfo
        Dim info As New SettingInfo
        info.List("FilePath") = CsvFile()
        info.List("QuoteText") = ","
        Return info
    End Function

    <Fact>
    Public Sub Text2_MapsTheChosenColumnsAndShowsTheFile()
        Dim info As SettingInfo = Text2Info()
        Using form As frmText2 = ModalDriver.Show(Of frmText2)(info)
            Dim grid As DataTable = CType(form.DataGrid1.DataSource, DataTable)
            Assert.Equal(2, grid.Rows.Count)
            Assert.Equal("李大華", grid.Rows(1)(1))
            Assert.Equal(5, form.cboPersonID.Items.Count)

            form.cboPersonID.SelectedIndex = 1
            form.cboChnName.SelectedIndex = 2
            form.cboEmail.SelectedIndex = 3
            form.cboMobile.SelectedIndex = 4
            form.butNext.PerformClick()
            Assert.Equal(GetType(frmText3), form.ActionForm)
        End Using
        Assert.Equal({"1", "2", "3", "4", "0"}, {info.PersonID, info.ChnName, info.Email, info.Mobile, info.Fax})
    End Sub

    <Fact>
    Public Sub Text2_RequiresPersonIDChineseNameAndEmail()
        Dim info As SettingInfo = Text2Info()
        Using driver As New ModalDriver(ModalDriver.ThenAbort(Of frmText2)(
                Sub(page)
                    page.cboPersonID.SelectedIndex = 1
                    page.cboEmail.SelectedIndex = 3
                    page.butNext.PerformClick()
                End Sub)), form As New frmText2 With {.SetInfo = info}
            Assert.Equal(DialogResult.Abort, form.ShowDialog())
            Assert.Equal({"請選擇中文名字的欄位"}, driver.Messages)
            Assert.Equal("", info.PersonID)
        End Using
    End Sub

    <Fact>
    Public Sub Start_BackKeepsTheTextSettingsAndCancelAsksThenReturnsFalse()
        Dim file As String = CsvFile()
        Dim pages As New List(Of String)
        Dim restored As String = Nothing
        Dim keptOpen As Boolean
        Dim handler As Action(Of Form) =
            Sub(f)
                pages.Add(f.GetType().Name)
                Select Case pages.Count
                    Case 1
                        CType(f, frmChooseSource).ListBox1.SelectedIndex = DataSourceType.Text
                        CType(f, frmBase).butNext.PerformClick()
                    Case 2
                        CType(f, frmText1).txtFileName.Text = file
                        CType(f, frmText1).RadioButton3.Checked = True
                        CType(f, frmBase).butNext.PerformClick()
                    Case 3
                        CType(f, frmBase).butPrior.PerformClick()
                    Case 4
                        restored = CType(f, frmText1).txtFileName.Text & CStr(CType(f, frmText1).RadioButton3.Checked)
                        CType(f, frmBase).butStop.PerformClick()
                        Dim later As New Timer With {.Interval = 200}
                        AddHandler later.Tick, Sub()
                                                   later.Stop()
                                                   keptOpen = f.Visible
                                                   CType(f, frmBase).butStop.PerformClick()
                                               End Sub
                        later.Start()
                End Select
            End Sub
        Using driver As New ModalDriver(handler, DialogResult.No, DialogResult.Yes)
            Assert.False(New Helper().Start())
            Assert.True(keptOpen)
            Assert.Equal({"frmChooseSource", "frmText1", "frmText2", "frmText1"}, pages)
            Assert.Equal(file & "True", restored)
            Assert.Equal({"您確定要取消執行匯入精靈 ?", "您確定要取消執行匯入精靈 ?"}, driver.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Main_ImportRunsTheWizardAndCancelAsksThenCloses()
        Dim pages As New List(Of String)
        Dim handler As Action(Of Form) =
            Sub(f)
                pages.Add(f.GetType().Name)
                If TypeOf f Is ImportContactData.frmMain Then
                    CType(f, ImportContactData.frmMain).butImport.PerformClick()
                    CType(f, ImportContactData.frmMain).butStop.PerformClick()
                Else
                    CType(f, frmBase).butStop.PerformClick()
                End If
            End Sub
        Using driver As New ModalDriver(handler, DialogResult.Yes), main As New ImportContactData.frmMain
            Assert.Equal(DialogResult.Cancel, main.ShowDialog())
            Assert.Equal({"frmMain", "frmChooseSource"}, pages)
            Assert.Equal({"您確定要取消執行匯入精靈 ?", "是否要結束人員資料匯入精靈？"}, driver.Messages)
        End Using
    End Sub
End Class
