''' <summary>
''' Collects an Excel file path and sheet name, checks that they open, and saves them for later
''' steps. TestConnection builds the connection string through ExcelHelper and caches it in a field.
''' Next copies that string and the sheet name into SetInfo.List before moving on to frmExcel2. Load
''' reverses this when a string was saved earlier.
''' </summary>
Public Class frmExcel1

    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定
    End Sub

    ''' <summary>
    ''' Only TestConnection and Load set this, so Next tests first before saving it.
    ''' </summary>
    Dim connectionString As String '存放到 SetInfo.List("ConnectionString")

    Private Sub frmExcel1_ClickPriorButton(ByVal sender As Object) Handles Me.ClickPriorButton
        Me.ActionForm = GetType(frmChooseSource)
    End Sub

    Private Sub frmExcel1_ClickNextButton(ByVal sender As Object) Handles Me.ClickNextButton
        If Me.TestConnection Then
            ' The Contains check lets a repeat pass update the key in place instead of adding it a
            ' second time.
            If SetInfo.List.Contains("ConnectionString") Then
                SetInfo.List.Item("ConnectionString") = connectionString
            Else
                SetInfo.List.Add("ConnectionString", connectionString)
            End If

            If SetInfo.List.Contains("SheetName") Then
                SetInfo.List.Item("SheetName") = txtSheetName.Text
            Else
                SetInfo.List.Add("SheetName", txtSheetName.Text)
            End If

            Me.ActionForm = GetType(frmExcel2)

            Me.DialogResult = DialogResult.Yes
        Else
            ' A failed check sets None instead of Yes and leaves ActionForm unchanged.
            Me.DialogResult = DialogResult.None
        End If
    End Sub

    Private Sub frmExcel1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '如果設定過了 '重新設定之前的值
        If Not SetInfo.List.Contains("ConnectionString") Then Return

        ' The file name is read back by parsing the saved connection string. The sheet name comes
        ' from its own key, which Next writes together with it.
        connectionString = SetInfo.List("ConnectionString").ToString

        Dim helper As ExcelHelper = New ExcelHelper
        helper.Parse(connectionString)

        Me.txtFileName.Text = helper.FileName
        Me.txtSheetName.Text = SetInfo.List.Item("SheetName").ToString
    End Sub

    Private Sub butTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTest.Click
        If Me.TestConnection Then
            Dim msg As String = "測試連線 Excel工作表成功."
            MessageBox.Show(msg, "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Function TestConnection() As Boolean
        ' Empty file or sheet names stop here with a message, before any ExcelHelper is created.
        If Me.txtFileName.Text.Length = 0 Then
            MessageBox.Show("請輸入 Excel 檔案名稱", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If Me.txtSheetName.Text.Length = 0 Then
            MessageBox.Show("請輸入 Excel 工作表名稱", "訊息", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Dim helper As ExcelHelper = New ExcelHelper
        helper.FileName = Me.txtFileName.Text
        helper.SheetName = Me.txtSheetName.Text

        ' The string is cached even if the test below fails, but Next saves it only after a
        ' success.
        connectionString = helper.GetConnectionString

        Return helper.TestConnection
    End Function

    Private Sub MyXPButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyXPButton1.Click
        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.txtFileName.Text = Me.OpenFileDialog1.FileName
        End If
    End Sub

End Class
