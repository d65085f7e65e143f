Partial Public Class frmQCF223Dlg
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

    '注意:    以下為 Windows 窗體設計工具所需的程序
    '可以使用 Windows 窗體設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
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
        Me.GroupBox1.Name = "GroupBox1"
        '
        'butOK
        '
        Me.butOK.Name = "butOK"
        '
        'butCancel
        '
        Me.butCancel.Name = "butCancel"
        '
        'frmQCF223Dlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(440, 350)
        Me.Name = "frmQCF223Dlg"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
