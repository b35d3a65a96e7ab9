' Builds a ledger report for a date range, a start and end account, and an optional outlet. Each
' lookup button opens a modal SearchBox over a view and copies the picked row into the form's text
' boxes. Print checks the inputs, starts a progress routine on another thread, runs the stored
' procedure spRptBukuBesar into a DataTable, and binds that table to rptBukuBesar. The filled
' report is then shown in the CRV viewer. Picking a start account clears the end account, because
' the end-account lookup is filtered by the start.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class frmBukuBesar
    Private Sub frmBukuBesar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CRV is the same viewer that btnPrint_Click later passes to GantiReport with the filled
        ' report.
        SetupReport(Me.CRV)
        CheckForIllegalCrossThreadCalls = False
    End Sub
    Private Sub dtFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFrom.ValueChanged
        ' Moving the start date resets the end date to the same day, so the range begins as a
        ' single day and passes the Print check until dtTo is set earlier than dtFrom.
        Me.dtTo.Value = Me.dtFrom.Value
    End Sub
    Private Sub btnOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOut.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String

            strSQL = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"

            ' Only one search dialog may be open at a time; a second click returns at once, and
            ' Finally still restores the cursor.
            If Application.OpenForms.OfType(Of SearchBox)().Any Then
                Exit Sub
            Else
                Dim dlg As New SearchBox
                With dlg
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                ' bolPick is tested before copying, so closing the dialog without a pick leaves
                ' the outlet boxes unchanged.
                If dlg.bolPick Then
                    Me.txtIDOut.Text = dlg.strValue1
                    Me.txtNamaOut.Text = dlg.strValue2
                    Me.txtKetOut.Text = dlg.strValue3
                End If
                dlg.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show((ex.Message), "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnACC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnACC1.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String

            strSQL = "select * from vwAccountDetail"

            If Application.OpenForms.OfType(Of SearchBox)().Any Then
                Exit Sub
            Else
                Dim dlg As New SearchBox
                With dlg
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                If dlg.bolPick Then
                    Me.txtIDACC1.Text = dlg.strValue1
                    Me.txtNmACC1.Text = dlg.strValue2
                    ' The old end account is cleared because btnACC2 lists only accounts from the
                    ' start account upward, so a previous end could now fall below the new start.
                    Me.txtIDACC2.Text = ""
                    Me.txtNmACC2.Text = ""
                End If
                dlg.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show((ex.Message), "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnACC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnACC2.Click
        Try
            Cursor = Cursors.WaitCursor
            
            Dim strSQL As String

            ' Limits the end-account list to rows whose No is not below the chosen start account;
            ' quotes in the start ID are doubled so the string literal stays closed.
            strSQL = "select * from vwAccountDetail where No >= '" & Replace(Me.txtIDACC1.Text, "'", "''") & "'"

            If Application.OpenForms.OfType(Of SearchBox)().Any Then
                Exit Sub
            Else
                Dim dlg As New SearchBox
                With dlg
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()  'Menampilkan form
                End With
                If dlg.bolPick Then
                    Me.txtIDACC2.Text = dlg.strValue1
                    Me.txtNmACC2.Text = dlg.strValue2
                    ' With no start account chosen, the picked account fills both boxes and gives
                    ' a one-account range.
                    If Me.txtIDACC1.Text = "" Then
                        Me.txtIDACC1.Text = dlg.strValue1
                        Me.txtNmACC1.Text = dlg.strValue2
                    End If
                End If
                dlg.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show((ex.Message), "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim Sqlcmd As New SqlCommand
        Dim Sqlda As SqlDataAdapter
        Dim dtb As New DataTable
        Dim rptDoc As rptBukuBesar
        Dim strACC2 As String

        Dim strHeader As String = "Laporan Buku Besar"

        ' All checks run before the button is disabled and the progress thread starts, so an early
        ' Exit Sub leaves nothing to undo.
        If Me.dtFrom.Value > Me.dtTo.Value Then
            MessageBox.Show("Periode harus dari tanggal yang lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Me.txtIDACC1.Text = "" Then
            MessageBox.Show("Account Awal harus diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnACC1.Focus()
            Exit Sub
        Else
            If Me.txtIDACC2.Text = "" Then
                ' With no end account chosen, a fixed upper bound is sent so @Kd_Acc2 always has a
                ' value.
                strACC2 = "999.999.999"
            Else
                strACC2 = Me.txtIDACC2.Text
            End If
        End If
        Try
            Me.btnPrint.Enabled = False
            ' The progress routine runs on its own thread so it can show while Fill blocks this
            ' thread; it is stopped through mObjProgbar.StopMe after loading and again in Finally.
            Dim objFormThread As New Threading.Thread(AddressOf mdlExcell.NyalainProgressBOX)
            objFormThread.Start()
            Cursor = Cursors.WaitCursor

            With Sqlcmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spRptBukuBesar"
                ' The timeout is in seconds, so the procedure may run up to 8 minutes before Fill
                ' throws.
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    .Add("@Kd_Acc1", SqlDbType.VarChar, 11).Value = Me.txtIDACC1.Text
                    .Add("@Kd_Acc2", SqlDbType.VarChar, 11).Value = strACC2
                    ' The outlet name, not its ID, is sent as @Outlet; it is empty when no outlet
                    ' was picked or after btnClearOut.
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = Me.txtNamaOut.Text
                    ' Formatting as yyyy-MM-dd drops the time of day from both bounds, so the
                    ' range is taken by calendar day.
                    .Add("@DateFrom", SqlDbType.DateTime).Value = Me.dtFrom.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                    .Add("@DateTo", SqlDbType.DateTime).Value = Me.dtTo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                End With
            End With

            Sqlda = New SqlDataAdapter(Sqlcmd)
            Sqlda.Fill(dtb)
            rptDoc = New rptBukuBesar
            With rptDoc
                .SetDataSource(dtb)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                ' The report shows each date as day, three-letter English month and four-digit
                ' year, whatever the machine culture is.
                .SetParameterValue("@TglAwal", Me.dtFrom.Value.ToString("dd-MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", Me.dtTo.Value.ToString("dd-MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture))
            End With
            GantiReport(Me.CRV, rptDoc)
            Me.CRV.Refresh()
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' ex.ToString shows the full exception with its stack trace, not only the message.
            MessageBox.Show(ex.ToString, "Error " & strHeader, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            ' Re-enabling Print here means a failed query or report load never leaves the button
            ' disabled.
            Me.btnPrint.Enabled = True
        End Try

    End Sub
    Private Sub btnClearOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearOut.Click
        Me.txtIDOut.Text = ""
        Me.txtNamaOut.Text = ""
        Me.txtKetOut.Text = ""
    End Sub
End Class
