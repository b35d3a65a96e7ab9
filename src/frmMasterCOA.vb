' Maintains chart-of-accounts records: it lists accounts from a view in a grid, fills the edit
' fields from the selected row, and saves inserts or updates through one stored procedure.
' strTypeEksekusi is the shared mode flag. KosongkanData sets it to INSERT, MunculkanData to SHOW
' DATA and EditData to UPDATE, and SaveData passes it to the procedure as the task type. Selecting
' a row also loads two side grids with the account's balances and children; for balance types
' other than HO, the shown balance becomes the sum of the child grid. Button visibility is set
' once at load from the user's access level.
Imports System.Data.SqlClient

Public Class frmMasterCOA

    Dim strTypeEksekusi, strClass, strSubClass As String

    Dim intLevel As Integer


    Private Sub frmMasterCOA_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        AssignValidation(txtSaldo, ValidationType.Only_Decimal)
        AssignValidation(txtKodeCOA, ValidationType.Only_COA)

        ' The combo lists are filled before KosongkanData runs, so the DBNull entry it selects to
        ' clear each combo already exists.
        IsiComboBox()

        LoadGrid()

        KosongkanData()

        CheckForIllegalCrossThreadCalls = False

        ' KosongkanData has just enabled Save, so the EDIT case disables it again until EditData
        ' turns it back on. An access value matching no case leaves the buttons as the designer
        ' set them.
        Select Case GetAksesUser(gStrLoginID, "frmMasterCOA")
            Case "READ"
                btnNew.Visible = False
                btnEdit.Visible = False
                btnSave.Visible = False
            Case "NEW"
                btnNew.Visible = True
                btnEdit.Visible = False
                btnSave.Visible = True
            Case "EDIT"
                btnNew.Visible = False
                btnEdit.Visible = True
                btnSave.Visible = True
                btnSave.Enabled = False

            Case "FULL"
                btnNew.Visible = True
                btnEdit.Visible = True
                btnSave.Visible = True
            Case "CUSTOM"
                btnNew.Visible = True
                btnEdit.Visible = True
                btnSave.Visible = True
        End Select

    End Sub
    Private Sub IsiComboBox()

        With cboTypeCOA
            ' The DBNull entry works as the blank choice, and its ToString is empty. A combo left
            ' on it therefore has empty Text, which the completeness check in btnSave_Click
            ' rejects.
            .Items.Add(System.DBNull.Value)
            .Items.Add("HEADER")
            .Items.Add("DETAIL")
        End With

        With cboCategoryCOA
            .Items.Add(System.DBNull.Value)
            .Items.Add("DEBET")
            .Items.Add("KREDIT")
        End With

        With cboTypeSaldo
            .Items.Add(System.DBNull.Value)
            .Items.Add("HO")
            .Items.Add("KAS")
            .Items.Add("OUTLET")
            .Items.Add("SUPPLIER")
        End With

    End Sub
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"

        ' Read-only view of the selected account: every field is locked and only Edit stays
        ' available.
        txtAccount.ReadOnly = True
        txtKodeCOA.ReadOnly = True
        txtSaldo.ReadOnly = True

        cboTypeCOA.Enabled = False
        cboCategoryCOA.Enabled = False
        cboTypeSaldo.Enabled = False

        btnAcc.Enabled = False
        btnEdit.Enabled = True
        btnSave.Enabled = False

    End Sub
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"

        ' txtKodeCOA stays read-only here because the code identifies the row being updated.
        txtAccount.ReadOnly = False
        txtSaldo.ReadOnly = False

        cboTypeCOA.Enabled = True
        cboCategoryCOA.Enabled = True
        cboTypeSaldo.Enabled = True

        btnAcc.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False

    End Sub
    Private Sub KosongkanData()
        ' Resets the form to insert mode. This runs at load, after each save and from New and
        ' Filter.
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"

        txtAccount.Text = ""
        txtAccount.ReadOnly = False

        txtKodeCOA.Focus()
        txtKodeCOA.Text = ""
        txtKodeCOA.ReadOnly = False

        ' The balance starts at "0" rather than blank, so the completeness check passes and
        ' SaveData's decimal conversion has a number to parse.
        txtSaldo.Text = "0"
        txtSaldo.ReadOnly = False

        txtkdHeader.Text = ""
        txtNmHeader.Text = ""

        cboTypeCOA.SelectedItem = System.DBNull.Value
        cboTypeCOA.Enabled = True

        cboCategoryCOA.SelectedItem = System.DBNull.Value
        cboCategoryCOA.Enabled = True

        cboTypeSaldo.SelectedItem = System.DBNull.Value
        cboTypeSaldo.Enabled = True

        btnAcc.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False

    End Sub

    Private Sub LoadGrid()
        Dim strFilter As String = ""
        Try

            DGVCOA.DataSource = GetListCOA()

            If txtSearch.TextLength > 0 Then
                ' The filter is built from the grid's column header texts, and single quotes in
                ' the search text are doubled to keep the expression valid. For example, O'BRIEN
                ' becomes O''BRIEN.
                strFilter = String.Format(DGVCOA.Columns("KodeAccount").HeaderText + " Like '%{0}%' " + vbCrLf +
                           " Or " + DGVCOA.Columns("NamaAccount").HeaderText + " Like '%{0}%' " + vbCrLf +
                           " Or " + DGVCOA.Columns("NamaHeader").HeaderText + " Like '%{0}%' " + vbCrLf +
                           " Or " + DGVCOA.Columns("KodeHeader").HeaderText + " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVCOA.DataSource = GetGridFilter(DGVCOA, strFilter, "KodeAccount")
            End If
            DGVCOA.Sort(DGVCOA.Columns("KodeAccount"), System.ComponentModel.ListSortDirection.Ascending)
            ' The column is only hidden and keeps its values. ClickGridHeader reads cells by
            ' position (0 code, 1 name, 2 type, 3 category, 5 balance type, 6 balance, 7 and 8
            ' header), so the view's column order must match these indexes.
            DGVCOA.Columns("SaldoAwal").Visible = False

            SetupGrid(DGVCOA, "H")
            lblRow.Text = "( " & DGVCOA.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetListCOA() As DataTable
        Dim dt As New DataTable
        Dim StrConn As String = gObjDbConString

        Using conn As New SqlClient.SqlConnection(StrConn)
            ' The reader is loaded fully into the DataTable inside the Using blocks, so the table
            ' stays usable after the connection is disposed.
            Using cmd As New SqlClient.SqlCommand("select * from vwListCOA", conn)
                Dim dr As SqlDataReader

                conn.Open()
                dr = cmd.ExecuteReader
                dt.Load(dr)
            End Using
        End Using

        ' The result is returned through the function name. Setting dt to Nothing clears only the
        ' local variable, not the returned table.
        GetListCOA = dt
        dt = Nothing

    End Function

    Private Sub LoadGridChild()
        Try

            DGVGridChild.DataSource = GetListChild()

            ' The sort and column hiding run only when the procedure returned rows.
            If DGVGridChild.Rows.Count > 0 Then
                DGVGridChild.Sort(DGVGridChild.Columns("Kode"), System.ComponentModel.ListSortDirection.Ascending)
                DGVGridChild.Columns("SaldoAwal").Visible = False
            End If

            SetupGrid(DGVGridChild, "D")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Function GetListChild() As DataTable
        Dim dt As New DataTable
        Dim StrConn As String = gObjDbConString

        Using conn As New SqlClient.SqlConnection(StrConn)
            Using cmd As New SqlClient.SqlCommand("exec spGetSaldoCOA_Type @KodeCOA, @TypeSaldo", conn)
                Dim dr As SqlDataReader

                ' Both parameters come from the current field values, so the code and balance type
                ' must be filled in before this grid is loaded.
                cmd.Parameters.AddWithValue("@KodeCOA", txtKodeCOA.Text)
                cmd.Parameters.AddWithValue("@TypeSaldo", cboTypeSaldo.Text)
                conn.Open()
                dr = cmd.ExecuteReader
                dt.Load(dr)
            End Using
        End Using

        GetListChild = dt
        dt = Nothing
    End Function

    Private Sub LoadGridSaldo()
        Try

            DGVSaldo.DataSource = GetListSaldo()

            DGVSaldo.Columns("Kd_Acc").Visible = False
            SetupGrid(DGVSaldo, "E")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetListSaldo() As DataTable
        Dim dt As New DataTable
        Dim StrConn As String = gObjDbConString

        Using conn As New SqlClient.SqlConnection(StrConn)
            Using cmd As New SqlClient.SqlCommand("exec spGetSaldoCOA @KodeCOA", conn)
                Dim dr As SqlDataReader

                ' Balances are fetched for whatever code is in txtKodeCOA. After KosongkanData
                ' that code is empty.
                cmd.Parameters.AddWithValue("@KodeCOA", txtKodeCOA.Text)
                conn.Open()
                dr = cmd.ExecuteReader
                dt.Load(dr)
            End Using
        End Using

        GetListSaldo = dt
        dt = Nothing
    End Function
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Enter arrives as character 13, which equals Keys.Enter. It is swallowed and runs the
        ' filter instead.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            ' The background shows whether a search term is present: aquamarine when text is
            ' entered, pink when empty.
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Filtering first resets the form to new-data mode, so any half-edited fields are cleared
        ' and the side grids reload for an empty code.
        btnNew_Click(btnNew, EventArgs.Empty)
        LoadGrid()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        KosongkanData()
        LoadGridSaldo()
        LoadGridChild()
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Insert mode is the default after KosongkanData, so this blocks saving a new account for
        ' users whose access hides the New button.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        Dim strKodeAcc As String
        Dim intCurrentRowIndex As Integer

        If txtKodeCOA.Text = "" Or txtAccount.Text = "" Or txtSaldo.Text = "" Or
           cboTypeCOA.Text = "" Or cboCategoryCOA.Text = "" Or cboTypeSaldo.Text = "" Then

            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKodeCOA.Focus()
            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Cursor = Cursors.WaitCursor
                strKodeAcc = txtKodeCOA.Text

                ' The current row is remembered as a fallback position in case the saved code is
                ' not found after the reload.
                If DGVCOA.Rows.Count = 0 Then
                    intCurrentRowIndex = 0
                Else
                    intCurrentRowIndex = DGVCOA.CurrentRow.Index
                End If

                SaveData()

                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("COA Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Informasi COA Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                LoadGrid()

                ' This puts the form back in insert mode. ClickGridHeader further down switches it
                ' to show mode for the reselected row.
                KosongkanData()

                ' Find the saved code's position in the reloaded grid so the grid reselects it.
                ' Duplicate KodeAccount values would make hash.Add throw. If the code is not
                ' found, the row index captured before the save is reused.
                Dim lastIndex As Integer = DGVCOA.Rows.Count - 1
                ' this is the cache
                Dim hash As New Hashtable(lastIndex + 1)
                ' create cache (in loop)
                For i As Integer = 0 To lastIndex
                    hash.Add(DGVCOA.Rows(i).Cells("KodeAccount").Value, i)
                Next
                ' lookup
                If hash.ContainsKey(strKodeAcc) Then
                    intCurrentRowIndex = CInt(hash(strKodeAcc))
                End If

                ' This guards against a fallback index beyond the reloaded grid. With zero rows,
                ' index 0 is not less than 0, so nothing is selected.
                If intCurrentRowIndex < DGVCOA.Rows.Count Then
                    DGVCOA.CurrentCell = DGVCOA.Rows(intCurrentRowIndex).Cells(0)
                    DGVCOA.Rows(intCurrentRowIndex).Selected = True
                    ClickGridHeader()
                End If

            End If
        Catch ex As SqlException
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub SaveData()
        ' With no header chosen, the account is saved as its own header, using its own code and
        ' name.
        If txtkdHeader.Text = "" Then
            txtkdHeader.Text = txtKodeCOA.Text
            txtNmHeader.Text = txtAccount.Text
        End If

        Try

            ' This call must leave the shared connection open, since BeginTransaction on it
            ' follows immediately.
            Call ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction

                .CommandType = CommandType.StoredProcedure
                .CommandText = "spMasterCOAIU"

                With .Parameters
                    ' gObjDbCommand is a shared object, so parameters left from any earlier use
                    ' are cleared first.
                    .Clear()
                    .Add("@Kd_Acc", SqlDbType.VarChar, 11).Value = txtKodeCOA.Text
                    .Add("@Nama_Acc", SqlDbType.VarChar, 100).Value = txtAccount.Text
                    ' SelectedItem is passed, not Text. The completeness check has already ensured
                    ' a real value rather than the DBNull entry.
                    .Add("@Type_Acc", SqlDbType.VarChar, 20).Value = cboTypeCOA.SelectedItem
                    .Add("@Cat_Acc", SqlDbType.VarChar, 20).Value = cboCategoryCOA.SelectedItem
                    .Add("@Kd_Header", SqlDbType.VarChar, 11).Value = txtkdHeader.Text
                    .Add("@Type_Saldo", SqlDbType.VarChar, 20).Value = cboTypeSaldo.SelectedItem
                    .Add("@Saldo_Awal_Acc", SqlDbType.Decimal).Value = Convert.ToDecimal(txtSaldo.Text)
                    ' The login ID is sent as an Int parameter, so it must hold a numeric string.
                    .Add("@ID_Karyawan", SqlDbType.Int).Value = gStrLoginID
                    ' The mode flag (INSERT or UPDATE) tells the procedure which action to take.
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With

                .ExecuteNonQuery()

            End With

            gObjDbTransaction.Commit()

        Catch ex As SqlException
            ' The transaction is rolled back and the exception rethrown, so btnSave_Click shows
            ' the message and skips its success path.
            ConnectionRollback()
            Throw ex
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            ' The shared connection is closed whether the save committed or failed.
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        EditData()
        ' This runs after EditData has enabled the balance-type combo, so the balance field
        ' becomes editable only when the type is HO.
        CekTypeSaldo()
    End Sub

    Private Sub DGVCOA_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVCOA.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVCOA_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVCOA.KeyUp
        ClickGridHeader()
    End Sub

    Private Sub ClickGridHeader()
        ' Clicks or keys on an empty grid have no current row, so nothing is loaded.
        If DGVCOA.CurrentRow Is Nothing Then Exit Sub
        Dim currentRow As Integer
        Try
            currentRow = DGVCOA.CurrentRow.Index
            txtKodeCOA.Text = DGVCOA.Item(0, currentRow).Value
            txtAccount.Text = DGVCOA.Item(1, currentRow).Value
            txtSaldo.Text = DGVCOA.Item(6, currentRow).Value
            txtkdHeader.Text = DGVCOA.Item(7, currentRow).Value
            txtNmHeader.Text = DGVCOA.Item(8, currentRow).Value

            ' Setting the balance type raises SelectedIndexChanged, which runs CekTypeSaldo.
            ' MunculkanData then locks the field anyway.
            cboTypeCOA.SelectedItem = DGVCOA.Item(2, currentRow).Value
            cboCategoryCOA.SelectedItem = DGVCOA.Item(3, currentRow).Value
            cboTypeSaldo.SelectedItem = DGVCOA.Item(5, currentRow).Value

            MunculkanData()
            ' Both side grids query using the code and balance type just copied from the row.
            LoadGridSaldo()
            LoadGridChild()
            ' For non-HO accounts, the stored balance is replaced by the sum of the child grid. HO
            ' accounts keep their own value.
            If Not cboTypeSaldo.Text = "HO" Then
                HitungTotalSaldo()
            End If

            ' The balance is shown in currency format. txtSaldo_Leave applies the same format
            ' after manual entry.
            txtSaldo.Text = FormatCurrency(txtSaldo.Text)


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub txtAccount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAccount.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSaldo_Leave(sender As Object, e As EventArgs) Handles txtSaldo.Leave
        txtSaldo.Text = FormatCurrency(txtSaldo.Text)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim kFileName As String
        If DGVCOA.RowCount > 0 Then
            Try
                With SaveFileDialog1
                    ' FileName is cleared first so a cancelled dialog leaves it empty, and the
                    ' export is skipped.
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    kFileName = .FileName
                End With
                If kFileName = "" Then
                    Exit Try
                End If

                Cursor = Cursors.WaitCursor
                ' The grid's current DataSource is exported, so an active search filter limits the
                ' rows written.
                If ExportToExcell(kFileName, DGVCOA.DataSource) Then
                    MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Cursor = Cursors.Default

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The cursor is reset again here because the catch path skips the reset inside the Try.
        Cursor = Cursors.Default

    End Sub

    Private Sub btnAcc_Click(sender As Object, e As EventArgs) Handles btnAcc.Click
        Dim Str As String

        Try
            Cursor = Cursors.WaitCursor

            ' Header candidates are accounts below level 5. Their code and name are the first two
            ' columns, which are read back as the picked values.
            Str = "select Kd_Acc as 'No', Nama_Acc as 'Name',Type_saldo as 'Desc'," +
                  "Level_Acc , Type_Acc, Cat_Acc from Master_COA " + vbCrLf +
                  "where Level_Acc < 5"

            ' Only one SearchBox may be open at a time. Exiting here still runs Finally, which
            ' restores the cursor.
            If (System.Windows.Forms.Application.OpenForms.OfType(Of SearchBox).Any) Then
                Exit Sub
            End If

            Dim f As New SearchBox()
            With f
                .Text = "Search Account"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(Str)
                .ShowDialog()
            End With
            ' The header fields change only when a row was actually picked. Closing the box
            ' otherwise leaves them as they were.
            If f.bolPick Then
                txtkdHeader.Text = f.strValue1
                txtNmHeader.Text = f.strValue2
            End If
            f.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboTypeSaldo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTypeSaldo.SelectedIndexChanged
        CekTypeSaldo()


    End Sub
    Private Sub CekTypeSaldo()
        ' The balance is editable only for HO and only while the combo is enabled, that is, in new
        ' or edit mode. Other types take their balance from the child rows.
        If cboTypeSaldo.Text = "HO" Then
            If cboTypeSaldo.Enabled = True Then
                txtSaldo.ReadOnly = False
            Else
                txtSaldo.ReadOnly = True
            End If
        Else
            txtSaldo.ReadOnly = True
        End If

    End Sub
    Private Sub HitungTotalSaldo()
        Dim G_Saldo As Decimal = 0

        For rowIndx As Integer = 0 To DGVGridChild.Rows.Count - 1
            ' Column 3 of each child row is added up. For example, children with 100 and 250 give
            ' a balance of 350.
            G_Saldo += CDec(DGVGridChild.Item(3, rowIndx).Value)
        Next

        txtSaldo.Text = G_Saldo.ToString
    End Sub

End Class
