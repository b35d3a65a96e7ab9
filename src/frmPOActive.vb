' Reports active purchase orders filtered by a date range, a status and an outlet and/or supplier,
' and shows the result in the CRV report viewer. The outlet and supplier lookups open a modal
' SearchBox and copy the picked values into the text boxes that the print handler later reads as
' stored-procedure parameters. Printing validates the inputs, starts a progress box on another
' thread and fills a DataTable from spPOActive over the shared gObjDbConnection. It then binds
' that table to rptPOActive with display parameters and swaps the report into the viewer. The
' clear buttons empty those boxes, so that criterion is sent as an empty string.
Imports System.Data.SqlClient
Public Class frmPOActive

    Private Sub frmPOActive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' dtFrom is set before dtTo on purpose, because changing dtFrom copies its value into
        ' dtTo; in the reverse order the month-long default range would collapse to a single day.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        cboStatus.SelectedIndex = 0

        SetupReport(CRV)

        ' This is a shared static setting, so it turns off the cross-thread control check for the
        ' whole application, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Every new start date resets the end date to that same day, so the user must pick the end
        ' date after the start date.
        dtTo.Value = dtFrom.Value
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim sSQL As String = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' " &
                              "from vwoutlet"

            ' Only one SearchBox may be open at a time; leaving here still runs Finally, which
            ' restores the cursor.
            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Sub
            End If
            Dim ObjTmp As New SearchBox
            With ObjTmp
                .Text = "Search Outlet"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(sSQL)
                .ShowDialog()
            End With
            ' If the dialog closes without a pick, the previously chosen outlet stays in place.
            If ObjTmp.bolPick Then
                txtIDOut.Text = ObjTmp.strValue1
                txtNamaOut.Text = ObjTmp.strValue2
                txtKetOut.Text = ObjTmp.strValue3
            End If
            ObjTmp.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        '---
        Dim cmd As New SqlCommand
        Dim strReportFile As String
        Dim rptDocument As rptPOActive
        Dim strTitle As String
        Dim strTglAwal As String
        Dim strTglAkhir As String
        Dim strStatusFlag As String

        '---
        Dim adapter As SqlDataAdapter
        Dim ds As New DataTable
        '---

        strTitle = "Laporan PO Active"
        strReportFile = "spPOActive"
        '---

        strTglAwal = dtFrom.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        strTglAkhir = dtTo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        strStatusFlag = cboStatus.Text

        ' A plain string comparison is enough here because fixed-width, zero-padded year-month-day
        ' text sorts in the same order as the dates themselves.
        If strTglAwal > strTglAkhir Then
            MessageBox.Show("Tgl awal harus sama atau lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' At least one of outlet or supplier is required; the other one goes to the procedure as
        ' an empty string.
        If txtIDOut.Text = "" And txtIDSup.Text = "" Then
            MessageBox.Show("Outlet atau Supplier harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            btnPrint.Enabled = False
            Dim objThread = New Threading.Thread(AddressOf NyalainProgressBOX)
            objThread.Start()

            Me.Cursor = Cursors.WaitCursor

            With cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = strReportFile
                ' The timeout is in seconds, so 480 gives eight minutes.
                .CommandTimeout = 480 '8Menit
                With .Parameters
                    .Clear()
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtIDOut.Text
                    .Add("@SupID", SqlDbType.VarChar, 10).Value = txtIDSup.Text
                    ' Only the date part is sent, so both bounds carry no time of day.
                    .Add("@DateFrom", SqlDbType.DateTime).Value = strTglAwal
                    .Add("@DateTo", SqlDbType.DateTime).Value = strTglAkhir
                    .Add("@Status", SqlDbType.VarChar, 10).Value = strStatusFlag
                End With
            End With

            adapter = New SqlDataAdapter(cmd)
            adapter.Fill(ds)
            rptDocument = New rptPOActive
            With rptDocument
                .SetDataSource(ds)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                ' These dates are formatted for display only and are separate from the yyyy-MM-dd
                ' values sent to the query.
                .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
                .SetParameterValue("@StatusFinish", strStatusFlag)
            End With

            GantiReport(CRV, rptDocument)
            CRV.Refresh()

            Me.Cursor = Cursors.Default
            ' Stopping the progress box here closes it before the success message appears; Finally
            ' stops it again so the error path is covered too.
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & strTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            btnPrint.Enabled = True
        End Try
    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub

    Private Sub btnSupplier_Click(sender As Object, e As EventArgs) Handles btnSupplier.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The query returns at most 50000 suppliers, ordered by ID; only the first two picked
            ' values are copied back.
            Dim sSQL As String = "select top 50000 Supplier_ID as 'No', Supplier_Name as 'Name', TermPayment as 'Desc', TermJml as 'Desc2'  " &
                                "from Master_Supplier " & vbCrLf & _
                                "order by Supplier_ID "

            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Sub
            End If
            Dim ObjTmp As New SearchBox
            With ObjTmp
                .Text = "Search Supplier"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(sSQL)
                .ShowDialog()
            End With
            If ObjTmp.bolPick Then
                txtIDSup.Text = ObjTmp.strValue1
                txtNamaSup.Text = ObjTmp.strValue2
            End If
            ObjTmp.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClearSup_Click(sender As Object, e As EventArgs) Handles btnClearSup.Click
        ' Empty text is what the print check treats as "no supplier selected".
        txtIDSup.Text = ""
        txtNamaSup.Text = ""
    End Sub
End Class
