' Stand-in for Crystal Reports (CrystalDecisions.Shared): the shared types the report classes name.
Namespace CrystalDecisions.Shared

    Public Interface IParameterField
        Property Name As String
        Property Value As Object
    End Interface

    ''' <summary>Argument of ICachedReport.GetCustomizedCacheKey.</summary>
    Public Class RequestContext
    End Class

    ''' <summary>Only named as the type that holds the report classes' toolbox bitmap.</summary>
    Public Class ExportOptions
    End Class

End Namespace
