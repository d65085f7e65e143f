Partial Class frmBase
	Inherits System.Windows.Forms.Form

	'Form 覆寫 Dispose 以清除元件清單。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Protected Friend WithEvents butPrior As MyXPButton.MyXPButton
	Protected Friend WithEvents butStop As MyXPButton.MyXPButton
	Protected Friend WithEvents butNext As MyXPButton.MyXPButton
	Protected Friend WithEvents Line1 As zalveRel.WinControls.Line
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

	'為 Windows Form 設計工具的必要項
	Private components As System.ComponentModel.IContainer

	'注意: 以下為 Windows Form 設計工具所需的程序
	'可以使用 Windows Form 設計工具進行修改。
	'請不要使用程式碼編輯器進行修改。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBase))
		Me.butStop = New MyXPButton.MyXPButton
		Me.butNext = New MyXPButton.MyXPButton
		Me.butPrior = New MyXPButton.MyXPButton
		Me.Line1 = New zalveRel.WinControls.Line
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.SuspendLayout()
		'
		'butStop
		'
		Me.butStop.AdjustImageLocation = New System.Drawing.Point(0, 0)
		Me.butStop.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
		Me.butStop.BtnStyle = MyXPButton.emunType.XPStyle.BackSolid
		Me.butStop.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butStop.Location = New System.Drawing.Point(408, 264)
		Me.butStop.Name = "butStop"
		Me.butStop.Size = New System.Drawing.Size(72, 24)
		Me.butStop.TabIndex = 1
		Me.butStop.Text = "取消"
		'
		'butNext
		'
		Me.butNext.AdjustImageLocation = New System.Drawing.Point(0, 0)
		Me.butNext.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
		Me.butNext.BtnStyle = MyXPButton.emunType.XPStyle.BackSolid
		Me.butNext.DialogResult = System.Windows.Forms.DialogResult.Yes
		Me.butNext.Location = New System.Drawing.Point(328, 264)
		Me.butNext.Name = "butNext"
		Me.butNext.Size = New System.Drawing.Size(72, 24)
		Me.butNext.TabIndex = 0
		Me.butNext.Text = "下一步"
		'
		'butPrior
		'
		Me.butPrior.AdjustImageLocation = New System.Drawing.Point(0, 0)
		Me.butPrior.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
		Me.butPrior.BtnStyle = MyXPButton.emunType.XPStyle.BackSolid
		Me.butPrior.DialogResult = System.Windows.Forms.DialogResult.Yes
		Me.butPrior.Location = New System.Drawing.Point(248, 264)
		Me.butPrior.Name = "butPrior"
		Me.butPrior.Size = New System.Drawing.Size(72, 24)
		Me.butPrior.TabIndex = 2
		Me.butPrior.Text = "上一步"
		'
		'Line1
		'
		Me.Line1.ForeColor = System.Drawing.SystemColors.ControlDark
		Me.Line1.LineStyle = zalveRel.WinControls.LineStyle.TwoLine
		Me.Line1.Location = New System.Drawing.Point(8, 256)
		Me.Line1.Name = "Line1"
		Me.Line1.ShdowColor = System.Drawing.Color.White
		Me.Line1.Size = New System.Drawing.Size(472, 8)
		Me.Line1.TabIndex = 5
		Me.Line1.Text = "Line1"
		'
		'PictureBox1
		'
		Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(8, 16)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(126, 226)
		Me.PictureBox1.TabIndex = 8
		Me.PictureBox1.TabStop = False
		'
		'frmBase
		'
		Me.AcceptButton = Me.butNext
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(229, Byte), CType(229, Byte), CType(229, Byte))
		Me.CancelButton = Me.butStop
		Me.ClientSize = New System.Drawing.Size(494, 295)
		Me.ControlBox = False
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.butPrior)
		Me.Controls.Add(Me.butNext)
		Me.Controls.Add(Me.butStop)
		Me.Controls.Add(Me.Line1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmBase"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "人員資料匯入精靈"
		Me.ResumeLayout(False)

	End Sub

End Class
