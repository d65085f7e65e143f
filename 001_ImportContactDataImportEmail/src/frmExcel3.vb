''' <summary>
''' Runs the final page of an import wizard. It reads contact rows from one worksheet of an Excel
''' workbook and passes them to SQLHelper to be written. Load relabels and disables the navigation
''' buttons and starts Timer1. The timer's first tick stops it and calls TranserData once, so the
''' import begins only after the page has been shown. TranserData takes the connection string, sheet
''' name and per-field column numbers from SetInfo, rebuilds every sheet row into a fixed 28-column
''' table and reports the count returned.
''' </summary>
Public Class frmExcel3

    Public Sub New()
        MyBase.New()

        '這個呼叫是 Windows Form 設計工具所需要的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定

    End Sub

    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the caller,
    ''' so pressing the relabelled finish button ends the wizard.
    ''' </summary>
    Private Sub frmExcel3_ClickNextButton(ByVal sender As Object) Handles MyBase.ClickNextButton
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmExcel3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The next button becomes the finish button. Back and stop are disabled so the user cannot
        ' leave or interrupt this page while the import runs.
        Me.butNext.Text = "完成"
        Me.butPrior.Enabled = False
        Me.butStop.Enabled = False
        ' Deferring the import to the timer lets Load finish and the form appear before the import
        ' starts.
        Me.Timer1.Start()
    End Sub

    ''' <summary>
    ''' Builds one contact table from the worksheet and hands it to SQLHelper along with this form's
    ''' progress bar and label. It shows a summary only when the helper reports a non-negative
    ''' count.
    ''' </summary>
    Private Sub TranserData()
        Dim ConnectionString As String = SetInfo.List("ConnectionString").ToString
        Dim cn As New OleDb.OleDbConnection(ConnectionString)
        Dim _SheetName As String = SetInfo.List("SheetName").ToString
        Dim i, IntChnName, IntEngName, IntNickName, IntCompanyName, IntMobile, IntEmail, IntBossName, IntDepartment, IntChnTitle, IntEngTitle, IntPost1, IntPost2, IntPost3, IntHomeAddress, IntConnAddress, IntCompanyAddress, IntDayTel, IntNightTel, IntCompanyTel, IntFax, IntIM, IntICQ, IntMSN, IntYahoo, IntURL, IntUnify, IntCompanyEmail, IntPersonID As Integer
        ' SetInfo holds 1-based sheet column numbers, and subtracting 1 gives the zero-based index
        ' that DataRow uses. For example, a setting of 3 becomes 2, the sheet's third column. A
        ' setting of 0 becomes -1, which the loop below treats as unmapped and fills with an empty
        ' string.
        IntPersonID = Convert.ToInt32(SetInfo.PersonID) - 1
        IntChnName = Convert.ToInt32(SetInfo.ChnName) - 1
        IntEngName = Convert.ToInt32(SetInfo.EngName) - 1
        IntNickName = Convert.ToInt32(SetInfo.NickName) - 1
        IntMobile = Convert.ToInt32(SetInfo.Mobile) - 1
        IntCompanyName = Convert.ToInt32(SetInfo.CompanyName) - 1
        IntUnify = Convert.ToInt32(SetInfo.UnifyNo) - 1
        IntURL = Convert.ToInt32(SetInfo.URL) - 1
        IntCompanyEmail = Convert.ToInt32(SetInfo.CompanyEmail) - 1
        IntDepartment = Convert.ToInt32(SetInfo.Department) - 1
        IntBossName = Convert.ToInt32(SetInfo.BossName) - 1
        IntChnTitle = Convert.ToInt32(SetInfo.ChnTitle) - 1
        IntEngTitle = Convert.ToInt32(SetInfo.EngTitle) - 1
        IntPost1 = Convert.ToInt32(SetInfo.Post1) - 1
        IntConnAddress = Convert.ToInt32(SetInfo.ConnAddress) - 1
        IntPost2 = Convert.ToInt32(SetInfo.Post2) - 1
        IntHomeAddress = Convert.ToInt32(SetInfo.HomeAddress) - 1
        IntPost3 = Convert.ToInt32(SetInfo.Post3) - 1
        IntCompanyAddress = Convert.ToInt32(SetInfo.CompanyAddress) - 1
        IntDayTel = Convert.ToInt32(SetInfo.DayTel) - 1
        IntNightTel = Convert.ToInt32(SetInfo.NightTel) - 1
        IntCompanyTel = Convert.ToInt32(SetInfo.CompanyTel) - 1
        IntFax = Convert.ToInt32(SetInfo.Fax) - 1
        IntIM = Convert.ToInt32(SetInfo.IM) - 1
        IntEmail = Convert.ToInt32(SetInfo.Email) - 1
        IntICQ = Convert.ToInt32(SetInfo.ICQ) - 1
        IntMSN = Convert.ToInt32(SetInfo.MSN) - 1
        IntYahoo = Convert.ToInt32(SetInfo.Yahoo) - 1

        ' Wrapping the name as [Name$] is the form the Excel OLE DB provider uses to address a
        ' whole worksheet. Every column is selected so the mapped indexes can point at any of
        ' them.
        Dim MyCommand As New OleDb.OleDbDataAdapter("SELECT * FROM [" & _SheetName & "$]", cn)

        Dim ds As New DataSet()
        ' Fill opens the closed connection itself and closes it again afterwards, which is why cn
        ' is never opened explicitly. The only table filled is "Source", so ds.Tables(0) is that
        ' table.
        MyCommand.Fill(ds, "Source")

        Dim data As DataTable = ds.Tables(0)
        ' Rows.Add with an object array assigns values by position. dr(0) through dr(27) must
        ' therefore stay aligned with the order of these Add calls, with PersonID last at index
        ' 27.
        Dim dt As New DataTable

        dt.Columns.Add("ChnName", GetType(System.String))
        dt.Columns.Add("Email", GetType(System.String))
        dt.Columns.Add("EngName", GetType(System.String))
        dt.Columns.Add("NickName", GetType(System.String))
        dt.Columns.Add("UnifyNo", GetType(System.String))
        dt.Columns.Add("URL", GetType(System.String))
        dt.Columns.Add("CompanyEmail", GetType(System.String))
        dt.Columns.Add("BossName", GetType(System.String))
        dt.Columns.Add("ChnTitle", GetType(System.String))
        dt.Columns.Add("EngTitle", GetType(System.String))
        dt.Columns.Add("Post1", GetType(System.String))
        dt.Columns.Add("Mobile", GetType(System.String))
        dt.Columns.Add("CompanyName", GetType(System.String))
        dt.Columns.Add("ConnAddress", GetType(System.String))
        dt.Columns.Add("Post2", GetType(System.String))
        dt.Columns.Add("Post3", GetType(System.String))
        dt.Columns.Add("HomeAddress", GetType(System.String))
        dt.Columns.Add("CompanyAddress", GetType(System.String))
        dt.Columns.Add("Department", GetType(System.String))
        dt.Columns.Add("DayTel", GetType(System.String))
        dt.Columns.Add("CompanyTel", GetType(System.String))
        dt.Columns.Add("NightTel", GetType(System.String))
        dt.Columns.Add("Fax", GetType(System.String))
        dt.Columns.Add("IM", GetType(System.String))
        dt.Columns.Add("ICQ", GetType(System.String))
        dt.Columns.Add("MSN", GetType(System.String))
        dt.Columns.Add("Yahoo", GetType(System.String))
        dt.Columns.Add("PersonID", GetType(System.String))
        For i = 0 To data.Rows.Count - 1
            ' Declaring dr(27) gives 28 elements, indices 0 to 27, one for each column added to
            ' dt.
            Dim dr(27) As Object

            ' Each field copies the mapped sheet cell, or "" when the field has no column. Cells
            ' are copied as read, so an empty mapped cell arrives as DBNull rather than "".
            dr(27) = If(IntPersonID >= 0, data.Rows(i)(IntPersonID), "")
            dr(0) = If(IntChnName >= 0, data.Rows(i)(IntChnName), "")
            dr(1) = If(IntEmail >= 0, data.Rows(i)(IntEmail), "")
            ' The remaining fields follow the same rule, written as If blocks. For example, an
            ' EngName setting of 5 gives index 4 and copies the fifth sheet column into dr(2).
            If IntEngName >= 0 Then
                dr(2) = data.Rows(i)(IntEngName)
            Else
                dr(2) = ""
            End If
            If IntNickName >= 0 Then
                dr(3) = data.Rows(i)(IntNickName)
            Else
                dr(3) = ""
            End If
            If IntUnify >= 0 Then
                dr(4) = data.Rows(i)(IntUnify)
            Else
                dr(4) = ""
            End If
            If IntURL >= 0 Then
                dr(5) = data.Rows(i)(IntURL)
            Else
                dr(5) = ""
            End If
            If IntCompanyEmail >= 0 Then
                dr(6) = data.Rows(i)(IntCompanyEmail)
            Else
                dr(6) = ""
            End If
            If IntBossName >= 0 Then
                dr(7) = data.Rows(i)(IntBossName)
            Else
                dr(7) = ""
            End If
            If IntChnTitle >= 0 Then
                dr(8) = data.Rows(i)(IntChnTitle)
            Else
                dr(8) = ""
            End If
            If IntEngTitle >= 0 Then
                dr(9) = data.Rows(i)(IntEngTitle)
            Else
                dr(9) = ""
            End If
            If IntPost1 >= 0 Then
                dr(10) = data.Rows(i)(IntPost1)
            Else
                dr(10) = ""
            End If
            If IntMobile >= 0 Then
                dr(11) = data.Rows(i)(IntMobile)
            Else
                dr(11) = ""
            End If
            If IntCompanyName >= 0 Then
                dr(12) = data.Rows(i)(IntCompanyName)
            Else
                dr(12) = ""
            End If
            If IntConnAddress >= 0 Then
                dr(13) = data.Rows(i)(IntConnAddress)
            Else
                dr(13) = ""
            End If
            If IntPost2 >= 0 Then
                dr(14) = data.Rows(i)(IntPost2)
            Else
                dr(14) = ""
            End If
            If IntPost3 >= 0 Then
                dr(15) = data.Rows(i)(IntPost3)
            Else
                dr(15) = ""
            End If
            If IntHomeAddress >= 0 Then
                dr(16) = data.Rows(i)(IntHomeAddress)
            Else
                dr(16) = ""
            End If
            If IntCompanyAddress >= 0 Then
                dr(17) = data.Rows(i)(IntCompanyAddress)
            Else
                dr(17) = ""
            End If
            If IntDepartment >= 0 Then
                dr(18) = data.Rows(i)(IntDepartment)
            Else
                dr(18) = ""
            End If
            If IntDayTel >= 0 Then
                dr(19) = data.Rows(i)(IntDayTel)
            Else
                dr(19) = ""
            End If
            If IntCompanyTel >= 0 Then
                dr(20) = data.Rows(i)(IntCompanyTel)
            Else
                dr(20) = ""
            End If
            If IntNightTel >= 0 Then
                dr(21) = data.Rows(i)(IntNightTel)
            Else
                dr(21) = ""
            End If
            If IntFax >= 0 Then
                dr(22) = data.Rows(i)(IntFax)
            Else
                dr(22) = ""
            End If
            If IntIM >= 0 Then
                dr(23) = data.Rows(i)(IntIM)
            Else
                dr(23) = ""
            End If
            If IntICQ >= 0 Then
                dr(24) = data.Rows(i)(IntICQ)
            Else
                dr(24) = ""
            End If
            If IntMSN >= 0 Then
                dr(25) = data.Rows(i)(IntMSN)
            Else
                dr(25) = ""
            End If
            If IntYahoo >= 0 Then
                dr(26) = data.Rows(i)(IntYahoo)
            Else
                dr(26) = ""
            End If
            ' The row is added only after all 28 slots are filled, so no field is left unset.
            dt.Rows.Add(dr)
        Next
        Dim sql As New SQLHelper
        ' The helper receives the table plus the progress bar and label it can update. A negative
        ' return exits here without showing the summary label or message box.
        Dim intReturn As Integer = sql.TranserData(dt, Me.ProgressBar1, Me.lbProcess)
        If intReturn < 0 Then
            Exit Sub
        End If
        ' On success, intReturn is shown as the number of contact records imported. The label is
        ' made visible only on this path.
        Me.lbMessage.Text = "共計完成匯入連絡人資料 :  " & intReturn.ToString & " 筆資料"
        Me.lbMessage.Visible = True

        MessageBox.Show("連絡人資料匯入完成", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping the timer before calling TranserData keeps the timer from starting the import a
        ' second time.
        Me.Timer1.Stop()
        Me.TranserData()
    End Sub
End Class
