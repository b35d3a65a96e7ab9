Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' Cached version of rptDaftarInventory report
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptDaftarInventory
    Inherits Component
    Implements ICachedReport


#Region " ICachedReport Members "

    ''' <summary>
    ''' Gets a value indicating whether the report is a cached report.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Fixed at True; the empty setter ignores assignments, so only an override in a
            ' derived class can change it.
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property


    ''' <summary>
    ''' Gets a value indicating whether the cached report instance can be shared among different users.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' Always False; setting the property does nothing, so sharing can be enabled only by
            ' overriding it.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    ''' <summary>
    ''' Timeout value for report
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Uses the shared default timeout; an assigned value is dropped by the empty setter.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property

    ''' <summary>
    ''' Creates the report and sets the the properties.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport


        ' Each call creates a fresh report instance; none is reused here.
        Dim report As rptDaftarInventory = New rptDaftarInventory()
        ' Gives the new report the same site as this component.
        report.Site = Me.Site


        Return report
    End Function

    ''' <summary>
    ''' Returns the customized cache key. For eg, if you want the report instance to 
    ''' to vary by a parameter value.
    ''' </summary>
    ''' <returns>A customized key used for referencing report instances in the cache</returns>
    ''' <remarks>The key is a string that uniquely identifies report instances in the cache. The default key includes
    ''' the users in the roles returned by this method and the user name which was passed to the GetCachedReport method. You can redefine the 
    ''' VaryByCustom method to provide your own key.
    ''' </remarks>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing


        ' Always Nothing, so no request value adds a custom part to the cache key.
        Return key
    End Function

#End Region

End Class
