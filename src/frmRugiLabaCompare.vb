' Lets the user choose a location from a search dialog and a date range, then fills a Crystal
' Reports viewer from the stored procedure spRptRugiLabaKomparasi. Load sets both date pickers to
' today and prepares the viewer. The outlet search writes three text boxes, and printing later
' reads the name box from them. Printing starts a progress box on a second thread, fills a
' DataTable and binds it to the report with parameters for the login name and the period.
Imports CrystalDecisions.ReportSource
Imports System.Threading
Imports Dalnovel.mdlStart
Imports Dalnovel.mdlFungsi
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmRugiLabaCompare

    Private Sub frmRugiLabaCompare_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtFromPerbandingan.Value = DateTime.Now
        dtToPerbandingan.Value = DateTime.Now

        SetupReport(CRV)
        ' Turns off the check that throws when a control is used from a thread other than the one
        ' that created it, because printing starts a second thread.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub dtFromPerbandingan_ValueChanged(sender As Object, e As EventArgs) Handles dtFromPerbandingan.ValueChanged
        ' Any change to the start date copies it into the end date, so the end date must be chosen
        ' after the start date.
        dtToPerbandingan.Value = dtFromPerbandingan.Value
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sSQL As String = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"
            ' A new search dialog opens only when no SearchBox is already open; otherwise the
            ' click does nothing.
            If Not Application.OpenForms().OfType(Of SearchBox)().Any Then
                Dim sb As New SearchBox
                With sb
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(sSQL) : .ShowDialog()
                End With
                ' The boxes change only when a row was picked, and the three values follow the
                ' query's column order.
                If sb.bolPick = True Then
                    txtIDOut.Text = sb.strValue1 : txtNamaOut.Text = sb.strValue2 : txtKetOut.Text = sb.strValue3
                End If
                sb.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim SQLCmd As New SqlCommand
        Dim param As String
        Dim Report As String
        Dim TempTable As DataTable = New DataTable
        Dim objRpt As rptRugiLabaKomparasi
        Dim DtFromStr As String
        Dim DtToStr As String

        Report = "Laporan Rugi Laba"
        param = "spRptRugiLabaKomparasi"
        DtFromStr = dtFromPerbandingan.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        DtToStr = dtToPerbandingan.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

        Try
            btnPrint.Enabled = False
            Dim objThread As New Thread(AddressOf NyalainProgressBOX)
            objThread.Start()

            Me.Cursor = Cursors.WaitCursor
            With SQLCmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = param
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    ' The outlet name, not its code, is sent as the parameter, declared as 10
                    ' characters; after a clear it is empty.
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtNamaOut.Text
                    ' The invariant yyyy-MM-dd string holds no time of day, so each date reaches
                    ' the procedure at midnight.
                    .Add("@DateFrom", SqlDbType.DateTime).Value = DtFromStr
                    .Add("@DateTo", SqlDbType.DateTime).Value = DtToStr
                End With
            End With

            Dim objReader As New SqlDataAdapter(SQLCmd)
            objReader.Fill(TempTable)

            objRpt = New rptRugiLabaKomparasi
            With objRpt
                .SetDataSource(TempTable)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                ' The header shows only the month and year, so any day in March prints as Mar
                ' followed by the year.
                .SetParameterValue("@TglAwal", dtFromPerbandingan.Value.ToString("MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", dtToPerbandingan.Value.ToString("MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture))
            End With
            GantiReport(CRV, objRpt)
            CRV.Refresh()

            Me.Cursor = Cursors.Default

            ' StopMe also runs in Finally, so the progress box closes before the success message
            ' and after any failure.
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & Report, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            btnPrint.Enabled = True
        End Try
    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        ' After clearing, the next print sends an empty outlet parameter.
        txtIDOut.Text = "" : txtNamaOut.Text = "" : txtKetOut.Text = ""
    End Sub

End Class
