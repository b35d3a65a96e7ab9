''' <summary>
''' Wraps an embedded Crystal Reports definition as a typed report object and pairs it with a
''' cacheable component that produces instances of it. ReportClass loads the layout through the
''' resource-name properties, and all of their setters ignore assignments, so the binding stays
''' fixed. The section and parameter properties are shortcuts that index the loaded definition by
''' position. Callers fill the five parameter fields before the report runs. CachedrptBankOutBukti
''' hands a new rptBankOutBukti to the report caching engine each time CreateReport is called.
''' </summary>
Public Class rptBankOutBukti
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Short file name of the embedded layout; the empty setter discards anything assigned, so this
    ''' instance cannot be pointed at another .rpt.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptBankOutBukti.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always reports True, and the setter discards assigned values, so ReportClass always takes
    ''' the same generator path for this report.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified manifest name that ReportClass uses to find the layout inside the
    ''' assembly; if the .rpt file or the root namespace is renamed without changing this string,
    ''' the report cannot be loaded.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Dalnovel.rptBankOutBukti.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are read by position, not by name: Section1 is index 0 through Section5 at
            ' index 4. If the .rpt has fewer sections, these getters fail with an out-of-range
            ' error.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_KdJurnal() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter fields are also fetched by position, index 0 here up to 4 for
            ' Parameter_Kd_Jurnal. Reordering the parameters inside the .rpt silently changes
            ' which field each property returns, because no name is checked.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Kepada() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_TglJurnal() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_KetJurnal() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

    <Global.System.ComponentModel.Browsable(false), _
    Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Kd_Jurnal() As CrystalDecisions.Shared.IParameterField
        Get
            ' Index 4 is a different field from Parameter_KdJurnal at index 0, so each of the two
            ' needs its own value before the report runs.
            Return Me.DataDefinition.ParameterFields(4)
        End Get
    End Property

End Class


''' <summary>
''' Implements ICachedReport so the Crystal caching engine can build and reuse rptBankOutBukti
''' documents; every property setter here is a no-op, so the getters' values are fixed.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptBankOutBukti
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Returns False and ignores assignments, so this component never asks the engine to share
    ''' database logon details across cached reports.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default cache lifetime; the empty setter means a different
            ' timeout cannot be assigned to this component.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Builds a fresh report object on each call and copies this component's Site onto it, so
        ' the report sees the same designer or container context as the component.
        Dim rpt As rptBankOutBukti = New rptBankOutBukti
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returns Nothing without reading the request, so no request-specific value goes into the
        ' cache key.
        Dim key As String = Nothing
        Return key
    End Function

End Class
