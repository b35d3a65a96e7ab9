Imports System.Data.SqlClient

''' <summary>
''' Terima Barang: the receipt of goods (ROG) at head office against an open PO, for the PO's outlet.
''' The PO's lines come with what is still to come; the quantity received is typed into Qty1. Save
''' writes the receipt through the procedures Receive Data uses for an outlet's TerimaROG files
''' (spINS_TerimaROG_Header / _Detail) and posts it (spINS_Detail_TerimaROG), so that Invoice
''' Supplier finds it (spSearchROGforInvoice); Print shows rptTerimaROG.
''' </summary>
Public Class frmTerimaROG

    ''' <summary>
    ''' The quantity box takes digits and one decimal separator. The list starts out covering the
    ''' last month up to today.
    ''' </summary>
    Private Sub frmTerimaROG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AssignValidation(txtQty1, ValidationType.Only_Decimal)
        ' DateAdd clamps to the month's end, so 31 March gives the last day of February.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        NewData()
        LoadGrid()

        ' READ may only look at the list and print.
        If GetAksesUser(gStrLoginID, "frmTerimaROG") = "READ" Then
            ' Only New and Save are hidden; the list, selection and Print stay available.
            btnNew.Visible = False
            btnSave.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Puts the panel in new-receipt mode. The PO, supplier and outlet stay empty until btnPO fills
    ''' them.
    ''' </summary>
    Private Sub NewData()
        txtNoROG.Text = "NEW ID"
        dtTglROG.Value = Date.Now
        dtTglROG.Enabled = True
        txtNoPO.Text = ""
        txtSupplierName.Text = ""
        txtIDOutlet.Text = ""
        txtNamaOutlet.Text = ""
        txtKet.Text = ""
        txtKet.ReadOnly = False
        btnPO.Enabled = True
        ' btnSave must be enabled before LoadItems runs, because LoadItems makes txtQty1 read-only
        ' whenever Save is disabled.
        btnSave.Enabled = True
        btnPrint.Enabled = False
        ' Called with an empty PO number, replacing the lines of any earlier receipt.
        LoadItems("exec spListItemROG @p0", "")
    End Sub

    ''' <summary>The lines into DGVGridChild (values bound to @p0, @p1, ...); txtQty1 types the chosen line's Qty1 of a new receipt.</summary>
    Private Sub LoadItems(ByVal strSQL As String, ByVal ParamArray values() As Object)
        ' The query has to return Qty1 and Qty3 columns. Without them, Columns(...) returns
        ' Nothing, the ReadOnly line throws, the error is shown and the grid keeps its old table.
        Try
            Dim tbl As New DataTable
            Using con As New SqlConnection(gObjDbConString), cmd As New SqlCommand(strSQL, con)
                ' Each value is bound in order as @p0, @p1, ... by AddWithValue, which infers the
                ' SQL type from the .NET type. With no values the loop does nothing.
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                con.Open()
                tbl.Load(cmd.ExecuteReader)
            End Using
            ' Computed result columns load read-only; Qty1 and Qty3 take what is typed.
            tbl.Columns("Qty1").ReadOnly = False
            tbl.Columns("Qty3").ReadOnly = False
            DGVGridChild.DataSource = tbl
            SetupGrid(DGVGridChild, "D")
            ' Pembagi is present only in PO lines from spListItemROG, not in the saved-receipt
            ' query, so it is checked before being hidden.
            If DGVGridChild.Columns.Contains("Pembagi") Then DGVGridChild.Columns("Pembagi").Visible = False
            ' Quantities can be typed only while a new receipt is open.
            txtQty1.ReadOnly = Not btnSave.Enabled
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>The receipts of every outlet dated dtFrom..dtTo.</summary>
    Private Sub LoadGrid()
        ' The date range is half-open. With dtFrom 1 Mar and dtTo 31 Mar, the query takes Tanggal
        ' >= 1 Mar 00:00 and < 1 Apr 00:00, so every time on 31 Mar is included.
        Try
            Dim tbl As New DataTable
            Using con As New SqlConnection(gObjDbConString), cmd As New SqlCommand("select * from vwTerimaROG where Tanggal >= @TglFrom and Tanggal < @TglTo order by `No`", con)
                cmd.Parameters.Add("@TglFrom", SqlDbType.DateTime).Value = dtFrom.Value.Date
                cmd.Parameters.Add("@TglTo", SqlDbType.DateTime).Value = dtTo.Value.Date.AddDays(1)
                con.Open()
                tbl.Load(cmd.ExecuteReader)
            End Using
            DGVGrid.DataSource = tbl
            SetupGrid(DGVGrid, "H")
            ' The group box caption shows the range that was used.
            GroupBox2.Text = Me.Text & " (Data dari " + dtFrom.Value.ToString("dd MMM yyyy") + "  s/d  " + dtTo.Value.ToString("dd MMM yyyy") + ")"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        LoadGrid()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        NewData()
    End Sub

    ''' <summary>A saved receipt: its header and lines, to look at and print.</summary>
    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ' Also called from btnSave_Click with e as Nothing; only CurrentRow is used, so that
        ' works.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        With DGVGrid.CurrentRow
            txtNoROG.Text = .Cells("No").Value
            dtTglROG.Value = .Cells("Tanggal").Value
            txtNoPO.Text = .Cells("No_PO").Value
            txtSupplierName.Text = .Cells("Supplier").Value
            txtIDOutlet.Text = .Cells("Kd_Outlet").Value
            txtNamaOutlet.Text = .Cells("Outlet").Value
            txtKet.Text = .Cells("Keterangan").Value
        End With
        ' Locks the header. btnSave is disabled before LoadItems so that txtQty1 comes out
        ' read-only.
        dtTglROG.Enabled = False
        txtKet.ReadOnly = True
        btnPO.Enabled = False
        btnSave.Enabled = False
        btnPrint.Enabled = True
        ' Lines are matched on both the receipt number and the outlet, ordered by line number.
        LoadItems("select d.No_Urut as `No`, d.Kd_Barang, d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3 from TerimaROG_Detail d " & _
                  "where d.TerimaROG_Num = @p0 and d.Kd_Outlet = @p1 order by d.No_Urut", txtNoROG.Text, txtIDOutlet.Text)
    End Sub

    ''' <summary>The active POs; the pick brings the lines still to be received.</summary>
    Private Sub btnPO_Click(sender As Object, e As EventArgs) Handles btnPO.Click
        ' Lists active POs only. The four picked values are used in order as PO number, supplier,
        ' outlet name and outlet code.
        Dim frmSearch As SearchBox = SearchBox.Cari("Search PO", "select No_PO as 'No', Supplier as 'Name', Outlet as 'Desc', Kd_Outlet from vwPO " & _
                                                    "where Status = 'Active' order by No_PO")
        If frmSearch IsNot Nothing AndAlso frmSearch.bolPick Then
            txtNoPO.Text = frmSearch.strValue1
            txtSupplierName.Text = frmSearch.strValue2
            txtNamaOutlet.Text = frmSearch.strValue3
            txtIDOutlet.Text = frmSearch.strValue4
            ' Replaces the grid with the chosen PO's lines.
            LoadItems("exec spListItemROG @p0", txtNoPO.Text)
        End If
    End Sub

    ''' <summary>The chosen line's Qty1 into txtQty1, to be typed over.</summary>
    Private Sub DGVGridChild_CurrentCellChanged(sender As Object, e As EventArgs) Handles DGVGridChild.CurrentCellChanged
        If DGVGridChild.CurrentRow IsNot Nothing Then
            txtQty1.Text = FormatCurrency2(DGVGridChild.CurrentRow.Cells("Qty1").Value)
            lblSatuan1.Text = DGVGridChild.CurrentRow.Cells("Satuan1").Value
        End If
    End Sub

    ''' <summary>The typed quantity into the chosen line, with its Qty3 (Qty1 * Pembagi).</summary>
    Private Sub txtQty1_Leave(sender As Object, e As EventArgs) Handles txtQty1.Leave
        ' Only writes back while a new receipt is open (Save enabled), so saved receipts stay
        ' unchanged.
        If DGVGridChild.CurrentRow IsNot Nothing AndAlso btnSave.Enabled Then
            Dim row As DataRowView = DGVGridChild.CurrentRow.DataBoundItem
            row("Qty1") = CDec(FormatCurrency2(txtQty1.Text))
            ' Stores Qty3 as Qty1 * Pembagi. For example, 2 typed against a Pembagi of 12 gives a
            ' Qty3 of 24.
            row("Qty3") = row("Qty1") * row("Pembagi")
            ' EndEdit commits the row, so the grid and the Qty1 filter in btnSave_Click see the
            ' new values.
            row.EndEdit()
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only lines with Qty1 above zero are saved; lines left at zero are skipped.
        Dim rows As List(Of DataGridViewRow) = DGVGridChild.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("Qty1").Value > 0).ToList
        If txtNoPO.Text = "" Then
            MessageBox.Show("PO belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf rows.Count = 0 Then
            MessageBox.Show("Qty terima belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf rows.Any(Function(r) r.Cells("Qty3").Value > CDec(r.Cells("Qty3_PO").Value) - CDec(r.Cells("Qty3_ROG").Value)) Then
            MessageBox.Show("Qty terima melebihi sisa PO!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf MessageBox.Show("Yakin Terima Barang akan disimpan...?" + vbCrLf + _
                               "Data tidak akan bisa diubah kembali..!", _
                               "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Dim strKode As String
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
                ' The new number, header, lines and posting all run in one transaction, so either
                ' all of them are stored or none.
                gObjDbTransaction = gObjDbConnection.BeginTransaction()
                Try
                    Using cmd As New SqlCommand("exec spGetNewID_ROG @Tanggal", gObjDbConnection, gObjDbTransaction)
                        cmd.Parameters.Add("@Tanggal", SqlDbType.DateTime).Value = dtTglROG.Value
                        strKode = cmd.ExecuteScalar().ToString
                    End Using
                    Using cmd As New SqlCommand("spINS_TerimaROG_Header", gObjDbConnection, gObjDbTransaction)
                        cmd.CommandType = CommandType.StoredProcedure
                        With cmd.Parameters
                            .Add("@TerimaROG_Num", SqlDbType.VarChar, 16).Value = strKode
                            .Add("@PO_Num", SqlDbType.VarChar, 15).Value = txtNoPO.Text
                            .Add("@Keterangan", SqlDbType.VarChar, 50).Value = txtKet.Text.Trim
                            .Add("@TerimaROG_Date", SqlDbType.DateTime).Value = dtTglROG.Value
                            .Add("@UpdateTime", SqlDbType.DateTime).Value = Date.Now
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = gStrLoginID
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = txtIDOutlet.Text
                        End With
                        cmd.ExecuteNonQuery()
                    End Using
                    For i As Integer = 0 To rows.Count - 1
                        Using cmd As New SqlCommand("spINS_TerimaROG_Detail", gObjDbConnection, gObjDbTransaction)
                            cmd.CommandType = CommandType.StoredProcedure
                            With cmd.Parameters
                                .Add("@TerimaROG_Num", SqlDbType.VarChar, 16).Value = strKode
                                .Add("@No_Urut", SqlDbType.SmallInt).Value = i + 1
                                .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = rows(i).Cells("Kd_Barang").Value
                                .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = rows(i).Cells("Nama_Barang").Value
                                .Add("@Qty1", SqlDbType.Decimal).Value = rows(i).Cells("Qty1").Value
                                .Add("@Satuan1", SqlDbType.VarChar, 10).Value = rows(i).Cells("Satuan1").Value
                                .Add("@Qty3", SqlDbType.Decimal).Value = rows(i).Cells("Qty3").Value
                                .Add("@Satuan3", SqlDbType.VarChar, 10).Value = rows(i).Cells("Satuan3").Value
                                .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = txtIDOutlet.Text
                            End With
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                    ' Runs after every detail row inside the same transaction, so a failure here
                    ' also rolls back the header and lines.
                    Using cmd As New SqlCommand("spINS_Detail_TerimaROG", gObjDbConnection, gObjDbTransaction)
                        cmd.CommandType = CommandType.StoredProcedure
                        cmd.Parameters.Add("@ID_Karyawan", SqlDbType.SmallInt).Value = gStrLoginID
                        cmd.ExecuteNonQuery()
                    End Using
                    gObjDbTransaction.Commit()
                Catch
                    ' Rolls back and rethrows, so the outer Catch shows the error and the success
                    ' message is skipped. Finally closes the connection either way.
                    ConnectionRollback()
                    Throw
                Finally
                    gObjDbConnection.Close()
                End Try

                MessageBox.Show("Terima Barang Berhasil" + vbCrLf + "No : " + strKode, "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloads the list and selects the new receipt so that it is shown. This works
                ' only when its date falls inside dtFrom..dtTo; otherwise the row that is current
                ' after the reload is shown.
                LoadGrid()
                For Each row As DataGridViewRow In DGVGrid.Rows
                    If row.Cells("No").Value = strKode Then DGVGrid.CurrentCell = row.Cells(0)
                Next
                DGVGrid_CellClick(DGVGrid, Nothing)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Print is enabled only after a saved receipt has been shown, so txtNoROG holds a real receipt
    ''' number.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim tbl As New DataTable
            Using con As New SqlConnection(gObjDbConString), cmd As New SqlCommand("spRptTerimaROG", con)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@Terima_Num", SqlDbType.VarChar, 16).Value = txtNoROG.Text
                ' Fill opens and closes the connection itself.
                Call New SqlDataAdapter(cmd).Fill(tbl)
            End Using
            Dim rpt As New rptTerimaROG
            rpt.SetDataSource(tbl)
            rpt.SetParameterValue("@Terima_Num", txtNoROG.Text)
            rpt.SetParameterValue("@PrintedBy", gStrLoginName)
            With New frmPrint
                ' The report window opens as a child of the same MDI parent as this form.
                .MdiParent = Me.ParentForm
                .Text = .Text & " - Report Terima Barang"
                .Label1.Text = "Report Terima Barang"
                .CrystalReportViewer1.ReportSource = rpt
                .CrystalReportViewer1.Refresh()
                .Show()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Terima Barang", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
