' Maintains menu items in a Windows Forms screen: it lists the vwMasterMenu view in a grid, shows
' the selected row in editable fields, and saves new or changed items through the spMasterMenuIU
' stored procedure. The form moves between three modes held in strTypeEksekusi: KosongkanData
' starts a new item, ClickGridHeader fills the fields from the grid and calls MunculkanData to
' lock them, and EditData unlocks them. btnSave_Click validates the fields, calls SaveData inside
' a transaction, reloads the grid and moves the selection back to the saved code. The department,
' category and discount combos are filled from lookup tables before the grid so that grid rows can
' be shown through their value members.
Imports System.Data.SqlClient
Public Class frmMasterMenu
    Dim strTypeEksekusi As String  ''' <<<<-------( INSERT / UPDATE / SHOW DATA )   .....!!!!!

    ''' <summary>
    ''' The three combos are bound before LoadGrid and KosongkanData, because KosongkanData and
    ''' ClickGridHeader select combo items by SelectedValue, which needs DataSource and ValueMember
    ''' already set.
    ''' </summary>
    Private Sub frmMasterMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AssignValidation(txtPremium, ValidationType.Only_Decimal)
        AssignValidation(txtRegular, ValidationType.Only_Decimal)

        LoadKategori()
        LoadDept()
        LoadDiscount()
        LoadGrid()
        KosongkanData()
        Form.CheckForIllegalCrossThreadCalls = False

        ' Button visibility follows the access level returned for this login and form; any other
        ' value leaves the buttons as designed. The form still starts in insert mode, so
        ' btnSave_Click also checks btnNew.Visible.
        Select Case GetAksesUser(gStrLoginID, "frmMasterMenu")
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
    ''' <summary>
    ''' Read-only mode, entered after a grid row is shown; only Edit stays enabled, so a record must
    ''' be switched to edit before Save works.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"
        txtKode.Enabled = False
        txtNama.Enabled = False
        txtPremium.Enabled = False
        txtRegular.Enabled = False
        cboDept.Enabled = False
        cboKategori.Enabled = False
        cboDisc.Enabled = False
        chkStatus.Enabled = False
        btnEdit.Enabled = True
        btnSave.Enabled = False
    End Sub

    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"
        txtNama.Enabled = True
        txtPremium.Enabled = True
        txtRegular.Enabled = True
        cboDept.Enabled = True
        cboKategori.Enabled = True
        cboDisc.Enabled = True
        chkStatus.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub

    ''' <summary>
    ''' Insert mode: clears every field, allows the code to be typed, and turns off Edit and Delete
    ''' since no record is selected.
    ''' </summary>
    Private Sub KosongkanData()
        '-------------------------------------
        '   KOSONGKAN DATA
        '-------------------------------------
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"

        txtKode.Text = ""
        txtKode.Enabled = True
        txtNama.Text = ""
        txtNama.Enabled = True
        txtPremium.Text = "0"
        txtPremium.Enabled = True
        txtRegular.Text = "0"
        txtRegular.Enabled = True
        ' DBNull.Value picks the blank NULL row each lookup query puts into its combo, so the
        ' combos show an empty choice instead of the first real item.
        cboDept.SelectedValue = DBNull.Value
        cboDept.Enabled = True
        cboKategori.SelectedValue = DBNull.Value
        cboKategori.Enabled = True
        cboDisc.SelectedValue = DBNull.Value
        cboDisc.Enabled = True
        ' A new item is always saved as active; the box can only be changed once an existing
        ' record is in edit mode.
        chkStatus.Checked = True
        chkStatus.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the full view, then narrows it when search text exists, hides the code
    ''' and raw price columns, and shows the row count.
    ''' </summary>
    Private Sub LoadGrid()
        '-------------------------------------
        '   LOAD DAN EKSEKUSI GRID
        '-------------------------------------
        Dim strFilter As String = ""
        Try
            DGVGrid.DataSource = GetListGrid()
            If txtSearch.TextLength > 0 Then
                ' Column names come from the freshly bound headers, which match the view's column
                ' names at this point. Single quotes are doubled for the filter literal, so a
                ' search for AB'C becomes Kode Like '%AB''C%' Or ... across code, name, department
                ' and category.
                strFilter = String.Format(DGVGrid.Columns("Kode").HeaderText & " Like '%{0}%' " & vbNewLine & " Or " &
                                          DGVGrid.Columns("Nama_Menu").HeaderText & " Like '%{0}%' " & vbNewLine & " Or " &
                                          DGVGrid.Columns("Dept").HeaderText & " Like '%{0}%' " & vbNewLine & " Or " &
                                          DGVGrid.Columns("Kategori").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kode")
            End If

            DGVGrid.Columns("Dept_Code").Visible = False
            DGVGrid.Columns("Category_Item_Code").Visible = False
            DGVGrid.Columns("Category_Diskon_Code").Visible = False
            DGVGrid.Columns("PriceReg").Visible = False
            DGVGrid.Columns("PricePrem").Visible = False

            SetupGrid(DGVGrid, "H")
            ' Counts the rows after filtering, so it reflects what the user actually sees.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole view into a new DataTable on its own connection, separate from the shared
    ''' global connection the other loaders use.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim rsList As New DataTable
        Dim strConn As String = gObjDbConString

        Using DBcon As New SqlClient.SqlConnection(strConn)
            Using DBcommand As New SqlClient.SqlCommand("select * from vwMasterMenu", DBcon)
                DBcon.Open()
                Dim reader As SqlClient.SqlDataReader = DBcommand.ExecuteReader()
                rsList.Load(reader)
            End Using
        End Using
        Return rsList
    End Function

    ''' <summary>
    ''' Each loader opens the shared connection, replaces the global adapter and dataset, binds the
    ''' first table to its combo and closes the connection in Finally whether the fill worked or
    ''' not.
    ''' </summary>
    Private Sub LoadKategori()
        '-------------------------------------
        '   LOAD KATEGORI KE COMBOBOX
        '-------------------------------------

        Try
            '-----  membuka koneksi
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            Dim strSQL As String
            ' The UNION ALL adds one NULL code and name row; the ORDER BY applies to the whole
            ' union and SQL Server sorts NULL first, so the blank item is always at the top.
            strSQL = "Select  NULL AS 'Category_Item_Code', NULL AS 'Category_Item_Name'" &
                "union all Select distinct Category_Item_Code,Category_Item_Name from Category_Item where ActiveYN = 'Y' order by Category_Item_Name"
            gObjDbAdapter = New SqlDataAdapter(strSQL, gObjDbConnection)
            gObjDbDataset = New DataSet
            gObjDbAdapter.Fill(gObjDbDataset)
            With cboKategori
                .DataSource = gObjDbDataset.Tables(0)
                .DisplayMember = "Category_Item_Name"
                .ValueMember = "Category_Item_Code"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LoadKategori, filling cboDept with active departments plus a blank first
    ''' row.
    ''' </summary>
    Private Sub LoadDept()
        '-------------------------------------
        '   LOAD DEPARTEMEN KE COMBOBOX
        '-------------------------------------

        Try
            '-----  membuka koneksi
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            Dim strSQL As String
            strSQL = "Select  NULL AS 'Dept_Code', NULL AS 'Dept_Name'" &
                "union all Select distinct Dept_Code,Dept_Name from Department_Menu where ActiveYN='Y' order by Dept_Name"
            gObjDbAdapter = New SqlDataAdapter(strSQL, gObjDbConnection)
            gObjDbDataset = New DataSet
            gObjDbAdapter.Fill(gObjDbDataset)
            With cboDept
                .DataSource = gObjDbDataset.Tables(0)
                .DisplayMember = "Dept_Name"
                .ValueMember = "Dept_Code"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the other loaders, filling cboDisc with active discount categories plus a
    ''' blank first row.
    ''' </summary>
    Private Sub LoadDiscount()
        '-------------------------------------
        '   LOAD DISKON KE KOMBOBOX
        '-------------------------------------

        Try
            '-----  membuka koneksi
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            Dim strSQL As String
            strSQL = "Select  NULL AS 'Category_Diskon_Code', NULL AS 'Category_Diskon_Name'" &
                "union all Select distinct Category_Diskon_Code,Category_Diskon_Name from Category_Diskon where ActiveYN = 'Y' order by Category_Diskon_Name"
            gObjDbAdapter = New SqlDataAdapter(strSQL, gObjDbConnection)
            ' A local DataSet is used here, so cboDisc keeps its own table when the global dataset
            ' is later replaced by another loader.
            Dim DS As New DataSet
            gObjDbAdapter.Fill(DS)
            With cboDisc
                .DataSource = DS.Tables(0)
                .DisplayMember = "Category_Diskon_Name"
                .ValueMember = "Category_Diskon_Code"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' In insert mode without New access, Save does nothing; this covers READ and EDIT users,
        ' whose form opens in insert mode.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        '-------------------------------------
        '   SIMPAN DATA
        '-------------------------------------
        '
        If txtKode.Text = "" Or txtNama.Text = "" Or cboDept.Text = "" Or cboDisc.Text = "" Or txtPremium.Text = "" Or txtRegular.Text = "" _
            Then
            ' Category is not among the required fields; SaveData sends 0 for it when the combo is
            ' empty.
            MessageBox.Show("Data Belum Lengkap!",
               "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()
            Exit Sub
        End If
        Try
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo,
                   MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Cursor = Cursors.WaitCursor

                ''----- MEMINDAHKAN POSISI GRID KE DATA BARU YG DISIMPAN
                Dim RowIndex As Integer
                ' The current row index is kept as a fallback position in case the saved code is
                ' not found in the reloaded grid.
                If DGVGrid.Rows.Count = 0 Then
                    RowIndex = 0
                Else
                    RowIndex = DGVGrid.CurrentRow.Index
                End If

                SaveData()

                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan",
                        "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Data Berhasil Diubah",
                        "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                LoadGrid()

                ' Builds a Kode to row position lookup over the reloaded table; Hashtable.Add
                ' throws on a repeated Kode, which would end in the Failed Save handler.
                Dim dtTemp As DataTable = DirectCast(DGVGrid.DataSource, DataTable)
                Dim RowCount = dtTemp.Rows.Count - 1
                If RowCount = -1 Then
                    RowCount = 0
                End If
                Dim TblHashtable As New Hashtable(RowCount)
                For i As Integer = 0 To dtTemp.Rows.Count - 1
                    TblHashtable.Add(dtTemp.Rows(i).Item("Kode"), i)
                Next

                ' Finds the saved record in its new position, for example code A005 sorted to row
                ' 4 gives RowIndex 4, so the selection follows the record and not its old row
                ' number.
                If TblHashtable.ContainsKey(txtKode.Text) Then
                    RowIndex = TblHashtable(txtKode.Text)
                End If

                ' Selecting the row and calling ClickGridHeader refills the fields from the saved
                ' data and returns the form to read-only mode.
                If DGVGrid.Rows.Count > 0 Then
                    DGVGrid.CurrentCell = DGVGrid.Rows(RowIndex).Cells(0)
                    DGVGrid.Rows(RowIndex).Selected = True

                    ClickGridHeader()
                End If

            End If

        Catch sqlEx As SqlException
            MessageBox.Show(sqlEx.Message,
                "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message,
                "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sends every field to spMasterMenuIU within one transaction on the shared connection; any
    ''' error is rolled back and thrown again for btnSave_Click to report, and Finally closes the
    ''' connection.
    ''' </summary>
    Private Sub SaveData()
        '---------------------------------------------------
        '   PROSES SIMPAN DATA BARU
        '---------------------------------------------------
        Try

            Dim strStatus As String
            Dim intkategori As Integer

            If chkStatus.Checked Then
                strStatus = "Y"
            Else
                strStatus = "N"
            End If

            ' An empty category is sent as 0 rather than a NULL, since the parameter is an Int.
            If cboKategori.Text = "" Then
                intkategori = "0"
            Else intkategori = Convert.ToInt32(cboKategori.SelectedValue)
            End If

            '-----  membuka koneksi
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            '-----  mengawali transaksi database
            gObjDbTransaction = gObjDbConnection.BeginTransaction()
            '-----  membuat object command
            With gObjDbCommand
                ' The shared global command is reset on every call: its parameters are cleared
                ' before being added so values from an earlier save are not sent twice.
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spMasterMenuIU"

                '-----  setting parameter
                With .Parameters
                    .Clear()
                    .Add("@Kd_Menu", SqlDbType.VarChar, 4).Value = txtKode.Text
                    .Add("@Nama_Menu", SqlDbType.VarChar, 50).Value = txtNama.Text
                    .Add("@Dept_Code", SqlDbType.Int).Value = Convert.ToInt32(cboDept.SelectedValue)
                    .Add("@Category_Item_Code", SqlDbType.Int).Value = intkategori
                    .Add("@Category_Diskon_Code", SqlDbType.Int).Value = Convert.ToInt32(cboDisc.SelectedValue)
                    ' Prices were formatted with separators when the field lost focus, so commas
                    ' are stripped before conversion: 15,000 becomes 15000.
                    .Add("@PriceReg", SqlDbType.Int).Value = Convert.ToInt32(txtRegular.Text.Replace(",", ""))
                    .Add("@PricePrem", SqlDbType.Int).Value = Convert.ToInt32(txtPremium.Text.Replace(",", ""))
                    .Add("@Status", SqlDbType.VarChar, 1).Value = strStatus
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    ' Passes INSERT or UPDATE as the current mode so the procedure knows which
                    ' operation to perform.
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With

                '-----  eksekusi query
                .ExecuteNonQuery()
            End With

            '-----  apabila eksekusi berhasil maka lakukan COMMIT
            gObjDbTransaction.Commit()

        Catch sqlEx As SqlException
            '-----  apabila terjadi error maka proses akan di-UNDO
            ConnectionRollback()
            ' Rethrowing after the rollback lets btnSave_Click show the message and skip the
            ' success message and grid reload.
            Throw sqlEx
        Catch ex As Exception
            '-----  apabila terjadi error maka proses akan di-UNDO
            ConnectionRollback()
            Throw ex
        Finally
            '-----  menutup koneksi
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
    ''' Shared by cell click, key up and the post-save reselection; it copies the current row into
    ''' the fields and then locks them through MunculkanData.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        '---------------------------------------
        '   AMBIL DATA DARI GRID DAN TAMPILKAN
        '---------------------------------------
        Try
            Cursor = Cursors.WaitCursor
            Dim IdxRow As Integer
            Dim strAktif As String
            IdxRow = DGVGrid.CurrentRow.Index

            ' Cells are read by fixed position in the view's column order: 0 code, 1 name, 2, 4
            ' and 6 the department, category and discount codes, 8 and 9 the prices, 10 the status
            ' text. Changing the view's columns shifts these.
            txtKode.Text = DGVGrid(0, IdxRow).Value
            txtNama.Text = DGVGrid(1, IdxRow).Value
            cboDept.SelectedValue = DGVGrid(2, IdxRow).Value
            cboKategori.SelectedValue = DGVGrid(4, IdxRow).Value
            cboDisc.SelectedValue = DGVGrid(6, IdxRow).Value
            ' Concatenating with an empty string turns a NULL price cell into text before
            ' formatting.
            txtPremium.Text = FormatCurrency("" & DGVGrid(8, IdxRow).Value)
            txtRegular.Text = FormatCurrency("" & DGVGrid(9, IdxRow).Value)
            strAktif = DGVGrid(10, IdxRow).Value

            ' Only the exact text Aktif counts as active; anything else, including NULL, clears
            ' the box.
            If strAktif = "Aktif" Then
                chkStatus.Checked = True
            Else
                chkStatus.Checked = False
            End If

            MunculkanData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNama.KeyPress
        ' Forces menu names to upper case as they are typed.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)

        ' Enter runs the filter; marking it handled stops the key from being processed further by
        ' the text box.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Drawing.Color.Aquamarine
        Else
            txtSearch.BackColor = Drawing.Color.Pink
        End If
    End Sub

    ''' <summary>
    ''' Clears the fields first, so a record shown before the search is not left in the form once
    ''' the grid changes.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        KosongkanData()
        LoadGrid()
    End Sub

    ''' <summary>
    ''' Formats the price text when focus leaves, which is why SaveData has to strip separators
    ''' before converting.
    ''' </summary>
    Private Sub txtPremium_Leave(sender As Object, e As EventArgs) Handles txtPremium.Leave
        txtPremium.Text = FormatCurrency(txtPremium.Text)
    End Sub

    Private Sub txtRegular_Leave(sender As Object, e As EventArgs) Handles txtRegular.Leave
        txtRegular.Text = FormatCurrency(txtRegular.Text)
    End Sub
    ''' <summary>
    ''' Exports whatever the grid is currently bound to, so an active search filter limits the
    ''' exported rows.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try
                Dim fileName As String = ""
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    fileName = .FileName
                End With

                ' FileName is reset before the dialog opens, so an empty name here means the
                ' dialog was cancelled.
                If fileName = "" Then Exit Try

                Cursor = Cursors.WaitCursor
                If ExportToExcell(fileName, DGVGrid.DataSource) Then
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


        ' Resets the cursor on every path, including cancel and exceptions, where the reset inside
        ' the Try is skipped.
        Cursor = Cursors.Default

    End Sub
End Class
