' Edits the ingredient lists of menus. The upper grid lists menus from vwMenuRecipe, and picking
' one puts its code in txtKode and loads that menu's item rows into DGVGridChild through
' spBarangRecipe. The item editor only adds or replaces rows in the child grid's in-memory
' DataTable; btnSaveRecipe_Click then writes the whole grid back in one transaction by deleting
' the menu's detail rows and calling spMasterRecipeIU once per row. The editor buttons depend on
' strTypeEksekusi, which the Munculkan, Kosongkan and EditData methods set, and txtKode is the
' shared menu code read by loading, saving, copying and downloading. Some queries open their own
' SqlConnection, while others use the global gObjDbConnection from ConnectionStandard and close it
' in Finally.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmRecipe
    ''' <summary>
    ''' Holds the editor mode. btnSave_Click only tests for "INSERT", and every other value
    ''' replaces the current row.
    ''' </summary>
    Private strTypeEksekusi As String
    ''' <summary>
    ''' Kept as a field because cboNamaBarang_SelectedIndexChanged reads its rows by combo index;
    ''' LoadNamaBarang fills it and binds its first table to cboNamaBarang.
    ''' </summary>
    Private ComboBarangDS As DataSet = New DataSet

    ''' <summary>
    ''' The menu grid is loaded before the item grid, and both combos are filled before the access
    ''' check, so the lists load whatever the user's rights are.
    ''' </summary>
    Private Sub frmRecipe_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' txtQty is later passed to Convert.ToDecimal in btnSave_Click, so only decimal input is
        ' allowed here.
        AssignValidation(txtQty, ValidationType.Only_Decimal)

        LoadGrid()
        LoadGridItem()
        LoadNamaBarang()
        LoadMenuItem()

        ' col is the column index, starting at the Integer default of 0, because the loop variable
        ' is never used.
        Dim col As Integer

        ' Sorting is turned off on every item column so appended rows stay at the bottom, where
        ' btnSave_Click picks them up.
        For Each i In DGVGridChild.Columns
            DGVGridChild.Columns(col).SortMode = DataGridViewColumnSortMode.NotSortable
            col = col + 1
        Next

        ' This is a Shared property of Control, so the setting applies to every control in the
        ' process, not only to this form.
        CheckForIllegalCrossThreadCalls = False

        ''------------  SECURITY ------------
        Select Case GetAksesUser(gStrLoginID, "frmRecipe")
            Case Is = "READ"
                btnCopyRecipe.Visible = False
                btnSaveRecipe.Visible = False
                btnDownload.Enabled = False

            Case Is = "NEW"
                btnCopyRecipe.Visible = True
                btnSaveRecipe.Visible = True

            Case Is = "EDIT"
                btnCopyRecipe.Visible = True
                btnSaveRecipe.Visible = True

            Case Is = "FULL"
                btnCopyRecipe.Visible = True
                btnSaveRecipe.Visible = True

            Case Is = "CUSTOM"
                btnCopyRecipe.Visible = True
                btnSaveRecipe.Visible = True

            Case Else
                Exit Sub
        End Select
        ''----------- END OF SECURITY --------------
    End Sub

    ''' <summary>
    ''' Resets the header fields and disables both group boxes; btnFilter_Click calls it before
    ''' reloading the grids.
    ''' </summary>
    Private Sub ClearAll()
        lblMode.Text = "Mode : SHOW ALL"
        txtKode.Text = ""
        txtNama.Text = ""
        ' The Integer 0 becomes the text "0", which txtHarga_TextChanged skips without formatting.
        txtHarga.Text = 0
        cboCopyMenu.SelectedValue = DBNull.Value


        grpMenu.Enabled = False
        grpRecipe.Enabled = False
    End Sub

    ''' <summary>
    ''' Editor state after a menu is picked: copying is available, the item fields are cleared and
    ''' locked, and only New is enabled. Save is disabled, so the non-INSERT mode value is never
    ''' reached through btnSave_Click here.
    ''' </summary>
    Private Sub MunculkanDataMenu()
        strTypeEksekusi = "SHOW DATA MENU"

        lblMode.Text = "Mode : SHOW DATA MENU"
        grpMenu.Enabled = True
        grpRecipe.Enabled = True
        cboCopyMenu.Enabled = True
        cboCopyMenu.SelectedValue = DBNull.Value
        btnCopyRecipe.Enabled = True

        txtKdBarang.Text = ""
        cboNamaBarang.SelectedValue = DBNull.Value
        txtQty.Text = "0.0000"
        txtSatuan.Text = ""
        chkDineIn.Checked = False
        chkToGo.Checked = False

        txtKdBarang.Enabled = False
        cboNamaBarang.Enabled = False
        btnBarang.Enabled = False

        txtQty.Enabled = False
        txtSatuan.Enabled = False
        chkDineIn.Enabled = False
        chkToGo.Enabled = False

        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Editor state after a child row is clicked: the fields keep the values DGVGridChild_CellClick
    ''' copied in but stay read-only, and Edit is enabled so EditData can unlock them for that same
    ''' current row.
    ''' </summary>
    Private Sub MunculkanDataItem()
        strTypeEksekusi = "SHOW DATA ITEM"

        lblMode.Text = "Mode : SHOW DATA ITEM"
        cboCopyMenu.Enabled = False
        cboCopyMenu.SelectedValue = DBNull.Value
        btnCopyRecipe.Enabled = False
        grpRecipe.Enabled = True

        txtKdBarang.Enabled = False
        cboNamaBarang.Enabled = False
        btnBarang.Enabled = False

        txtQty.Enabled = False
        txtSatuan.Enabled = False
        chkDineIn.Enabled = False
        chkToGo.Enabled = False

        btnNew.Enabled = True
        btnEdit.Enabled = True
        btnSave.Enabled = False

    End Sub

    ''' <summary>
    ''' UPDATE mode makes btnSave_Click delete the current child row and append the edited one.
    ''' btnSave_Click also calls this after every save, so a second Save replaces the row it just
    ''' appended rather than adding another.
    ''' </summary>
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"

        lblMode.Text = "Mode : EDIT DATA ITEM"

        txtKdBarang.Enabled = False
        cboNamaBarang.Enabled = True
        btnBarang.Enabled = True

        txtQty.Enabled = True
        txtSatuan.Enabled = False
        chkDineIn.Enabled = True
        chkToGo.Enabled = True

        grpMenu.Enabled = True
        cboCopyMenu.Enabled = False
        btnCopyRecipe.Enabled = False

        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = True
    End Sub

    ''' <summary>
    ''' The only method that sets INSERT, the one mode in which btnSave_Click appends without
    ''' deleting. New stays disabled until a save switches the editor to UPDATE through EditData.
    ''' </summary>
    Private Sub KosongkanDataItem()
        strTypeEksekusi = "INSERT"

        lblMode.Text = "Mode : NEW DATA ITEM"
        grpRecipe.Enabled = True
        txtKdBarang.Text = ""
        cboNamaBarang.SelectedValue = DBNull.Value
        txtQty.Text = "0.0000"
        txtSatuan.Text = ""
        chkDineIn.Checked = False
        chkToGo.Checked = False

        txtKdBarang.Enabled = False
        cboNamaBarang.Enabled = True
        btnBarang.Enabled = True

        txtQty.Enabled = True
        txtSatuan.Enabled = False
        chkDineIn.Enabled = True
        chkToGo.Enabled = True

        cboCopyMenu.Enabled = False
        btnCopyRecipe.Enabled = False

        btnNew.Enabled = False
        btnEdit.Enabled = False
        btnSave.Enabled = True

    End Sub

    ''' <summary>
    ''' Always refetches from the database and, when search text is present, narrows the rows with a
    ''' Like filter on code or name through GetGridFilter.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strCriteria As String = ""

        Try
            DGVGrid.DataSource = GetListGrid()
            If txtSearch.TextLength > 0 Then
                ' The header texts of the Kode and Nama_Menu columns are placed in the expression
                ' as field names. Doubling quotes keeps the search text inside the literal: O'NE
                ' becomes Like '%O''NE%'.
                strCriteria = String.Format(DGVGrid.Columns("Kode").HeaderText & " Like '%{0}%' " & vbCrLf & _
                                            " Or " & DGVGrid.Columns("Nama_Menu").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))

                DGVGrid.DataSource = GetGridFilter(DGVGrid, strCriteria, "Kode")
            End If

            GroupBox2.ForeColor = Color.White
            SetupGrid(DGVGrid, "H")

            lblRow.Text = "( " & CStr(DGVGrid.RowCount) & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The child table's columns are read by position elsewhere: 0 to 6 by SaveData and
    ''' DGVGridChild_CellClick, 8 by ClickGridHeader, and the nine values built in btnSave_Click
    ''' follow the same order. Hidden columns stay in the table and are still saved and read.
    ''' </summary>
    Private Sub LoadGridItem()
        Try
            DGVGridChild.DataSource = GetListGridItem()
            DGVGridChild.Columns("Kd_Menu").Visible = False
            DGVGridChild.Columns("Total").Visible = False
            DGVGridChild.Columns("Cost").Visible = False

            SetupGrid(DGVGridChild, "D")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses its own connection in Using blocks; the reader's rows are copied into the DataTable
    ''' before the connection is disposed.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim tblObj As New DataTable
        Dim objDbConnstring As String
        objDbConnstring = gObjDbConString
        Using xcnDB = New SqlConnection(objDbConnstring)
            Using xcmD = New SqlCommand("select * from vwMenuRecipe", xcnDB)
                xcnDB.Open()
                Dim dr As SqlDataReader = xcmD.ExecuteReader
                tblObj.Load(dr)
            End Using
        End Using
        Return tblObj
    End Function

    Private Function GetListGridItem() As DataTable
        Dim tblObj As New DataTable
        Dim objDbConnstring As String
        Dim kd As String
        objDbConnstring = gObjDbConString
        ' An empty code is swapped for the KOSONG placeholder so the procedure always gets a
        ' value. Form load relies on this to bind the child grid before any menu is chosen, which
        ' lets LoadGridItem hide columns by name.
        If txtKode.Text = "" Then kd = "KOSONG" Else kd = txtKode.Text

        Using xcnDB = New SqlConnection(objDbConnstring)
            Using xcmD = New SqlCommand("exec spBarangRecipe @Kd_Menu", xcnDB)
                xcmD.Parameters.AddWithValue("@Kd_Menu", kd)
                xcnDB.Open()
                Dim dr As SqlDataReader = xcmD.ExecuteReader
                tblObj.Load(dr)
            End Using
        End Using
        Return tblObj
    End Function

    ''' <summary>
    ''' The first SELECT returns an all-NULL row, and SQL Server sorts NULLs first in ascending
    ''' order, which puts that row at index 0. A UNION takes its column names from the first SELECT,
    ''' so Satuan3 appears as Satuan, the column cboNamaBarang_SelectedIndexChanged reads at index
    ''' 2.
    ''' </summary>
    Private Sub LoadNamaBarang()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            Dim stSQL As String = "Select  NULL AS 'Kd_Barang', NULL AS 'Nama_Barang', NULL AS 'Satuan' " & _
                            "union all Select distinct Kd_Barang,Nama_Barang,Satuan3 from Master_Barang " & _
                            "where ActiveYN = 'Y' order by Nama_Barang"

            gObjDbAdapter = New SqlDataAdapter(stSQL, gObjDbConnection)
            gObjDbAdapter.Fill(ComboBarangDS)

            With cboNamaBarang
                .DataSource = ComboBarangDS.Tables(0)
                .DisplayMember = "Nama_Barang"
                .ValueMember = "Kd_Barang"
            End With


        Catch exc As Exception
            MessageBox.Show(exc.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills cboCopyMenu with active menus after a leading NULL row; its DataSet is local because
    ''' no other method reads the table.
    ''' </summary>
    Private Sub LoadMenuItem()
        Try
            '============ Buka koneksi database =======================
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            Dim stSQL As String = "select NULL as 'Kd_Menu',NULL as 'Nama_Menu' " & vbCrLf & _
                                  " union all Select Kd_Menu,Nama_Menu From Master_Menu where ActiveYN='Y' "

            gObjDbAdapter = New SqlDataAdapter(stSQL, gObjDbConnection)
            Dim dsDetail As New DataSet()
            gObjDbAdapter.Fill(dsDetail)

            With cboCopyMenu
                .DataSource = dsDetail.Tables(0)
                .DisplayMember = "Nama_Menu"
                .ValueMember = "Kd_Menu"
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies a recipe from the menu chosen in cboCopyMenu to the menu in txtKode. It calls the
    ''' same spMasterRecipeIU as SaveData but passes only the menu code, login and source code.
    ''' </summary>
    Private Sub btnCopyRecipe_Click(sender As System.Object, e As System.EventArgs) Handles btnCopyRecipe.Click
        If cboCopyMenu.Text = "" Then
            MessageBox.Show("Menu Recipe yang akan di Copy belum dipilih!", "Failed Copy", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()

            Exit Sub
        End If

        Try
            '============ Buka koneksi database =======================
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            If MessageBox.Show("Recipe Menu akan dicopy " & vbCrLf & "dari : " & cboCopyMenu.Text & vbCrLf & "ke : " & txtNama.Text & vbCrLf & "Yakin...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Dim flag As Integer = 0

                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spMasterRecipeIU"
                    With .Parameters
                        .Clear()
                        .Add("@Kd_Menu", SqlDbType.VarChar, 7).Value = txtKode.Text
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                        ' SelectedValue is the Kd_Menu of the chosen combo item, so typing a name
                        ' that matches no item gives no source code.
                        .Add("@Kd_Menu_Copy", SqlDbType.VarChar, 10).Value = cboCopyMenu.SelectedValue
                    End With

                    .ExecuteNonQuery()
                End With

                MessageBox.Show("Recipe Berhasil Di Copy", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The child grid is refetched so it shows the copied rows, and the editor goes
                ' back to menu mode.
                LoadGridItem()
                MunculkanDataMenu()

            End If

        Catch exc As SqlException
            ' 2627 is the SQL Server error number for a primary key or unique constraint
            ' violation.
            If exc.Number = 2627 Then
                MessageBox.Show("Data sudah terdaftar" & vbCrLf & "Silahkan Ubah ID Data yang lain!", "Pesan Error", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(exc.Message, "Failed Copy", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Copy", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Refuses an empty child grid and asks for confirmation. Errors rethrown by SaveData after its
    ''' rollback are shown here, and Finally resets the cursor on every path.
    ''' </summary>
    Private Sub btnSaveRecipe_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveRecipe.Click
        If DGVGridChild.Rows.Count <= 0 Then
            MessageBox.Show("Recipe belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()

            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Recipe akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                SaveData()

                MessageBox.Show("Recipe Berhasil Disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Reloading from the database replaces the in-memory table, so yellow highlights
                ' and deleted rows disappear after a save.
                LoadGridItem()
                MunculkanDataMenu()
            End If

        Catch exc As SqlException
            MessageBox.Show(exc.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the menu's whole recipe: all detail rows for txtKode are deleted, then each grid
    ''' row is sent to spMasterRecipeIU, all in one transaction. If any row fails, the rollback
    ''' restores the deleted rows. The delete uses txtKode but each insert takes its menu code from
    ''' the row's cell 0, so every row is expected to carry that same code.
    ''' </summary>
    Private Sub SaveData()
        Try
            '============ Buka koneksi database =======================
            Dim flag As Integer = 0

            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction()

            ' The returned reader is disposed right away because a connection cannot run
            ' gObjDbCommand while a reader is still open on it.
            Using rdrReader = ExecuteReader_Tran("DELETE Master_Recipe_Detail where Kd_Menu = '" & txtKode.Text.Replace("'", "''") & "'")
            End Using

            For i As Integer = 0 To (DGVGridChild.Rows.Count - 1)

                ' Category code from the dine-in and to-go cells: Y/Y gives 3, Y/N gives 1, and
                ' every other pair, N/Y and N/N included, gives 2. And evaluates both sides, so a
                ' null cell throws and triggers the rollback.
                If DGVGridChild.Rows(i).Cells(5).Value.ToString = "Y" And DGVGridChild.Rows(i).Cells(6).Value.ToString = "Y" Then
                    flag = 3
                ElseIf DGVGridChild.Rows(i).Cells(5).Value.ToString = "Y" And DGVGridChild.Rows(i).Cells(6).Value.ToString = "N" Then
                    flag = 1
                Else
                    flag = 2
                End If

                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction

                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spMasterRecipeIU"
                    With .Parameters
                        .Clear()
                        .Add("@Kd_Menu", SqlDbType.VarChar, 7).Value = DGVGridChild.Rows(i).Cells(0).Value.ToString
                        .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = DGVGridChild.Rows(i).Cells(1).Value.ToString
                        .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = DGVGridChild.Rows(i).Cells(2).Value.ToString
                        .Add("@Qty", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(i).Cells(3).Value).ToString
                        .Add("@Satuan", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(i).Cells(4).Value.ToString
                        .Add("@Category", SqlDbType.Int).Value = flag
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    End With

                    .ExecuteNonQuery()
                End With
            Next

            ' The commit is reached only after every row has been sent; both Catch blocks roll
            ' back and rethrow to btnSaveRecipe_Click.
            gObjDbTransaction.Commit()

        Catch ex As SqlException
            ConnectionRollback()
            Throw ex
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            gObjDbConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same spBarangRecipe query and KOSONG placeholder as GetListGridItem but returns the
    ''' table without binding it.
    ''' </summary>
    Private Function InsertItemRecipe() As DataTable
        Dim tblObj As New DataTable
        Dim objDbConnstring As String
        Dim kd As String

        objDbConnstring = gObjDbConString

        If txtKode.Text = "" Then kd = "KOSONG" Else kd = txtKode.Text

        Using xcnDB = New SqlConnection(objDbConnstring)
            Using xcmD = New SqlCommand("exec spBarangRecipe @Kd_Menu", xcnDB)
                xcmD.Parameters.AddWithValue("@Kd_Menu", kd)
                xcnDB.Open()
                Dim dr As SqlDataReader = xcmD.ExecuteReader
                tblObj.Load(dr)
            End Using
        End Using
        Return tblObj
    End Function

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        KosongkanDataItem()
    End Sub

    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        EditData()
    End Sub

    ''' <summary>
    ''' Clicking any cell, like releasing any key below, reloads the selected menu's items from the
    ''' database.
    ''' </summary>
    Private Sub DGVGrid_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' txtKode must be set before LoadGridItem, because GetListGridItem reads it to choose the
    ''' menu. Column 0 holds the menu code and column 1 its name.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim n As Integer = DGVGrid.CurrentRow.Index
            txtKode.Text = DGVGrid.Item(0, n).Value
            txtNama.Text = DGVGrid.Item(1, n).Value

            MunculkanDataMenu()
            LoadGridItem()

            If DGVGridChild.Rows.Count <> 0 Then
                Dim p As Integer = DGVGridChild.CurrentRow.Index
                ' The price comes from column 8 of whichever child row is current after the
                ' reload, and txtHarga_TextChanged formats it.
                txtHarga.Text = DGVGridChild(8, p).Value.ToString
            Else
                txtHarga.Text = "0"
            End If

        Catch exc As Exception
            MessageBox.Show(exc.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the editor. Setting cboNamaBarang.SelectedValue raises
    ''' SelectedIndexChanged, which overwrites the code and unit from the combo table; the unit is
    ''' set from the grid after that, so the grid's value wins.
    ''' </summary>
    Private Sub DGVGridChild_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGridChild.CellClick
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim intCurrentRow As Integer = DGVGridChild.CurrentRow.Index
            Dim gridChild As DataGridView

            gridChild = DGVGridChild
            txtKdBarang.Text = gridChild(1, intCurrentRow).Value
            cboNamaBarang.SelectedValue = gridChild(1, intCurrentRow).Value
            txtQty.Text = gridChild(3, intCurrentRow).Value
            txtSatuan.Text = gridChild(4, intCurrentRow).Value


            Dim strDineInSelected As String = gridChild(5, intCurrentRow).Value
            If strDineInSelected = "Y" Then
                chkDineIn.Checked = True
            Else
                chkDineIn.Checked = False
            End If

            Dim strToGoSelected As String = gridChild(6, intCurrentRow).Value
            If strToGoSelected = "Y" Then
                chkToGo.Checked = True
            Else
                chkToGo.Checked = False
            End If

            MunculkanDataItem()

        Catch exc As Exception
            MessageBox.Show(exc.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtNama_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNama.KeyPress
        ' Upper-cases each typed character before the text box receives it.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' The Enter key arrives as character 13, the same number as Keys.Enter, so pressing Enter
        ' runs the filter and the key is swallowed.
        If (Asc(e.KeyChar) = Keys.Enter) Then
            e.Handled = True

            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Colours the search box by whether it holds text.
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = System.Drawing.Color.Aquamarine
        Else
            txtSearch.BackColor = System.Drawing.Color.Pink
        End If
    End Sub

    ''' <summary>
    ''' ClearAll empties txtKode, so the LoadGridItem that follows fetches the KOSONG placeholder
    ''' set rather than the last menu's items. The New click puts the editor in INSERT mode.
    ''' </summary>
    Private Sub btnFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnFilter.Click
        ClearAll()

        btnNew.PerformClick()

        LoadGrid()
        LoadGridItem()
    End Sub

    ''' <summary>
    ''' Setting Text inside this handler raises it again. The second pass parses the formatted text,
    ''' which Currency style allows with group separators, and produces the same string. Example:
    ''' "12500" becomes 12500, then "12,500" under a culture using commas. The caret is moved to the
    ''' end because rewriting the text resets it.
    ''' </summary>
    Private Sub txtHarga_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtHarga.TextChanged
        If txtHarga.Text = "" Or txtHarga.Text = "0" Then Exit Sub

        Dim Val As Double = Convert.ToDouble(Decimal.Parse(txtHarga.Text, NumberStyles.Currency))
        txtHarga.Text = Val.ToString("###,###.##")
        txtHarga.SelectionStart = txtHarga.Text.Length
    End Sub

    Private Sub cboNamaBarang_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboNamaBarang.SelectedIndexChanged
        Dim cbIndex As Integer = cboNamaBarang.SelectedIndex
        ' SelectedIndex is -1 while nothing is selected, for example during rebinding, and that
        ' index has no table row.
        If cbIndex < 0 Then Exit Sub

        ' Rows of ComboBarangDS.Tables(0) line up with the combo items because that table is the
        ' combo's data source. Index 0 is the NULL row and gives an empty code, which
        ' btnSave_Click rejects.
        txtKdBarang.Text = ComboBarangDS.Tables(0).Rows(cbIndex).ItemArray(0).ToString
        txtSatuan.Text = ComboBarangDS.Tables(0).Rows(cbIndex).ItemArray(2).ToString
    End Sub

    ''' <summary>
    ''' Builds one row in the child table's column order and puts it in the grid only; nothing
    ''' reaches the database until btnSaveRecipe_Click. The last two values are "0".
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If txtKdBarang.Text = "" Or txtQty.Text = "" Then
            MessageBox.Show("Barang belum lengkap!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtQty.Focus()
            Exit Sub
        End If

        Try
            Dim strKodeMenu As String = txtKode.Text
            Dim strKdBarang As String = txtKdBarang.Text
            Dim strNamaBarang As String = cboNamaBarang.Text
            ' A non-numeric quantity throws here, before the grid changes, and the message is
            ' shown.
            Dim strQty As Decimal = Convert.ToDecimal(txtQty.Text)
            Dim strSatuan As String = txtSatuan.Text


            Dim strDineIn As String
            If chkDineIn.Checked = True Then strDineIn = "Y" Else strDineIn = "N"
            Dim strToGo As String
            If chkToGo.Checked = True Then strToGo = "Y" Else strToGo = "N"

            Dim rowSingle() As String = {strKodeMenu, strKdBarang, strNamaBarang, strQty, strSatuan, strDineIn, strToGo, "0", "0"}
            If strTypeEksekusi = "INSERT" Then
                ' DataSource is typed Object, so Rows.Add is resolved at run time on the bound
                ' DataTable, and the strings fill the columns in order.
                DGVGridChild.DataSource.Rows.Add(rowSingle)
            Else
                ' In every mode other than INSERT, the DataRow behind the current grid row is
                ' deleted and the edited values are appended, so an edited item moves to the
                ' bottom of the grid.
                DGVGridChild.CurrentRow.DataBoundItem.Delete()
                DGVGridChild.DataSource.Rows.Add(rowSingle)
            End If

            ' The appended row becomes current and turns yellow, which marks it as not yet saved;
            ' EditData then keeps the editor on this row in UPDATE mode.
            DGVGridChild.CurrentCell = DGVGridChild.Rows(DGVGridChild.Rows.Count - 1).Cells(1)
            DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow

            EditData()

        Catch exc As Exception
            MessageBox.Show(exc.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the menu grid's bound table, filtered or not, to an .xlsx file through
    ''' ExportToExcell.
    ''' </summary>
    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount <= 0 Then
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Try

                Dim strLokasi As String
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strLokasi = .FileName
                End With

                ' A cancelled dialog leaves FileName empty. Exit Try jumps past End Try, and the
                ' cursor reset after End If covers this path and the error path.
                If strLokasi = "" Then Exit Try

                Me.Cursor = Cursors.WaitCursor

                If ExportToExcell(strLokasi, DGVGrid.DataSource) Then
                    MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                Me.Cursor = Cursors.Default
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Exports rows from vwMenuRecipe_Detail through SQL_GetData and ExportToExcellbyQuery. The
    ''' cursor reset after End Try covers the cancel and error exits.
    ''' </summary>
    Private Sub btnDownload_Click(sender As System.Object, e As System.EventArgs) Handles btnDownload.Click
        Dim strFileName As String
        Dim rs As DataTable = New DataTable

        Try
            Dim strSQL As String


            ' Yes exports the detail rows of the menu in txtKode, No exports every recipe.
            Dim dlgPilih As System.Windows.Forms.DialogResult = MessageBox.Show("Download Data " & vbCrLf & "YES  --> Recipe yang tampil..." & vbCrLf & "NO  --> Semua Recipe..." & vbCrLf & "Silahkan dipilih!", "Konfirmasi", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If dlgPilih = System.Windows.Forms.DialogResult.Cancel Then
                Exit Try
            ElseIf dlgPilih = System.Windows.Forms.DialogResult.No Then
                strSQL = "select * from vwMenuRecipe_Detail "
            Else
                ' With no menu selected, txtKode is empty and this queries kd_menu = ''. Doubled
                ' quotes keep a quote in the code inside the literal.
                strSQL = "select * from vwMenuRecipe_Detail where kd_menu='" & txtKode.Text.Replace("'", "''") & "' "
            End If

            With SaveFileDialog1
                .FileName = ""
                .Filter = "Excel|*.xlsx"
                .ShowDialog()
                strFileName = .FileName
            End With

            If strFileName = "" Then Exit Try

            Me.Cursor = Cursors.WaitCursor

            rs = SQL_GetData(gObjDbConString, strSQL)

            If ExportToExcellbyQuery(strFileName, rs) Then
                MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens a modal SearchBox of active items. The aliases No, Name and Desc come back as
    ''' strValue1, strValue2 and strValue3, which are used as the item code, name and unit.
    ''' </summary>
    Private Sub btnBarang_Click(sender As System.Object, e As System.EventArgs) Handles btnBarang.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim strSQL As String = "select top 50000 Kd_Barang as 'No', Nama_Barang as 'Name', Satuan3 as 'Desc' from Master_Barang " & vbCrLf & _
                                   "where ActiveYN='Y' order by Nama_Barang"

            Dim bolFound As Boolean
            ' Returns early when a SearchBox is already open; Exit Try still runs Finally, which
            ' restores the cursor.
            bolFound = Application.OpenForms().OfType(Of SearchBox).Any

            If bolFound = True Then Exit Try

            Dim frmSearchBox As New SearchBox

            With frmSearchBox
                .Text = "Search Barang"
                .ShowIcon = True
                .Refresh()

                .BuildGrid(strSQL)

                .ShowDialog()
            End With


            If frmSearchBox.bolPick Then
                ' Setting the text can raise SelectedIndexChanged, which reloads the code and unit
                ' from the combo table, so the code and unit are set after it.
                cboNamaBarang.Text = frmSearchBox.strValue2
                txtKdBarang.Text = frmSearchBox.strValue1
                txtSatuan.Text = frmSearchBox.strValue3
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its values are read.
            frmSearchBox.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same SearchBox pattern for active menus, with an empty Desc column.
    ''' </summary>
    Private Sub btnSearchRecipe_Click(sender As Object, e As EventArgs) Handles btnSearchRecipe.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim strSQL As String = "Select Kd_Menu  as 'No',Nama_Menu as 'Name', '' as 'Desc' " & _
               " From Master_Menu where ActiveYN='Y' "

            Dim bolFound As Boolean
            bolFound = Application.OpenForms().OfType(Of SearchBox).Any

            If bolFound = True Then Exit Try

            Dim frmSearchBox As New SearchBox

            With frmSearchBox
                .Text = "Search Recipe"
                .ShowIcon = True
                .Refresh()

                .BuildGrid(strSQL)

                .ShowDialog()
            End With


            If frmSearchBox.bolPick Then
                ' Setting the text selects the combo item with that display name, and
                ' btnCopyRecipe_Click takes its SelectedValue as the source menu code.
                cboCopyMenu.Text = frmSearchBox.strValue2
            End If
            frmSearchBox.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


End Class
