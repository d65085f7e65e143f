Partial Public Class frmQCF220Dlg
    Inherits frmDlgBase

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboReportType As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF220Dlg))
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboReportType = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboCategoryNo2
        '
        Me.cboCategoryNo2.Location = New System.Drawing.Point(176, 192)
        Me.cboCategoryNo2.Name = "cboCategoryNo2"
        '
        'cboCategoryNo1
        '
        Me.cboCategoryNo1.Location = New System.Drawing.Point(176, 160)
        Me.cboCategoryNo1.Name = "cboCategoryNo1"
        '
        'cboBegPersonID
        '
        Me.cboBegPersonID.Location = New System.Drawing.Point(176, 64)
        Me.cboBegPersonID.Name = "cboBegPersonID"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 96)
        Me.Label5.Name = "Label5"
        '
        'lbCustomerID
        '
        Me.lbCustomerID.Location = New System.Drawing.Point(32, 64)
        Me.lbCustomerID.Name = "lbCustomerID"
        '
        'cboEndPersonID
        '
        Me.cboEndPersonID.Location = New System.Drawing.Point(304, 64)
        Me.cboEndPersonID.Name = "cboEndPersonID"
        '
        'txRelationID
        '
        Me.txRelationID.Location = New System.Drawing.Point(96, 128)
        Me.txRelationID.Name = "txRelationID"
        '
        'txBegID
        '
        Me.txBegID.Location = New System.Drawing.Point(96, 64)
        Me.txBegID.Name = "txBegID"
        '
        'cboChnName
        '
        Me.cboChnName.Location = New System.Drawing.Point(304, 96)
        Me.cboChnName.Name = "cboChnName"
        '
        'lblRelationName
        '
        Me.lblRelationName.Location = New System.Drawing.Point(200, 128)
        Me.lblRelationName.Name = "lblRelationName"
        '
        'lblCategoryName1
        '
        Me.lblCategoryName1.Location = New System.Drawing.Point(200, 160)
        Me.lblCategoryName1.Name = "lblCategoryName1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 64)
        Me.Label2.Name = "Label2"
        '
        'txPersonName
        '
        Me.txPersonName.Location = New System.Drawing.Point(96, 96)
        Me.txPersonName.Name = "txPersonName"
        '
        'txEndID
        '
        Me.txEndID.Location = New System.Drawing.Point(224, 64)
        Me.txEndID.Name = "txEndID"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(32, 224)
        Me.Label12.Name = "Label12"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 128)
        Me.Label1.Name = "Label1"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(32, 192)
        Me.Label4.Name = "Label4"
        '
        'lblCategoryName2
        '
        Me.lblCategoryName2.Location = New System.Drawing.Point(200, 192)
        Me.lblCategoryName2.Name = "lblCategoryName2"
        '
        'lblLevelName
        '
        Me.lblLevelName.Location = New System.Drawing.Point(200, 224)
        Me.lblLevelName.Name = "lblLevelName"
        '
        'cboRelationID
        '
        Me.cboRelationID.Location = New System.Drawing.Point(176, 128)
        Me.cboRelationID.Name = "cboRelationID"
        '
        'txLevelNo
        '
        Me.txLevelNo.Location = New System.Drawing.Point(96, 224)
        Me.txLevelNo.Name = "txLevelNo"
        '
        'txCategoryNo2
        '
        Me.txCategoryNo2.Location = New System.Drawing.Point(96, 192)
        Me.txCategoryNo2.Name = "txCategoryNo2"
        '
        'cboLevelNo
        '
        Me.cboLevelNo.Location = New System.Drawing.Point(176, 224)
        Me.cboLevelNo.Name = "cboLevelNo"
        '
        'txCategoryNo1
        '
        Me.txCategoryNo1.Location = New System.Drawing.Point(96, 160)
        Me.txCategoryNo1.Name = "txCategoryNo1"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(32, 160)
        Me.Label3.Name = "Label3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboReportType)
        Me.GroupBox1.Controls.Add(Me.Label6)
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
        Me.GroupBox1.Controls.SetChildIndex(Me.Label6, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.cboReportType, 0)
        '
        'butOK
        '
        Me.butOK.Location = New System.Drawing.Point(264, 336)
        Me.butOK.Name = "butOK"
        '
        'butCancel
        '
        Me.butCancel.Location = New System.Drawing.Point(344, 336)
        Me.butCancel.Name = "butCancel"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label6.Location = New System.Drawing.Point(32, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 218
        Me.Label6.Text = "報表類別"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboReportType
        '
        Me.cboReportType.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cboReportType.Items.AddRange(New Object() {"依人員別", "依關係大類", "依關係小類"})
        Me.cboReportType.Location = New System.Drawing.Point(96, 32)
        Me.cboReportType.Name = "cboReportType"
        Me.cboReportType.Size = New System.Drawing.Size(228, 23)
        Me.cboReportType.TabIndex = 219
        Me.cboReportType.TabStop = False
        '
        'frmQCF220Dlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(440, 384)
        Me.Name = "frmQCF220Dlg"
        Me.Text = "人員基本資料表"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
