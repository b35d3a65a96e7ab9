' Stand-in for Crystal Reports (CrystalDecisions.Windows.Forms): the viewer control. Instead of the
' rendered layout it shows the report's class name, its parameter values and the rows of its data
' source and of its subreports, one grid per table.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly lblHeader As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(4)}
        Private ReadOnly tabTables As New TabControl With {.Dock = DockStyle.Fill}
        Private mReportSource As Object

        Public Property ActiveViewIndex As Integer
        Public Property ToolPanelView As ToolPanelViewType
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowParameterPanelButton As Boolean = True

        Public Sub New()
            Controls.Add(tabTables)
            Controls.Add(lblHeader)
        End Sub

        ''' <summary>
        ''' The report to show. What it holds is copied here when it is set, so the caller may close
        ''' the report afterwards.
        ''' </summary>
        Public Property ReportSource As Object
            Get
                Return mReportSource
            End Get
            Set(value As Object)
                mReportSource = value
                tabTables.TabPages.Clear()
                lblHeader.Text = ""
                Dim report = TryCast(value, ReportDocument)
                If report Is Nothing Then Return
                Dim text = report.GetType().Name
                For Each field In report.DataDefinition.Fields
                    text &= vbCrLf & field.Name & " = " & Convert.ToString(field.Value)
                Next
                lblHeader.Text = text
                AddTables(report.GetType().Name, report)
                For Each subreport In report.SubreportList
                    AddTables(subreport.Key, subreport.Value)
                Next
            End Set
        End Property

        Private Sub AddTables(title As String, report As ReportDocument)
            For Each table In report.Tables
                Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = table.Copy()}
                Dim page As New TabPage(title & " (" & table.Rows.Count & ")")
                page.Controls.Add(grid)
                tabTables.TabPages.Add(page)
            Next
        End Sub
    End Class

End Namespace
