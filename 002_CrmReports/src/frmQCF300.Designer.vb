Partial Class frmQCF300
    Inherits QCRMBase.NonFormBase

    'Form 覆寫 Dispose 以清除元件清單。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbCustomerID As System.Windows.Forms.Label
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents butBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txNotes As System.Windows.Forms.TextBox
    Friend WithEvents butBrowse1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ucTab As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents picBack As System.Windows.Forms.PictureBox
    Friend WithEvents butLook As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ulToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents txPersonID As System.Windows.Forms.TextBox
    Friend WithEvents PersonIdCombo As System.Windows.Forms.ComboBox
    Friend WithEvents lblChnName As System.Windows.Forms.Label
    Friend WithEvents Panel1_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents butLook1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents butExit As Infragistics.Win.Misc.UltraButton
    'Note: 以下為 Windows Form 設計工具所需的程序
    'No changes should be made to it with a code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmQCF300))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("Edit")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Search")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MoveFirst")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MovePrevious")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MoveNext")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MoveLast")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddNew")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Search")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddNew")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Edit")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MoveFirst")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MovePrevious")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MoveNext")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MoveLast")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.butLook = New Infragistics.Win.Misc.UltraButton()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.butBrowse = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.butLook1 = New Infragistics.Win.Misc.UltraButton()
        Me.picBack = New System.Windows.Forms.PictureBox()
        Me.butBrowse1 = New Infragistics.Win.Misc.UltraButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbCustomerID = New System.Windows.Forms.Label()
        Me.ucTab = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txNotes = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1_Fill_Panel = New System.Windows.Forms.Panel()
        Me._Panel1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ulToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._Panel1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.lblChnName = New System.Windows.Forms.Label()
        Me.txPersonID = New System.Windows.Forms.TextBox()
        Me.PersonIdCombo = New System.Windows.Forms.ComboBox()
        Me.butExit = New Infragistics.Win.Misc.UltraButton()
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.ucTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ucTab.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ulToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.butLook)
        Me.UltraTabPageControl1.Controls.Add(Me.picFront)
        Me.UltraTabPageControl1.Controls.Add(Me.butBrowse)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 21)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(548, 257)
        '
        'butLook
        '
        Me.butLook.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butLook.Enabled = False
        Me.butLook.Location = New System.Drawing.Point(416, 48)
        Me.butLook.Name = "butLook"
        Me.butLook.ShowFocusRect = False
        Me.butLook.ShowOutline = False
        Me.butLook.Size = New System.Drawing.Size(104, 24)
        Me.butLook.TabIndex = 197
        Me.butLook.Text = "查看"
        '
        'picFront
        '
        Me.picFront.BackColor = System.Drawing.Color.Lavender
        Me.picFront.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picFront.Location = New System.Drawing.Point(40, 16)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(355, 217)
        Me.picFront.TabIndex = 196
        Me.picFront.TabStop = False
        '
        'butBrowse
        '
        Me.butBrowse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butBrowse.Location = New System.Drawing.Point(416, 16)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.ShowFocusRect = False
        Me.butBrowse.ShowOutline = False
        Me.butBrowse.Size = New System.Drawing.Size(104, 24)
        Me.butBrowse.TabIndex = 191
        Me.butBrowse.Text = "瀏灠"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.butLook1)
        Me.UltraTabPageControl2.Controls.Add(Me.picBack)
        Me.UltraTabPageControl2.Controls.Add(Me.butBrowse1)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(548, 257)
        '
        'butLook1
        '
        Me.butLook1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butLook1.Enabled = False
        Me.butLook1.Location = New System.Drawing.Point(416, 48)
        Me.butLook1.Name = "butLook1"
        Me.butLook1.ShowFocusRect = False
        Me.butLook1.ShowOutline = False
        Me.butLook1.Size = New System.Drawing.Size(104, 24)
        Me.butLook1.TabIndex = 203
        Me.butLook1.Text = "查看"
        '
        'picBack
        '
        Me.picBack.BackColor = System.Drawing.Color.Lavender
        Me.picBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picBack.Location = New System.Drawing.Point(40, 16)
        Me.picBack.Name = "picBack"
        Me.picBack.Size = New System.Drawing.Size(355, 217)
        Me.picBack.TabIndex = 202
        Me.picBack.TabStop = False
        '
        'butBrowse1
        '
        Me.butBrowse1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butBrowse1.Location = New System.Drawing.Point(416, 16)
        Me.butBrowse1.Name = "butBrowse1"
        Me.butBrowse1.ShowFocusRect = False
        Me.butBrowse1.ShowOutline = False
        Me.butBrowse1.Size = New System.Drawing.Size(104, 24)
        Me.butBrowse1.TabIndex = 197
        Me.butBrowse1.Text = "瀏灠"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 104)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.TabIndex = 198
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(200, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 25)
        Me.Label5.TabIndex = 194
        Me.Label5.Text = "中文名字"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbCustomerID
        '
        Me.lbCustomerID.BackColor = System.Drawing.Color.White
        Me.lbCustomerID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbCustomerID.Location = New System.Drawing.Point(32, 112)
        Me.lbCustomerID.Name = "lbCustomerID"
        Me.lbCustomerID.Size = New System.Drawing.Size(64, 24)
        Me.lbCustomerID.TabIndex = 193
        Me.lbCustomerID.Text = "人員編號"
        Me.lbCustomerID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ucTab
        '
        Appearance1.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance1.BackColor2 = System.Drawing.Color.White
        Me.ucTab.Appearance = Appearance1
        Me.ucTab.BackColor = System.Drawing.Color.White
        Me.ucTab.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl1)
        Me.ucTab.Controls.Add(Me.UltraTabPageControl2)
        Me.ucTab.Font = New System.Drawing.Font("新細明體", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ucTab.Location = New System.Drawing.Point(32, 176)
        Me.ucTab.Name = "ucTab"
        Me.ucTab.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.ucTab.Size = New System.Drawing.Size(552, 280)
        Me.ucTab.TabIndex = 197
        UltraTab1.Key = "Front"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "正面"
        UltraTab2.Key = "Back"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "反面"
        Me.ucTab.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        Me.ucTab.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(548, 257)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "備　　註"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txNotes
        '
        Me.txNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txNotes.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txNotes.Location = New System.Drawing.Point(96, 136)
        Me.txNotes.MaxLength = 50
        Me.txNotes.Multiline = True
        Me.txNotes.Name = "txNotes"
        Me.txNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txNotes.Size = New System.Drawing.Size(488, 32)
        Me.txNotes.TabIndex = 199
        Me.txNotes.Text = ""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "jpg|*.jpg|gif|*.gif|png|*.png|bmp|*.bmp|影像檔 (*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*." & _
            "GIF;*.PNG"
        Me.OpenFileDialog1.FilterIndex = 5
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(21, 20)
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel1_Fill_Panel)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Left)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Right)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Top)
        Me.Panel1.Controls.Add(Me._Panel1_Toolbars_Dock_Area_Bottom)
        Me.Panel1.Location = New System.Drawing.Point(8, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 32)
        Me.Panel1.TabIndex = 202
        '
        'Panel1_Fill_Panel
        '
        Me.Panel1_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel1_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1_Fill_Panel.Location = New System.Drawing.Point(0, 29)
        Me.Panel1_Fill_Panel.Name = "Panel1_Fill_Panel"
        Me.Panel1_Fill_Panel.Size = New System.Drawing.Size(600, 3)
        Me.Panel1_Fill_Panel.TabIndex = 0
        '
        '_Panel1_Toolbars_Dock_Area_Left
        '
        Me._Panel1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
        Me._Panel1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 29)
        Me._Panel1_Toolbars_Dock_Area_Left.Name = "_Panel1_Toolbars_Dock_Area_Left"
        Me._Panel1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 3)
        Me._Panel1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.ulToolbar
        '
        'ulToolbar
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Me.ulToolbar.Appearance = Appearance2
        Me.ulToolbar.DesignerFlags = 1
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.White
        Me.ulToolbar.DockAreaAppearance = Appearance3
        Me.ulToolbar.DockWithinContainer = Me.Panel1
        Me.ulToolbar.ImageListSmall = Me.ImageList2
        Me.ulToolbar.ImageSizeSmall = New System.Drawing.Size(21, 20)
        Me.ulToolbar.LockToolbars = True
        Me.ulToolbar.OptionSets.Add(OptionSet1)
        Me.ulToolbar.ShowFullMenusDelay = 500
        Me.ulToolbar.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.FloatingLocation = New System.Drawing.Point(338, 311)
        UltraToolbar1.FloatingSize = New System.Drawing.Size(542, 55)
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.Text = "Standard"
        ButtonTool11.InstanceProps.RecentlyUsed = False
        ButtonTool17.InstanceProps.IsFirstInGroup = True
        ButtonTool21.InstanceProps.IsFirstInGroup = True
        ButtonTool22.InstanceProps.RecentlyUsed = False
        ButtonTool23.InstanceProps.RecentlyUsed = False
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.RecentlyUsed = False
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool11, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool2, ButtonTool3, ButtonTool4})
        Me.ulToolbar.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Appearance7.Image = 33
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance7
        ButtonTool5.SharedProps.Caption = "搜尋"
        ButtonTool5.SharedProps.Category = "Standard"
        ButtonTool5.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        ButtonTool5.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        ButtonTool5.SharedProps.ToolTipText = "搜尋(F)"
        Appearance8.Image = 42
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance8
        ButtonTool6.SharedProps.Caption = "重整"
        ButtonTool6.SharedProps.Category = "Standard"
        ButtonTool6.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        ButtonTool6.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        ButtonTool6.SharedProps.ToolTipText = "重整(R)"
        Appearance10.Image = 14
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool7.SharedProps.Caption = "新增"
        ButtonTool7.SharedProps.Category = "Standard"
        ButtonTool7.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        ButtonTool7.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        ButtonTool7.SharedProps.ToolTipText = "新增(A)"
        Appearance11.Image = 25
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool8.SharedProps.Caption = "修改"
        ButtonTool8.SharedProps.Category = "Standard"
        ButtonTool8.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        ButtonTool8.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        ButtonTool8.SharedProps.ToolTipText = "修改(E)"
        Appearance12.Image = 5
        ButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool9.SharedProps.Caption = "刪除"
        ButtonTool9.SharedProps.Category = "Standard"
        ButtonTool9.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        ButtonTool9.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlD
        ButtonTool9.SharedProps.ToolTipText = "刪除(D)"
        Appearance13.Image = 22
        ButtonTool10.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool10.SharedProps.Caption = "取消"
        ButtonTool10.SharedProps.Category = "Standard"
        ButtonTool10.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        ButtonTool10.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        ButtonTool10.SharedProps.ToolTipText = "取消(Z)"
        Appearance4.Image = 19
        ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool12.SharedProps.Caption = "儲存"
        ButtonTool12.SharedProps.Category = "Standard"
        ButtonTool12.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        ButtonTool12.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool12.SharedProps.ToolTipText = "儲存(S)"
        Appearance9.Image = 43
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance9
        ButtonTool13.SharedProps.Caption = "首筆"
        ButtonTool13.SharedProps.Category = "Standard"
        ButtonTool13.SharedProps.ToolTipText = "移至第一筆資料"
        Appearance14.Image = 44
        ButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool14.SharedProps.Caption = "上筆"
        ButtonTool14.SharedProps.Category = "Standard"
        ButtonTool14.SharedProps.ToolTipText = "移至前一筆資料"
        Appearance16.Image = 45
        ButtonTool15.SharedProps.AppearancesSmall.Appearance = Appearance16
        ButtonTool15.SharedProps.Caption = "下筆"
        ButtonTool15.SharedProps.Category = "Standard"
        ButtonTool15.SharedProps.ToolTipText = "移至下一筆資料"
        Appearance18.Image = 46
        ButtonTool16.SharedProps.AppearancesSmall.Appearance = Appearance18
        ButtonTool16.SharedProps.Caption = "末筆"
        ButtonTool16.SharedProps.Category = "Standard"
        ButtonTool16.SharedProps.ToolTipText = "移至最末一筆資料"
        Appearance15.Image = 41
        ButtonTool24.SharedProps.AppearancesSmall.Appearance = Appearance15
        ButtonTool24.SharedProps.Caption = "關閉"
        Me.ulToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool24})
        '
        '_Panel1_Toolbars_Dock_Area_Right
        '
        Me._Panel1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._Panel1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(600, 29)
        Me._Panel1_Toolbars_Dock_Area_Right.Name = "_Panel1_Toolbars_Dock_Area_Right"
        Me._Panel1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 3)
        Me._Panel1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.ulToolbar
        '
        '_Panel1_Toolbars_Dock_Area_Top
        '
        Me._Panel1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._Panel1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel1_Toolbars_Dock_Area_Top.Name = "_Panel1_Toolbars_Dock_Area_Top"
        Me._Panel1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(600, 29)
        Me._Panel1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.ulToolbar
        '
        '_Panel1_Toolbars_Dock_Area_Bottom
        '
        Me._Panel1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._Panel1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 32)
        Me._Panel1_Toolbars_Dock_Area_Bottom.Name = "_Panel1_Toolbars_Dock_Area_Bottom"
        Me._Panel1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(600, 0)
        Me._Panel1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.ulToolbar
        '
        'lblChnName
        '
        Me.lblChnName.BackColor = System.Drawing.Color.Lavender
        Me.lblChnName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChnName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblChnName.Location = New System.Drawing.Point(264, 112)
        Me.lblChnName.Name = "lblChnName"
        Me.lblChnName.Size = New System.Drawing.Size(128, 23)
        Me.lblChnName.TabIndex = 196
        Me.lblChnName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txPersonID
        '
        Me.txPersonID.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txPersonID.Location = New System.Drawing.Point(96, 112)
        Me.txPersonID.MaxLength = 10
        Me.txPersonID.Name = "txPersonID"
        Me.txPersonID.Size = New System.Drawing.Size(80, 23)
        Me.txPersonID.TabIndex = 203
        Me.txPersonID.Text = ""
        '
        'PersonIdCombo
        '
        Me.PersonIdCombo.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.PersonIdCombo.Location = New System.Drawing.Point(96, 112)
        Me.PersonIdCombo.Name = "PersonIdCombo"
        Me.PersonIdCombo.Size = New System.Drawing.Size(96, 23)
        Me.PersonIdCombo.TabIndex = 204
        Me.PersonIdCombo.TabStop = False
        '
        'butExit
        '
        Me.butExit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.butExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butExit.Location = New System.Drawing.Point(450, 278)
        Me.butExit.Name = "butExit"
        Me.butExit.ShowFocusRect = False
        Me.butExit.ShowOutline = False
        Me.butExit.Size = New System.Drawing.Size(104, 24)
        Me.butExit.TabIndex = 205
        Me.butExit.Text = "關閉"
        '
        'frmQCF300
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.Color.Lavender
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(616, 488)
        Me.Controls.Add(Me.butExit)
        Me.Controls.Add(Me.txPersonID)
        Me.Controls.Add(Me.txNotes)
        Me.Controls.Add(Me.PersonIdCombo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ucTab)
        Me.Controls.Add(Me.lblChnName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbCustomerID)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmQCF300"
        Me.ShowInTaskbar = False
        Me.Text = "編輯名片"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.ucTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ucTab.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.ulToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
