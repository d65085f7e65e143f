' Stand-in for Crystal Reports, which can't be had here: the report document, its generated
' report classes and the viewer the CRM's report files name. The viewer shows the data handed to
' the report, table by table, under the report's name; no .rpt layout is read, nor needed.
Namespace Global.CrystalDecisions.Shared

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New System.Collections.Generic.List(Of Section)
    End Class

    Public Class ReportDocument
        Inherits Component

        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public Property FileName As String = ""
        Public Property DataSource As DataSet

        Public Overridable Property ResourceName As String
            Get
                Return FileName
            End Get
            Set(ByVal value As String)
                FileName = value
            End Set
        End Property

        ''' <summary>
        ''' Takes the report's layout path, from which its name comes; the file is not read.
        ''' </summary>
        Public Sub Load(ByVal filename As String)
            Me.FileName = filename
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            DataSource = dataSet
        End Sub

        ''' <summary>
        ''' The report's name: the layout's file name without its folder and extension.
        ''' </summary>
        Public ReadOnly Property Name As String
            Get
                Dim strName As String = If(ResourceName, "")
                strName = strName.Substring(strName.LastIndexOfAny(New Char() {"/"c, "\"c}) + 1)
                If strName.EndsWith(".rpt", StringComparison.OrdinalIgnoreCase) Then strName = strName.Substring(0, strName.Length - 4)
                Return strName
            End Get
        End Property
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

End Namespace

Namespace Global.CrystalDecisions.ReportSource

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromMinutes(10)
    End Class

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' The report viewer: the toolbar names the report, the group tree lists its tables, and the
    ''' page shows the report's name over each table of its data, with the table's rows.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits Control

        Private ReadOnly tbrReport As New ToolStrip
        Private ReadOnly lblReport As New ToolStripLabel
        Private WithEvents tvGroup As New TreeView
        Private ReadOnly pnlPage As New Panel
        Private _ReportSource As Object
        Private _DisplayGroupTree As Boolean = True
        Private _DisplayToolbar As Boolean = True
        Private _Zoom As Integer = 100

        Public Sub New()
            tbrReport.GripStyle = ToolStripGripStyle.Hidden
            tbrReport.Items.Add(lblReport)
            tvGroup.Dock = DockStyle.Left
            tvGroup.Width = 150
            tvGroup.HideSelection = False
            pnlPage.Dock = DockStyle.Fill
            pnlPage.AutoScroll = True
            pnlPage.BackColor = Color.White
            Controls.AddRange(New Control() {pnlPage, tvGroup, tbrReport})
        End Sub

        ''' <summary>
        ''' The report shown: a ReportDocument holding its data set.
        ''' </summary>
        Public Property ReportSource As Object
            Get
                Return _ReportSource
            End Get
            Set(ByVal value As Object)
                _ReportSource = value
                ShowReport()
            End Set
        End Property

        Public Property DisplayGroupTree As Boolean
            Get
                Return _DisplayGroupTree
            End Get
            Set(ByVal value As Boolean)
                _DisplayGroupTree = value
                tvGroup.Visible = value
            End Set
        End Property

        Public Property DisplayToolbar As Boolean
            Get
                Return _DisplayToolbar
            End Get
            Set(ByVal value As Boolean)
                _DisplayToolbar = value
                tbrReport.Visible = value
            End Set
        End Property

        ''' <summary>
        ''' 1 sizes the columns to their text (page width), 2 fits them into the page (whole page),
        ''' another level is a percentage of the normal size.
        ''' </summary>
        Public Sub Zoom(ByVal level As Integer)
            _Zoom = level
            ShowReport()
        End Sub

        Private Sub ShowReport()
            pnlPage.Controls.Clear()
            tvGroup.Nodes.Clear()
            Dim doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(_ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            lblReport.Text = If(doc Is Nothing, "", doc.Name)
            If doc Is Nothing Then Exit Sub
            Dim fntPage As New Font(Me.Font.FontFamily, Me.Font.Size * If(_Zoom > 2, _Zoom, 100) / 100)
            Dim lstParts As New List(Of Control)
            lstParts.Add(New Label With {.Text = doc.Name, .Font = New Font(fntPage.FontFamily, fntPage.Size * 1.5F, FontStyle.Bold), .Height = fntPage.Height * 2 + 8, .Dock = DockStyle.Top})
            Dim ndReport As TreeNode = tvGroup.Nodes.Add(doc.Name)
            If doc.DataSource IsNot Nothing Then
                For Each dt As DataTable In doc.DataSource.Tables
                    Dim lblTable As New Label With {.Text = dt.TableName & " (" & dt.Rows.Count & ")", .Font = New Font(fntPage, FontStyle.Bold), _
                        .Height = fntPage.Height + 12, .Dock = DockStyle.Top, .TextAlign = ContentAlignment.BottomLeft}
                    Dim grdTable As New DataGridView With {.Name = dt.TableName, .Font = fntPage, .ReadOnly = True, .AllowUserToAddRows = False, _
                        .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .BackgroundColor = Color.White, .Dock = DockStyle.Top, _
                        .AutoSizeColumnsMode = If(_Zoom = 2, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.DisplayedCells)}
                    grdTable.RowTemplate.Height = fntPage.Height + 8
                    grdTable.ColumnHeadersHeight = fntPage.Height + 10
                    grdTable.Height = grdTable.ColumnHeadersHeight + dt.Rows.Count * grdTable.RowTemplate.Height + SystemInformation.HorizontalScrollBarHeight + 4
                    grdTable.DataSource = dt
                    lstParts.Add(lblTable)
                    lstParts.Add(grdTable)
                    ndReport.Nodes.Add(New TreeNode(lblTable.Text) With {.Tag = lblTable})
                Next
            End If
            ndReport.Expand()
            ' Docked to the top, the part added last lies on top.
            lstParts.Reverse()
            pnlPage.Controls.AddRange(lstParts.ToArray)
        End Sub

        Private Sub tvGroup_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvGroup.AfterSelect
            If e.Node.Tag IsNot Nothing Then pnlPage.ScrollControlIntoView(CType(e.Node.Tag, Control))
        End Sub
    End Class

End Namespace
