Imports System.Data.SqlClient
''' <summary>
''' Master Barang: the items (Master_Barang) that every item picker, the stock, recipes, prices and
''' POs read. Satuan 1 is the unit bought and moved, Satuan 3 the unit counted; Pembagi is the number
''' of unit 3 in one unit 1 (Qty3 = Qty1 * Pembagi); HPP the cost of one unit 3, the value of the
''' stock journals; Departemen the item's line of Mapping COA (Kd_Detail). The grid lists the items,
''' the left panel shows one in New, Show or Edit mode; the code is typed once and kept.
''' </summary>
Public Class frmMasterBarang

    Dim strTypeEksekusi As String

    Private Sub frmMasterBarang_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadGrid()
        ' This runs before the access check so that the button settings below override the ones
        ' KosongkanData has just made.
        KosongkanData()
        AssignValidation(txtPembagi, ValidationType.Only_Decimal)
        AssignValidation(txtHPP, ValidationType.Only_Decimal)

        ' Any value other than these three leaves every button as KosongkanData set it.
        Select Case GetAksesUser(gStrLoginID, "frmMasterBarang")
            Case "READ"
                btnNew.Visible = False
                btnEdit.Visible = False
                btnSave.Visible = False
            Case "NEW"
                btnEdit.Visible = False
            Case "EDIT"
                btnNew.Visible = False
                ' With EDIT rights Save starts disabled and is enabled only by EditData. If a
                ' later KosongkanData enables it again in New mode, the guard at the top of
                ' btnSave_Click still stops an insert.
                btnSave.Enabled = False
        End Select
    End Sub

    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"
        SetEnabled(False)
        ' This keeps the loaded code from being changed before Edit. EditData leaves it disabled,
        ' so an update keeps the code it was loaded with.
        txtKode.Enabled = False
        chkStatus.Enabled = False
        btnEdit.Enabled = True
        btnSave.Enabled = False
    End Sub

    ''' <summary>The code stays locked: it is the key the update is sent with.</summary>
    Private Sub EditData()
        ' This is reachable only from Show mode, because btnEdit is enabled only by MunculkanData.
        ' The fields keep the values ClickGridHeader loaded.
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"
        SetEnabled(True)
        chkStatus.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub

    Private Sub KosongkanData()
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"
        ' The department is cleared too. It can be refilled only by the picker or a grid row.
        For Each txt As TextBox In {txtKode, txtNama, txtDept, txtSatuan1, txtSatuan3}
            txt.Text = ""
        Next
        ' Pembagi 1 means one unit 3 per unit 1, so Qty3 equals Qty1 until it is changed.
        txtPembagi.Text = "1"
        txtHPP.Text = "0"
        SetEnabled(True)
        txtKode.Enabled = True
        ' A new item is always saved as active, because the status can be changed only in Edit
        ' mode.
        chkStatus.Checked = True
        chkStatus.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub

    ''' <summary>The fields a user types or picks, besides the code and the status.</summary>
    Private Sub SetEnabled(ByVal bolEnabled As Boolean)
        ' The department is set through its pick button, never by typing, so only btnDept is
        ' toggled and txtDept is not.
        For Each ctl As Control In {txtNama, btnDept, txtSatuan1, txtSatuan3, txtPembagi, txtHPP}
            ctl.Enabled = bolEnabled
        Next
    End Sub

    Private Sub LoadGrid()
        Try
            DGVGrid.DataSource = GetListGrid()

            If txtSearch.TextLength > 0 Then
                ' The filter uses the grid's header texts as column names and doubles single
                ' quotes, so a search for O'NEIL becomes Like '%O''NEIL%' on the code or the name.
                Dim strFilter As String = String.Format(DGVGrid.Columns("Kode").HeaderText & " Like '%{0}%' Or " & DGVGrid.Columns("Nama_Barang").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kode")
            End If

            SetupGrid(DGVGrid, "H")
            ' The count is taken after filtering, so it matches the rows actually shown.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetListGrid() As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(gObjDbConString)
            ' The column order of this view is the order ClickGridHeader reads by position.
            Using cmd As New SqlCommand("select * from vwMasterBarang", con)
                con.Open()
                dt.Load(cmd.ExecuteReader())
            End Using
        End Using
        Return dt
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' In New mode, saving is refused when btnNew is hidden (READ or EDIT rights), even though
        ' KosongkanData enabled Save.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        ' The department is the only field that may be left empty.
        If txtKode.Text = "" Or txtNama.Text = "" Or txtSatuan1.Text = "" Or txtSatuan3.Text = "" Or txtPembagi.Text = "" Or txtHPP.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()
            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Cursor = Cursors.WaitCursor
                ' SaveData rethrows on failure, so the success message and the reset run only
                ' after a commit. On failure the typed values stay in the panel.
                SaveData()

                ' This is still the mode SaveData sent, because KosongkanData resets it only
                ' afterwards.
                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

                LoadGrid()
                KosongkanData()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveData()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction
            ' The connection, command and transaction are shared globals, so the command is
            ' rebound to this connection and transaction each time.
            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spMasterBarangIU"

                With .Parameters
                    ' The shared command may still hold parameters from an earlier call, so they
                    ' are cleared first.
                    .Clear()
                    .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = txtKode.Text
                    .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = txtNama.Text
                    .Add("@Kd_Department", SqlDbType.VarChar, 5).Value = txtDept.Text
                    .Add("@Satuan1", SqlDbType.VarChar, 10).Value = txtSatuan1.Text
                    .Add("@Satuan3", SqlDbType.VarChar, 10).Value = txtSatuan3.Text
                    ' These conversions use the current culture; empty text has already been
                    ' rejected in btnSave_Click.
                    .Add("@Pembagi", SqlDbType.Decimal).Value = Convert.ToDecimal(txtPembagi.Text)
                    .Add("@HPP", SqlDbType.Decimal).Value = Convert.ToDecimal(txtHPP.Text)
                    .Add("@Status", SqlDbType.VarChar, 1).Value = If(chkStatus.Checked, "Y", "N")
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With
                .ExecuteNonQuery()
            End With

            gObjDbTransaction.Commit()
        Catch ex As Exception
            ' The rollback happens before the rethrow, so btnSave_Click can report the error with
            ' nothing committed.
            ConnectionRollback()
            Throw
        Finally
            ' The connection closes on both commit and failure.
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        KosongkanData()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        EditData()
    End Sub

    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Columns by position of vwMasterBarang: 0 code, 1 name, 2 department, 3 Satuan1, 4 Satuan3,
    ''' 5 Pembagi, 6 HPP, 7 status text.
    ''' </summary>
    Private Sub ClickGridHeader()
        ' CurrentRow is Nothing when the grid has no rows.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Dim i As Integer = DGVGrid.CurrentRow.Index
            ' Each cell is assigned straight to Text. A null cell raises an exception, which the
            ' Catch below reports, and the panel then stays partly filled.
            txtKode.Text = DGVGrid.Item(0, i).Value
            txtNama.Text = DGVGrid.Item(1, i).Value
            txtDept.Text = DGVGrid.Item(2, i).Value
            txtSatuan1.Text = DGVGrid.Item(3, i).Value
            txtSatuan3.Text = DGVGrid.Item(4, i).Value
            txtPembagi.Text = DGVGrid.Item(5, i).Value
            txtHPP.Text = DGVGrid.Item(6, i).Value
            ' Only the exact text "Aktif" checks the box; any other status text leaves it
            ' unchecked.
            chkStatus.Checked = (DGVGrid.Item(7, i).Value = "Aktif")
            ' Show mode is set after the fields are filled, locking them against edits until Edit
            ' is pressed.
            MunculkanData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNama.KeyPress, txtKode.KeyPress, txtSatuan1.KeyPress, txtSatuan3.KeyPress
        ' Only typed characters are upper-cased; text pasted into these boxes stays as it is.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Enter arrives as character 13, the same value as Keys.Enter. Handled stops the character
        ' from reaching the box before the filter runs.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        txtSearch.BackColor = If(txtSearch.Text.Length > 0, Color.Aquamarine, Color.Pink)
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' The panel goes back to New mode before the reload, so it does not keep showing an item
        ' the new filter may hide.
        KosongkanData()
        LoadGrid()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount = 0 Then
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With SaveFileDialog1
            .FileName = ""
            .Filter = "Excel|*.xlsx"
            .ShowDialog()
            ' An empty name is a cancelled dialog.
            If .FileName = "" Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' This exports the grid's current DataSource, which is the filtered table when a
            ' search is active.
            If ExportToExcell(.FileName, DGVGrid.DataSource) Then
                MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            Cursor = Cursors.Default
        End With
    End Sub

    ''' <summary>The department is picked from the item lines (BARANG) of Mapping COA.</summary>
    Private Sub btnDept_Click(sender As Object, e As EventArgs) Handles btnDept.Click
        Dim objForm As SearchBox = SearchBox.Cari("Search Departemen", "select Kd_Detail as 'No', Nama_Detail as 'Name', Kd_Dept as 'Desc' " &
                                                  "from MappingCOA_BrgMenu_Detail where Jenis = 'BARANG' order by Kd_Detail")
        ' When the picker is cancelled or returns nothing, the current department is kept.
        If objForm IsNot Nothing AndAlso objForm.bolPick Then
            txtDept.Text = objForm.strValue1
        End If
    End Sub

End Class
