Partial Class frmExcel1
    Inherits frmBase

    '覆寫 Dispose 以清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents butTest As MyXPButton.MyXPButton
    Friend WithEvents MyXPButton1 As MyXPButton.MyXPButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtSheetName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox

    'Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '為 Windows Form 設計工具的必要項新增的程序
    'Windows Form 設計工具可以使用這個程序來修改它。
    '請不要使用程式碼編輯器來修改這個程序。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.butTest = New MyXPButton.MyXPButton
        Me.MyXPButton1 = New MyXPButton.MyXPButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSheetName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'butStop
        '
        Me.butStop.Name = "butStop"
        '
        'butNext
        '
        Me.butNext.Name = "butNext"
        '
        'butPrior
        '
        Me.butPrior.Name = "butPrior"
        '
        'Line1
        '
        Me.Line1.Name = "Line1"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(168, 48)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(232, 22)
        Me.txtFileName.TabIndex = 0
        Me.txtFileName.TabStop = False
        Me.txtFileName.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("新細明體", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.Location = New System.Drawing.Point(144, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 23)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "選擇或輸入 Excel 檔案名稱 :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butTest
        '
        Me.butTest.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.butTest.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
        Me.butTest.BtnStyle = MyXPButton.emunType.XPStyle.UnEnabled
        Me.butTest.Location = New System.Drawing.Point(400, 176)
        Me.butTest.Name = "butTest"
        Me.butTest.Size = New System.Drawing.Size(72, 24)
        Me.butTest.TabIndex = 4
        Me.butTest.Text = "測試連線"
        '
        'MyXPButton1
        '
        Me.MyXPButton1.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.MyXPButton1.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
        Me.MyXPButton1.BtnStyle = MyXPButton.emunType.XPStyle.Default
        Me.MyXPButton1.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.MyXPButton1.Location = New System.Drawing.Point(400, 48)
        Me.MyXPButton1.Name = "MyXPButton1"
        Me.MyXPButton1.Size = New System.Drawing.Size(32, 22)
        Me.MyXPButton1.TabIndex = 1
        Me.MyXPButton1.Text = "..."
        Me.ToolTip1.SetToolTip(Me.MyXPButton1, "瀏覽檔案")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "xls"
        Me.OpenFileDialog1.Filter = "Microsoft Excel 檔案 (*.xls)|*.xls"
        '
        'txtSheetName
        '
        Me.txtSheetName.Location = New System.Drawing.Point(168, 136)
        Me.txtSheetName.Name = "txtSheetName"
        Me.txtSheetName.Size = New System.Drawing.Size(232, 22)
        Me.txtSheetName.TabIndex = 1
        Me.txtSheetName.TabStop = False
        Me.txtSheetName.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(152, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 23)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "選擇或輸入 Excel 工作表名稱 :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmExcel1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(494, 295)
        Me.Controls.Add(Me.txtSheetName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MyXPButton1)
        Me.Controls.Add(Me.butTest)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.Label6)
        Me.Name = "frmExcel1"
        Me.Text = "建立新的資料來源至 Excel 檔案"
        Me.Controls.SetChildIndex(Me.Line1, 0)
        Me.Controls.SetChildIndex(Me.butStop, 0)
        Me.Controls.SetChildIndex(Me.butNext, 0)
        Me.Controls.SetChildIndex(Me.butPrior, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txtFileName, 0)
        Me.Controls.SetChildIndex(Me.butTest, 0)
        Me.Controls.SetChildIndex(Me.MyXPButton1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.txtSheetName, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
