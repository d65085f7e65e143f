<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQCF222Dlg
    Inherits QCRMBase.PrintFormBase

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboChnName As QCRMBase.ucDropButton
    Friend WithEvents txPersonName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txEndID As System.Windows.Forms.TextBox
    Friend WithEvents txBegID As System.Windows.Forms.TextBox
    Friend WithEvents cboEndPersonID As QCRMBase.ucDropButton
    Friend WithEvents cboBegPersonID As QCRMBase.ucDropButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbCustomerID As System.Windows.Forms.Label
    Friend WithEvents lblRelationName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboRelationID As QCRMBase.ucDropButton
    Friend WithEvents txRelationID As System.Windows.Forms.TextBox
    Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    'Windows Form 設計工具需要這個
    Private components As System.ComponentModel.IContainer

    '注意: 下列的程序為 Windows Form 設計工具所需要的
    '可利用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF222Dlg))
        Me.cboChnName = New QCRMBase.ucDropButton
        Me.txPersonName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txEndID = New System.Windows.Forms.TextBox
        Me.txBegID = New System.Windows.Forms.TextBox
        Me.cboEndPersonID = New QCRMBase.ucDropButton
        Me.cboBegPersonID = New QCRMBase.ucDropButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbCustomerID = New System.Windows.Forms.Label
        Me.lblRelationName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboRelationID = New QCRMBase.ucDropButton
        Me.txRelationID = New System.Windows.Forms.TextBox
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblRelationName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboRelationID)
        Me.GroupBox1.Controls.Add(Me.txRelationID)
        Me.GroupBox1.Controls.Add(Me.cboChnName)
        Me.GroupBox1.Controls.Add(Me.txPersonName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txEndID)
        Me.GroupBox1.Controls.Add(Me.txBegID)
        Me.GroupBox1.Controls.Add(Me.cboEndPersonID)
        Me.GroupBox1.Controls.Add(Me.cboBegPersonID)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lbCustomerID)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 144)
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(256, 216)
        Me.butOK.Name = "butOK"
        Me.butOK.TabIndex = 4
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(336, 216)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.TabIndex = 5
        '
        'cboChnName
        '
        Me.cboChnName.BackColor = System.Drawing.Color.Lavender
        Me.cboChnName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboChnName.Location = New System.Drawing.Point(304, 64)
        Me.cboChnName.Name = "cboChnName"
        Me.cboChnName.Size = New System.Drawing.Size(20, 23)
        Me.cboChnName.TabIndex = 183
        Me.cboChnName.Tooltip = "開窗查詢"
        '
        'txPersonName
        '
        Me.txPersonName.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txPersonName.Location = New System.Drawing.Point(96, 64)
        Me.txPersonName.MaxLength = 20
        Me.txPersonName.Name = "txPersonName"
        Me.txPersonName.Size = New System.Drawing.Size(208, 23)
        Me.txPersonName.TabIndex = 2
        Me.txPersonName.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 182
        Me.Label5.Text = "名　　稱"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txEndID
        '
        Me.txEndID.Location = New System.Drawing.Point(224, 32)
        Me.txEndID.MaxLength = 10
        Me.txEndID.Name = "txEndID"
        Me.txEndID.Size = New System.Drawing.Size(80, 23)
        Me.txEndID.TabIndex = 1
        Me.txEndID.Text = ""
        '
        'txBegID
        '
        Me.txBegID.Location = New System.Drawing.Point(96, 32)
        Me.txBegID.MaxLength = 10
        Me.txBegID.Name = "txBegID"
        Me.txBegID.Size = New System.Drawing.Size(80, 23)
        Me.txBegID.TabIndex = 0
        Me.txBegID.Text = ""
        '
        'cboEndPersonID
        '
        Me.cboEndPersonID.Location = New System.Drawing.Point(304, 32)
        Me.cboEndPersonID.Name = "cboEndPersonID"
        Me.cboEndPersonID.Size = New System.Drawing.Size(20, 23)
        Me.cboEndPersonID.TabIndex = 181
        Me.cboEndPersonID.Tooltip = "開窗查詢"
        '
        'cboBegPersonID
        '
        Me.cboBegPersonID.Location = New System.Drawing.Point(176, 32)
        Me.cboBegPersonID.Name = "cboBegPersonID"
        Me.cboBegPersonID.Size = New System.Drawing.Size(20, 23)
        Me.cboBegPersonID.TabIndex = 180
        Me.cboBegPersonID.Tooltip = "開窗查詢"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 24)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "～"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(32, 32)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 178
        Me.lbCustomerID.Text = "人員編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRelationName
        '
        Me.lblRelationName.Location = New System.Drawing.Point(200, 96)
        Me.lblRelationName.Name = "lblRelationName"
        Me.lblRelationName.Size = New System.Drawing.Size(128, 23)
        Me.lblRelationName.TabIndex = 193
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 23)
        Me.Label1.TabIndex = 192
        Me.Label1.Text = "與我關係"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboRelationID
        '
        Me.cboRelationID.Location = New System.Drawing.Point(176, 96)
        Me.cboRelationID.Name = "cboRelationID"
        Me.cboRelationID.Size = New System.Drawing.Size(20, 23)
        Me.cboRelationID.TabIndex = 191
        Me.cboRelationID.Tooltip = "開窗查詢"
        '
        'txRelationID
        '
        Me.txRelationID.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txRelationID.Location = New System.Drawing.Point(96, 96)
        Me.txRelationID.MaxLength = 20
        Me.txRelationID.Name = "txRelationID"
        Me.txRelationID.Size = New System.Drawing.Size(80, 23)
        Me.txRelationID.TabIndex = 3
        Me.txRelationID.Text = ""
        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "sp_RelationStructure", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RelationName", "RelationName"), New System.Data.Common.DataColumnMapping("PersonID", "PersonID"), New System.Data.Common.DataColumnMapping("ChnName", "ChnName"), New System.Data.Common.DataColumnMapping("RelRelationName", "RelRelationName"), New System.Data.Common.DataColumnMapping("PID", "PID"), New System.Data.Common.DataColumnMapping("KinName", "KinName"), New System.Data.Common.DataColumnMapping("Cate", "Cate")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[sp_RelationStructure]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "workstation id=devpc.example;packet size=4096;user id=sa;data source=""."";persist security in" & _
        "fo=False;initial catalog=""iF-CRM"""
        '
        'frmQCF222Dlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(440, 264)
        Me.Name = "frmQCF222Dlg"
        Me.Text = "人員關係結構圖"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
