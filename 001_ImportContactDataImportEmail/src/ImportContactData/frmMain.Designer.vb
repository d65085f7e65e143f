Imports ImportContactData.ImportEmail
Namespace Global.ImportContactData
    Partial Class frmMain
        Inherits jalroNex.ImportBase.frmImportBase

        Friend WithEvents butImport As MyXPButton.MyXPButton
        Friend WithEvents butStop As MyXPButton.MyXPButton
        Friend WithEvents Label2 As System.Windows.Forms.Label

        '覆寫 Dispose 以清除元件清單。
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub

        '為 Windows Form 設計工具的必要項
        Private components As System.ComponentModel.IContainer

        '注意: 以下為 Windows Form 設計工具所需的程序
        '可以使用 Windows Form 設計工具進行修改。
        '請不要使用程式碼編輯器進行修改。
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.butImport = New MyXPButton.MyXPButton
            Me.butStop = New MyXPButton.MyXPButton
            Me.Label2 = New System.Windows.Forms.Label
            Me.SuspendLayout()
            '
            'butImport
            '
            Me.butImport.AdjustImageLocation = New System.Drawing.Point(0, 0)
            Me.butImport.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
            Me.butImport.BtnStyle = MyXPButton.emunType.XPStyle.Popup
            Me.butImport.Location = New System.Drawing.Point(328, 264)
            Me.butImport.Name = "butImport"
            Me.butImport.Size = New System.Drawing.Size(72, 24)
            Me.butImport.TabIndex = 3
            Me.butImport.Text = "匯入"
            '
            'butStop
            '
            Me.butStop.AdjustImageLocation = New System.Drawing.Point(0, 0)
            Me.butStop.BtnShape = MyXPButton.emunType.BtnShape.Rectangle
            Me.butStop.BtnStyle = MyXPButton.emunType.XPStyle.Popup
            Me.butStop.Location = New System.Drawing.Point(408, 264)
            Me.butStop.Name = "butStop"
            Me.butStop.Size = New System.Drawing.Size(72, 24)
            Me.butStop.TabIndex = 7
            Me.butStop.Text = "取消"
            '
            'Label2
            '
            Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
            Me.Label2.Location = New System.Drawing.Point(152, 24)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(327, 25)
            Me.Label2.TabIndex = 8
            Me.Label2.Text = "若確定要匯入人員資料，按""匯入"""
            '
            'frmMain
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
            Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
            Me.ClientSize = New System.Drawing.Size(494, 295)
            Me.ControlBox = True
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.butStop)
            Me.Controls.Add(Me.butImport)
            Me.Name = "frmMain"
            Me.ShowInTaskbar = True
            Me.Text = "人員資料匯入精靈"
            Me.Controls.SetChildIndex(Me.butImport, 0)
            Me.Controls.SetChildIndex(Me.butStop, 0)
            Me.Controls.SetChildIndex(Me.Label2, 0)
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
