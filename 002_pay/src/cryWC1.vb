' Joins the embedded cryWC1.rpt layout to a typed ReportClass subclass and a companion component
' for report caching. cryWC1 names its resource through two string properties that the base class
' loads from, and exposes sections 0 to 4 of the loaded layout. CachedcryWC1 returns fixed cache
' settings and creates new cryWC1 objects in CreateReport, passing along its Site. The constant
' properties ignore assignment, so their getters decide every value read.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Typed wrapper around cryWC1.rpt; construction does nothing beyond what ReportClass does.
''' </summary>
Public Class cryWC1
    Inherits ReportClass

    Public Sub New()
    End Sub

#Region "Report Resource Property"

    ''' <summary>
    ''' Embedded file name; FullResourceName repeats it after "pay.", and the two must be changed
    ''' together.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "cryWC1.rpt"
        End Get
        Set(ByVal value As String)
            '// Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns True regardless of any value assigned.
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
    ''' Full resource name, "pay" plus "." plus ResourceName, used to find the layout in the
    ''' assembly.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "pay.cryWC1.rpt"
        End Get
        Set(ByVal value As String)
            '// do nothing
        End Set
    End Property

    ''' <summary>
    ''' Not shown in the property grid and not serialized by the designer; the getter indexes
    ''' ReportDefinition each time and needs a loaded layout with at least one section.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Section
        Get
            ' Fifth section, at index 4; here the number in a property name is its index plus 1.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

#End Region

End Class

''' <summary>
''' The "report.bmp" toolbox icon comes from the assembly of ExportOptions.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public  Class CachedcryWC1
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    ''' <summary>
    ''' True for every caller; the setter drops its argument.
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
    ''' False for every caller; assignments are ignored.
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
    ''' Shares the library default CachedReportConstants.DEFAULT_TIMEOUT instead of a
    ''' report-specific span.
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
    ''' Creates a fresh cryWC1 per call and copies the component's Site to it, so the report sees
    ''' the same container and services.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument  Implements ICachedReport.CreateReport
        Dim rpt As cryWC1 = New cryWC1()
        rpt.Site = Me.Site
        return rpt
    End Function

    ''' <summary>
    ''' Yields Nothing for every request, so the request contributes nothing to the key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key as String = Nothing
        Return key
    End Function

End Class
