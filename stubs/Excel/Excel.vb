' Stand-in for Microsoft Excel (Microsoft.Office.Interop.Excel): plain classes instead of COM
' objects. A workbook keeps the cells that were set; SaveAs writes them to the named file as
' tab-separated text, one line per row.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        ''' <summary>Whether Quit would ask to save a changed workbook; the stand-in never asks.</summary>
        Public Property DisplayAlerts As Boolean = True

        ''' <summary>A cell of the active sheet of the active (last added) workbook.</summary>
        Public Property Cells(row As Integer, column As Integer) As Object
            Get
                Return Workbooks.Active.ActiveSheet.Cells(row, column)
            End Get
            Set(value As Object)
                Workbooks.Active.ActiveSheet.Cells(row, column) = value
            End Set
        End Property

        Public Sub Quit()
            Workbooks.List.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly List As New List(Of Workbook)

        Friend ReadOnly Property Active As Workbook
            Get
                Return List(List.Count - 1)
            End Get
        End Property

        Public Function Add() As Workbook
            Dim book As New Workbook With {.Owner = Me}
            List.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Friend Owner As Workbooks
        Public ReadOnly Property ActiveSheet As New Worksheet

        Public Sub SaveAs(filename As String)
            Dim cells = ActiveSheet.CellValues
            Dim lastRow = 0, lastColumn = 0
            For Each key In cells.Keys
                lastRow = Math.Max(lastRow, key.Item1)
                lastColumn = Math.Max(lastColumn, key.Item2)
            Next
            Dim lines As New List(Of String)
            For r = 1 To lastRow
                Dim values(lastColumn - 1) As String
                For c = 1 To lastColumn
                    If cells.ContainsKey((r, c)) Then values(c - 1) = Convert.ToString(cells((r, c)))
                Next
                lines.Add(String.Join(vbTab, values))
            Next
            System.IO.File.WriteAllLines(filename, lines)
        End Sub

        Public Sub Close()
            Owner.List.Remove(Me)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly CellValues As New Dictionary(Of (Integer, Integer), Object)
        Public ReadOnly Property Columns As New Range

        Public Property Cells(row As Integer, column As Integer) As Object
            Get
                Dim value As Object = Nothing
                CellValues.TryGetValue((row, column), value)
                Return value
            End Get
            Set(value As Object)
                CellValues((row, column)) = value
            End Set
        End Property
    End Class

    Public Class Range
        ''' <summary>Column widths have no meaning in tab-separated text, so there is nothing to fit.</summary>
        Public Sub AutoFit()
        End Sub
    End Class

End Namespace
