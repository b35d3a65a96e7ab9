' Writes a DataTable into a new Excel workbook through Excel COM interop and saves it to the given
' path. A ProgressBox started on a separate thread shows the current row and column while this
' runs. Both export functions follow the same order: start the progress thread, write column names
' to row 1, and copy each row's non-null values cell by cell below it. They then autofit the
' columns, delete any existing file at the path, save, and quit Excel. The thread replaces the
' shared mObjProgbar, the export loop updates it, and Finally stops it against gParentForm.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel

Module mdlExcell
    ''' <summary>
    ''' This field is shared between the export loop and the thread running NyalainProgressBOX,
    ''' which assigns a new instance to it.
    ''' </summary>
    Public mObjProgbar As New ProgressBox
    Public Sub NyalainProgressBOX()
        mObjProgbar = New ProgressBox
        mObjProgbar.ShowMe()
    End Sub
    ''' <summary>
    ''' At run time DGV must hold a DataTable; any other type raises an InvalidCastException, which
    ''' the Catch reports and turns into a False result.
    ''' </summary>
    Public Function ExportToExcell(pstrNamaFile As String, ByVal DGV As Object) As Boolean
        Dim apxls As New Excel.Application
        Dim wb As Excel.Workbook
        Dim ws As Excel.Worksheet
        Dim ds As New DataSet
        Dim vStrProses As String
        Dim vIntTotData As Integer = 0
        Dim thrProgress As System.Threading.Thread
        Try
            thrProgress = New System.Threading.Thread(AddressOf NyalainProgressBOX)
            thrProgress.Start()

            wb = apxls.Workbooks.Add
            ws = wb.ActiveSheet
            Dim dt As DataTable
            Dim dc As DataColumn
            Dim dr As DataRow
            Dim i, r As Integer

            dt = DGV
            i = 0
            r = 0

            vIntTotData = CType(DGV, DataTable).Rows.Count
            For Each dc In dt.Columns
                i += 1
                ' Column i of row 1 (1-based) gets the ith column name; Cells on the application
                ' resolves to the active sheet ws.
                apxls.Cells(1, i) = dc.ColumnName
            Next
            For Each dr In dt.Rows
                r += 1
                i = 0
                ' With r = 1234 of 5000 rows this reads "Proses Export data ke 1,234 dari 5,000"
                ' in a culture that groups digits with commas.
                vStrProses = "Proses Export data ke " & Format(r, "#,###") & " dari " & Format(vIntTotData, "#,###")
                mObjProgbar.ProgressText(vStrProses & vbCrLf & "Export to Excel")
                For Each dc In dt.Columns
                    i += 1
                    mObjProgbar.ProgressText(vStrProses & vbCrLf & "Filling Column:" & dc.ColumnName)
                    ' Null values are skipped and their cells stay blank, but i has already
                    ' advanced, so later values keep their own column.
                    If Not IsDBNull(dr(dc.ColumnName)) Then
                        Select Case dc.ColumnName
                            ' Columns named exactly "Kalau ada " (with the trailing space) or
                            ' "Kolom khusus" reach this empty branch, so their cells stay blank.
                            Case "Kalau ada ", "Kolom khusus"

                            Case Else
                                ' Data row r goes to sheet row r + 1 because row 1 holds the
                                ' headers, so the first record lands in row 2.
                                apxls.Cells(r + 1, i) = dr(dc.ColumnName)

                        End Select

                    End If
                Next
            Next
            ws.Columns.AutoFit()
            ' The existing file is deleted first so SaveAs does not stop on an overwrite prompt;
            ' if the delete fails, the exception goes to the Catch.
            If System.IO.File.Exists(pstrNamaFile) Then
                System.IO.File.Delete(pstrNamaFile)
            End If
            wb.SaveAs(pstrNamaFile)
            wb.Close()
            apxls.Quit()

            ExportToExcell = True
        Catch ex As System.Exception
            ExportToExcell = False
            ' Alerts are turned off so Quit does not wait on a save prompt for the unsaved
            ' workbook.
            apxls.DisplayAlerts = False
            apxls.Quit()
            MessageBox.Show(ex.ToString, "Error di SimpanGridkeTabelXls", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs after both success and failure, so the progress box is always stopped.
            mObjProgbar.StopMe(gParentForm)
        End Try


    End Function
    ''' <summary>
    ''' Follows the same steps as ExportToExcell but takes a typed DataTable, so no cast is needed.
    ''' </summary>
    Public Function ExportToExcellbyQuery(pstrNamaFile As String, ByVal pstrData As DataTable) As Boolean
        Dim apxls As New Excel.Application
        Dim wb As Excel.Workbook
        Dim ws As Excel.Worksheet
        Dim ds As New DataSet
        Dim vStrProses As String
        Dim vIntTotData As Integer = 0
        Dim thrProgress As System.Threading.Thread
        Try
            thrProgress = New System.Threading.Thread(AddressOf NyalainProgressBOX)
            thrProgress.Start()

            wb = apxls.Workbooks.Add
            ws = wb.ActiveSheet
            Dim dt As DataTable
            Dim dc As DataColumn
            Dim dr As DataRow
            Dim i, r As Integer

            dt = pstrData
            i = 0
            r = 0

            ' If pstrData is Nothing, reading Rows throws a NullReferenceException, which the
            ' Catch reports and turns into a False result.
            vIntTotData = pstrData.Rows.Count
            For Each dc In dt.Columns
                i += 1
                apxls.Cells(1, i) = dc.ColumnName
            Next
            For Each dr In dt.Rows
                r += 1
                i = 0
                vStrProses = "Proses Export data ke " & Format(r, "#,###") & " dari " & Format(vIntTotData, "#,###")
                mObjProgbar.ProgressText(vStrProses & vbCrLf & "Export to Excel")
                For Each dc In dt.Columns
                    i += 1
                    mObjProgbar.ProgressText(vStrProses & vbCrLf & "Filling Column:" & dc.ColumnName)
                    If Not IsDBNull(dr(dc.ColumnName)) Then
                        Select Case dc.ColumnName
                            Case "Kalau ada ", "Kolom khusus"

                            Case Else
                                apxls.Cells(r + 1, i) = dr(dc.ColumnName)

                        End Select

                    End If
                Next
            Next
            ws.Columns.AutoFit()
            If System.IO.File.Exists(pstrNamaFile) Then
                System.IO.File.Delete(pstrNamaFile)
            End If
            wb.SaveAs(pstrNamaFile)
            wb.Close()
            apxls.Quit()

            ExportToExcellbyQuery = True
        Catch ex As System.Exception
            ExportToExcellbyQuery = False
            apxls.DisplayAlerts = False
            apxls.Quit()
            ' The full exception text, including the stack trace, is shown in a modal box before
            ' False is returned.
            MessageBox.Show(ex.ToString, "Error di SimpanGridkeTabelXls", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            mObjProgbar.StopMe(gParentForm)
        End Try


    End Function
End Module
