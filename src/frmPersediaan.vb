' A report form that collects an outlet, a date range and an item-code range, runs the stored
' procedure spRptPersediaan and shows the rows in a rptPersediaan report inside CRV. Each picker
' button opens a modal SearchBox over a query and copies the chosen row's values into text boxes
' when bolPick is set. btnPrint_Click checks those inputs, then fills a DataTable on the UI thread
' while a second thread runs the progress box. The two item pickers work as a pair: choosing a
' start item clears the end item, and the end list holds only codes at or above the start.
Imports System.Globalization
Imports System.Data.SqlClient
Imports System.Threading
Public Class frmPersediaan

    Private Sub frmPersediaan_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Setting dtFrom fires dtFrom_ValueChanged, which copies it into dtTo, so dtTo must be set
        ' after it or the default range would be empty.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        rbSummary.Checked = True
        SetupReport(CRV)
        ' This is a shared property, so it turns off cross-thread checks for every control in the
        ' process, including any touched by the thread started in btnPrint_Click.
        Control.CheckForIllegalCrossThreadCalls = False

    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Each start-date change overwrites the end date, so the user picks the end date after the
        ' start date.
        dtTo.Value = dtFrom.Value

    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String
            strSQL = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"
            ' Only one SearchBox may be open at a time; leaving here still runs Finally, so the
            ' cursor is reset.
            If Application.OpenForms.OfType(Of SearchBox)().Any() Then
                Exit Sub
            End If

            Dim myForm As New SearchBox
            With myForm
                .Text = "Search Outlet"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With

            ' When bolPick is false the dialog closed without a pick and the outlet fields keep
            ' their old values.
            If myForm.bolPick Then
                txtIDOut.Text = myForm.strValue1
                txtNamaOut.Text = myForm.strValue2
                txtKetOut.Text = myForm.strValue3
            End If
            ' A form shown with ShowDialog is not disposed on close, so it is released here.
            myForm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim strSPName As String, strSPParam As SqlCommand = New SqlCommand(), adp As SqlDataAdapter
        Dim dtb As DataTable = New DataTable(), rpt As rptPersediaan
        Dim mForm As String = "Laporan Persediaan", strTglAwal As String, strTglAkhir As String, strBrgAkhir As String
        Dim stRoport As String = ""

        strSPName = "spRptPersediaan"

        ' The fixed-width year-month-day text makes the string comparison below follow date order,
        ' and dropping the time lets a same-day range pass.
        strTglAwal = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        strTglAkhir = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)

        ' The start-date handler keeps both dates equal, so this only trips if the end date is
        ' later moved before the start.
        If strTglAwal > strTglAkhir Then
            MessageBox.Show("Tgl awal harus sama atau lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        If txtIDOut.Text = "" Then
            MessageBox.Show("Outlet harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        If txtKdBarangAwal.Text = "" Then
            MessageBox.Show("Item Barang harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        If rbSummary.Checked Then
            stRoport = "Summary"
        Else
            stRoport = "Detail"
        End If

        ' With no end item, "ZZZZZ" is sent as @BrgTo so the parameter is never empty.
        If txtKdBarangAkhir.Text = "" Then
            strBrgAkhir = "ZZZZZ"
        Else
            strBrgAkhir = txtKdBarangAkhir.Text


        End If

        Dim oProg As Thread
        Try
            btnPrint.Enabled = False
            ' The progress box gets its own thread because Fill below blocks the UI thread until
            ' the procedure returns.
            oProg = New Thread(AddressOf NyalainProgressBOX)
            oProg.Start()

            Cursor = Cursors.WaitCursor

            With strSPParam
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = strSPName
                ' The timeout is 480 seconds, far above the default, because a large range can run
                ' long.
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtIDOut.Text
                    ' The yyyy-MM-dd strings are passed to DateTime parameters and converted when
                    ' the command runs.
                    .Add("@DateFrom", SqlDbType.DateTime).Value = strTglAwal
                    .Add("@DateTo", SqlDbType.DateTime).Value = strTglAkhir
                    ' Item codes are VarChar(7), so longer codes would not fit this parameter.
                    .Add("@BrgFrom", SqlDbType.VarChar, 7).Value = txtKdBarangAwal.Text
                    .Add("@BrgTo", SqlDbType.VarChar, 7).Value = strBrgAkhir
                    .Add("@Report", SqlDbType.VarChar, 20).Value = stRoport
                End With
            End With

            adp = New SqlDataAdapter(strSPParam)
            ' Fill opens the shared connection if it is closed and leaves it in the state it found
            ' it.
            adp.Fill(dtb)

            rpt = New rptPersediaan
            With rpt
                .SetDataSource(dtb)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                ' The report shows the dates as, for example, "05 Mar 2024", unlike the query
                ' format above.
                .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
                .SetParameterValue("@NamaOut", txtNamaOut.Text)
            End With
            GantiReport(CRV, rpt)
            CRV.Refresh()
            Cursor = Cursors.Default
            ' The progress box is stopped before the success message so it does not stay over it;
            ' Finally calls StopMe again on every path, including failures.
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' ex.ToString includes the stack trace, unlike the picker handlers, which show only
            ' the message.
            MessageBox.Show(ex.ToString, "Error " & mForm, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            ' The button stays disabled while the report loads, which blocks a second run on the
            ' shared connection.
            btnPrint.Enabled = True
        End Try
    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        ' After clearing, btnPrint_Click refuses to run until an outlet is chosen again.
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub

    Private Sub btnBarangAwal_Click(sender As Object, e As EventArgs) Handles btnBarangAwal.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String

            strSQL = "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang"
            If Application.OpenForms.OfType(Of SearchBox)().Any() Then
                Exit Sub
            End If

            Dim myForm As New SearchBox
            With myForm
                .Text = "Search Barang"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With

            If myForm.bolPick Then
                txtKdBarangAwal.Text = myForm.strValue1
                txtNamaBarangAwal.Text = myForm.strValue2
                ' A new start item clears the end item, because the old end may now be below the
                ' start.
                txtKdBarangAkhir.Text = ""
                txtNamaBarangAkhir.Text = ""
            End If
            myForm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnBarangAkhir_Click(sender As Object, e As EventArgs) Handles btnBarangAkhir.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String

            strSQL = "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang" +
                " where Kd_Barang >= '" + txtKdBarangAwal.Text.Replace("'", "''") + "'"
            If Application.OpenForms.OfType(Of SearchBox)().Any() Then
                Exit Sub
            End If

            Dim myForm As New SearchBox
            With myForm
                .Text = "Search Barang"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With

            If myForm.bolPick Then
                txtKdBarangAkhir.Text = myForm.strValue1
                txtNamaBarangAkhir.Text = myForm.strValue2

                ' If no start was chosen, the picked item becomes the start too, giving a one-item
                ' range.
                If txtKdBarangAwal.Text = "" Then
                    txtKdBarangAwal.Text = myForm.strValue1
                    txtNamaBarangAwal.Text = myForm.strValue2
                End If

            End If
            myForm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
