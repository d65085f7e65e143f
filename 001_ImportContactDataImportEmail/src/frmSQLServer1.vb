' Collects SQL Server connection details in a wizard step, tests them, and saves the working
' connection string in SetInfo.List under "ConnectionString" for the next step. On load, any saved
' string is parsed with SQLHelper to refill the fields. TestConnection checks the inputs, builds a
' SQLHelper, and on success stores the string in a field. The Next handler reads that field right
' after the same call. Prior and Next set ActionForm to pick the following form.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports jalroNex.WinControls
Imports ImportBase

Partial Public Class frmSQLServer1
    ''' <summary>
    ''' Holds the string from the last successful TestConnection, or the one loaded from SetInfo.
    ''' Next saves this value, so TestConnection must set it first.
    ''' </summary>
    Private connectionString As String

    Public Sub New()
        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()
    End Sub

    Private Sub frmSQLServer1_ClickPriorButton(ByVal sender As Object) Handles MyBase.ClickPriorButton
        ActionForm = GetType(frmChooseSource)
    End Sub

    ''' <summary>
    ''' Moves on only when the test passes. DialogResult None keeps the form open after a failure.
    ''' </summary>
    Private Sub frmSQLServer1_ClickNextButton(ByVal sender As Object) Handles MyBase.ClickNextButton
        If TestConnection() Then
            ' Updating an existing key instead of adding avoids a duplicate key when the user
            ' comes back to this step.
            If SetInfo.List.Contains("ConnectionString") Then
                SetInfo.List("ConnectionString") = connectionString
            Else
                SetInfo.List.Add("ConnectionString", connectionString)
            End If
            ActionForm = GetType(frmSQLServer2)
            DialogResult = DialogResult.Yes
        Else
            DialogResult = DialogResult.None
        End If
    End Sub

    Private Sub frmSQLServer1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no saved string, the fields keep their default values.
        If SetInfo.List.Contains("ConnectionString") = False Then Return
        connectionString = SetInfo.List("ConnectionString").ToString()
        Dim sql As New SQLHelper
        sql.Parse(connectionString)
        txtServer.Text = sql.Server
        txtDataBase.Text = sql.DataBase
        ' User and password are filled only for SQL authentication.
        If sql.AuthMode = AuthenticationModel.WindowAuth Then
            rbtNTAuth.Checked = True
        Else
            rbtSQLAuth.Checked = True
            txtUser.Text = sql.LoginUser
            txtPwd.Text = sql.Password
        End If
    End Sub

    ''' <summary>
    ''' Runs the same check as Next but only shows a success message and saves nothing to SetInfo.
    ''' </summary>
    Private Sub butTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTest.Click
        If TestConnection() Then
            Dim database As String = txtDataBase.Text
            Dim message As String = "測試連線資料庫 : " & database & " 成功."
            MessageBox.Show(message, "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#Region "Test Connection"
    ''' <summary>
    ''' Checks the server, then the database, then the user under SQL authentication. An empty field
    ''' shows a message, takes focus and returns False before any connection is tried. The password
    ''' may be empty.
    ''' </summary>
    Private Function TestConnection() As Boolean
        If txtServer.Text.Length = 0 Then
            MessageBox.Show("請輸入SQL Server名稱", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtServer.Focus()
            Return False
        End If

        If txtDataBase.Text.Length = 0 Then
            MessageBox.Show("請輸入資料庫名稱", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtDataBase.Focus()
            Return False
        End If

        Dim sql As New SQLHelper
        If rbtNTAuth.Checked Then
            sql.AuthMode = AuthenticationModel.WindowAuth
        Else
            sql.AuthMode = AuthenticationModel.SQLAuth
            sql.LoginUser = txtUser.Text
            If sql.LoginUser.Length = 0 Then
                MessageBox.Show("請輸入使用者帳戶", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtUser.Focus()
                Return False
            End If
            sql.Password = txtPwd.Text
        End If
        sql.Server = txtServer.Text
        Dim database As String = txtDataBase.Text
        ' connectionString changes only on success, so a failed test keeps the earlier value.
        If sql.TestConnection(database) Then
            connectionString = sql.GetConnectionString(database)
            Return True
        Else
            Return False
        End If

    End Function
#End Region

    ''' <summary>
    ''' Radio buttons toggle together, so this one handler is enough. Choosing Windows
    ''' authentication disables the user and password boxes.
    ''' </summary>
    Private Sub rbtNTAuth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtNTAuth.CheckedChanged
        txtUser.Enabled = Not DirectCast(sender, RadioButton).Checked
        txtPwd.Enabled = Not DirectCast(sender, RadioButton).Checked
    End Sub
End Class
