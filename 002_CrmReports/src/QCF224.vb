' Ties the QCF224.rpt layout to a typed ReportClass and pairs it with an ICachedReport component
' that hands out new instances. QCF224 names the embedded resource to load and offers eleven
' accessors that read ReportDefinition.Sections at indices 0 through 10. CachedQCF224 reports
' fixed cache settings, and its CreateReport builds a QCF224 that carries the component's Site. A
' layout with fewer than eleven sections leaves the higher accessors pointing past the end of the
' collection.
Option Strict Off
Option Explicit On


''' <summary>
''' Holds no fields. The loaded layout behind ReportDefinition is the only data the accessors
''' consult.
''' </summary>
Public Class QCF224
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The base class loads the layout from the embedded resource named here, so renaming the .rpt
    ''' without editing this string breaks loading. Values assigned through the setter are
    ''' discarded.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "QCF224.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' These attributes hide the accessor from the property grid and from designer serialization.
    ''' The same pair is repeated on each section accessor in this class.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections is indexed by position: entry 0 is the first section in the layout's order.
            ' That index is what this accessor returns, not a match on the name.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The name and the index disagree: Section6 is entry 2. A maintainer has to use the
            ' index to know which part of the layout comes back.
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section13() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section13 sits at index 4. The order here differs from QCF223, where index 4 was
            ' Section11, so the mapping cannot be copied between report classes.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section3 is the sixth entry (index 5). Moving sections in the .rpt designer shifts
            ' this mapping silently.
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section14() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(9)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 10 is the last one read, so this class expects at least eleven sections, and
            ' Section8 is the final one in an eleven-section layout.
            Return Me.ReportDefinition.Sections(10)
        End Get
    End Property
End Class

''' <summary>
''' The toolbox shows the report.bmp image held in the assembly of ExportOptions for this component.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedQCF224
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Only the Component base constructor runs. Site remains Nothing until something assigns it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Assignments are dropped and True is always returned, so report sources are told this report
    ''' may be cached.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' False regardless of any assignment, telling the cache that database logon details are not to
    ''' be shared between cached copies.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always the DEFAULT_TIMEOUT constant from the Crystal library. The setter has no effect on
    ''' it.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns a newly built QCF224 on each call. Copying Site gives the report the component's
    ''' container, or Nothing when the component is unsited.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As QCF224
        rpt = New QCF224
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Ignores the request and always yields Nothing, so no per-request value is added to the cache
    ''' key for this report.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        key = Nothing
        Return key
    End Function
End Class
