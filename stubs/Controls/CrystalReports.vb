' Stand-in for Crystal Reports, which can't be had here: the report document, its generated
' report classes and the viewer the CRM's report files name, so they compile. No .rpt layout is read.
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

        Public Sub Load(ByVal filename As String)
            Me.FileName = filename
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            DataSource = dataSet
        End Sub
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

    Public Class CrystalReportViewer
        Inherits Control
        Public Property ReportSource As Object
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayToolbar As Boolean

        Public Sub Zoom(ByVal level As Integer)
        End Sub
    End Class

End Namespace
