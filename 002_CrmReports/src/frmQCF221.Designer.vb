Partial Class frmQCF221
#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF221))
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbCustomerID = New System.Windows.Forms.Label
        Me.picPhoto = New System.Windows.Forms.PictureBox
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.butBrowse = New Infragistics.Win.Misc.UltraButton
        Me.butDelete = New Infragistics.Win.Misc.UltraButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.butExit = New Infragistics.Win.Misc.UltraButton
        Me.butCancel = New Infragistics.Win.Misc.UltraButton
        Me.butOK = New Infragistics.Win.Misc.UltraButton
        Me.txPersonID = New System.Windows.Forms.Label
        Me.txChnName = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(56, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 25)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "中文名字"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCustomerID
        '
        Me.lbCustomerID.BackColor = System.Drawing.Color.White
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(56, 88)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 139
        Me.lbCustomerID.Text = "人員編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picPhoto
        '
        Me.picPhoto.BackColor = System.Drawing.Color.Lavender
        Me.picPhoto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPhoto.Location = New System.Drawing.Point(264, 88)
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.Size = New System.Drawing.Size(104, 120)
        Me.picPhoto.TabIndex = 181
        Me.picPhoto.TabStop = False
        '
        'UltraLabel1
        '
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Etched
        Me.UltraLabel1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.UltraLabel1.InnerBorderPadding = New System.Drawing.Size(2, 2)
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 64)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(384, 176)
        Me.UltraLabel1.TabIndex = 183
        '
        'butBrowse
        '
        Me.butBrowse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butBrowse.Location = New System.Drawing.Point(48, 248)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.ShowFocusRect = False
        Me.butBrowse.ShowOutline = False
        Me.butBrowse.Size = New System.Drawing.Size(72, 24)
        Me.butBrowse.TabIndex = 184
        Me.butBrowse.Text = "瀏灠"
        '
        'butDelete
        '
        Me.butDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butDelete.Location = New System.Drawing.Point(264, 248)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.ShowFocusRect = False
        Me.butDelete.ShowOutline = False
        Me.butDelete.Size = New System.Drawing.Size(72, 24)
        Me.butDelete.TabIndex = 185
        Me.butDelete.Text = "刪除"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "jpg|*.jpg|gif|*.gif|png|*.png|bmp|*.bmp|影像檔 (*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG)|*.BMP;*.JP" & _
                    "G;*.JPEG;*.GIF;*.PNG"
        Me.OpenFileDialog1.FilterIndex = 5
        '
        'butExit
        '
        Me.butExit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butExit.Location = New System.Drawing.Point(336, 248)
        Me.butExit.Name = "butExit"
        Me.butExit.ShowFocusRect = False
        Me.butExit.ShowOutline = False
        Me.butExit.Size = New System.Drawing.Size(72, 24)
        Me.butExit.TabIndex = 188
        Me.butExit.Text = "關閉"
        '
        'butCancel
        '
        Me.butCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butCancel.Enabled = False
        Me.butCancel.Location = New System.Drawing.Point(192, 248)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.ShowFocusRect = False
        Me.butCancel.ShowOutline = False
        Me.butCancel.Size = New System.Drawing.Size(72, 24)
        Me.butCancel.TabIndex = 189
        Me.butCancel.Text = "取消"
        '
        'butOK
        '
        Me.butOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butOK.Enabled = False
        Me.butOK.Location = New System.Drawing.Point(120, 248)
        Me.butOK.Name = "butOK"
        Me.butOK.ShowFocusRect = False
        Me.butOK.ShowOutline = False
        Me.butOK.Size = New System.Drawing.Size(72, 24)
        Me.butOK.TabIndex = 190
        Me.butOK.Text = "確定"
        '
        'txPersonID
        '
        Me.txPersonID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txPersonID.Location = New System.Drawing.Point(120, 88)
        Me.txPersonID.Name = "txPersonID"
        Me.txPersonID.Size = New System.Drawing.Size(128, 23)
        Me.txPersonID.TabIndex = 191
        Me.txPersonID.Text = "001"
        Me.txPersonID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txChnName
        '
        Me.txChnName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txChnName.Location = New System.Drawing.Point(120, 112)
        Me.txChnName.Name = "txChnName"
        Me.txChnName.Size = New System.Drawing.Size(128, 23)
        Me.txChnName.TabIndex = 192
        Me.txChnName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmQCF221
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(432, 288)
        Me.Controls.Add(Me.txChnName)
        Me.Controls.Add(Me.txPersonID)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butExit)
        Me.Controls.Add(Me.butDelete)
        Me.Controls.Add(Me.butBrowse)
        Me.Controls.Add(Me.picPhoto)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbCustomerID)
        Me.Controls.Add(Me.UltraLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQCF221"
        Me.ShowInTaskbar = False
        Me.Text = "編輯相片"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbCustomerID As System.Windows.Forms.Label
    Friend WithEvents butExit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents butDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents butBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
#End Region
#Region " Winform自動生成的"
    Friend WithEvents butOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents txPersonID As System.Windows.Forms.Label
    Friend WithEvents butCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txChnName As System.Windows.Forms.Label
#End Region

#Region " Dispose 覆蓋 "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region
End Class
