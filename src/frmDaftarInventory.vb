Imports System.Globalization
Imports System.Data.SqlClient
Imports System.Threading

''' <summary>
''' List Inventory: per item of a code range, the stock of one outlet over a period (opening, in,
''' out, closing; spRptDaftarInventory), shown as rptDaftarInventory. Pemakaian Barang is this
''' screen with its own procedure and report.
''' </summary>
Public Class frmDaftarInventory

    ''' <summary>
    ''' Names the procedure that fills the report; a derived screen with its own procedure sets
    ''' another name here.
    ''' </summary>
    Protected strProc As String = "spRptDaftarInventory"

    ''' <summary>
    ''' Each print builds a new report through this method, so a derived screen can supply its own
    ''' report class.
    ''' </summary>
    Protected Overridable Function NewReport() As CrystalDecisions.CrystalReports.Engine.ReportClass
        Return New rptDaftarInventory
    End Function

    ''' <summary>Parameters of the report beside those every item-range report of this screen has.</summary>
    Protected Overridable Sub SetMoreParameters(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportClass)
    End Sub

    Private Sub frmDaftarInventory_Load(sender As Object, e As EventArgs) Handles Me.Load
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        SetupReport(CRV)
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        ' The outlets come from vwoutlet.
        Dim myForm As SearchBox = SearchBox.Cari("Search Outlet", " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet")
        If myForm IsNot Nothing AndAlso myForm.bolPick Then
            txtIDOut.Text = myForm.strValue1
            txtNamaOut.Text = myForm.strValue2
            txtKetOut.Text = myForm.strValue3
        End If
    End Sub

    ''' <summary>A new first item clears the last one, since the last-item list starts at the first.</summary>
    Private Sub btnBarangAwal_Click(sender As Object, e As EventArgs) Handles btnBarangAwal.Click
        Dim myForm As SearchBox = SearchBox.Cari("Search Barang", "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang")
        If myForm IsNot Nothing AndAlso myForm.bolPick Then
            txtKdBarangAwal.Text = myForm.strValue1
            txtNamaBarangAwal.Text = myForm.strValue2
            txtKdBarangAkhir.Text = ""
            txtNamaBarangAkhir.Text = ""
        End If
    End Sub

    Private Sub btnBarangAkhir_Click(sender As Object, e As EventArgs) Handles btnBarangAkhir.Click
        ' The last-item list holds only codes from the first item up. With no first item, @p0 is
        ' empty and every code qualifies.
        Dim myForm As SearchBox = SearchBox.Cari("Search Barang", "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang" +
                                       " where Kd_Barang >= @p0", txtKdBarangAwal.Text)
        If myForm IsNot Nothing AndAlso myForm.bolPick Then
            txtKdBarangAkhir.Text = myForm.strValue1
            txtNamaBarangAkhir.Text = myForm.strValue2
            ' With no first item, the picked item becomes both ends of the range, so the range
            ' holds one item.
            If txtKdBarangAwal.Text = "" Then
                txtKdBarangAwal.Text = myForm.strValue1
                txtNamaBarangAwal.Text = myForm.strValue2
            End If
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim mForm As String = Me.Text
        ' Invariant yyyy-MM-dd text sorts in the same order as the dates, so the string comparison
        ' below checks the date order.
        Dim strTglAwal As String = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        Dim strTglAkhir As String = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        ' An empty last item means every code from the first one up.
        Dim strBrgAkhir As String = If(txtKdBarangAkhir.Text = "", "ZZZZZ", txtKdBarangAkhir.Text)

        ' A start date after the end date stops the print.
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

        Try
            ' The button stays off until Finally, so a second click cannot start another run.
            btnPrint.Enabled = False
            ' The wait window runs on its own thread while this thread waits for the procedure.
            Dim oProg As New Thread(AddressOf NyalainProgressBOX)
            oProg.Start()
            Cursor = Cursors.WaitCursor

            Dim dtb As New DataTable
            ' The command runs on the shared gObjDbConnection without a transaction.
            Using cmd As New SqlCommand(strProc, gObjDbConnection)
                cmd.CommandType = CommandType.StoredProcedure
                ' The procedure gets 480 seconds, which is eight minutes.
                cmd.CommandTimeout = 480
                With cmd.Parameters
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtIDOut.Text
                    ' The date text is converted to a DateTime for the procedure, so no time of
                    ' day is sent.
                    .Add("@DateFrom", SqlDbType.DateTime).Value = strTglAwal
                    .Add("@DateTo", SqlDbType.DateTime).Value = strTglAkhir
                    .Add("@BrgFrom", SqlDbType.VarChar, 7).Value = txtKdBarangAwal.Text
                    .Add("@BrgTo", SqlDbType.VarChar, 7).Value = strBrgAkhir
                End With
                Dim adp As New SqlDataAdapter(cmd)
                adp.Fill(dtb)
            End Using

            ' The report object comes from NewReport, so a derived screen's report gets the same
            ' data and parameters.
            Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportClass = NewReport()
            With rpt
                .SetDataSource(dtb)
                .SetParameterValue("@Outlet", txtIDOut.Text)
                ' The report gets the dates without their time of day.
                .SetParameterValue("@DateFrom", dtFrom.Value.Date)
                .SetParameterValue("@DateTo", dtTo.Value.Date)
                .SetParameterValue("@BrgFrom", txtKdBarangAwal.Text)
                .SetParameterValue("@BrgTo", strBrgAkhir)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                ' The header dates are text with invariant month names, whatever the user's
                ' culture.
                .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
            End With
            ' This is called after the common parameters, so the derived screen's parameters are
            ' added on top of them.
            SetMoreParameters(rpt)
            GantiReport(CRV, rpt)
            CRV.Refresh()
            Cursor = Cursors.Default
            ' The wait window is stopped before the message so it no longer covers it. The call in
            ' Finally covers the error path, and ProgressBox allows StopMe more than once.
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Shows the full exception text, stack trace included.
            MessageBox.Show(ex.ToString, "Error " & mForm, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            ' Print is enabled again however the run ended.
            btnPrint.Enabled = True
        End Try
    End Sub

End Class
