' Builds a per-outlet report viewer: the user picks an outlet through a search dialog, a date
' range and one of five report kinds, then prints into the CRV viewer. Picking an outlet fills
' three text boxes, and clearing empties them. Printing needs a non-empty outlet ID. The print
' handler calls the spRptDataOutlet stored procedure, loads its rows into a DataTable and binds
' them to the report class that matches the chosen kind. A progress box runs on its own thread
' meanwhile, which is why cross-thread checks are turned off at load.
Imports System.Data.SqlClient
Imports BrotherLib
Imports BrotherLib.FileDirs

Public Class frmDataOutlet
    Private Sub frmDataOutlet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting dtFrom fires dtFrom_ValueChanged, which copies it into dtTo, so dtTo must be set
        ' after this line or it would also start one month back.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now

        rbPenerimaan.Checked = True

        SetupReport(CRV)


        ' Disables the cross-thread check for the whole form so the progress box thread started in
        ' btnPrint_Click can touch controls without raising an exception.
        CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Every change of the start date resets the end date to it, so the range becomes a single
        ' day until the user moves dtTo again.
        dtTo.Value = dtFrom.Value
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim SQL As String = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"
            ' If a SearchBox is already open, no second one is shown; Finally still restores the
            ' cursor.
            If (Application.OpenForms().OfType(Of SearchBox).Any) Then
                Exit Sub
            End If
            Dim FRM As New SearchBox
            With FRM
                .Text = "Search Outlet"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(SQL)
                .ShowDialog()
            End With
            ' The outlet fields change only when the user actually picked a row; cancelling the
            ' dialog leaves the previous outlet in place.
            If FRM.bolPick = True Then
                txtIDOut.Text = FRM.strValue1
                txtNamaOut.Text = FRM.strValue2
                txtKetOut.Text = FRM.strValue3
            End If
            FRM.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim Cmd As New SqlCommand
        Dim Dt As New DataTable
        Dim xSQL As String
        Dim FormCaption As String
        FormCaption = "Laporan Data Outlet"

        Dim vDateFrom As String
        Dim vDateTo As String
        Dim vReport As String = ""

        xSQL = "spRptDataOutlet"

        vDateFrom = dtFrom.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        vDateTo = dtTo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        ' Compares the dates as strings, which is valid because fixed-width, zero-padded
        ' yyyy-MM-dd text sorts in the same order as the dates, for example month "10" after "09".
        If vDateFrom > vDateTo Then
            MessageBox.Show("Tgl awal harus sama atau lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If txtIDOut.Text = "" Then
            MessageBox.Show("Outlet harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Radio buttons in one group allow one choice, so at most one assignment applies; if none
        ' is checked, vReport stays empty and no report branch below matches.
        If rbPenerimaan.Checked = True Then vReport = "Penerimaan"
        If rbTransferOut.Checked = True Then vReport = "TransferOut"
        If rbTransferIn.Checked = True Then vReport = "TransferIn"
        If rbProduksi.Checked = True Then vReport = "Produksi"
        If rbWaste.Checked = True Then vReport = "Waste"

        Try
            btnPrint.Enabled = False
            ' The progress box gets its own thread so it can keep drawing while Adp.Fill blocks
            ' this thread.
            Dim ThreadObj As New System.Threading.Thread(AddressOf NyalainProgressBOX)
            ThreadObj.Start()

            Cursor = Cursors.WaitCursor
            With Cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = xSQL
                ' Allows the procedure up to 480 seconds before the command times out.
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtIDOut.Text
                    ' The date strings are converted to DateTime values with no time of day, so
                    ' both bounds fall at midnight.
                    .Add("@DateFrom", SqlDbType.DateTime).Value = vDateFrom
                    .Add("@DateTo", SqlDbType.DateTime).Value = vDateTo
                    ' The same vReport text selects the data inside the procedure and the report
                    ' class below, so the two must use matching names.
                    .Add("@Report", SqlDbType.VarChar, 20).Value = vReport
                End With
            End With


            Dim Adp As New SqlDataAdapter(Cmd)
            Adp.Fill(Dt)

            If vReport = "Penerimaan" Then
                Dim ObjRpt As New rptDOTerima
                With ObjRpt
                    .SetDataSource(Dt)
                    .SetParameterValue("@PrintedBy", gStrLoginName)
                    ' Uses the invariant culture so the printed month abbreviations do not depend
                    ' on the machine's regional settings.
                    .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End With
                GantiReport(CRV, ObjRpt)
                CRV.Refresh()
            ElseIf vReport = "TransferOut" Then
                Dim ObjRpt As New rptDOTransferOut
                With ObjRpt
                    .SetDataSource(Dt)
                    .SetParameterValue("@PrintedBy", gStrLoginName)
                    .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End With
                GantiReport(CRV, ObjRpt)
                CRV.Refresh()
            ElseIf vReport = "TransferIn" Then
                Dim ObjRpt As New rptDOTransferIn
                With ObjRpt
                    .SetDataSource(Dt)
                    .SetParameterValue("@PrintedBy", gStrLoginName)
                    .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End With
                GantiReport(CRV, ObjRpt)
                CRV.Refresh()
            ElseIf vReport = "Produksi" Then
                Dim ObjRpt As New rptDOProduksi
                With ObjRpt
                    .SetDataSource(Dt)
                    .SetParameterValue("@PrintedBy", gStrLoginName)
                    .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End With
                GantiReport(CRV, ObjRpt)
                CRV.Refresh()
            ElseIf vReport = "Waste" Then
                Dim ObjRpt As New rptDOWaste
                With ObjRpt
                    .SetDataSource(Dt)
                    .SetParameterValue("@PrintedBy", gStrLoginName)
                    .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End With
                GantiReport(CRV, ObjRpt)
                CRV.Refresh()
            Else
            End If

            Cursor = Cursors.Default
            ' StopMe is called here before the success message and again in Finally, so the
            ' progress box also closes when an exception occurs.
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' Shows the full exception text, including the stack, captioned with the report title.
            MessageBox.Show(ex.ToString(), "Error " & FormCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            ' Re-enables printing whether the load succeeded or failed, since the button was
            ' disabled before the thread started.
            btnPrint.Enabled = True
        End Try
    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        ' With the ID empty, btnPrint_Click refuses to run until a new outlet is picked.
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub


End Class
