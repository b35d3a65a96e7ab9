' Stand-in for Crystal Reports (CrystalDecisions.CrystalReports.Engine): a report keeps what the
' program gives it (data source tables, parameter values, subreports); no layout is rendered.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Friend ReadOnly Tables As New List(Of DataTable)
        Friend ReadOnly SubreportList As New Dictionary(Of String, ReportDocument)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition

        Public Sub SetDataSource(dataTable As DataTable)
            Tables.Clear()
            Tables.Add(dataTable)
        End Sub

        ''' <summary>Sets the value of the parameter of that name, adding it on first use.</summary>
        Public Sub SetParameterValue(name As String, value As Object)
            Dim field = DataDefinition.Fields.Find(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
            If field Is Nothing Then
                field = New ParameterField With {.Name = name}
                DataDefinition.Fields.Add(field)
            End If
            field.Value = value
        End Sub

        ''' <summary>The subreport of that name, created on first use.</summary>
        Public ReadOnly Property Subreports(name As String) As ReportDocument
            Get
                If Not SubreportList.ContainsKey(name) Then SubreportList(name) = New ReportDocument
                Return SubreportList(name)
            End Get
        End Property

        ''' <summary>Releases what the report holds.</summary>
        Public Sub Close()
            Tables.Clear()
            DataDefinition.Fields.Clear()
            For Each subreport In SubreportList.Values
                subreport.Close()
            Next
            SubreportList.Clear()
        End Sub
    End Class

    ''' <summary>Base of the classes generated from a report file; the resource names are only kept.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class ReportDefinition
        Private ReadOnly mSections As New Dictionary(Of Integer, Section)

        ''' <summary>The section at that position, created on first use (no layout is kept).</summary>
        Public ReadOnly Property Sections(index As Integer) As Section
            Get
                If Not mSections.ContainsKey(index) Then mSections(index) = New Section
                Return mSections(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

    Public Class DataDefinition
        Friend ReadOnly Fields As New List(Of ParameterField)

        ''' <summary>The parameters in the order they were first set.</summary>
        Public ReadOnly Property ParameterFields(index As Integer) As CrystalDecisions.Shared.IParameterField
            Get
                Return Fields(index)
            End Get
        End Property
    End Class

    Friend Class ParameterField
        Implements CrystalDecisions.Shared.IParameterField

        Public Property Name As String Implements CrystalDecisions.Shared.IParameterField.Name
        Public Property Value As Object Implements CrystalDecisions.Shared.IParameterField.Value
    End Class

End Namespace
