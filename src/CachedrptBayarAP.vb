' Supplies rptBayarAP to a Crystal Reports cache: CreateReport builds a new report and passes it
' this component's Site, while the fixed properties turn caching on with
' CachedReportConstants.DEFAULT_TIMEOUT and without shared database logon data.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> Public Class CachedrptBayarAP
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The getter always returns True and the empty setter drops any assigned value, so caching
    ''' cannot be switched off through this property.
    ''' </summary>
    <Browsable(False)> Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    <Browsable(False)> Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    <Browsable(False)> Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rptDoc As New rptBayarAP
        rptDoc.Site = Site
        Return rptDoc
    End Function

    ''' <summary>
    ''' Returns Nothing for every request, so no custom cache key is given and the request is not
    ''' consulted.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
