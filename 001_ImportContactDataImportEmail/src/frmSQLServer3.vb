' Imports the rows of a SQL Server table as contact records once the form is shown, then lets the
' user finish with the Next button. Load starts Timer1, and its first tick stops the timer and
' runs TranserData once. TranserData reads the connection string, the table name and one mapped
' source expression per contact field from SetInfo. It builds a single SELECT that renames each
' expression to a fixed contact column and fills a DataTable from it. SQLHelper.TranserData then
' does the import, drives the progress bar and label, and returns the row count shown to the user.
#Region "Option && Import"
Option Explicit On 

Imports System.Text

#End Region

Public Class frmSQLServer3
    Inherits ImportContactData.ImportEmail.frmBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        '這個呼叫是 Windows Form 設計工具的必要項。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定
    End Sub

#End Region

#Region "1. 轉換資料匯入的動作 || 轉換資料庫匯入的動作 "
    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the caller.
    ''' </summary>
    Private Sub frmSQLServer3_ClickNextButton(ByVal sender As Object) Handles Me.ClickNextButton
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Back and Stop are disabled and Next is relabelled "finish". The timer delays the import
    ''' until Load has returned, so the form can appear before the blocking transfer starts.
    ''' </summary>
    Private Sub frmSQLServer3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.butNext.Text = "完成"
        Me.butPrior.Enabled = False
        Me.butStop.Enabled = False
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Builds the SELECT from the field mappings, fills a DataTable and passes it to SQLHelper,
    ''' then reports the imported count unless SQLHelper returns a negative result.
    ''' </summary>
    Private Sub TranserData()
        Dim ChnName, Email, engname, NickName, Mobile, CompanyName, UnifyNo, URL As String
        Dim CompanyEmail, Department, BossName, ChnTitle, EngTitle, post1 As String
        Dim connaddress, post2, homeAddress, post3, companyAddress, DayTel, NightTel As String
        Dim CompanyTel, Fax, IM, ICQ, MSN, Yahoo, personid As String
        ' SetInfo.List must hold "ConnectionString" and "Table" entries; ToString on a missing
        ' entry throws before anything is queried.
        Dim ConnStr As String = SetInfo.List("ConnectionString").ToString
        Dim SQLConn As New SqlClient.SqlConnection(ConnStr)

        Dim BaseName As String = SetInfo.List("Table").ToString
        ' Each mapping value is placed verbatim as an expression in the SELECT list, so it must be
        ' valid SQL for the source table.
        personid = SetInfo.PersonID
        ChnName = SetInfo.ChnName
        engname = SetInfo.EngName
        NickName = SetInfo.NickName
        Mobile = SetInfo.Mobile
        CompanyName = SetInfo.CompanyName
        UnifyNo = SetInfo.UnifyNo
        URL = SetInfo.URL
        CompanyEmail = SetInfo.CompanyEmail
        Department = SetInfo.Department
        BossName = SetInfo.BossName
        ChnTitle = SetInfo.ChnTitle
        EngTitle = SetInfo.EngTitle
        post1 = SetInfo.Post1
        connaddress = SetInfo.ConnAddress
        post2 = SetInfo.Post2
        homeAddress = SetInfo.HomeAddress
        post3 = SetInfo.Post3
        companyAddress = SetInfo.CompanyAddress
        DayTel = SetInfo.DayTel
        NightTel = SetInfo.NightTel
        CompanyTel = SetInfo.CompanyTel
        Fax = SetInfo.Fax
        IM = SetInfo.IM
        Email = SetInfo.Email
        ICQ = SetInfo.ICQ
        MSN = SetInfo.MSN
        Yahoo = SetInfo.Yahoo

        ' An unmapped field becomes the SQL literal '' so its alias still appears in the result.
        ' For example, an empty Fax produces "'' AS [Fax]" instead of the invalid " AS [Fax]".
        personid = IIf(personid = "", "''", personid)
        ChnName = IIf(ChnName = "", "''", ChnName)
        engname = IIf(engname = "", "''", engname)
        NickName = IIf(NickName = "", "''", NickName)
        Mobile = IIf(Mobile = "", "''", Mobile)
        CompanyName = IIf(CompanyName = "", "''", CompanyName)
        UnifyNo = IIf(UnifyNo = "", "''", UnifyNo)
        URL = IIf(URL = "", "''", URL)
        CompanyEmail = IIf(CompanyEmail = "", "''", CompanyEmail)
        Department = IIf(Department = "", "''", Department)
        BossName = IIf(BossName = "", "''", BossName)
        ChnTitle = IIf(ChnTitle = "", "''", ChnTitle)
        EngTitle = IIf(EngTitle = "", "''", EngTitle)
        post1 = IIf(post1 = "", "''", post1)
        connaddress = IIf(connaddress = "", "''", connaddress)
        post2 = IIf(post2 = "", "''", post2)
        homeAddress = IIf(homeAddress = "", "''", homeAddress)
        post3 = IIf(post3 = "", "''", post3)
        companyAddress = IIf(companyAddress = "", "''", companyAddress)
        DayTel = IIf(DayTel = "", "''", DayTel)
        NightTel = IIf(NightTel = "", "''", NightTel)
        CompanyTel = IIf(CompanyTel = "", "''", CompanyTel)
        Fax = IIf(Fax = "", "''", Fax)
        IM = IIf(IM = "", "''", IM)
        Email = IIf(Email = "", "''", Email)
        ICQ = IIf(ICQ = "", "''", ICQ)
        MSN = IIf(MSN = "", "''", MSN)
        Yahoo = IIf(Yahoo = "", "''", Yahoo)

        Dim strSQL As New StringBuilder
        ' The aliases give the result fixed column names whatever the source columns are called,
        ' and SQLHelper reads dtSource by these names.
        strSQL.Append("SELECT " & personid & " AS [personid] , ")
        strSQL.Append(ChnName & " AS [ChnName], ")
        strSQL.Append(engname & " AS [engname], ")
        strSQL.Append(Email & " AS [Email], ")
        strSQL.Append(NickName & " AS [NickName], ")
        strSQL.Append(UnifyNo & " AS [UnifyNo], ")
        strSQL.Append(URL & " AS [URL], ")
        strSQL.Append(CompanyEmail & " AS [CompanyEmail], ")
        strSQL.Append(Mobile & " AS [Mobile],  ")
        strSQL.Append(BossName & " AS [BossName], ")
        strSQL.Append(ChnTitle & " AS [ChnTitle], ")
        strSQL.Append(EngTitle & " AS [EngTitle], ")
        strSQL.Append(post1 & " AS [post1], ")
        strSQL.Append(CompanyName & " AS [CompanyName], ")
        strSQL.Append(connaddress & " AS [connaddress],")
        strSQL.Append(post2 & " AS [post2], ")
        strSQL.Append(homeAddress & " AS [homeAddress], ")
        strSQL.Append(post3 & " AS [post3], ")
        strSQL.Append(companyAddress & " AS [companyAddress], ")
        strSQL.Append(Department & " AS [Department], ")
        strSQL.Append(DayTel & " AS [DayTel], ")
        strSQL.Append(CompanyTel & " AS [CompanyTel] , ")
        strSQL.Append(NightTel & " AS [NightTel], ")
        strSQL.Append(Fax & " AS [Fax], ")
        strSQL.Append(IM & " AS [IM], ")
        strSQL.Append(ICQ & " AS [ICQ], ")
        strSQL.Append(MSN & " AS [MSN], ")
        strSQL.Append(Yahoo & " AS [Yahoo]  ")
        ' The table name is appended without brackets, so it must already be a valid name in SQL
        ' syntax.
        strSQL.Append("FROM " & BaseName & " ")

        Dim SelectSQL As String = strSQL.ToString
        Dim MyCommand As New SqlClient.SqlDataAdapter(SelectSQL, SQLConn)
        Dim DS As New DataSet
        ' Fill opens the closed connection and closes it again itself. DS.Tables(0) is the
        ' "Source" table it just created.
        MyCommand.Fill(DS, "Source")
        Dim dtSource As DataTable = DS.Tables(0)

        Dim oSQL As New SQLHelper
        ' A negative return means the import did not complete, and the method exits without the
        ' completion message.
        Dim sum As Integer = oSQL.TranserData(dtSource, Me.ProgressBar1, Me.lbProcess)
        If sum < 0 Then Exit Sub

        Me.lbMessage.Text = "共計完成匯入人員資料 :  " + sum.ToString + " 筆資料"
        Me.lbMessage.Visible = True
        MessageBox.Show("人員資料匯入完成", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
#End Region

    ''' <summary>
    ''' The timer is stopped first so the import runs only once, whatever further ticks would
    ''' otherwise follow.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        TranserData()
    End Sub
End Class
