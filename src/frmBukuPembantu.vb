' Lets the user choose a balance type, an account range, a date range and, for some types, an
' outlet or sub-journal, then fills a Crystal Reports viewer from the stored procedure
' spRptBukuPembantu. The type combo drives CekTypeSaldo, which clears every selection and enables
' either the outlet lookup, the sub-journal lookup or neither; btnPrint_Click then treats an
' enabled lookup button as a required field. Every lookup follows one pattern: it builds a SQL
' string, opens a modal SearchBox unless one is already open, and copies the picked values into
' read-back text boxes. Printing runs the query on the UI thread after starting NyalainProgressBOX
' on a second thread.
Imports System.Globalization
Imports System.Threading
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmBukuPembantu
    Private Sub frmBukuPembantu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsiComboBox()
        ' Setting index 0 after IsiComboBox selects "HO" and raises SelectedIndexChanged, so
        ' CekTypeSaldo sets the initial button states, with both lookup groups disabled.
        cboTypeSaldo.SelectedIndex = 0

        Call SetupReport(CRV)
        ' This turns off the WinForms check that throws when a control is touched from a thread
        ' other than the one that created it; btnPrint_Click starts a second thread.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Any change to the start date copies it into the end date, so choosing From after To
        ' discards the earlier To choice.
        dtTo.Value = dtFrom.Value
    End Sub

    ''' <summary>
    ''' The item order matters: the Load handler selects index 0, which makes "HO" the default type.
    ''' </summary>
    Private Sub IsiComboBox()
        With Me.cboTypeSaldo
            .Items.Add("HO")
            .Items.Add("KAS")
            .Items.Add("OUTLET")
            .Items.Add("SUPPLIER")
        End With
    End Sub

    Private Sub cboTypeSaldo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTypeSaldo.SelectedIndexChanged
        Call CekTypeSaldo()
    End Sub

    Private Sub Clear()
        txtIDACC1.Text = ""
        txtIDACC2.Text = ""

        txtNmACC1.Text = ""
        txtNmACC2.Text = ""

        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""

        txtIDSub.Text = ""
        txtNamaSub.Text = ""
    End Sub

    ''' <summary>
    ''' Clearing first means that switching type drops any account, outlet or sub-journal picked
    ''' under the previous type, because the account lists are filtered by type. SUPPLIER and KAS
    ''' enable only the sub-journal group, OUTLET enables only the outlet group, and any other text
    ''' enables neither.
    ''' </summary>
    Private Sub CekTypeSaldo()
        Call Clear()

        If cboTypeSaldo.Text = "SUPPLIER" Or cboTypeSaldo.Text = "KAS" Then
            btnOut.Enabled = False
            btnClearOut.Enabled = False
            btnSubJurnal.Enabled = True
            btnClearSub.Enabled = True
        ElseIf cboTypeSaldo.Text = "OUTLET" Then
            btnOut.Enabled = True
            btnClearOut.Enabled = True
            btnSubJurnal.Enabled = False
            btnClearSub.Enabled = False
        Else
            btnOut.Enabled = False
            btnClearOut.Enabled = False
            btnSubJurnal.Enabled = False
            btnClearSub.Enabled = False
        End If
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"

            ' If any SearchBox is already open, Exit Try leaves without opening a second one; the
            ' Finally block still restores the cursor.
            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Try
            Else
                Dim objSearch As New SearchBox
                With objSearch
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                ' Fields are overwritten only when the user actually picked a row; cancelling the
                ' dialog keeps the previous selection. strValue1..3 go to code, name and
                ' description in that order.
                If objSearch.bolPick = True Then
                    txtIDOut.Text = objSearch.strValue1
                    txtNamaOut.Text = objSearch.strValue2
                    txtKetOut.Text = objSearch.strValue3
                End If
                objSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSubJurnal_Click(sender As Object, e As EventArgs) Handles btnSubJurnal.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Single quotes in the type text are doubled, so O'X becomes 'O''X' and cannot end the
            ' string literal early.
            Dim strSQL As String = "exec spAccountSubJurnal '" & Replace(cboTypeSaldo.Text, "'", "''") & "' "

            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Try
            Else
                Dim objSearch As New SearchBox
                With objSearch
                    .Text = "Search Sub Jurnal"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                If objSearch.bolPick = True Then
                    txtIDSub.Text = objSearch.strValue1
                    txtNamaSub.Text = objSearch.strValue2
                End If
                objSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnACC1_Click(sender As Object, e As EventArgs) Handles btnACC1.Click
        Try
            Dim strSQL As String

            ' HO lists every account, while the other types filter vwAccountDetail by Type_saldo.
            If cboTypeSaldo.Text = "HO" Then
                strSQL = "select * from vwAccountDetail "
            Else
                strSQL = "select * from vwAccountDetail where Type_saldo ='" & Replace(cboTypeSaldo.Text, "'", "''") & "' "
            End If

            Cursor = Cursors.WaitCursor

            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Try
            Else
                Dim objSearch As New SearchBox
                With objSearch
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                If objSearch.bolPick = True Then
                    txtIDACC1.Text = objSearch.strValue1
                    txtNmACC1.Text = objSearch.strValue2
                    ' A new start account clears the end account, because the end-account list
                    ' built in btnACC2_Click depends on the start value.
                    txtIDACC2.Text = ""
                    txtNmACC2.Text = ""
                End If
                objSearch.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnACC2_Click(sender As Object, e As EventArgs) Handles btnACC2.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String

            If cboTypeSaldo.Text = "HO" Then
                ' The end-account list is limited to codes that compare at or after the chosen
                ' start code. This is a string comparison, so the range follows text order.
                strSQL = "select * from vwAccountDetail where No >= '" & Replace(txtIDACC1.Text, "'", "''") & "'"
            Else
                strSQL = "select * from vwAccountDetail where Type_saldo ='" & Replace(cboTypeSaldo.Text, "'", "''") & "' And No >= '" & Replace(txtIDACC1.Text, "'", "''") & "'"
            End If

            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Try
            Else
                Dim objSearch As New SearchBox
                With objSearch
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                If objSearch.bolPick = True Then
                    txtIDACC2.Text = objSearch.strValue1
                    txtNmACC2.Text = objSearch.strValue2

                    ' If no start account was chosen, the picked end account also becomes the
                    ' start, giving a one-account range.
                    If txtIDACC1.Text = "" Then
                        txtIDACC1.Text = objSearch.strValue1
                        txtNmACC1.Text = objSearch.strValue2
                    End If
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

        Dim sAcc2, sSPName, sNamaSubJurnal As String
        Dim sTitle As String = "Laporan Buku Pembantu"

        ' The checks are nested. The first one that fails shows its message, and no query runs.
        If dtFrom.Value > dtTo.Value Then
            MessageBox.Show("Periode harus dari tanggal yang lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If txtIDACC1.Text = "" Then
                MessageBox.Show("Account Awal harus diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnACC1.Focus()
            Else
                If txtIDACC2.Text = "" Then
                    ' An empty end account is replaced by a fixed upper-bound code, so the
                    ' procedure always receives two bounds.
                    sAcc2 = "999.999.999"
                Else
                    sAcc2 = txtIDACC2.Text
                End If

                ' Requirement follows the button state set by CekTypeSaldo: an enabled lookup with
                ' an empty ID blocks printing.
                If btnOut.Enabled = True And txtIDOut.Text = "" Then
                    MessageBox.Show("Outlet belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    If btnSubJurnal.Enabled = True And txtIDSub.Text = "" Then
                        MessageBox.Show("Subjurnal belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        ' Every branch calls the same procedure; only the header text differs. For
                        ' OUTLET, ID "OT01", name "Pusat" and description "Mall" give "(OT01 |
                        ' Pusat) Mall". With an empty description, Trim drops the trailing space,
                        ' giving "(OT01 | Pusat)".
                        Select Case cboTypeSaldo.Text
                            Case "SUPPLIER"
                                sSPName = "spRptBukuPembantu"
                                sNamaSubJurnal = Trim(txtNamaSub.Text)
                            Case "OUTLET"
                                sSPName = "spRptBukuPembantu"
                                sNamaSubJurnal = Trim("(" & txtIDOut.Text & " | " & txtNamaOut.Text & ") " & txtKetOut.Text)
                            Case "KAS"
                                sSPName = "spRptBukuPembantu"
                                sNamaSubJurnal = Trim(txtNamaSub.Text)
                            Case Else
                                sSPName = "spRptBukuPembantu"
                                sNamaSubJurnal = ""
                        End Select

                        Try
                            btnPrint.Enabled = False
                            ' The thread is started before the long query. mObjProgbar.StopMe is
                            ' called after success and again in Finally, so it runs twice on the
                            ' success path.
                            Dim oThread As New System.Threading.Thread(AddressOf NyalainProgressBOX)
                            oThread.Start()
                            Cursor = Cursors.WaitCursor

                            With cmd
                                .Connection = gObjDbConnection
                                .CommandType = CommandType.StoredProcedure
                                .CommandText = sSPName
                                ' The timeout is 480 seconds, allowing long report queries before
                                ' SqlCommand throws.
                                .CommandTimeout = 480
                                With .Parameters
                                    .Clear()
                                    .Add("@Kd_Acc1", SqlDbType.VarChar, 11).Value = txtIDACC1.Text
                                    .Add("@Kd_Acc2", SqlDbType.VarChar, 11).Value = sAcc2
                                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = txtNamaOut.Text
                                    .Add("@SubJurnal", SqlDbType.VarChar, 10).Value = txtIDSub.Text
                                    ' Dates are sent as invariant yyyy-MM-dd strings in DateTime
                                    ' parameters, so the time of day is dropped and both bounds
                                    ' are whole days.
                                    .Add("@DateFrom", SqlDbType.DateTime).Value = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                                    .Add("@DateTo", SqlDbType.DateTime).Value = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                                End With
                            End With

                            Dim sqlDA As New SqlDataAdapter(cmd)
                            ' Fill opens the connection if it is closed and returns it to its
                            ' prior state. The result rows land in dt, which becomes the report's
                            ' data source.
                            sqlDA.Fill(dt)

                            Dim report As New rptBukuPembantu
                            With report
                                .SetDataSource(dt)
                                .SetParameterValue("@PrintedBy", gStrLoginName)
                                ' Header dates use the invariant dd-MMM-yyyy format, so month
                                ' abbreviations are English whatever the machine culture.
                                .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture))
                                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture))
                                .SetParameterValue("@NamaSubJurnal", sNamaSubJurnal)
                            End With
                            GantiReport(CRV, report)
                            CRV.Refresh()
                            Cursor = Cursors.Default
                            mObjProgbar.StopMe(gParentForm)

                            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Catch ex As Exception
                            ' ex.ToString includes the stack trace and the exception type, not
                            ' just the message.
                            MessageBox.Show(ex.ToString, "Error " & sTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Finally
                            Cursor = Cursors.Default
                            mObjProgbar.StopMe(gParentForm)
                            ' Print is re-enabled only here, which guarantees it comes back after
                            ' both success and failure.
                            btnPrint.Enabled = True
                        End Try
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing the outlet makes Print refuse again while the outlet button is enabled, until a new
    ''' outlet is picked.
    ''' </summary>
    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub

    ''' <summary>
    ''' Clearing the sub-journal likewise blocks Print for SUPPLIER and KAS until one is re-picked.
    ''' </summary>
    Private Sub btnClearSub_Click(sender As Object, e As EventArgs) Handles btnClearSub.Click
        txtIDSub.Text = ""
        txtNamaSub.Text = ""
    End Sub
End Class
