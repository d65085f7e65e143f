Imports ImportBase

Partial Class frmText1
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtQuote As System.Windows.Forms.TextBox
    'Required by the Win Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Win Form Designer
    'It can be modified using the Win Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.butTest = New MyXPButton.MyXPButton
        Me.MyXPButton1 = New MyXPButton.MyXPButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.txtQuote = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.SuspendLayout()
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(184, 64)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(216, 22)
        Me.txtFileName.TabIndex = 0
        Me.txtFileName.TabStop = False
        Me.txtFileName.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("新細明體", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.Location = New System.Drawing.Point(168, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 23)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "選擇或輸入文字檔案的名稱 :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butTest
        '
        Me.butTest.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.butTest.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
        Me.butTest.BtnStyle = CType(1, MyXPButton.emunType.XPStyle)
        Me.butTest.Location = New System.Drawing.Point(408, 198)
        Me.butTest.Name = "butTest"
        Me.butTest.Size = New System.Drawing.Size(72, 24)
        Me.butTest.TabIndex = 4
        Me.butTest.Text = "測試連線"
        Me.butTest.Visible = False
        '
        'MyXPButton1
        '
        Me.MyXPButton1.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.MyXPButton1.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
        Me.MyXPButton1.BtnStyle = CType(0, MyXPButton.emunType.XPStyle)
        Me.MyXPButton1.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.MyXPButton1.Location = New System.Drawing.Point(400, 64)
        Me.MyXPButton1.Name = "MyXPButton1"
        Me.MyXPButton1.Size = New System.Drawing.Size(32, 22)
        Me.MyXPButton1.TabIndex = 1
        Me.MyXPButton1.Text = "..."
        Me.ToolTip1.SetToolTip(Me.MyXPButton1, "瀏覽檔案")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "txt"
        Me.OpenFileDialog1.Filter = "一般文字檔案 (*.txt)|*.txt|所有檔案 (*.*)|*.*"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(168, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(224, 23)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "選擇最適合剖析資料的分隔符號 :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(184, 136)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Tab 鍵"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(256, 136)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "分號"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(328, 136)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "逗號"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(184, 160)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton4.TabIndex = 5
        Me.RadioButton4.Text = "空格"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(256, 160)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton5.TabIndex = 6
        Me.RadioButton5.Text = "其它"
        '
        'txtQuote
        '
        Me.txtQuote.Location = New System.Drawing.Point(312, 160)
        Me.txtQuote.Name = "txtQuote"
        Me.txtQuote.Size = New System.Drawing.Size(32, 22)
        Me.txtQuote.TabIndex = 7
        Me.txtQuote.Text = ";"
        Me.txtQuote.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(168, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(264, 72)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        '
        'frmText1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(494, 295)
        Me.Controls.Add(Me.txtQuote)
        Me.Controls.Add(Me.RadioButton5)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.MyXPButton1)
        Me.Controls.Add(Me.butTest)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmText1"
        Me.Text = "建立新的資料來源至一般文字檔案"
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.RadioButton2, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.txtFileName, 0)
        Me.Controls.SetChildIndex(Me.butTest, 0)
        Me.Controls.SetChildIndex(Me.MyXPButton1, 0)
        Me.Controls.SetChildIndex(Me.RadioButton1, 0)
        Me.Controls.SetChildIndex(Me.RadioButton3, 0)
        Me.Controls.SetChildIndex(Me.RadioButton4, 0)
        Me.Controls.SetChildIndex(Me.RadioButton5, 0)
        Me.Controls.SetChildIndex(Me.txtQuote, 0)
        Me.ResumeLayout(False)

    End Sub
End Class
