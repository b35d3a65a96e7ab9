Imports System.Globalization
Imports System.Data.SqlClient
Imports System.Threading

''' <summary>
''' Kartu Stok: the movements of one item at one outlet in a period, with the opening and running
''' balance (spRptKartuStok), shown as rptKartuStok.
''' </summary>
Public Class frmKartuStok

    Private Sub frmKartuStok_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' DateAdd clamps to the end of a shorter month, so the default range starts one calendar
        ' month back. For example, on 31 March the start is 28 or 29 February and the end is now.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        SetupReport(CRV)
        ' This is a Shared switch, so it turns off the cross-thread check for every control in the
        ' application, not only this form. The progress box started on its own thread in
        ' btnPrint_Click runs while it is off.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        ' The three aliased columns line up with the three outlet text boxes below. The boxes
        ' change only when a form comes back with bolPick set, so a cancelled search keeps the
        ' previous outlet.
        Dim myForm As SearchBox = SearchBox.Cari("Search Outlet", " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet")
        If myForm IsNot Nothing AndAlso myForm.bolPick Then
            txtIDOut.Text = myForm.strValue1
            txtNamaOut.Text = myForm.strValue2
            txtKetOut.Text = myForm.strValue3
        End If
    End Sub

    Private Sub btnBarang_Click(sender As Object, e As EventArgs) Handles btnBarang.Click
        ' Only code and name are kept. The department shown as 'Desc' in the search list is not
        ' stored.
        Dim myForm As SearchBox = SearchBox.Cari("Search Barang", "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang")
        If myForm IsNot Nothing AndAlso myForm.bolPick Then
            txtKdBarang.Text = myForm.strValue1
            txtNamaBarang.Text = myForm.strValue2
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim mForm As String = "Kartu Stok"
        ' The invariant yyyy-MM-dd form keeps digits in a fixed culture and sorts as text in date
        ' order, which the string comparison below relies on. For example, "2024-01-31" <
        ' "2024-02-01". The time of day is dropped, so a 15:30 pick becomes midnight of that day
        ' when passed as DateTime.
        Dim strTglAwal As String = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        Dim strTglAkhir As String = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)

        ' Equal dates pass, so a one-day card is allowed.
        If strTglAwal > strTglAkhir Then
            MessageBox.Show("Tgl awal harus sama atau lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        ' Only emptiness is checked. The code is normally filled by the search button, but typed
        ' text is not looked up.
        If txtIDOut.Text = "" Then
            MessageBox.Show("Outlet harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        If txtKdBarang.Text = "" Then
            MessageBox.Show("Item Barang harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Try
            ' Disabled so a second click cannot start another query while this one runs. Finally
            ' turns it back on for every path.
            btnPrint.Enabled = False
            ' Started before the query because the query and the report load below run on the UI
            ' thread and block it until they finish.
            Dim oProg As New Thread(AddressOf NyalainProgressBOX)
            oProg.Start()
            Cursor = Cursors.WaitCursor

            Dim dtb As New DataTable
            Using cmd As New SqlCommand("spRptKartuStok", gObjDbConnection)
                cmd.CommandType = CommandType.StoredProcedure
                ' 480 seconds, eight minutes, for the stored procedure.
                cmd.CommandTimeout = 480
                With cmd.Parameters
                    ' SqlParameter trims a longer string to the declared size, 10 characters here
                    ' and 7 for @Brg, instead of failing.
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtIDOut.Text
                    .Add("@DateFrom", SqlDbType.DateTime).Value = strTglAwal
                    .Add("@DateTo", SqlDbType.DateTime).Value = strTglAkhir
                    .Add("@Brg", SqlDbType.VarChar, 7).Value = txtKdBarang.Text
                End With
                ' Fill opens gObjDbConnection if it is closed and closes it again afterwards. An
                ' already open connection is left open.
                Dim adp As New SqlDataAdapter(cmd)
                adp.Fill(dtb)
            End Using

            Dim rpt As New rptKartuStok
            With rpt
                ' The report gets the procedure rows plus its own parameters. @DateFrom and
                ' @DateTo carry the date alone, while @TglAwal and @TglAkhir are display text in
                ' invariant English, such as "05 Jan 2024".
                .SetDataSource(dtb)
                .SetParameterValue("@Outlet", txtIDOut.Text)
                .SetParameterValue("@DateFrom", dtFrom.Value.Date)
                .SetParameterValue("@DateTo", dtTo.Value.Date)
                .SetParameterValue("@Brg", txtKdBarang.Text)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
                .SetParameterValue("@OutletName", txtNamaOut.Text)
            End With
            ' The new report is put into the viewer only after all parameters are set, so the
            ' viewer never shows it half filled.
            GantiReport(CRV, rpt)
            CRV.Refresh()
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' ex.ToString shows the stack trace as well as the message.
            MessageBox.Show(ex.ToString, "Error " & mForm, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            ' Repeats the cleanup so that failures also reset the cursor and stop the progress
            ' box.
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            btnPrint.Enabled = True
        End Try
    End Sub

End Class
