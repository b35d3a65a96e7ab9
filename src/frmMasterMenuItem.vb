' Maintains the list of component items that make up a menu. The upper grid lists menus from
' vwItemCat3. Clicking one loads its items into the lower grid through spSplitItem, and the combo
' and search box offer item categories plus active menus to choose from. Adding, replacing and
' deleting items change only the lower grid's bound DataTable in memory. Saving joins the item
' codes with "*" in Menu_No order and sends them, with the menu code and name, to spMenuItemUpdate
' inside a transaction on the shared global connection. A mode string set by the mode routines
' controls which buttons are enabled and how Add and the combo behave.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO.Path

Public Class frmMasterMenuItem
    ''' <summary>
    ''' Current mode: "SHOW DATA", "SHOW DATA ITEM", "UPDATE" or "INSERT". Only "INSERT" changes
    ''' behaviour: Add appends a row instead of replacing the current one, and a combo change
    ''' assigns the next Menu_No.
    ''' </summary>
    Dim strTypeEksekusi As String
    ''' <summary>
    ''' Filled once at load and bound directly to cboMenuItem. The combo handler reads the item code
    ''' by row index from its first table, so the combo index must match the table row index.
    ''' </summary>
    Dim ComboItemDS As DataSet = New DataSet

#Region "LOAD DATA"
    Private Sub frmMasterMenuItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo source is loaded before the grids. LoadGridItem runs while txtKode is still
        ' empty, so the lower grid starts with the "KOSONG" result set and its columns.
        LoadMenuItem()
        LoadGrid()
        LoadGridItem()

        ClearAll()

        ' intCol starts at 0 and follows the loop, so header-click sorting is switched off for
        ' every column of the lower grid.
        Dim intCol As Integer
        For Each c As Object In Me.DGVItem.Columns
            DGVItem.Columns(intCol).SortMode = DataGridViewColumnSortMode.NotSortable
            intCol += 1
        Next

        'Agar Controld didalam thread beda bisa diakses...
        CheckForIllegalCrossThreadCalls = False

        ' Only the save button depends on the access level. An unrecognised level leaves it in its
        ' designer state.
        Dim strLevelAkses As String = GetAksesUser(gStrLoginID, "frmMasterMenuItem")

        Select Case strLevelAkses
            Case "READ"
                btnSaveItemMenu.Visible = False

            Case "NEW"
                btnSaveItemMenu.Visible = True

            Case "EDIT"
                btnSaveItemMenu.Visible = True

            Case "FULL"
                btnSaveItemMenu.Visible = True

            Case "CUSTOM"
                btnSaveItemMenu.Visible = True

            Case Else
                Exit Sub
        End Select
    End Sub
#End Region

#Region "CLEAR DAN MUNCULKAN DATA"
    ''' <summary>
    ''' Membersihkan semua data pada form (Reset)
    ''' </summary>
    Private Sub ClearAll()
        strTypeEksekusi = "SHOW DATA"

        lblMode.Text = "Mode : SHOW ALL"

        'TextBox
        txtKode.Text = ""
        txtNama.Text = ""
        ' The item fields and combo are cleared here, but the lower grid keeps its rows until
        ' LoadGridItem runs again.
        txtMenuNo.Text = ""
        txtKdMenuItem.Text = ""

        'Combo
        cboMenuItem.SelectedValue = DBNull.Value
        cboMenuItem.Enabled = False

        'Button
        btnItem.Enabled = False
        btnNew.Enabled = False
        btnEdit.Enabled = False
        btnAdd.Enabled = False
    End Sub

    ''' <summary>
    ''' MODE SHOW ALL DATA
    ''' </summary>
    Private Sub MunculkanData()
        ' Used after a menu row is picked or after a save. It clears the item fields and leaves
        ' only New enabled.
        strTypeEksekusi = "SHOW DATA"

        lblMode.Text = "Mode : SHOW DATA MENU"

        'TextBox
        txtMenuNo.Text = ""
        txtKdMenuItem.Text = ""

        'Combo
        cboMenuItem.SelectedValue = DBNull.Value
        cboMenuItem.Enabled = False

        'Button
        btnItem.Enabled = False
        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnAdd.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' MODE SHOW ALL DATA
    ''' </summary>
    Private Sub MunculkanDataItem()
        ' Used after an item row is clicked. The item fields keep that row's values, and New or
        ' Edit can follow.
        strTypeEksekusi = "SHOW DATA ITEM"

        lblMode.Text = "Mode : SHOW ITEM MENU"

        'Combo
        cboMenuItem.Enabled = False

        'Button
        btnItem.Enabled = False
        btnNew.Enabled = True
        btnEdit.Enabled = True
        btnAdd.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' MODE EDIT DATA
    ''' </summary>
    Private Sub EditData()
        ' Enables the combo, the picker, Add (which now replaces the current row) and Delete.
        ' btnNew keeps its state.
        strTypeEksekusi = "UPDATE"

        lblMode.Text = "Mode : EDIT ITEM MENU"

        'Combo
        cboMenuItem.Enabled = True

        'Button
        btnItem.Enabled = True
        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = True
    End Sub

    ''' <summary>
    ''' MODE INSERT DATA
    ''' </summary>
    Private Sub KosongkanData()
        ' In INSERT mode, Add appends a new row, and choosing an item numbers it after the
        ' existing rows.
        strTypeEksekusi = "INSERT"

        lblMode.Text = "Mode : NEW DATA ITEM"

        'TextBox
        txtMenuNo.Text = ""
        txtKdMenuItem.Text = ""

        'Combo
        cboMenuItem.SelectedValue = DBNull.Value
        cboMenuItem.Enabled = True

        'Button
        btnItem.Enabled = True
        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnAdd.Enabled = True
        btnDelete.Enabled = False
    End Sub
#End Region

#Region "DATA GRID"
    Private Sub LoadGrid()
        Dim strSQL As String = ""

        Try
            DGVGrid.DataSource = GetListGrid()

            ' Column header texts are used as the field names in the filter expression, and single
            ' quotes are doubled. For example, a search for O'NE gives "Kd_Menu Like '%O''NE%' Or
            ' …".
            If txtSearch.TextLength > 0 Then
                strSQL = String.Format(DGVGrid.Columns("Kd_Menu").HeaderText & " Like '%{0}%' " & vbCrLf &
                                       " Or " & DGVGrid.Columns("Nama_Menu").HeaderText & " Like '%{0}%' " & vbCrLf &
                                       " Or " & DGVGrid.Columns("Kategori").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strSQL, "Kd_Menu")
            End If

            ' These columns are hidden after the data source is set, whether or not a filter was
            ' applied.
            DGVGrid.Columns("Category_Item_Code").Visible = False
            DGVGrid.Columns("ItemKelompok").Visible = False
            DGVGrid.Columns("ItemDetail").Visible = False
            DGVGrid.Columns("PriceReg").Visible = False
            DGVGrid.Columns("PricePrem").Visible = False

            SetupGrid(DGVGrid, "H")

            ' The count reflects the filtered rows when a search is active.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LoadGridItem()
        Try
            ' Replacing the data source discards any unsaved additions or edits in the lower grid.
            DGVItem.DataSource = GetListGridItem()

            DGVItem.Columns("Kd_Menu").Visible = False

            SetupGrid(DGVItem, "D")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' GET DATA MASTER MENU ITEM
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim ListGridDT As DataTable = New DataTable

        Dim CnString As String = gObjDbConString

        ' Opens its own connection rather than using the shared global one.
        Using objDbConn As SqlConnection = New SqlConnection(CnString)
            Using objDbCommand As SqlCommand = New SqlCommand("select * from vwItemCat3", objDbConn)
                objDbConn.Open()

                Dim objDbDataReader As SqlDataReader = objDbCommand.ExecuteReader

                ListGridDT.Load(objDbDataReader)
            End Using
        End Using

        Return ListGridDT
    End Function

    ''' <summary>
    ''' GET DATA MASTER MENU ITEM
    ''' </summary>
    Private Function GetListGridItem() As DataTable
        Dim ListGridDT As DataTable = New DataTable
        Dim CnString As String = gObjDbConString
        Dim strKdMenu As String

        ' An empty menu code is sent as "KOSONG".
        If txtKode.Text = "" Then
            strKdMenu = "KOSONG"
        Else
            strKdMenu = txtKode.Text
        End If

        Using objDbConn As SqlConnection = New SqlConnection(CnString)
            Using objDbCommand As SqlCommand = New SqlCommand("EXEC spSplitItem @KdMenu", objDbConn)
                objDbCommand.Parameters.AddWithValue("@KdMenu", strKdMenu)
                objDbConn.Open()

                Dim objDbDataReader As SqlDataReader = objDbCommand.ExecuteReader

                ListGridDT.Load(objDbDataReader)
            End Using
        End Using

        Return ListGridDT
    End Function

    ''' <summary>
    ''' LOAD DATA MASTER MENU ITEM
    ''' </summary>
    Private Sub LoadMenuItem()
        Try
            ' Prepares the shared global connection that the adapter below uses.
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            ' Item categories and active menus share the Kd_Menu/Nama_Menu columns, so a menu can
            ' include other menus as items.
            Dim strCariList As String = "select Category_Item_Code as 'Kd_Menu',Category_Item_Name as 'Nama_Menu' " & vbCrLf &
                                        " From vwItemCat2 union all Select Kd_Menu,Nama_Menu from Master_Menu where ActiveYN='Y'"
            gObjDbAdapter = New SqlDataAdapter(strCariList, gObjDbConnection)
            gObjDbDataset = New DataSet

            ' The combo is bound to ComboItemDS, not to gObjDbDataset.
            gObjDbAdapter.Fill(ComboItemDS)
            With cboMenuItem
                .DataSource = ComboItemDS.Tables(0)
                .DisplayMember = "Nama_Menu"
                .ValueMember = "Kd_Menu"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The shared connection is closed even when the query fails.
            gObjDbConnection.Close()
        End Try
    End Sub
#End Region

#Region "BUTTON"
    ''' <summary>
    ''' BUTTON BARU...
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        KosongkanData()
    End Sub

    ''' <summary>
    ''' BUTTON EDIT...
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        EditData()
    End Sub
#End Region

#Region "TEXTBOX"
    ''' <summary>
    ''' TXTSEARCH KEY ENTER...
    ''' </summary>
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Search text is entered in upper case, and Enter runs the filter instead of being typed.
        e.KeyChar = Char.ToUpper(e.KeyChar)

        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' TXTSEARCH KEY ENTER...
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' Background colour shows whether a search term is present.
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub
#End Region

#Region "CLICK"
    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    Private Sub ClickGridHeader()
        ' Runs on click and on key release, so moving with the arrow keys also loads the selected
        ' menu.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor

            Dim RowNo As Integer = DGVGrid.CurrentRow.Index

            ' Columns 0 and 1 are taken by position as the menu code and name.
            txtKode.Text = DGVGrid.Item(0, RowNo).Value
            txtNama.Text = DGVGrid.Item(1, RowNo).Value

            MunculkanData()
            ' Reloading the items for the new menu drops unsaved changes made to the previous one.
            LoadGridItem()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DGVItem_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellClick
        Try
            Cursor = Cursors.WaitCursor

            Dim RowNo As Integer = DGVItem.CurrentRow.Index

            ' Columns 1 and 2 are Menu_No and the item code, matching the row layout built in
            ' btnAdd.
            txtMenuNo.Text = DGVItem.Item(1, RowNo).Value
            txtKdMenuItem.Text = DGVItem.Item(2, RowNo).Value

            ' The mode is switched out of INSERT before the combo is set. Otherwise the combo
            ' handler would overwrite txtMenuNo with a new number.
            MunculkanDataItem()

            cboMenuItem.SelectedValue = DGVItem.Item(2, RowNo).Value
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "BUTTON"
    ''' <summary>
    ''' Resets the form and reloads the menu grid using the current search text.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ClearAll()
        btnNew.PerformClick()
        LoadGrid()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            ' An item must be chosen through the combo or the search box first.
            If txtKdMenuItem.Text = "" Then
                MessageBox.Show("Item Menu belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Exit Sub
            End If

            Dim strMenuNo As String = txtMenuNo.Text
            Dim strKdMenu As String = txtKode.Text
            Dim strKdMenuItem As String = txtKdMenuItem.Text
            Dim strNmMenuItem As String = cboMenuItem.Text

            ' The value order matches the lower grid's columns: menu code, Menu_No, item code,
            ' item name.
            Dim row As String() = New String() {strKdMenu, strMenuNo, strKdMenuItem, strNmMenuItem}

            ' Uses late binding on the bound DataTable and DataRowView. When not inserting, the
            ' current row is deleted and re-added at the end with the Menu_No shown in txtMenuNo.
            ' For example, editing Menu-2 of three rows moves it to the bottom, still as Menu-2.
            If strTypeEksekusi = "INSERT" Then
                DGVItem.DataSource.Rows.Add(row)
            Else
                DGVItem.CurrentRow.DataBoundItem.Delete()
                DGVItem.DataSource.Rows.Add(row)
            End If

            'Pemindahan CurosRowIndex...
            DGVItem.CurrentCell = DGVItem.Rows(DGVItem.Rows.Count - 1).Cells(1)
            DGVItem.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow

            EditData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Removes the current row from the bound table only. The database changes on save.
        DGVItem.CurrentRow.DataBoundItem.Delete()
        btnNew.PerformClick()
    End Sub
#End Region

#Region "SELECT"
    Private Sub cboMenuItem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMenuItem.SelectedIndexChanged
        Dim i As Integer = cboMenuItem.SelectedIndex

        ' Index -1 (no selection) is ignored.
        If i >= 0 Then
            If strTypeEksekusi = "INSERT" Then
                ' For example, with three rows in the grid, the new item becomes "Menu-4".
                ' Existing numbers are kept when editing.
                Dim intMenuNo As Integer = DGVItem.Rows.Count + 1

                txtMenuNo.Text = "Menu-" & intMenuNo.ToString
            End If

            ' Reads the code from column 0 (Kd_Menu) of the matching row in the combo's table.
            txtKdMenuItem.Text = ComboItemDS.Tables(0).Rows(i).ItemArray(0).ToString
        End If
    End Sub
#End Region

#Region "SAVE"
    Private Sub btnSaveItemMenu_Click(sender As Object, e As EventArgs) Handles btnSaveItemMenu.Click
        ' At least one item row is required before saving.
        If DGVItem.Rows.Count <= 0 Then
            MessageBox.Show("Item Menu belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()

            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Item Menu akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Cursor = Cursors.WaitCursor

                ' Opens the shared global connection that SaveData uses for its transaction.
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                SaveData()

                MessageBox.Show("Item Menu Berhasil Disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Reloads the saved items from the database and returns to menu mode.
                LoadGridItem()
                MunculkanData()
            End If
        Catch ex1 As SqlException
            MessageBox.Show(ex1.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex2 As Exception
            MessageBox.Show(ex2.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveData()
        Try
            Dim i As Integer
            Dim strItemMenu As String = ""

            DGVItem.Sort(DGVItem.Columns("Menu_No"), System.ComponentModel.ListSortDirection.Ascending)
            ' Ordering by length first and then by text gives numeric order. "Menu-2" (6
            ' characters) comes before "Menu-10" (7), whereas plain text order would put Menu-10
            ' first.
            Dim sortedRows As List(Of DataGridViewRow) = DGVItem.Rows.Cast(Of DataGridViewRow)().OrderBy(Function(r) Convert.ToString(r.Cells("Menu_No").Value).Length).ThenBy(Function(r) Convert.ToString(r.Cells("Menu_No").Value)).ToList()

            ' Joins the item codes from column 2 with "*". For example, items A01 then B02 give
            ' "A01*B02".
            For i = 0 To DGVItem.Rows.Count - 1
                If i = 0 Then
                    strItemMenu = sortedRows(i).Cells(2).Value.ToString
                Else
                    strItemMenu = strItemMenu & "*" & sortedRows(i).Cells(2).Value.ToString
                End If
            Next

            ' The update runs in a transaction on the shared connection opened by the caller.
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spMenuItemUpdate"
                With .Parameters
                    .Clear()
                    ' Parameter sizes limit the code to 7, the name to 50 and the joined item list
                    ' to 500 characters. LoginID is sent as an integer.
                    .Add("@Kd_Menu", SqlDbType.VarChar, 7).Value = txtKode.Text
                    .Add("@Nama_Menu", SqlDbType.VarChar, 50).Value = txtNama.Text
                    .Add("@Menu_Item", SqlDbType.VarChar, 500).Value = strItemMenu
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                End With
                .ExecuteNonQuery()
            End With

            gObjDbTransaction.Commit()
        Catch ex1 As SqlException
            ' Rolls back and rethrows, so the caller shows the error and skips the success
            ' message.
            ConnectionRollback()

            Throw ex1
        Catch ex2 As Exception
            ConnectionRollback()

            Throw ex2
        Finally
            ' The shared connection is always closed, whether the save succeeds or fails.
            gObjDbConnection.Close()
        End Try
    End Sub
#End Region

#Region "LAIN-LAIN"
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim strPath As String

        ' Exports the menu grid's current data source, including any active search filter.
        If DGVGrid.RowCount > 0 Then
            Try
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()

                    strPath = .FileName
                End With

                ' An empty file name, as when the dialog is cancelled, ends the export.
                If strPath = "" Then
                    Exit Try
                End If

                Cursor = Cursors.WaitCursor

                If ExportToExcell(strPath, DGVGrid.DataSource) Then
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

        ' Restores the cursor on every path, including after an exception.
        Cursor = Cursors.Default
    End Sub

    Private Sub btnItem_Click(sender As Object, e As EventArgs) Handles btnItem.Click
        Try
            Cursor = Cursors.WaitCursor

            ' Same union as the combo source, with the columns renamed No, Name and Desc for the
            ' search box.
            Dim strSP As String = "select Category_Item_Code as 'No',Category_Item_Name as 'Name', '' as 'Desc' " & vbCrLf &
                        " From vwItemCat2 union all Select Kd_Menu as 'No',Nama_Menu as 'Name', '' as 'Desc' from Master_Menu where ActiveYN='Y'"

            ' Does nothing if a SearchBox is already open.
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else
                Dim fSearchBox As New SearchBox
                With fSearchBox
                    .Text = "Search Item"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSP)
                    .ShowDialog()
                End With

                ' strValue1 and strValue2 are used as the item code and name from the picked row.
                If fSearchBox.bolPick = True Then
                    ' When the name matches a list entry, the combo selection changes and
                    ' SelectedIndexChanged sets the code from its own table, so the picked code is
                    ' set after it.
                    cboMenuItem.Text = fSearchBox.strValue2
                    txtKdMenuItem.Text = fSearchBox.strValue1
                End If
                ' Disposed only after its picked values have been read.
                fSearchBox.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region
End Class
