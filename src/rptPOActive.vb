''' <summary>
''' Purchase order list by status and period (frmPOActive).
''' </summary>
Public Class rptPOActive
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptPOActive.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Dalnovel.rptPOActive.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

End Class
