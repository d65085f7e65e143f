' Imports a delimited text file into a two-dimensional string grid and loads tabular contact or
' e-mail data into SQL Server through stored procedures, driven by a dialog wizard. TextHelper
' turns a file into a grid indexed by column, then row. SQLHelper parses and rebuilds connection
' strings, tests them, and runs the two import loops, which report progress into a ProgressBar and
' Label passed in by the caller. SettingInfo is the one object every wizard form receives through
' SetInfo, so choices made on one step are visible on the next. Helper.Start chains those forms,
' and each form names the next one to show.
Imports System.Collections
Imports System.Text
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Public Class TextHelper
    Public Property FileName As String
    Public Property Delimiter As Char

    ''' <summary>
    ''' Splits on the single Delimiter character with no quote handling, then trims each field; with
    ''' ',' the line "a , b" gives "a" and "b".
    ''' </summary>
    Private Function DelimitedSplit(ByVal line As String) As String()
        Dim str() As String = line.Split(Me.Delimiter)

        Dim i As Integer
        For i = 0 To str.Length - 1
            str(i) = str(i).Trim
        Next

        Return str
    End Function

    ''' <summary>
    ''' Reads FileName line by line in the system default ANSI code page and returns result(column,
    ''' row). Rows are the last dimension because ReDim Preserve can only grow the last dimension of
    ''' an array. An empty file returns Nothing, and a read error shows its message and returns the
    ''' rows read so far.
    ''' </summary>
    Friend Function Retrieve() As String(,)
        Dim result(,) As String
        Dim HighColumn As Integer = 0
        Dim columnIndex As Integer

        Dim line As String
        Dim strSource() As String

        Dim rowIndex As Integer = 0
        Dim re As New StreamReader(Me.FileName, System.Text.Encoding.Default)

        Try
            While re.Peek <> -1
                line = re.ReadLine
                strSource = Me.DelimitedSplit(line)
                ' The first line fixes the width of the whole grid; later lines never widen it.
                If (HighColumn = 0) Then

                    HighColumn = strSource.Length
                End If

                ' Grows the grid by one row per line and keeps the rows already filled.
                ReDim Preserve result(HighColumn - 1, rowIndex)

                Dim checkValue As String
                ' Copies only as many fields as both the grid width and this line allow. With a
                ' 4-column grid, a 3-field line fills columns 0 to 2 and leaves column 3 as
                ' Nothing, while a 6-field line keeps only its first 4 fields.
                For columnIndex = 0 To CType(IIf(HighColumn > strSource.Length, strSource.Length - 1, HighColumn - 1), Integer)
                    checkValue = strSource(columnIndex).Trim

                    result(columnIndex, rowIndex) = checkValue
                Next
                rowIndex += 1
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Closing in Finally releases the file even when reading a line fails.
            re.Close()
        End Try
        Return result
    End Function
End Class
''' <summary>
''' Holds SQL Server connection settings that can be parsed from one connection string and rebuilt
''' for another database name. The import methods below read their own connection string from
''' configuration instead of using these properties.
''' </summary>
Public Class SQLHelper
    Public Property AuthMode As Integer
    Public Property Server As String
    Public Property DataBase As String
    Public Property LoginUser As String
    Public Property Password As String

    ''' <summary>
    ''' Fills the properties from a semicolon-separated string. A key matches only when written in
    ''' lowercase exactly as listed, after its leading spaces are trimmed. Values keep their spaces,
    ''' and unknown keys or parts without "=" are ignored. Any "integrated security" entry selects
    ''' Windows authentication, whatever its value.
    ''' </summary>
    Public Sub Parse(ByVal connectionString As String)
        Dim ss() As String = connectionString.Split(";")
        Dim keyword As String
        Dim value As String
        Dim i As Integer

        For i = 0 To ss.Length - 1

            Dim pos As Integer = ss(i).IndexOf("=")

            If pos >= 0 Then
                keyword = ss(i).Substring(0, pos).TrimStart
                value = ss(i).Substring(pos + 1)

                Select Case keyword
                    Case "server"
                        Me.Server = value
                    Case "database"
                        Me.DataBase = value
                    Case "integrated security"
                        Me.AuthMode = AuthenticationModel.WindowAuth
                    Case "uid"
                        Me.LoginUser = value
                    Case "pwd"
                        Me.Password = value
                End Select
            End If

        Next

    End Sub

    ''' <summary>
    ''' Visual Basic names are case-insensitive, so DataBase here is the parameter, not the
    ''' property. Example with Windows authentication, Server "s" and argument "d": "server=s;
    ''' database=d; integrated security=SSPI; persist security info=False". Otherwise uid and pwd
    ''' are taken from LoginUser and Password.
    ''' </summary>
    Public Function GetConnectionString(ByVal dataBase As String) As String
        If AuthMode = AuthenticationModel.WindowAuth Then
            Return "server=" & Me.Server & "; " & _
                    "database=" & DataBase & _
                    "; integrated security=SSPI; " & _
                    "persist security info=False"
        Else
            Return "server=" & Me.Server & "; " & _
                               "database=" & DataBase & "; " & _
                               "uid=" & LoginUser & "; " & _
                               "pwd=" & Password
        End If

    End Function

    ''' <summary>
    ''' Returns True only if a connection to the given database opens; a failure shows its message
    ''' in a dialog and returns False.
    ''' </summary>
    Public Function TestConnection(ByVal DataBase As String) As Boolean
        Dim conStr As String = GetConnectionString(DataBase)
        Dim con As New SqlConnection(conStr)
        Dim result As Boolean = False

        Try
            con.Open()
            result = True
        Catch ex As Exception
            MessageBox.Show("測試連線失敗" & vbCrLf & ex.Message, "錯誤", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            con.Close()
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Adds each row's Email and User to the group through sp_InsertEmailGroupMember inside one
    ''' transaction, so all inserts commit or none do. Returns the number of rows the procedure
    ''' reported as affected, or -1 after any error, including a missing Email or User column.
    ''' </summary>
    Public Function TranserData(ByVal GroupID As String, ByVal sourceTable As DataTable, ByRef ProgressBar1 As ProgressBar, ByRef lbProcess As System.Windows.Forms.Label) As Integer
        ProgressBar1.Maximum = sourceTable.Rows.Count

        Dim conStr As String = System.Configuration.ConfigurationSettings.AppSettings.Item("ConnectSQLString")
        Dim con As SqlConnection = New SqlConnection(conStr)
        Dim count As Integer
        Dim myTrans As SqlTransaction
        Dim cmd As SqlCommand = New SqlCommand
        cmd.Connection = con
        cmd.CommandText = "sp_InsertEmailGroupMember"
        cmd.CommandType = CommandType.StoredProcedure

        cmd.Parameters.Add(New SqlParameter("@Group_ID", SqlDbType.VarChar, 30))
        cmd.Parameters.Add(New SqlParameter("@User_Email", SqlDbType.VarChar, 75))
        cmd.Parameters.Add(New SqlParameter("@User_Name", SqlDbType.VarChar, 50))

        ' The group ID is the same for every row, so it is set once before the loop.
        cmd.Parameters.Item("@Group_ID").Value = GroupID

        Dim Cust_Email As String
        Dim errOccur As Boolean = False
        Try
            con.Open()
            myTrans = con.BeginTransaction
            cmd.Transaction = myTrans

            Dim i As Integer
            For i = 0 To sourceTable.Rows.Count - 1
                ProgressBar1.Value = i + 1
                ' The percentage is truncated: with 3 rows the label reads 33, 66, 100.
                lbProcess.Text = Int((i + 1) / ProgressBar1.Maximum * 100).ToString
                ' Only values with "@" after at least one character are inserted; the other rows
                ' are skipped and not counted.
                Cust_Email = sourceTable.Rows(i).Item("Email").ToString

                '沒有緊要欄位時,為空值
                If Cust_Email.IndexOf("@") > 0 Then
                    Dim cust_Name = sourceTable.Rows(i).Item("User").ToString

                    cmd.Parameters.Item("@User_Email").Value = Cust_Email
                    cmd.Parameters.Item("@User_Name").Value = cust_Name

                    Dim r As Integer = cmd.ExecuteNonQuery

                    If r > 0 Then
                        count += 1
                    End If
                End If
            Next
            myTrans.Commit()
        Catch ex As Exception

            ' myTrans is still Nothing if opening the connection failed, so rollback is tried only
            ' after a transaction has begun.
            If myTrans IsNot Nothing Then
                myTrans.Rollback()
            End If
            MessageBox.Show("匯入資料發生錯誤 !" & vbCrLf & ex.Message, "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            errOccur = True
        Finally
            con.Close()
        End Try

        If errOccur Then
            Return -1
        Else
            Return count
        End If
    End Function

    ''' <summary>
    ''' Adds each row as a contact through sp_AddNewQCF220 without a transaction, so rows already
    ''' inserted stay when a later row fails. The connection opens before the Try, so an open
    ''' failure reaches the caller instead of returning -1. Returns the count of rows with a
    ''' positive affected count, or -1.
    ''' </summary>
    Public Function TranserData(ByVal sourceTable As DataTable, ByRef ProgressBar1 As ProgressBar, ByRef lbProcess As System.Windows.Forms.Label) As Integer
        ProgressBar1.Maximum = sourceTable.Rows.Count

        Dim conStr As String = System.Configuration.ConfigurationSettings.AppSettings.Item("ConnectSQLString")
        Dim con As SqlConnection = New SqlConnection(conStr)
        Dim count As Integer

        '取得緊要欄位
        Dim cmd As SqlCommand = New SqlCommand("sp_AddNewQCF220", con)
        cmd.CommandType = CommandType.StoredProcedure

        Dim errOccur As Boolean = False
        con.Open()
        Try
            Dim i As Integer
            For i = 0 To sourceTable.Rows.Count - 1
                ProgressBar1.Value = i + 1
                lbProcess.Text = Int((i + 1) / ProgressBar1.Maximum * 100).ToString

                With cmd.Parameters
                    ' Parameters are rebuilt for each row. Every named column must exist in
                    ' sourceTable, or the outer handler ends the import with -1.
                    .Clear()

                    .Add("@PersonID", sourceTable.Rows(i).Item("PersonID").ToString)
                    .Add("@ChnName", sourceTable.Rows(i).Item("ChnName").ToString)
                    .Add("@EngName", sourceTable.Rows(i).Item("EngName").ToString)
                    .Add("@NickName", sourceTable.Rows(i).Item("NickName").ToString)
                    .Add("@Mobile", sourceTable.Rows(i).Item("Mobile").ToString)
                    .Add("@CompanyName", sourceTable.Rows(i).Item("CompanyName").ToString)
                    .Add("@UnifyNo", sourceTable.Rows(i).Item("UnifyNo").ToString)
                    .Add("@URL", sourceTable.Rows(i).Item("URL").ToString)
                    .Add("@CompanyEmail", sourceTable.Rows(i).Item("CompanyEmail").ToString)
                    .Add("@Department", sourceTable.Rows(i).Item("Department").ToString)
                    .Add("@BossName", sourceTable.Rows(i).Item("BossName").ToString)
                    .Add("@ChnTitle", sourceTable.Rows(i).Item("ChnTitle").ToString)
                    .Add("@EngTitle", sourceTable.Rows(i).Item("EngTitle").ToString)
                    .Add("@Post1", sourceTable.Rows(i).Item("Post1").ToString)
                    .Add("@ConnAddress", sourceTable.Rows(i).Item("ConnAddress").ToString)
                    .Add("@Post2", sourceTable.Rows(i).Item("Post2").ToString)
                    .Add("@HomeAddress", sourceTable.Rows(i).Item("HomeAddress").ToString)
                    .Add("@Post3", sourceTable.Rows(i).Item("Post3").ToString)
                    .Add("@CompanyAddress", sourceTable.Rows(i).Item("CompanyAddress").ToString)
                    .Add("@DayTel", sourceTable.Rows(i).Item("DayTel").ToString)
                    .Add("@NightTel", sourceTable.Rows(i).Item("NightTel").ToString)
                    .Add("@CompanyTel", sourceTable.Rows(i).Item("CompanyTel").ToString)
                    .Add("@Fax", sourceTable.Rows(i).Item("Fax").ToString)
                    .Add("@IM", sourceTable.Rows(i).Item("IM").ToString)
                    .Add("@Email", sourceTable.Rows(i).Item("Email").ToString)
                    .Add("@ICQ", sourceTable.Rows(i).Item("ICQ").ToString)
                    .Add("@MSN", sourceTable.Rows(i).Item("MSN").ToString)
                    .Add("@Yahoo", sourceTable.Rows(i).Item("Yahoo").ToString)
                End With
                ' A failing insert is skipped and not counted, and the loop goes on to the next
                ' row.
                Try
                    Dim r As Integer = cmd.ExecuteNonQuery

                    If r > 0 Then
                        count += 1
                    End If
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception

            MessageBox.Show("匯入資料發生錯誤 !" & vbCrLf & ex.Message, "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            errOccur = True
        Finally

            con.Close()
        End Try

        If errOccur Then
            Return -1
        Else
            Return count
        End If
    End Function
End Class

''' <summary>
''' Wizard state shared by reference among the forms that Helper.Start shows. The contact properties
''' default to "" and have the same names as the columns and parameters used by the contact import.
''' </summary>
Public Class SettingInfo
    Public Property GroupID As String
    Public Property SelectDataSource As DataSourceType
    ''' <summary>
    ''' The property initializer creates a separate Hashtable for each SettingInfo.
    ''' </summary>
    Public Property List As New Hashtable


    Public Property EmailColumn As String
    Public Property UserNameColumn As String


#Region " 客戶資料緊要欄位 "

    Public Property PersonID As String = ""
    Public Property ChnName As String = ""
    Public Property EngName As String = ""
    Public Property NickName As String = ""
    Public Property Mobile As String = ""
    Public Property CompanyName As String = ""
    Public Property UnifyNo As String = ""
    Public Property URL As String = ""
    Public Property CompanyEmail As String = ""
    Public Property Department As String = ""
    Public Property BossName As String = ""
    Public Property ChnTitle As String = ""
    Public Property EngTitle As String = ""
    Public Property Post1 As String = ""
    Public Property ConnAddress As String = ""
    Public Property Post2 As String = ""
    Public Property HomeAddress As String = ""
    Public Property Post3 As String = ""
    Public Property CompanyAddress As String = ""
    Public Property DayTel As String = ""
    Public Property NightTel As String = ""
    Public Property CompanyTel As String = ""
    Public Property Fax As String = ""
    Public Property IM As String = ""
    Public Property Email As String = ""
    Public Property ICQ As String = ""
    Public Property MSN As String = ""
    Public Property Yahoo As String = ""
#End Region

End Class
''' <summary>
''' Runs the import wizard as a chain of modal forms.
''' </summary>
Public Class Helper
    Private _GroupID As String

    Public WriteOnly Property GroupID As String
        Set(ByVal Value As String)
            Me._GroupID = Value
        End Set
    End Property

    ''' <summary>
    ''' Shows frmChooseSource, then, while the current form closes with Yes, creates the form type
    ''' named in its ActionForm from this assembly and shows it with the same SettingInfo. Returns
    ''' True only when the last form closes with OK. A missing next form, a creation error or any
    ''' other result gives False.
    ''' </summary>
    Public Function Start() As Boolean
        Dim OPType As Type
        Dim assm As System.Reflection.Assembly = System.Reflection.Assembly.GetAssembly(Me.GetType)
        Dim Obj As frmBase
        Dim Setting As SettingInfo = New SettingInfo
        Dim Result As DialogResult
        Setting.GroupID = _GroupID

        Obj = New frmChooseSource()
        Obj.SetInfo = Setting

        Result = Obj.ShowDialog
        While Result = Windows.Forms.DialogResult.Yes

            ' Reset so that leaving the loop without showing another form ends as Cancel, not Yes.
            Result = DialogResult.Cancel
            OPType = Obj.ActionForm
            If OPType Is Nothing Then
                Exit While
            End If
            Try
                ' The type is created by its full name through its parameterless constructor and
                ' must derive from frmBase, or the cast throws and the loop stops.
                Obj = CType(assm.CreateInstance(OPType.FullName), frmBase)

                Obj.SetInfo = Setting
                Result = Obj.ShowDialog
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit While
            End Try
        End While
        Select Case Result
            Case DialogResult.OK
                Return True
            Case DialogResult.Cancel

        End Select
        Return False
    End Function
End Class
