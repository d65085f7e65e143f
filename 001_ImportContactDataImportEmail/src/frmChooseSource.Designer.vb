Partial Class frmChooseSource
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

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '為 Windows Form 設計工具的必要項新增的程序
    'Windows Form 設計工具可以使用這個程序來修改它。
    '請不要使用程式碼編輯器來修改這個程序。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'butStop
        '
        Me.butStop.Name = "butStop"
        '
        'butPrior
        '
        Me.butPrior.Name = "butPrior"
        '
        'Line1
        '
        Me.Line1.Name = "Line1"
        '
        'butNext
        '
        Me.butNext.Name = "butNext"
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Items.AddRange(New Object() {"Microsoft SQL Server 資料庫", "Microsoft Excel 檔案 ( *.xls)", "一般文字檔"})
        Me.ListBox1.Location = New System.Drawing.Point(160, 48)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(312, 148)
        Me.ListBox1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(160, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 24)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "資料來源"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'frmChooseSource
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(494, 295)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "frmChooseSource"
        Me.Text = "指定匯入的資料來源"
        Me.Controls.SetChildIndex(Me.Line1, 0)
        Me.Controls.SetChildIndex(Me.butStop, 0)
        Me.Controls.SetChildIndex(Me.butNext, 0)
        Me.Controls.SetChildIndex(Me.butPrior, 0)
        Me.Controls.SetChildIndex(Me.ListBox1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
