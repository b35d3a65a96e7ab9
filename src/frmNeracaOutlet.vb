' Lets the user choose an outlet through a search dialog, then builds the outlet balance report up
' to a chosen end date. The print step runs the stored procedure with the outlet name and date,
' fills a DataTable and binds it to a report shown in the viewer. While the query runs, a routine
' started on a separate thread is active, and mObjProgbar.StopMe is called in both the success
' path and Finally.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Globalization

Public Class frmNeracaOutlet

    Private Sub frmNeracaOutlet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtTo.Value = DateTime.Now
        SetupReport(CRV)
        ' Turns off the cross-thread check so that code on the thread started in btnPrint_Click
        ' can touch controls without an exception.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String
            strSQL = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"

            ' If a SearchBox is already open, nothing new opens; Finally still resets the cursor.
            If Application.OpenForms().OfType(Of SearchBox).Any() Then
                Exit Sub
            Else
                Dim objForm As New SearchBox
                With objForm
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                ' The three returned values match the No, Name and Desc columns of the query, in
                ' that order.
                If objForm.bolPick Then
                    txtIDOut.Text = objForm.strValue1
                    txtNamaOut.Text = objForm.strValue2
                    txtKetOut.Text = objForm.strValue3
                End If
                ' ShowDialog does not dispose a modal form, so it is disposed here.
                objForm.Dispose()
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
        Dim strSQL As String
        Dim strJudul As String = "Laporan Neraca Outlet"
        Dim strTglAwal As String
        strSQL = "spRptNeracaOutlet"

        ' With the invariant culture, the date text keeps the same digits and separators whatever
        ' the thread culture is.
        strTglAwal = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        Try
            btnPrint.Enabled = False
            Dim ts As System.Threading.ThreadStart
            ts = AddressOf NyalainProgressBOX
            Dim t As System.Threading.Thread
            t = New System.Threading.Thread(ts)
            t.Start()

            Cursor = Cursors.WaitCursor

            With cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = strSQL
                ' Allows the procedure up to 480 seconds, that is eight minutes.
                .CommandTimeout = 480

                With .Parameters
                    .Clear()
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtNamaOut.Text
                    .Add("@DateTo", SqlDbType.DateTime).Value = strTglAwal
                End With
            End With

            ' If the connection is closed, Fill opens it and closes it again afterwards.
            Dim adapter As New SqlDataAdapter(cmd)
            adapter.Fill(dt)

            Dim rpt As rptNeracaOutlet
            rpt = New rptNeracaOutlet
            With rpt
                .SetDataSource(dt)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                ' With the invariant culture, MMM gives the English month abbreviation.
                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture))
            End With

            GantiReport(CRV, rpt)
            CRV.Refresh()

            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " + strJudul, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            btnPrint.Enabled = True
        End Try
    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub

End Class
