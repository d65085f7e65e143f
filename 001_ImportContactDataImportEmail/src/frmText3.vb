' Finishing page of an import wizard that loads contact rows from a delimited text file and hands
' them to SQLHelper for writing. On load it relabels Next, disables Prior and Stop, and starts
' Timer1. The first tick stops the timer and runs TranserData. TranserData reads the file through
' TextHelper into a two-dimensional array and copies it into a table with numbered columns. It
' then builds a table with named contact columns, picking each field's source column from the
' positions stored in SetInfo. That table goes to SQLHelper.TranserData, and a non-negative result
' is shown as a count. Pressing Next afterwards closes the dialog with OK.
Imports jalroNex.WinControls
Public Class frmText3
    Inherits frmBase



    ''' <summary>
    ''' Handles frmBase's ClickNextButton event, which fires when Next is pressed (now labelled as
    ''' the finish button). Setting DialogResult closes a form shown with ShowDialog and reports OK
    ''' to the caller.
    ''' </summary>
    Private Sub frmText3_ClickNextButton(ByVal sender As Object) Handles Me.ClickNextButton
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Load only prepares the buttons and starts Timer1, so the slow import runs from the tick
    ''' rather than before the form appears. Disabling Prior and Stop leaves Next as the only wizard
    ''' button still enabled on this page.
    ''' </summary>
    Private Sub frmText3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.butNext.Text = "完成"
        Me.butPrior.Enabled = False
        Me.butStop.Enabled = False
        Me.Timer1.Start()
    End Sub

    ''' <summary>
    ''' Builds the import table in three stages: file to a raw array, array to a positional table
    ''' dt, then dt to the named-column table dt2 that SQLHelper receives along with the progress
    ''' controls.
    ''' </summary>
    Private Sub TranserData()
        Dim drNew As System.Data.DataRow
        Dim i, iBossName, iChnName, iEngName, iEngTitle, iPost1, intMobile, intCompanyName, intUnifyNo, intURL, intCompanyEmail, intDepartment _
             As Integer
        Dim iChnTitle, iConnAddress, iPost2, iHomeAddress, iPost3, iCompanyAddress, iDayTel, iNightTel, iCompanyTel, iFax, iIM, iEmail, iICQ, iMSN, iYahoo, iPersonID, iNickName As Integer
        Dim sPath As String = SetInfo.List("FilePath").ToString
        Dim oHelper As TextHelper

        Dim dt2 As DataTable, dt As DataTable
        Dim nQuoteText As Char = CType(SetInfo.List("QuoteText"), Char)
        ' Each SetInfo value is a 1-based column position, and subtracting 1 makes it zero-based
        ' for indexing dt. For example, ChnName = 3 reads dt column index 2. A setting of 0
        ' becomes -1, and the field checks below treat any negative index as unmapped.
        iPersonID = Convert.ToInt32(SetInfo.PersonID) - 1
        iChnName = Convert.ToInt32(SetInfo.ChnName) - 1
        iEngName = Convert.ToInt32(SetInfo.EngName) - 1
        iNickName = Convert.ToInt32(SetInfo.NickName) - 1
        intMobile = Convert.ToInt32(SetInfo.Mobile) - 1
        intCompanyName = Convert.ToInt32(SetInfo.CompanyName) - 1
        intUnifyNo = Convert.ToInt32(SetInfo.UnifyNo) - 1
        intURL = Convert.ToInt32(SetInfo.URL) - 1
        intCompanyEmail = Convert.ToInt32(SetInfo.CompanyEmail) - 1
        intDepartment = Convert.ToInt32(SetInfo.Department) - 1
        iBossName = Convert.ToInt32(SetInfo.BossName) - 1
        iChnTitle = Convert.ToInt32(SetInfo.ChnTitle) - 1
        iEngTitle = Convert.ToInt32(SetInfo.EngTitle) - 1
        iPost1 = Convert.ToInt32(SetInfo.Post1) - 1
        iConnAddress = Convert.ToInt32(SetInfo.ConnAddress) - 1
        iPost2 = Convert.ToInt32(SetInfo.Post2) - 1
        iHomeAddress = Convert.ToInt32(SetInfo.HomeAddress) - 1
        iPost3 = Convert.ToInt32(SetInfo.Post3) - 1
        iCompanyAddress = Convert.ToInt32(SetInfo.CompanyAddress) - 1
        iDayTel = Convert.ToInt32(SetInfo.DayTel) - 1
        iNightTel = Convert.ToInt32(SetInfo.NightTel) - 1
        iCompanyTel = Convert.ToInt32(SetInfo.CompanyTel) - 1
        iFax = Convert.ToInt32(SetInfo.Fax) - 1
        iIM = Convert.ToInt32(SetInfo.IM) - 1
        iEmail = Convert.ToInt32(SetInfo.Email) - 1
        iICQ = Convert.ToInt32(SetInfo.ICQ) - 1
        iMSN = Convert.ToInt32(SetInfo.MSN) - 1
        iYahoo = Convert.ToInt32(SetInfo.Yahoo) - 1


        oHelper = New TextHelper()
        oHelper.FileName = sPath
        oHelper.Delimiter = nQuoteText
        ' The array's first dimension is the column and its second is the row, as the
        ' GetUpperBound calls and strArray(j, i) show. Both values are upper bounds, so the loops
        ' below run inclusively up to them.
        Dim strArray(,) As String = oHelper.Retrieve()
        Dim iColCount, iRowCount As Integer
        iColCount = strArray.GetUpperBound(0)
        iRowCount = strArray.GetUpperBound(1)
        ' Columns are named "0", "1", ... so the zero-based indices from SetInfo address them by
        ' position.
        dt = New System.Data.DataTable
        For i = 0 To iColCount
            dt.Columns.Add(i.ToString)
        Next
        ' Transposes the array into rows, where strArray(j, i) becomes column j of row i. Every
        ' row is copied, starting at row 0, with none skipped.
        For i = 0 To iRowCount
            drNew = dt.NewRow()
            For j As Integer = 0 To iColCount
                drNew(j) = strArray(j, i)
            Next
            dt.Rows.Add(drNew)
        Next
        ' Columns must stay in this order, because each row is added from an object array by
        ' position. Element k of str fills the k-th column, and PersonID is last (index 27) even
        ' though it is assigned first.
        dt2 = New DataTable
        dt2.Columns.Add("ChnName", GetType(System.String))
        dt2.Columns.Add("Email", GetType(System.String))
        dt2.Columns.Add("EngName", GetType(System.String))
        dt2.Columns.Add("NickName", GetType(System.String))
        dt2.Columns.Add("UnifyNo", GetType(System.String))
        dt2.Columns.Add("URL", GetType(System.String))
        dt2.Columns.Add("CompanyEmail", GetType(System.String))
        dt2.Columns.Add("BossName", GetType(System.String))
        dt2.Columns.Add("ChnTitle", GetType(System.String))
        dt2.Columns.Add("EngTitle", GetType(System.String))
        dt2.Columns.Add("Post1", GetType(System.String))
        dt2.Columns.Add("Mobile", GetType(System.String))
        dt2.Columns.Add("CompanyName", GetType(System.String))
        dt2.Columns.Add("ConnAddress", GetType(System.String))
        dt2.Columns.Add("Post2", GetType(System.String))
        dt2.Columns.Add("HomeAddress", GetType(System.String))
        dt2.Columns.Add("Post3", GetType(System.String))
        dt2.Columns.Add("CompanyAddress", GetType(System.String))
        dt2.Columns.Add("Department", GetType(System.String))
        dt2.Columns.Add("DayTel", GetType(System.String))
        dt2.Columns.Add("CompanyTel", GetType(System.String))
        dt2.Columns.Add("NightTel", GetType(System.String))
        dt2.Columns.Add("Fax", GetType(System.String))
        dt2.Columns.Add("IM", GetType(System.String))
        dt2.Columns.Add("ICQ", GetType(System.String))
        dt2.Columns.Add("MSN", GetType(System.String))
        dt2.Columns.Add("Yahoo", GetType(System.String))
        dt2.Columns.Add("PersonID", GetType(System.String))
        For i = 0 To dt.Rows.Count - 1
            ' Dim str(27) creates 28 elements, indices 0 to 27, one for each of the 28 columns in
            ' dt2.
            Dim str(27) As Object
            str(27) = IIf((iPersonID >= 0), dt.Rows(i)(iPersonID), "")
            str(0) = IIf((iChnName >= 0), dt.Rows(i)(iChnName), "")
            str(1) = IIf((iEmail >= 0), dt.Rows(i)(iEmail), "")
            ' Every remaining field follows the same rule. It copies the value from the mapped
            ' source column, or stores an empty string when the index is negative. The str index
            ' matches the field's position in dt2.
            If iEngName >= 0 Then
                str(2) = dt.Rows(i)(iEngName)
            Else : str(2) = ""
            End If
            If iNickName >= 0 Then
                str(3) = dt.Rows(i)(iNickName)
            Else : str(3) = ""
            End If

            If intUnifyNo >= 0 Then
                str(4) = dt.Rows(i)(intUnifyNo)
            Else : str(4) = ""
            End If
            If intURL >= 0 Then
                str(5) = dt.Rows(i)(intURL)
            Else : str(5) = ""
            End If
            If intCompanyEmail >= 0 Then
                str(6) = dt.Rows(i)(intCompanyEmail)
            Else : str(6) = ""
            End If
            If iBossName >= 0 Then
                str(7) = dt.Rows(i)(iBossName)
            Else : str(7) = ""
            End If
            If iChnTitle >= 0 Then
                str(8) = dt.Rows(i)(iChnTitle)
            Else : str(8) = ""
            End If
            If iEngTitle >= 0 Then
                str(9) = dt.Rows(i)(iEngTitle)
            Else : str(9) = ""
            End If

            If iPost1 >= 0 Then
                str(10) = dt.Rows(i)(iPost1)
            Else : str(10) = ""
            End If
            If intMobile >= 0 Then
                str(11) = dt.Rows(i)(intMobile)
            Else : str(11) = ""
            End If
            If intCompanyName >= 0 Then
                str(12) = dt.Rows(i)(intCompanyName)
            Else : str(12) = ""
            End If
            If iConnAddress >= 0 Then
                str(13) = dt.Rows(i)(iConnAddress)
            Else : str(13) = ""
            End If
            If iPost2 >= 0 Then
                str(14) = dt.Rows(i)(iPost2)
            Else : str(14) = ""
            End If
            If iHomeAddress >= 0 Then
                str(15) = dt.Rows(i)(iHomeAddress)
            Else : str(15) = ""
            End If
            If iPost3 >= 0 Then
                str(16) = dt.Rows(i)(iPost3)
            Else : str(16) = ""
            End If
            If iCompanyAddress >= 0 Then
                str(17) = dt.Rows(i)(iCompanyAddress)
            Else : str(17) = ""
            End If

            If intDepartment >= 0 Then
                str(18) = dt.Rows(i)(intDepartment)
            Else : str(18) = ""
            End If
            If iDayTel >= 0 Then
                str(19) = dt.Rows(i)(iDayTel)
            Else : str(19) = ""
            End If
            If iCompanyTel >= 0 Then
                str(20) = dt.Rows(i)(iCompanyTel)
            Else : str(20) = ""
            End If
            If iNightTel >= 0 Then
                str(21) = dt.Rows(i)(iNightTel)
            Else : str(21) = ""
            End If
            If iFax >= 0 Then
                str(22) = dt.Rows(i)(iFax)
            Else : str(22) = ""
            End If
            If iIM >= 0 Then
                str(23) = dt.Rows(i)(iIM)
            Else : str(23) = ""
            End If
            If iICQ >= 0 Then
                str(24) = dt.Rows(i)(iICQ)
            Else : str(24) = ""
            End If
            If iMSN >= 0 Then
                str(25) = dt.Rows(i)(iMSN)
            Else : str(25) = ""
            End If
            If iYahoo >= 0 Then
                str(26) = dt.Rows(i)(iYahoo)
            Else : str(26) = ""
            End If
            ' DataRowCollection.Add with an object array fills dt2's columns in order from the
            ' array's elements.
            dt2.Rows.Add(str)
        Next
        Dim oSQL As SQLHelper = New SQLHelper

        ' The progress bar and label are passed in so SQLHelper can report progress while it
        ' processes dt2. A negative return ends the method without updating the message label or
        ' showing a message box. Otherwise the returned count is shown in lbMessage, followed by a
        ' confirmation message box.
        Dim nCount As Integer = oSQL.TranserData(dt2, Me.ProgressBar1, Me.lbProcess)
        If nCount < 0 Then
            Return
        Else
            Me.lbMessage.Text = "共計完成匯入人員資料 :  " & nCount.ToString & " 筆資料"
            lbMessage.Visible = True
            System.Windows.Forms.MessageBox.Show("人員資料匯入完成", "訊息", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End If


    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping the timer before calling TranserData means each Start runs the import only
        ' once, however long the import takes.
        Timer1.Stop()
        TranserData()
    End Sub
End Class
