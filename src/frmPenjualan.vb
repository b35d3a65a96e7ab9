Imports System.Data.SqlClient
Imports System.Threading

Public Class frmPenjualan
    Private Sub frmPenjualan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' DateAdd with "m" moves back one calendar month and clamps to the last valid day, so a
        ' 31st becomes the 30th when the previous month has only 30 days. This must run before the
        ' next line, because the change fires dtFrom_ValueChanged and sets dtTo to the same value;
        ' the next line then restores dtTo to today.
        dtFrom.Value = DateAdd("m", -1, DateTime.Now)
        dtTo.Value = DateTime.Now
        rbSummary.Checked = True
        SetupReport(CRV)
        ' This turns off, for the whole process, the runtime check that throws when a control is
        ' accessed from a thread other than the one that created it. btnPrint_Click starts a
        ' second thread for the progress display.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub
    ''' <summary>
    ''' Each change to the start date also sets the end date to that day. The user has to pick the
    ''' end date after the start date, or the range collapses to a single day.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        dtTo.Value = dtFrom.Value
    End Sub
    ''' <summary>
    ''' Opens a modal outlet picker, but only when no SearchBox form is already open anywhere in the
    ''' application. If one is open, the click does nothing.
    ''' </summary>
    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strSQL As String

            strSQL = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"

            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else
                Dim frmX As New SearchBox
                With frmX
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                ' The three outlet boxes change only when the dialog reports a pick. A cancelled
                ' dialog leaves the previous selection in place.
                If frmX.bolPick = True Then
                    txtIDOut.Text = frmX.strValue1
                    txtNamaOut.Text = frmX.strValue2
                    txtKetOut.Text = frmX.strValue3
                End If
                ' ShowDialog does not dispose the form when it closes, so it is released here,
                ' after its values have been read.
                frmX.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Checks the inputs, then picks a stored procedure and report from the radio buttons. It fills
    ''' DataTables synchronously on the UI thread and hands the loaded report to the viewer CRV.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim SQLConString As New SqlCommand
        Dim SQLDataAdapter As SqlDataAdapter
        Dim MyDataTable As New DataTable
        Dim strProcedure As String = ""
        Dim ReportName As String = "Laporan Penjualan"
        Dim strFileName As String = ""
        Dim strTglFrom As String
        Dim strTglTo As String

        ' Times are dropped, so choosing the same day for both bounds is a valid one-day range.
        strTglFrom = dtFrom.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        strTglTo = dtTo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

        'Validasi Data
        If strTglFrom > strTglTo Then
            MessageBox.Show("Tgl awal harus sama atau lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only the Menu PLU report may run without an outlet. For it, an empty outlet becomes
        ' "ALL" below, while Summary and Monthly are blocked here.
        If txtIDOut.Text = "" And rbMenuPLU.Checked = False Then
            MessageBox.Show("Outlet harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' If no option is checked, both names stay empty. The Select then falls to Case Else, and
        ' the success message still appears with no new report loaded.
        If rbSummary.Checked = True Then
            strFileName = "Summary"
            strProcedure = "spRptPenjualan"
        End If
        If rbMenuPLU.Checked = True Then
            strFileName = "MenuPLU"
            strProcedure = "spRptMenuPLU"
        End If
        If rbMonthly.Checked = True Then
            strFileName = "Monthly"
            strProcedure = "spRptMonthlyReport"
        End If

        Dim varKdOut As String
        Dim varOutName As String
        If txtIDOut.Text = "" Then
            ' "ALL" is exactly three characters, matching the VarChar size of 3 given to @KdOut.
            varKdOut = "ALL"
            varOutName = "ALL OUTLET"
        Else
            varKdOut = txtIDOut.Text
            varOutName = txtNamaOut.Text
        End If

        Try

            ' The button stays disabled until Finally, so a second click cannot start another load
            ' while this one runs.
            btnPrint.Enabled = False
            Dim trh_Progbar As New Thread(AddressOf NyalainProgressBOX)
            trh_Progbar.Start()
            Me.Cursor = Cursors.WaitCursor

            Select Case strFileName

                Case "Summary"
                    'Klo Sumary dapat 4 dataset
                    Dim SQLConString1 As New SqlCommand
                    Dim MyDataTable1 As New DataTable
                    Dim SQLConString2 As New SqlCommand
                    Dim MyDataTable2 As New DataTable
                    Dim SQLConString3 As New SqlCommand
                    Dim MyDataTable3 As New DataTable

                    Dim SQLDataAdapter1 As SqlDataAdapter
                    Dim SQLDataAdapter2 As SqlDataAdapter
                    Dim SQLDataAdapter3 As SqlDataAdapter

                    With SQLConString
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = strProcedure
                        ' The timeout is in seconds, giving each procedure up to eight minutes.
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            .Add("@KdOut", SqlDbType.VarChar, 3).Value = varKdOut
                            ' The yyyy-MM-dd string is converted to DateTime, so both bounds reach
                            ' the server as midnight of their day.
                            .Add("@DateFrom", SqlDbType.DateTime).Value = strTglFrom
                            .Add("@DateTo", SqlDbType.DateTime).Value = strTglTo
                        End With
                    End With

                    SQLDataAdapter = New SqlDataAdapter(SQLConString)
                    ' Fill opens the shared connection if it is closed, and leaves it in the state
                    ' it found it.
                    SQLDataAdapter.Fill(MyDataTable)

                    ' The three extra commands take the same outlet and date parameters as the
                    ' main one. Each fills its own table for a subreport.
                    With SQLConString1
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spRptPenjualan_Pay"
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            .Add("@KdOut", SqlDbType.VarChar, 3).Value = varKdOut
                            .Add("@DateFrom", SqlDbType.DateTime).Value = strTglFrom
                            .Add("@DateTo", SqlDbType.DateTime).Value = strTglTo
                        End With
                    End With

                    SQLDataAdapter1 = New SqlDataAdapter(SQLConString1)
                    SQLDataAdapter1.Fill(MyDataTable1)

                    With SQLConString2
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spRptPenjualan_Disc"
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            .Add("@KdOut", SqlDbType.VarChar, 3).Value = varKdOut
                            .Add("@DateFrom", SqlDbType.DateTime).Value = strTglFrom
                            .Add("@DateTo", SqlDbType.DateTime).Value = strTglTo
                        End With
                    End With

                    SQLDataAdapter2 = New SqlDataAdapter(SQLConString2)
                    SQLDataAdapter2.Fill(MyDataTable2)

                    With SQLConString3
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spRptPenjualan_Void"
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            .Add("@KdOut", SqlDbType.VarChar, 3).Value = varKdOut
                            .Add("@DateFrom", SqlDbType.DateTime).Value = strTglFrom
                            .Add("@DateTo", SqlDbType.DateTime).Value = strTglTo
                        End With
                    End With

                    SQLDataAdapter3 = New SqlDataAdapter(SQLConString3)
                    SQLDataAdapter3.Fill(MyDataTable3)

                    Dim rptTrx As New rptPenjualan
                    With rptTrx
                        .SetDataSource(MyDataTable)
                        ' Subreport names must match those defined inside rptPenjualan exactly, or
                        ' the lookup fails and the Catch shows the error.
                        .Subreports("Payment").SetDataSource(MyDataTable1)
                        .Subreports("Diskon").SetDataSource(MyDataTable2)
                        .Subreports("Transaksi Void").SetDataSource(MyDataTable3)

                        ' Parameter names must match the report's own parameters. The dates are
                        ' formatted with the invariant culture, so month abbreviations are always
                        ' English.
                        .SetParameterValue("@PrintedBy", gStrLoginName)
                        .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                        .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                        .SetParameterValue("@OutletName", varOutName)
                    End With
                    ' CRV must already have been prepared by SetupReport in the Load handler
                    ' before a report is swapped in here.
                    GantiReport(CRV, rptTrx)
                    CRV.Refresh()


                ' MenuPLU and Monthly each use one procedure and one table, with no subreports.
                Case "MenuPLU"

                    With SQLConString
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = strProcedure
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            .Add("@KdOut", SqlDbType.VarChar, 3).Value = varKdOut
                            .Add("@DateFrom", SqlDbType.DateTime).Value = strTglFrom
                            .Add("@DateTo", SqlDbType.DateTime).Value = strTglTo
                        End With
                    End With

                    SQLDataAdapter = New SqlDataAdapter(SQLConString)
                    SQLDataAdapter.Fill(MyDataTable)

                    Dim rptMenu As New rptJualMenu
                    With rptMenu
                        .SetDataSource(MyDataTable)

                        .SetParameterValue("@PrintedBy", gStrLoginName)
                        .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                        .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                        .SetParameterValue("@OutletName", varOutName)
                    End With
                    GantiReport(CRV, rptMenu)
                    CRV.Refresh()

                Case "Monthly"

                    With SQLConString
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = strProcedure
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            .Add("@KdOut", SqlDbType.VarChar, 3).Value = varKdOut
                            .Add("@DateFrom", SqlDbType.DateTime).Value = strTglFrom
                            .Add("@DateTo", SqlDbType.DateTime).Value = strTglTo
                        End With
                    End With

                    SQLDataAdapter = New SqlDataAdapter(SQLConString)
                    SQLDataAdapter.Fill(MyDataTable)

                    ' This rptMenu is scoped to its own Case block, so it does not clash with the
                    ' variable of the same name in the MenuPLU case.
                    Dim rptMenu As New rptMonthlyReport
                    With rptMenu
                        .SetDataSource(MyDataTable)

                        .SetParameterValue("@PrintedBy", gStrLoginName)
                        .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                        .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                        .SetParameterValue("@OutletName", varOutName)
                    End With
                    GantiReport(CRV, rptMenu)
                    CRV.Refresh()

                Case Else

            End Select

            Me.Cursor = Cursors.Default
            ' StopMe runs here so the progress display closes before the success message. It runs
            ' again in Finally, which also covers the failure path, so on success it is called
            ' twice.
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' ex.ToString includes the stack trace as well as the message, unlike the outlet
            ' picker's error box.
            MessageBox.Show(ex.ToString, "Error " & ReportName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            ' Cleanup is in Finally so the cursor, the progress display and the button are
            ' restored whether loading succeeded or threw.
            mObjProgbar.StopMe(gParentForm)
            btnPrint.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Clearing the outlet makes the next print use "ALL" for Menu PLU and blocks the Summary and
    ''' Monthly reports until an outlet is picked again.
    ''' </summary>
    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub

End Class
