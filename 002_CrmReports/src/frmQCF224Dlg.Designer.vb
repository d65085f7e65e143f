Partial Public Class frmQCF224Dlg
    Inherits frmDlgBase

    '覆寫 Dispose 以清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows 窗體設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意:  以下為 Windows 窗體設計工具所需的程序
    '可以使用 Windows 窗體設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    Friend WithEvents cboIndustryName As QCRMBase.ucDropButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txIndustryName As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF224Dlg))
        Me.cboIndustryName = New QCRMBase.ucDropButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.txIndustryName = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboCategoryNo2
        '
        Me.cboCategoryNo2.Name = "cboCategoryNo2"
        '
        'cboCategoryNo1
        '
        Me.cboCategoryNo1.Name = "cboCategoryNo1"
        '
        'cboBegPersonID
        '
        Me.cboBegPersonID.Name = "cboBegPersonID"
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Name = "lbCustomerID"
        '
        'cboEndPersonID
        '
        Me.cboEndPersonID.Name = "cboEndPersonID"
        '
        'txRelationID
        '
        Me.txRelationID.Name = "txRelationID"
        '
        'txBegID
        '
        Me.txBegID.Name = "txBegID"
        '
        'cboChnName
        '
        Me.cboChnName.Name = "cboChnName"
        '
        'lblRelationName
        '
        Me.lblRelationName.Name = "lblRelationName"
        '
        'lblCategoryName1
        '
        Me.lblCategoryName1.Name = "lblCategoryName1"
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        '
        'txPersonName
        '
        Me.txPersonName.Name = "txPersonName"
        '
        'txEndID
        '
        Me.txEndID.Name = "txEndID"
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        '
        'lblCategoryName2
        '
        Me.lblCategoryName2.Name = "lblCategoryName2"
        '
        'lblLevelName
        '
        Me.lblLevelName.Name = "lblLevelName"
        '
        'cboRelationID
        '
        Me.cboRelationID.Name = "cboRelationID"
        '
        'txLevelNo
        '
        Me.txLevelNo.Name = "txLevelNo"
        '
        'txCategoryNo2
        '
        Me.txCategoryNo2.Name = "txCategoryNo2"
        '
        'cboLevelNo
        '
        Me.cboLevelNo.Name = "cboLevelNo"
        '
        'txCategoryNo1
        '
        Me.txCategoryNo1.Name = "txCategoryNo1"
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboIndustryName)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txIndustryName)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 264)
        Me.GroupBox1.Controls.SetChildIndex(Me.lbCustomerID, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.Label2, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboBegPersonID, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboEndPersonID, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.txBegID, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.txEndID, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.Label5, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.txPersonName, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboChnName, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.txRelationID, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboRelationID, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.Label1, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.Label3, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.Label4, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.Label12, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.txCategoryNo1, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboCategoryNo1, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.txCategoryNo2, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboCategoryNo2, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.txLevelNo, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboLevelNo, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.lblRelationName, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.lblCategoryName1, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.lblCategoryName2, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.lblLevelName, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.txIndustryName, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.Label6, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboIndustryName, 0)
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(264, 336)
        Me.butOK.Name = "butOK"
        Me.butOK.TabIndex = 8
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(344, 336)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 9
        '
        'cboIndustryName
        '
        Me.cboIndustryName.Location = New System.Drawing.Point(304, 224)
        Me.cboIndustryName.Name = "cboIndustryName"
        Me.cboIndustryName.Size = New System.Drawing.Size(20, 23)
        Me.cboIndustryName.TabIndex = 220
        Me.cboIndustryName.Tooltip = "開窗查詢"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 23)
        Me.Label6.TabIndex = 219
        Me.Label6.Text = "行業名稱"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txIndustryName
        '
        Me.txIndustryName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txIndustryName.Location = New System.Drawing.Point(96, 224)
        Me.txIndustryName.MaxLength = 20
        Me.txIndustryName.Name = "txIndustryName"
        Me.txIndustryName.Size = New System.Drawing.Size(208, 23)
        Me.txIndustryName.TabIndex = 7
        Me.txIndustryName.Text = ""
        '
        'frmQCF224Dlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(440, 384)
        Me.Name = "frmQCF224Dlg"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
