Partial Class Form2
	Inherits ImportContactData.ImportEmail.frmBase

	'Form 覆寫 Dispose 以清除元件清單。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
	Friend WithEvents Label1 As System.Windows.Forms.Label

	'為 Windows Form 設計工具的必要項
	Private components As System.ComponentModel.IContainer

	'注意: 以下為 Windows Form 設計工具所需的程序
	'可以使用 Windows Form 設計工具進行修改。
	'請不要使用程式碼編輯器進行修改。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.ListBox1 = New System.Windows.Forms.ListBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'ListBox1
		'
		Me.ListBox1.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
		Me.ListBox1.ItemHeight = 16
		Me.ListBox1.Items.AddRange(New Object() {"Microsoft SQL Server 資料庫", "Microsoft Access 資料庫", "Microsoft Excel 檔案 ( *.xls)"})
		Me.ListBox1.Location = New System.Drawing.Point(168, 64)
		Me.ListBox1.Name = "ListBox1"
		Me.ListBox1.Size = New System.Drawing.Size(304, 84)
		Me.ListBox1.TabIndex = 7
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(168, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(152, 23)
		Me.Label1.TabIndex = 8
		Me.Label1.Text = "指定要匯入的資料來源"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Form2
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.ClientSize = New System.Drawing.Size(494, 295)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.ListBox1)
		Me.Name = "Form2"
		Me.Text = "Form2"
		Me.Controls.SetChildIndex(Me.ListBox1, 0)
		Me.Controls.SetChildIndex(Me.Label1, 0)
		Me.ResumeLayout(False)

	End Sub

End Class
