' Lets the user pick an outlet and a range of item codes through search dialogs and a date range,
' then builds a petty cash report for them. Picking items keeps the start and end boxes in step: a
' new start clears the end, the end list only offers codes at or above the start, and an end
' picked with no start fills both. Printing checks the dates and the start item, shows a progress
' box on a second thread, and runs the stored procedure into a DataTable. That table and the
' printed-by name and dates go to the report shown in the viewer.
Imports System.Data.SqlClient
Imports System.IO.Compression
Imports System.Threading
Imports System.Globalization
Public Class frmPettyCashOutlet
    Private Sub frmPettyCashOutlet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting the start date fires dtFrom_ValueChanged, which copies it into the end date, so
        ' the end date must be set after this line to end up as today.
        dtFrom.Value = DateAdd("m", -1, Date.Now)

        dtTo.Value = Date.Now
        SetupReport(CRV)
        ' Turns off the check that throws when a control is used from a thread other than the one
        ' that created it; the print handler starts a second thread.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
    End Sub
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Any change to the start date resets the end date to the same day, so the user has to
        ' pick the start before the end.
        dtTo.Value = dtFrom.Value
    End Sub
    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strQuery As String

            strQuery = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"

            ' If a search box is already open, the click does nothing.
            If Application.OpenForms().OfType(Of SearchBox).Any Then

            Else

                Dim frmSearch As SearchBox = New SearchBox

                With frmSearch
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()

                    .BuildGrid(strQuery)
                    .ShowDialog()

                End With


                ' The boxes change only when the user picked a row; closing the dialog without a
                ' pick leaves them as they were.
                If frmSearch.bolPick = True Then
                    txtIDOut.Text = frmSearch.strValue1
                    txtNamaOut.Text = frmSearch.strValue2
                    txtKetOut.Text = frmSearch.strValue3

                End If
                frmSearch.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim cmd As New SqlClient.SqlCommand
        Dim dt As New DataTable
        Dim dta As SqlClient.SqlDataAdapter
        Dim subTitle As String = "Laporan Petty Cash Outlet"
        Dim proc As String
        Dim d1 As String
        Dim d2 As String
        Dim strPelunasan As String = ""


        proc = "spRptPettyCashOutlet"
        d1 = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        d2 = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        ' Both strings are zero-padded year-month-day, so comparing them as text gives date order,
        ' and an end before the start is refused.
        If d1 > d2 Then
            MessageBox.Show("Tgl awal harus sama atau lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' A start item is required, but the outlet box is not checked here.
        If txtKdBarangAwal.Text = "" Then
            MessageBox.Show("Item Barang harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim vbrgNext As String

        ' When no end item is chosen, this text becomes the upper bound, so the range covers the
        ' start code and every code that sorts up to it.
        If txtKdBarangAkhir.Text = "" Then
            vbrgNext = "ZZZZZ"
        Else
            vbrgNext = txtKdBarangAkhir.Text
        End If
        Try
            btnPrint.Enabled = False
            ' The progress box is stopped with StopMe on the success path and again in Finally, so
            ' it also closes after an error.
            Dim aThread As New System.Threading.Thread(AddressOf NyalainProgressBOX)
            aThread.Start()
            Me.Cursor = Cursors.WaitCursor

            With cmd

                .Connection = gObjDbConnection

                .CommandType = CommandType.StoredProcedure

                .CommandText = proc
                ' Allows the procedure up to 480 seconds (eight minutes) before the command times
                ' out.
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtIDOut.Text
                    ' The format above drops the time of day, so both date bounds reach the
                    ' procedure as midnight of the chosen days.
                    .Add("@DateFrom", SqlDbType.DateTime).Value = d1
                    .Add("@DateTo", SqlDbType.DateTime).Value = d2
                    ' Both item code parameters are VarChar of length 7.
                    .Add("@BrgFrom", SqlDbType.VarChar, 7).Value = txtKdBarangAwal.Text
                    .Add("@BrgTo", SqlDbType.VarChar, 7).Value = vbrgNext

                End With

            End With

            dta = New SqlClient.SqlDataAdapter(cmd)

            ' If the connection is closed, Fill opens it for the query and then returns it to its
            ' earlier state.
            dta.Fill(dt)

            Dim oRpt As New rptPettyOut
            With oRpt
                .SetDataSource(dt)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                ' The report dates use the invariant culture, so month names come out as English
                ' abbreviations.
                .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd MMM yyyy", CultureInfo.InvariantCulture))
            End With

            GantiReport(CRV, oRpt)
            CRV.Refresh()
            Me.Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & subTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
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
    Private Sub btnBarangAwal_Click(sender As Object, e As EventArgs) Handles btnBarangAwal.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strQuery As String

            strQuery = "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang"

            If Application.OpenForms().OfType(Of SearchBox).Any Then

            Else

                Dim frmSearch As SearchBox = New SearchBox

                With frmSearch
                    .Text = "Search Barang"
                    .ShowIcon = True
                    .Refresh()

                    .BuildGrid(strQuery)
                    .ShowDialog()

                End With


                If frmSearch.bolPick = True Then
                    txtKdBarangAwal.Text = frmSearch.strValue1
                    txtNamaBarangAwal.Text = frmSearch.strValue2
                    ' Clearing the end item stops an old end code from staying below the newly
                    ' picked start.
                    txtKdBarangAkhir.Text = ""
                    txtNamaBarangAkhir.Text = ""
                End If
                frmSearch.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnBarangAkhir_Click(sender As Object, e As EventArgs) Handles btnBarangAkhir.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strQuery As String

            ' Only codes at or above the start code are listed. Quotes in the start box are
            ' doubled so they cannot end the SQL literal early. An empty start gives >= '', which
            ' lists every item.
            strQuery = "select Kd_Barang as 'No',Nama_Barang as 'Name', Kd_Department as 'Desc'  from master_barang where Kd_Barang >= '" & Replace(txtKdBarangAwal.Text, "'", "''") & "'"

            If Application.OpenForms().OfType(Of SearchBox).Any Then

            Else

                Dim frmSearch As SearchBox = New SearchBox

                With frmSearch
                    .Text = "Search Barang"
                    .ShowIcon = True
                    .Refresh()

                    .BuildGrid(strQuery)
                    .ShowDialog()

                End With


                If frmSearch.bolPick = True Then
                    txtKdBarangAkhir.Text = frmSearch.strValue1
                    txtNamaBarangAkhir.Text = frmSearch.strValue2
                    ' If no start item was chosen, the picked end also becomes the start, which
                    ' gives a range of one item.
                    If txtKdBarangAwal.Text = "" Then
                        txtKdBarangAwal.Text = frmSearch.strValue1
                        txtNamaBarangAwal.Text = frmSearch.strValue2
                    End If
                End If
                frmSearch.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub
End Class
