' Builds a goods-received-from-PO report for a date range, an optional outlet, an optional
' supplier and a range of item codes, and shows it in the viewer CRV. The outlet, supplier and
' item buttons each open a modal SearchBox over a SQL query and copy the picked row's values into
' the form's text boxes, and the clear buttons empty those boxes again. btnPrint_Click checks the
' inputs, then passes the text boxes and dates to the stored procedure spRptListPenerimaanPO. It
' fills a DataTable from the result and binds it to rptPenerimaanPO, while a progress box started
' on its own thread is shown.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports ClassLibrary1
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Globalization
Imports System.Threading
Public Class frmListPenerimaanPO
    Private Sub frmListPenerimaanPO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting dtFrom fires dtFrom_ValueChanged, which copies it into dtTo, so dtTo must be set
        ' after this line; in the other order both pickers would end a month back.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now

        SetupReport(CRV)
        ' Turns off the cross-thread check on controls, so the progress thread started in
        ' btnPrint_Click can use controls made on this form's thread without an exception.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Each change of the start date resets the end date to the same day, so the end date has
        ' to be picked after the start date.
        dtTo.Value = dtFrom.Value
    End Sub


    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Cursor = Cursors.WaitCursor
            'Membentuk StrSQL 
            Dim strSQL As String = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"
            'untuk menanmpilkan pencarian
            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Sub
            Else
                Dim objSearch As New SearchBox
                With objSearch
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                'saat sudah di tampilkan
                If objSearch.bolPick = True Then
                    txtIDOut.Text = objSearch.strValue1
                    txtNamaOut.Text = objSearch.strValue2
                    txtKetOut.Text = objSearch.strValue3
                Else
                    Exit Sub
                End If
                objSearch.Dispose()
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

        Dim strSPName, strCaption As String
        Dim stDate, enDate As String
        Dim strMessage As String = ""

        strSPName = "spRptListPenerimaanPO"
        strCaption = "Laporan Penerimaan PO"

        stDate = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        enDate = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)

        ' Both dates are zero-padded year-month-day strings, so comparing them as strings orders
        ' them the same way as the dates themselves.
        If stDate > enDate Then
            MessageBox.Show("Tgl awal harus sama atau lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A start item code is required, but the end code is optional and falls back to "ZZZZZ" so
        ' the range runs to the top of the code order.
        If txtKdBarangAwal.Text = "" Then
            MessageBox.Show("Item Awal Barang harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim strAkhir As String
        If txtKdBarangAkhir.Text = "" Then
            strAkhir = "ZZZZZ"
        Else
            strAkhir = txtKdBarangAkhir.Text
        End If

        Try
            btnPrint.Enabled = False
            ' The progress box runs on its own thread while the fill below blocks the UI thread;
            ' mObjProgbar.StopMe closes it both on success and in Finally.
            Dim oThread As New Thread(AddressOf NyalainProgressBOX)
            oThread.Start()
            Cursor = Cursors.WaitCursor

            With cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = strSPName
                ' Allows up to 480 seconds for the procedure before the command times out.
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    ' The outlet and supplier boxes are passed as they stand, so an empty box is
                    ' sent as an empty string.
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtIDOut.Text
                    .Add("@Supplier", SqlDbType.VarChar, 10).Value = txtSupplierID.Text
                    .Add("@DateFrom", SqlDbType.DateTime).Value = stDate
                    .Add("@DateTo", SqlDbType.DateTime).Value = enDate
                    .Add("@BrgFrom", SqlDbType.VarChar, 7).Value = txtKdBarangAwal.Text
                    .Add("@BrgTo", SqlDbType.VarChar, 7).Value = strAkhir


                End With
            End With

            Dim adapter As New SqlDataAdapter(cmd)
            ' When the connection is closed, Fill opens it and closes it again afterwards; when it
            ' is already open, Fill leaves it open.
            adapter.Fill(dt)

            Dim crpReportDocument As rptPenerimaanPO
            crpReportDocument = New rptPenerimaanPO
            With crpReportDocument

                .SetDataSource(dt)
                ' The report's printed-by, start-date and end-date parameters are set from the
                ' login name and the pickers, with the dates formatted in the invariant culture.
                .SetParameterValue("@PrintedBy", gStrLoginName)
                .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
                ' GantiReport hands the bound report to the viewer CRV, and the refresh then
                ' redraws the viewer with the new data.
                GantiReport(CRV, crpReportDocument)
                CRV.Refresh()
            End With

            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' The whole exception text, stack trace included, is shown; Finally still stops the
            ' progress box and re-enables the print button.
            MessageBox.Show(ex.ToString, "Error " + strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' NORMALIN LAGI CURSOR.DEFAULT & Tutup progressBar 
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            ' ENABLE tombol PREVIEW
            btnPrint.Enabled = True
        End Try
    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub

    Private Sub btnBarangAwal_Click(sender As Object, e As EventArgs) Handles btnBarangAwal.Click
        Try
            Cursor = Cursors.WaitCursor
            'Membentuk StrSQL 
            Dim strSQL As String = "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang"
            'untuk menanmpilkan pencarian
            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Sub
            Else
                Dim objSearch As New SearchBox
                With objSearch
                    .Text = "Search Barang"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                'saat sudah di tampilkan
                If objSearch.bolPick = True Then
                    ' Picking a new start item clears the end item, so an end code chosen for an
                    ' earlier start cannot stay below the new one.
                    txtKdBarangAwal.Text = objSearch.strValue1
                    txtNamaBarangAwal.Text = objSearch.strValue2
                    txtKdBarangAkhir.Text = ""
                    txtNamaBarangAkhir.Text = ""
                Else
                    Exit Sub
                End If
                objSearch.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnBarangAkhir_Click(sender As Object, e As EventArgs) Handles btnBarangAkhir.Click
        Try
            Cursor = Cursors.WaitCursor
            'Membentuk StrSQL 
            Dim strSQL As String = "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang where Kd_Barang >= '" & Replace(txtKdBarangAwal.Text, "'", "''") & "'"
            'untuk menanmpilkan pencarian
            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Sub
            Else
                Dim objSearch As New SearchBox
                With objSearch
                    .Text = "Search Barang"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                'saat sudah di tampilkan
                If objSearch.bolPick = True Then
                    txtKdBarangAkhir.Text = objSearch.strValue1
                    txtNamaBarangAkhir.Text = objSearch.strValue2
                    ' When no start item was set, the chosen end item also becomes the start,
                    ' giving a one-item range that passes the check in btnPrint_Click.
                    If txtKdBarangAwal.Text = "" Then
                        txtKdBarangAwal.Text = objSearch.strValue1
                        txtNamaBarangAwal.Text = objSearch.strValue2
                    End If

                Else
                    Exit Sub
                End If
                objSearch.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSupplier_Click(sender As Object, e As EventArgs) Handles btnSupplier.Click
        Try
            Cursor = Cursors.WaitCursor

            'Membentuk StrSQL 
            Dim strSQL As String = "select top 50000 Supplier_ID as 'No', Supplier_Name as 'Name', TermPayment as 'Desc', TermJml as 'Desc2'  from Master_Supplier 
order by Supplier_ID "
            'untuk menanmpilkan pencarian
            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Sub
            Else
                Dim objSearch As New SearchBox
                With objSearch
                    .Text = "Search Supplier"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                'saat sudah di tampilkan
                If objSearch.bolPick = True Then
                    txtSupplierID.Text = objSearch.strValue1
                    txtSupplierName.Text = objSearch.strValue2

                Else
                    Exit Sub
                End If
                objSearch.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clears the supplier fields, so an empty supplier string is passed to the procedure on the
    ''' next print.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        txtSupplierID.Text = ""
        txtSupplierName.Text = ""
    End Sub
End Class
