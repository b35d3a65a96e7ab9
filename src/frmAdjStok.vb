Imports System.Data.SqlClient
Imports System.Globalization

''' <summary>
''' Adjustment Stock: corrects the stock of one item at one outlet, up (Tambah) or down (Kurang),
''' with a note. spAdjustment_StokIU numbers the correction, moves the stock as the transfers do
''' (spStok_BarangIU) and keeps it for Send Data (spGET_Adjustment_Stok).
''' </summary>
Public Class frmAdjStok

    ''' <summary>Unit-3 per unit-1 of the picked item (Qty3 = Qty1 * decPembagi).</summary>
    Dim decPembagi As Decimal = 1
    ''' <summary>The picked item's stock at the outlet, in unit 3; a decrease may not exceed it.</summary>
    Dim decStockSaatIni As Decimal = 0

    Private Sub frmAdjStok_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both quantity boxes get the Only_Decimal validation, and their text is read back through
        ' Qty.
        AssignValidation(txtQty1, ValidationType.Only_Decimal)
        AssignValidation(txtQty3, ValidationType.Only_Decimal)

        ' The list starts one month before today and ends today.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        ' The entry panel is reset before the list is loaded, so the form opens ready for a new
        ' correction.
        NewData()
        LoadGrid()

        ' READ may only look at the list.
        If GetAksesUser(gStrLoginID, "frmAdjStok") = "READ" Then
            btnNew.Visible = False
            btnSave.Visible = False
        End If
    End Sub

    Private Sub NewData()
        ' "NEW ID" stays until a save puts the number returned by the procedure here.
        txtNoAdj.Text = "NEW ID"
        txtIDOutlet.Text = ""
        txtNamaOutlet.Text = ""
        txtKetOutlet.Text = ""
        txtKet.Text = ""
        ClearDetail()
    End Sub

    ''' <summary>
    ''' Clears the item and the quantities but keeps the outlet and the note, so after a save
    ''' another item of the same outlet can be corrected at once. Setting decPembagi back to 1 keeps
    ''' the two quantities equal until an item is picked.
    ''' </summary>
    Private Sub ClearDetail()
        txtKdBarang.Text = ""
        txtNamaBarang.Text = ""
        lblStok.Text = ""
        lblSatuan1.Text = ""
        lblSatuan3.Text = ""
        txtQty1.Text = "1.0000"
        txtQty3.Text = "1.0000"
        ' A new line starts as an increase.
        rbTambah.Checked = True
        decPembagi = 1
        decStockSaatIni = 0
    End Sub

    ''' <summary>The corrections of every outlet dated dtFrom..dtTo, newest number last.</summary>
    Private Sub LoadGrid()
        Try
            Dim ObjDbTable As New DataTable
            Using ObjDBCon As New SqlConnection(gObjDbConString)
                ' The test Tanggal < dtTo + 1 day takes in the whole of the last day, whatever the
                ' time on its rows.
                Using objDbCommand As New SqlCommand("select * from vwAdjustmentStok where Tanggal >= @TglFrom and Tanggal < @TglTo", ObjDBCon)
                    ' The dates go as invariant yyyy-MM-dd text, so the user's regional format
                    ' never changes what the server receives.
                    objDbCommand.Parameters.Add("@TglFrom", SqlDbType.VarChar).Value = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                    objDbCommand.Parameters.Add("@TglTo", SqlDbType.VarChar).Value = dtTo.Value.AddDays(1).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                    ObjDBCon.Open()
                    ObjDbTable.Load(objDbCommand.ExecuteReader)
                End Using
            End Using
            DGVGrid.DataSource = ObjDbTable
            ' The list is sorted by the No column in ascending order, so the newest number comes
            ' last.
            DGVGrid.Sort(DGVGrid.Columns("No"), System.ComponentModel.ListSortDirection.Ascending)
            SetupGrid(DGVGrid, "H")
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

    Private Sub btnOutlet_Click(sender As Object, e As EventArgs) Handles btnOutlet.Click
        ' Only active outlets (ActiveYN = 'Y') can be picked.
        Dim frmSearch As SearchBox = SearchBox.Cari("Search Outlet", "select top 50000 Kd_Outlet as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from Master_Outlet " & vbCrLf & _
                                                    " where ActiveYN = 'Y' order by Kd_Outlet")
        ' The stock shown for a picked item belongs to the outlet, so a new outlet clears it.
        If frmSearch IsNot Nothing AndAlso frmSearch.bolPick Then
            txtIDOutlet.Text = frmSearch.strValue1
            txtNamaOutlet.Text = frmSearch.strValue2
            txtKetOutlet.Text = frmSearch.strValue3
            ClearDetail()
        End If
    End Sub

    ''' <summary>Every active item, with its stock at the outlet (spBarangStockAll).</summary>
    Private Sub btnBarang_Click(sender As Object, e As EventArgs) Handles btnBarang.Click
        ' The item list needs the outlet, since spBarangStockAll returns each item's stock at that
        ' outlet.
        If txtIDOutlet.Text = "" Then
            MessageBox.Show("Outlet belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim frmSearch As SearchBox = SearchBox.Cari("Pilih Barang", "exec spBarangStockAll @p0", txtIDOutlet.Text)
        If frmSearch IsNot Nothing AndAlso frmSearch.bolPick Then
            txtKdBarang.Text = frmSearch.strValue1
            txtNamaBarang.Text = frmSearch.strValue2
            ' Columns of the item search: 5 is unit 1, 6 is the stock in unit 3, 7 is unit 3 and 8
            ' is the unit-3-per-unit-1 factor.
            lblSatuan1.Text = frmSearch.strValue5
            decStockSaatIni = frmSearch.decValue6
            lblSatuan3.Text = frmSearch.strValue7
            decPembagi = frmSearch.decValue8
            lblStok.Text = FormatCurrency2(decStockSaatIni) & " " & lblSatuan3.Text
            ' A new item starts at one unit 1, so with decPembagi 12, Qty3 becomes 12.0000.
            txtQty1.Text = "1.0000"
            ChangeQty3()
        End If
    End Sub

    ''' <summary>The box's number in the current culture, as FormatCurrency2 reads it; empty or not a number is 0.</summary>
    Private Function Qty(ByVal box As TextBox) As Decimal
        Return CDec(FormatCurrency2(box.Text))
    End Function

    ''' <summary>Qty3 = Qty1 * decPembagi.</summary>
    Private Sub ChangeQty3()
        ' A factor of 0 from the item list is taken as 1, so Qty3 equals Qty1 and the reverse
        ' division in txtQty3_Leave cannot divide by zero.
        If decPembagi = 0 Then decPembagi = 1
        ' Qty1 2.5 with decPembagi 12 gives Qty3 30.
        txtQty3.Text = FormatCurrency2(Qty(txtQty1) * decPembagi)
    End Sub

    Private Sub txtQty1_Leave(sender As Object, e As EventArgs) Handles txtQty1.Leave
        ChangeQty3()
        ' Qty3 is worked out first, then Qty1 itself is rewritten in the same format.
        txtQty1.Text = FormatCurrency2(Qty(txtQty1))
    End Sub

    Private Sub txtQty3_Leave(sender As Object, e As EventArgs) Handles txtQty3.Leave
        If decPembagi = 0 Then decPembagi = 1
        ' This is the reverse of ChangeQty3: Qty3 30 with decPembagi 12 gives Qty1 2.5.
        txtQty1.Text = FormatCurrency2(Qty(txtQty3) / decPembagi)
        txtQty3.Text = FormatCurrency2(Qty(txtQty3))
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The checks run in order and only the first that fails is reported; nothing is saved
        ' until all of them pass and the user confirms.
        If txtIDOutlet.Text = "" Then
            MessageBox.Show("Outlet belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf txtKdBarang.Text = "" Then
            MessageBox.Show("Item Barang belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Qty(txtQty3) <= 0 Then
            MessageBox.Show("Qty harus diisi lebih dari 0!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtQty1.Focus()
        ElseIf rbKurang.Checked And Qty(txtQty3) > decStockSaatIni Then
            MessageBox.Show("Stock tidak mencukupi!" + vbCrLf + _
                            "Stock Ready : " + decStockSaatIni.ToString + " " + lblSatuan3.Text, _
                            "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtQty3.Focus()
        ElseIf txtKet.Text.Trim = "" Then
            MessageBox.Show("Keterangan harus diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKet.Focus()
        ElseIf MessageBox.Show("Yakin Adjustment Stock akan disimpan...?" + vbCrLf + _
                               "Data tidak akan bisa diubah kembali..!", _
                               "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' ConnectionStandard prepares the shared gObjDbConnection, and the transaction
                ' started on it covers the whole procedure call.
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
                gObjDbTransaction = gObjDbConnection.BeginTransaction()
                Try
                    ' The command is bound to the transaction, so the numbering and the stock move
                    ' made by the procedure commit or roll back together.
                    Using cmd As New SqlCommand("spAdjustment_StokIU", gObjDbConnection, gObjDbTransaction)
                        cmd.CommandType = CommandType.StoredProcedure
                        With cmd.Parameters
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = txtIDOutlet.Text
                            .Add("@Nama_Outlet", SqlDbType.VarChar, 10).Value = txtNamaOutlet.Text
                            .Add("@Date", SqlDbType.DateTime).Value = Date.Now
                            .Add("@Kd_Barang", SqlDbType.VarChar, 11).Value = txtKdBarang.Text
                            .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = txtNamaBarang.Text
                            .Add("@Qty_Barang", SqlDbType.Decimal).Value = Qty(txtQty1)
                            .Add("@Satuan1", SqlDbType.VarChar, 10).Value = lblSatuan1.Text
                            .Add("@Qty_3", SqlDbType.Decimal).Value = Qty(txtQty3)
                            .Add("@Satuan3", SqlDbType.VarChar, 10).Value = lblSatuan3.Text
                            .Add("@Tipe", SqlDbType.VarChar, 10).Value = If(rbKurang.Checked, "KURANG", "TAMBAH")
                            .Add("@Keterangan", SqlDbType.VarChar, 100).Value = txtKet.Text.Trim
                            .Add("@LoginID", SqlDbType.VarChar, 50).Value = gStrLoginID
                        End With
                        ' The first column of the first row the procedure returns is the new
                        ' number. If it returns no row, ToString on Nothing throws and the catch
                        ' below rolls the transaction back.
                        txtNoAdj.Text = cmd.ExecuteScalar().ToString
                    End Using
                    ' The transaction commits only after the number has been read.
                    gObjDbTransaction.Commit()
                Catch
                    ' The error is rolled back and rethrown, so the outer catch shows it and the
                    ' success message is skipped.
                    ConnectionRollback()
                    Throw
                Finally
                    ' The shared connection is closed whether the save commits or fails.
                    gObjDbConnection.Close()
                End Try

                MessageBox.Show("Adjustment Stock Berhasil" + vbCrLf + "No : " + txtNoAdj.Text, "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The list is reloaded so the new correction shows with its number, while the
                ' outlet and note stay for the next one.
                LoadGrid()
                ClearDetail()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' The cursor is restored on success, failure and error alike.
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

End Class
