' Runs one of two stored procedures to fill a report shown in the CRV viewer. The user picks an
' outlet through a modal SearchBox and picks PERIODE or PERBANDINGAN in cboJenis; that choice also
' enables the matching date pickers. btnPrint_Click builds the date range, fills a DataTable and
' binds it to the report. A separate thread shows a progress box while the query runs, and
' mObjProgbar.StopMe closes it afterwards.
Imports System.Data.SqlClient
Imports System.Threading

Public Class frmNeracaSaldo
    Private Sub frmNeracaSaldo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The four range pickers start at the current date; dtYearPeriode keeps its designer
        ' value.
        dtFromPerbandingan.Value = DateTime.Now
        dtToPerbandingan.Value = DateTime.Now
        dtFromPeriode.Value = DateTime.Now
        dtToPeriode.Value = DateTime.Now
        SetupReport(CRV)
        ' Lets the progress thread started in btnPrint_Click touch controls without raising the
        ' cross-thread InvalidOperationException.
        CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"

            ' If a SearchBox is already open anywhere in the application, the click does nothing.
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else

                Dim f As New SearchBox
                With f
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                ' The outlet fields change only when bolPick is True after the modal dialog
                ' closes; otherwise they keep their previous values.
                If f.bolPick = True Then
                    txtIDOut.Text = f.strValue1
                    txtNamaOut.Text = f.strValue2
                    txtKetOut.Text = f.strValue3

                End If
                f.Dispose()


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim n_Cmd As String 'nama command sql
        Dim strCaption As String = "Laporan Neraca Saldo"
        Dim StrDateFrom As String
        Dim StrDateTo As String

        ' An empty cboJenis stops here before any database work. Any other non-PERIODE text, not
        ' just PERBANDINGAN, falls through to the comparison procedure.
        If cboJenis.Text = "" Then
            MessageBox.Show("Jenis Neraca harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            If cboJenis.Text = "PERIODE" Then
                n_Cmd = "spRptNeracaSaldoPeriode"
                ' The year comes from dtYearPeriode, while the month and day come from
                ' dtFromPeriode or dtToPeriode. So both ends of the range share one year, whatever
                ' year the from and to pickers display.
                StrDateFrom = dtYearPeriode.Value.ToString("yyyy-", System.Globalization.CultureInfo.InvariantCulture) & dtFromPeriode.Value.ToString("MM-", System.Globalization.CultureInfo.InvariantCulture) & dtFromPeriode.Value.ToString("dd", System.Globalization.CultureInfo.InvariantCulture)
                StrDateTo = dtYearPeriode.Value.ToString("yyyy-", System.Globalization.CultureInfo.InvariantCulture) & dtToPeriode.Value.ToString("MM-", System.Globalization.CultureInfo.InvariantCulture) & dtToPeriode.Value.ToString("dd", System.Globalization.CultureInfo.InvariantCulture)

            Else
                n_Cmd = "spRptNeracaSaldoBanding"
                StrDateFrom = dtFromPerbandingan.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                StrDateTo = dtToPerbandingan.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
            End If

        End If
        Try
            btnPrint.Enabled = False

            ' The progress box runs on its own thread so it can appear while Fill blocks the UI
            ' thread below.
            Dim myThread As New Thread(AddressOf NyalainProgressBOX)
            myThread.Start()

            Cursor = Cursors.WaitCursor
            With cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = n_Cmd
                ' Allows the stored procedure up to 480 seconds (eight minutes) before the command
                ' times out.
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtNamaOut.Text
                    .Add("@DateFrom", SqlDbType.DateTime).Value = StrDateFrom
                    .Add("@DateTo", SqlDbType.DateTime).Value = StrDateTo
                End With

            End With

            ' The adapter opens and closes gObjDbConnection itself if it is closed. If it is
            ' already open, it leaves it open.
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            If cboJenis.Text = "PERIODE" Then
                Dim rpt As New rptNeracaSaldo
                With rpt
                    .SetDataSource(dt)
                    .SetParameterValue("@PrintedBy", gStrLoginName)
                    ' CDate parses the yyyy-MM-dd string built above, so the header carries the
                    ' dtYearPeriode year and only month and year are printed.
                    .SetParameterValue("@TglAwal", CDate(StrDateFrom).ToString("MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    .SetParameterValue("@TglAkhir", CDate(StrDateTo).ToString("MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End With

                GantiReport(CRV, rpt)
                CRV.Refresh()
            Else
                Dim rpt As New rptNeracaBanding
                With rpt
                    .SetDataSource(dt)
                    .SetParameterValue("@PrintedBy", gStrLoginName)
                    ' The comparison headers read month and year straight from the pickers rather
                    ' than from the strings sent to the procedure.
                    .SetParameterValue("@TglAwal", dtFromPerbandingan.Value.ToString("MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    .SetParameterValue("@TglAkhir", dtToPerbandingan.Value.ToString("MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End With

                GantiReport(CRV, rpt)
                CRV.Refresh()
            End If


            Cursor = Cursors.Default
            ' The progress box is stopped before the modal success message so it does not linger
            ' behind it. Finally calls StopMe again on both the success and error paths.
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, rather than only the
            ' message.
            MessageBox.Show(ex.ToString, "Error " & strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            ' Re-enabled in Finally so a failed query cannot leave the button disabled.
            btnPrint.Enabled = True
        End Try
    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub

    ''' <summary>
    ''' Enables only the pickers used by the chosen mode. Any other text disables all five, matching
    ''' the empty-selection check in btnPrint_Click.
    ''' </summary>
    Private Sub cboJenis_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboJenis.SelectedValueChanged
        If cboJenis.Text = "PERBANDINGAN" Then
            dtFromPerbandingan.Enabled = True
            dtToPerbandingan.Enabled = True
            dtFromPeriode.Enabled = False
            dtYearPeriode.Enabled = False
            dtToPeriode.Enabled = False
        ElseIf cboJenis.Text = "PERIODE" Then
            dtFromPerbandingan.Enabled = False
            dtToPerbandingan.Enabled = False
            dtFromPeriode.Enabled = True
            dtYearPeriode.Enabled = True
            dtToPeriode.Enabled = True
        Else

            dtFromPerbandingan.Enabled = False
            dtToPerbandingan.Enabled = False
            dtFromPeriode.Enabled = False
            dtYearPeriode.Enabled = False
            dtToPeriode.Enabled = False
        End If
    End Sub
End Class
