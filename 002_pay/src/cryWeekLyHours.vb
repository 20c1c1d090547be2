' Links the embedded cryWeekLyHours.rpt layout to a typed ReportClass subclass and to a component
' that supplies it to a report cache. cryWeekLyHours names its resource through two strings the
' base class loads from and exposes five layout sections by index, under property names numbered 3
' to 7. CachedcryWeekLyHours reports fixed cache settings and, in CreateReport, builds a new
' cryWeekLyHours carrying the component's Site. Assignments to its constant properties are thrown
' away.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' Typed report for cryWeekLyHours.rpt; its empty constructor leaves loading to ReportClass.
''' </summary>
Public Class cryWeekLyHours
    Inherits ReportClass

    Public Sub New()
    End Sub

#Region "Report Resource Property"

    ''' <summary>
    ''' Layout file name; FullResourceName must be "pay." followed by it, so both strings change
    ''' together.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "cryWeekLyHours.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; assigned values are ignored.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            '// do nothing
        End Set
    End Property

#End Region


#Region "Report Object Model property"

    ''' <summary>
    ''' Full manifest name used to find the layout: "pay", a dot, then the file name.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "pay.cryWeekLyHours.rpt"
        End Get
        Set(ByVal value As String)
            '// do nothing
        End Set
    End Property

    ''' <summary>
    ''' Names here are offset from their indices by three: Section3 reads Sections(0), Section7
    ''' reads Sections(4). Hidden from the grid and designer serialization, and needs the layout
    ''' loaded with at least one section.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section6() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section7() As Section
        Get
            ' Section7 reads index 4, the fifth section, so the layout needs at least five
            ' sections for this call.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

#End Region

End Class

''' <summary>
''' Icon "report.bmp" is taken from the assembly that holds ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public  Class CachedcryWeekLyHours
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    ''' <summary>
    ''' True for every read; the setter does not store anything.
    ''' </summary>
    Public overridable property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            dim returnValue As Boolean = True
            Return returnValue
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' False for every read; assignments are dropped.
    ''' </summary>
    Public overridable property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            dim returnValue As Boolean = False
            Return returnValue
        End Get

        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Uses the shared CachedReportConstants.DEFAULT_TIMEOUT instead of its own span.
    ''' </summary>
    Public overridable property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            dim returnValue As TimeSpan = CachedReportConstants.DEFAULT_TIMEOUT
            Return returnValue
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Returns a new cryWeekLyHours per call, given this component's Site so it sees the same
    ''' container and services.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument  Implements ICachedReport.CreateReport
        Dim rpt As cryWeekLyHours = New cryWeekLyHours()
        rpt.Site = Me.Site
        return rpt
    End Function

    ''' <summary>
    ''' Nothing for every request, so no request data becomes part of the key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key as String = Nothing
        Return key
    End Function

End Class
