' Maintains production masters: a header (name, notes and two flags) with a list of input items
' (Bahan) and output items (Hasil). The main grid lists every header, and selecting one fills the
' header fields and loads its Bahan and Hasil rows from two views keyed by txtKode. Detail rows
' are added, replaced and removed only in the DataTables bound to the detail grids. Nothing
' reaches the database until Save, which sends the header and then every detail row to
' spMasterProduksiIU inside one transaction on the shared global connection. An empty txtKode
' marks a new record, whose ID comes from spGetNewID_Prod at save time.
Imports System.IO.Path
Imports System.Data.SqlClient

Public Class frmMasterProduksi
    Dim strTypeEksekusi As String
    ''' <summary>
    ''' True after a Bahan row is clicked while the detail is editable. The next Save then replaces
    ''' that row instead of appending one, and the duplicate check ignores that row.
    ''' </summary>
    Dim bitEditBahan As Boolean
    ''' <summary>
    ''' True after a Hasil row is clicked while the detail is editable. The next Add then replaces
    ''' that row, and btnAddHasil skips its duplicate check entirely, so any item code is accepted
    ''' in that mode.
    ''' </summary>
    Dim bitEditHasil As Boolean

    ''' <summary>
    ''' The order matters. LoadGrid fills the header list. Then btnNew resets the form to an empty
    ''' new record, which also binds empty Bahan and Hasil tables whose columns later Adds rely on.
    ''' Access rights are applied last.
    ''' </summary>
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AssignValidation(txtQtyBahan, ValidationType.Only_Decimal)
        AssignValidation(txtQtyHasil, ValidationType.Only_Decimal)
        LoadGrid()
        btnNew.PerformClick()
        Control.CheckForIllegalCrossThreadCalls = False

        ' "CUSTOM" gets the same buttons as "FULL". Any unrecognised access string exits without
        ' touching visibility, so the buttons keep their designer state.
        Select Case GetAksesUser(gStrLoginID, "frmMasterProduksi")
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
            Case "FULL"
                btnNew.Visible = True
                btnEdit.Visible = True
                btnSave.Visible = True
            Case "CUSTOM"
                btnNew.Visible = True
                btnEdit.Visible = True
                btnSave.Visible = True
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Clearing txtKode is what makes the next SaveData generate a new ID and use the "BARU"
    ''' action.
    ''' </summary>
    Private Sub ClearHeader()
        txtKode.Text = ""
        txtNama.Text = ""
        txtKeterangan.Text = ""
        bitAktif.Checked = False
        bitCK.Checked = False
    End Sub

    ''' <summary>
    ''' Resetting bitEditBahan here means every path that clears the inputs also drops replace mode,
    ''' so the next Add appends.
    ''' </summary>
    Private Sub ClearBahan()
        txtKdBrgBahan.Text = ""
        txtNmBrgBahan.Text = ""
        txtQtyBahan.Text = "0.000"
        lblSatuanBahan.Text = ""
        bitEditBahan = False
    End Sub

    Private Sub ClearHasil()
        txtKdBrgHasil.Text = ""
        txtNmBrgHasil.Text = ""
        txtQtyHasil.Text = "0.000"
        lblSatuanHasil.Text = ""
        bitEditHasil = False
    End Sub

    ''' <summary>
    ''' Puts the form into read-only browsing. ClickGridHeader turns Edit and Delete back on after
    ''' calling this.
    ''' </summary>
    Private Sub DisableHeader()
        txtNama.ReadOnly = True
        txtKeterangan.ReadOnly = True
        bitAktif.Enabled = False
        bitCK.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        DisableBahan()
        DisableHasil()
    End Sub

    ''' <summary>
    ''' The grid is disabled too, so its rows cannot be clicked to arm replace mode. The red group
    ''' caption shows that the section is locked.
    ''' </summary>
    Private Sub DisableBahan()
        btnNewBahan.Enabled = False
        btnAddBahan.Enabled = False
        btnBrgBahan.Enabled = False
        btnEditBahan.Enabled = False
        btnDeleteBahan.Enabled = False
        DGVGridBahan.Enabled = False
        GroupBahan.ForeColor = Color.Red
        txtQtyBahan.ReadOnly = True
    End Sub

    Private Sub DisableHasil()
        btnNewHasil.Enabled = False
        btnAddHasil.Enabled = False
        btnBrgHasil.Enabled = False
        btnEditHasil.Enabled = False
        btnDeleteHasil.Enabled = False
        DGVGridHasil.Enabled = False
        GroupHasil.ForeColor = Color.Red
        txtQtyHasil.ReadOnly = True
    End Sub

    Private Sub EnableHeader()
        txtNama.ReadOnly = False
        txtKeterangan.ReadOnly = False
        bitAktif.Enabled = True
        bitCK.Enabled = True
    End Sub

    ''' <summary>
    ''' Neither the grid nor the group colour is changed here. btnEdit_Click sets those separately.
    ''' </summary>
    Private Sub EnableBahan()
        btnNewBahan.Enabled = True
        btnAddBahan.Enabled = True
        btnBrgBahan.Enabled = True
        btnEditBahan.Enabled = True
        btnDeleteBahan.Enabled = True
        txtQtyBahan.ReadOnly = False
    End Sub

    Private Sub EnableHasil()
        btnNewHasil.Enabled = True
        btnAddHasil.Enabled = True
        btnBrgHasil.Enabled = True
        btnEditHasil.Enabled = True
        btnDeleteHasil.Enabled = True
        txtQtyHasil.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Always reloads the full table first, then narrows it when search text is present. The filter
    ''' is built from the two columns' header texts. For example, search text AB gives "&lt;ID
    ''' header&gt; Like '%AB%' Or &lt;name header&gt; Like '%AB%'". Single quotes are doubled so a
    ''' quote in the search text stays inside the Like literal.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strWhere As String = ""
        Try
            DGVGrid.DataSource = GetListGrid()
            If txtSearch.TextLength > 0 Then
                strWhere = String.Format(DGVGrid.Columns("ProduksiID").HeaderText & " Like '%{0}%' " & vbCr & vbLf _
                  & " Or " & DGVGrid.Columns("Nama_Produksi").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strWhere, "ProduksiID")
            End If
            SetupGrid(DGVGrid, "H")
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads every header row into a fresh DataTable. The column order returned here matters
    ''' because ClickGridHeader reads the cells by position 0 to 4.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim dtTable As New DataTable
        Dim strConn As String = gObjDbConString
        Using connection As New SqlConnection(strConn)
            Using command As New SqlCommand("select * from Addition_MasterProduksi", connection)
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                dtTable.Load(reader)
            End Using
        End Using
        Return dtTable
    End Function

    ''' <summary>
    ''' The bound DataTable is the working copy that Add and Delete edit. ProduksiID and
    ''' Nama_Produksi stay in the data, hidden, because rows added later fill them at positions 0
    ''' and 1.
    ''' </summary>
    Private Sub LoadGridBahan()
        DGVGridBahan.DataSource = GetListGridBahan()
        DGVGridBahan.Columns("ProduksiID").Visible = False
        DGVGridBahan.Columns("Nama_Produksi").Visible = False
        SetupGrid(DGVGridBahan, "D")
    End Sub

    ''' <summary>
    ''' Filters by the current txtKode. For a new record (empty code) no rows match, but
    ''' DataTable.Load still brings in the columns, giving btnAddBahan a schema to add rows to.
    ''' </summary>
    Private Function GetListGridBahan() As DataTable
        Dim dtTable As New DataTable
        Dim strConn As String = gObjDbConString
        Using connection As New SqlConnection(strConn)
            Using command As New SqlCommand("select * from vwMasterProduksi_Bahan where ProduksiID=@ProduksiID", connection)
                command.Parameters.Add("@ProduksiID", SqlDbType.VarChar, 20).Value = txtKode.Text
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                dtTable.Load(reader)
            End Using
        End Using
        Return dtTable
    End Function

    ''' <summary>
    ''' Works the same way as LoadGridBahan but for the output items.
    ''' </summary>
    Private Sub LoadGridHasil()
        DGVGridHasil.DataSource = GetListGridHasil()
        DGVGridHasil.Columns("ProduksiID").Visible = False
        DGVGridHasil.Columns("Nama_Produksi").Visible = False
        SetupGrid(DGVGridHasil, "D")
    End Sub

    Private Function GetListGridHasil() As DataTable
        Dim dtTable As New DataTable
        Dim strConn As String = gObjDbConString
        Using connection As New SqlConnection(strConn)
            Using command As New SqlCommand("select * from vwMasterProduksi_Hasil where ProduksiID=@ProduksiID", connection)
                command.Parameters.Add("@ProduksiID", SqlDbType.VarChar, 20).Value = txtKode.Text
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                dtTable.Load(reader)
            End Using
        End Using
        Return dtTable
    End Function

    ''' <summary>
    ''' Mouse clicks and key releases both reload the selected header, so arrow-key navigation
    ''' updates the fields too.
    ''' </summary>
    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Fills the header fields by column position (code, name, two flags, notes). Each flag is
    ''' turned into text and compared with True, so a cell holding True checks its box. The details
    ''' for the new code are then loaded, the detail inputs and both replace flags are reset, and
    ''' only Edit and Delete are offered.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Dim i As Integer
            i = DGVGrid.CurrentRow.Index

            txtKode.Text = "" & DGVGrid.Item(0, i).Value
            txtNama.Text = "" & DGVGrid.Item(1, i).Value
            If "" & DGVGrid.Item(2, i).Value = True Then
                bitAktif.Checked = True
            Else
                bitAktif.Checked = False
            End If
            If "" & DGVGrid.Item(3, i).Value = True Then
                bitCK.Checked = True
            Else
                bitCK.Checked = False
            End If
            txtKeterangan.Text = "" & DGVGrid.Item(4, i).Value

            DisableHeader()
            DisableBahan()
            DisableHasil()

            LoadGridBahan()
            LoadGridHasil()

            ClearBahan()
            ClearHasil()

            btnEdit.Enabled = True
            btnDelete.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked row's code, name, quantity and unit (positions 2 to 5) into the inputs,
    ''' with the quantity locked. btnAddBahan.Enabled marks whether the form is editable. When
    ''' browsing it is off, so the click only displays the row. In New or Edit mode it is on, so the
    ''' click arms replace mode and offers Edit and Delete for the row.
    ''' </summary>
    Private Sub DGVGridBahan_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGridBahan.CellClick
        Try
            Dim i As Integer
            i = DGVGridBahan.CurrentRow.Index

            txtKdBrgBahan.Text = "" & DGVGridBahan.Item(2, i).Value
            txtNmBrgBahan.Text = "" & DGVGridBahan.Item(3, i).Value
            txtQtyBahan.Text = CDec(DGVGridBahan.Item(4, i).Value)
            lblSatuanBahan.Text = "" & DGVGridBahan.Item(5, i).Value
            txtQtyBahan.ReadOnly = True
            If btnAddBahan.Enabled = False Then
                btnEditBahan.Enabled = False
                btnDeleteBahan.Enabled = False
            Else
                btnEditBahan.Enabled = True
                btnDeleteBahan.Enabled = True
                bitEditBahan = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the Bahan row click: shows the row, and in editable mode arms replace mode through
    ''' bitEditHasil.
    ''' </summary>
    Private Sub DGVGridHasil_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGridHasil.CellClick
        Try
            Dim i As Integer
            i = DGVGridHasil.CurrentRow.Index

            txtKdBrgHasil.Text = "" & DGVGridHasil.Item(2, i).Value
            txtNmBrgHasil.Text = "" & DGVGridHasil.Item(3, i).Value
            txtQtyHasil.Text = CDec(DGVGridHasil.Item(4, i).Value)
            lblSatuanHasil.Text = "" & DGVGridHasil.Item(5, i).Value
            txtQtyHasil.ReadOnly = True
            If btnAddHasil.Enabled = False Then
                btnEditHasil.Enabled = False
                btnDeleteHasil.Enabled = False
            Else
                btnEditHasil.Enabled = True
                btnDeleteHasil.Enabled = True
                bitEditHasil = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checks, in order, that a name is present, that at least one Bahan row exists, and that
    ''' exactly one Hasil row exists. After a successful save the list is reloaded and the form
    ''' returns to an empty new record. A failure leaves the form as it was so the user can retry.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtNama.Text = "" Then
            MessageBox.Show("Nama Produksi belum ada!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNama.Focus()
            Exit Sub
        End If

        If DGVGridBahan.Rows.Count <= 0 Then
            MessageBox.Show("Item Bahan belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If DGVGridHasil.Rows.Count <= 0 Then
            MessageBox.Show("Item Hasil belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If DGVGridHasil.Rows.Count > 1 Then
            MessageBox.Show("Saat ini hanya diperbolehkan satu item hasil!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                SaveData()
                MessageBox.Show("Master berhasil disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadGrid()
                btnNew.PerformClick()
            End If
        Catch exSQL As SqlException
            MessageBox.Show(exSQL.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the first column of the last row the procedure returns. If no row comes back, the
    ''' result is "". It runs on its own connection, outside the save transaction.
    ''' </summary>
    Private Function GetNewID() As String
        Dim strID As String = ""
        Dim strConn As String = gObjDbConString
        Using connection As New SqlConnection(strConn)
            Using command As New SqlCommand("exec spGetNewID_Prod", connection)
                connection.Open()
                Dim reader As SqlDataReader = command.ExecuteReader
                While reader.Read
                    strID = reader(0).ToString
                End While
            End Using
        End Using
        Return strID
    End Function

    ''' <summary>
    ''' Decides BARU or UBAH from txtKode, then sends the header, every Bahan row and every Hasil
    ''' row through the same procedure with the same ID and action. Each row uses TipeTask to say
    ''' what it is. The shared gObjDbCommand is reused, so its parameters are cleared before each
    ''' call. Any exception rolls back and is rethrown to btnSave_Click, and the global connection
    ''' is closed in every case.
    ''' </summary>
    Private Sub SaveData()
        Dim strTypeEksekusi As String = ""
        ' The initial value is always overwritten by one of the two branches below.
        Dim strCustomerID As String = 0

        gObjDbTransaction = Nothing
        Try
            If txtKode.Text = "" Then
                strCustomerID = GetNewID()
                strTypeEksekusi = "BARU"
            Else
                strCustomerID = txtKode.Text
                strTypeEksekusi = "UBAH"
            End If

            ' BeginTransaction needs gObjDbConnection open, so ConnectionStandard must run before
            ' it.
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spMasterProduksiIU"
                'clear collection
                .Parameters.Clear()
                'masukin parameter
                .Parameters.Add("@ProduksiID", SqlDbType.VarChar, 20).Value = strCustomerID
                .Parameters.Add("@Nama_Produksi", SqlDbType.VarChar, 50).Value = txtNama.Text
                .Parameters.Add("@bitAktif", SqlDbType.Bit).Value = bitAktif.Checked
                .Parameters.Add("@bitCK", SqlDbType.Bit).Value = bitCK.Checked
                .Parameters.Add("@Keterangan", SqlDbType.VarChar, 200).Value = txtKeterangan.Text
                .Parameters.Add("@TipeTask", SqlDbType.VarChar, 20).Value = "HEADER"
                .Parameters.Add("@Action", SqlDbType.VarChar, 20).Value = strTypeEksekusi
                'end parameter
                .ExecuteNonQuery()
            End With

            ' Only the ID, item code and quantity are sent for a detail row. Cell 2 holds the code
            ' and cell 4 the quantity, matching the array layout built in btnAddBahan_Click.
            ' Column 0 of the row is ignored, so the "0" placeholder on new rows is replaced by
            ' the real ID.
            Dim i As Integer
            For i = 0 To DGVGridBahan.Rows.Count - 1
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spMasterProduksiIU"
                    'clear collection
                    .Parameters.Clear()
                    'masukin parameter
                    .Parameters.Add("@ProduksiID", SqlDbType.VarChar, 20).Value = strCustomerID
                    .Parameters.Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = CType(DGVGridBahan.Rows(i).Cells(2).Value.ToString, String)
                    .Parameters.Add("@Qty", SqlDbType.Decimal).Value = CType(DGVGridBahan.Rows(i).Cells(4).Value, Decimal)
                    .Parameters.Add("@TipeTask", SqlDbType.VarChar, 20).Value = "BAHAN"
                    .Parameters.Add("@Action", SqlDbType.VarChar, 20).Value = strTypeEksekusi
                    'end parameter
                    .ExecuteNonQuery()
                End With
            Next

            Dim j As Integer
            ' Same loop as for Bahan, tagged HASIL. btnSave_Click lets exactly one row reach it.
            For j = 0 To DGVGridHasil.Rows.Count - 1
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spMasterProduksiIU"
                    'clear collection
                    .Parameters.Clear()
                    'masukin parameter
                    .Parameters.Add("@ProduksiID", SqlDbType.VarChar, 20).Value = strCustomerID
                    .Parameters.Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = CType(DGVGridHasil.Rows(j).Cells(2).Value.ToString, String)
                    .Parameters.Add("@Qty", SqlDbType.Decimal).Value = CType(DGVGridHasil.Rows(j).Cells(4).Value, Decimal)
                    .Parameters.Add("@TipeTask", SqlDbType.VarChar, 20).Value = "HASIL"
                    .Parameters.Add("@Action", SqlDbType.VarChar, 20).Value = strTypeEksekusi
                    'end parameter
                    .ExecuteNonQuery()
                End With
            Next

            ' Commit runs only after the header and every detail call have succeeded, so a partial
            ' save is rolled back as a whole.
            gObjDbTransaction.Commit()
        Catch exSQL As SqlException
            ConnectionRollback()
            Throw exSQL
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets everything to an empty new record. With txtKode empty, both detail grids reload as
    ''' empty tables. Each detail grid stays locked, but its New and Add buttons are on, so an item
    ''' can be picked and appended directly. Active defaults to checked.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ClearHeader()
        ClearBahan()
        ClearHasil()

        EnableHeader()


        DisableBahan()
        btnNewBahan.Enabled = True
        btnAddBahan.Enabled = True

        DisableHasil()
        btnNewHasil.Enabled = True
        btnAddHasil.Enabled = True

        LoadGridBahan()
        LoadGridHasil()

        btnEdit.Enabled = False
        btnDelete.Enabled = False
        bitAktif.Checked = True
    End Sub

    ''' <summary>
    ''' Keeps txtKode, so the next Save runs UBAH. The detail grids are enabled and shown in yellow,
    ''' so clicking a row arms replace mode. Row-level Edit and Delete stay off until a row is
    ''' clicked.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ClearBahan()
        ClearHasil()

        EnableHeader()

        DisableBahan()
        btnNewBahan.Enabled = True
        btnAddBahan.Enabled = True
        DGVGridBahan.Enabled = True
        GroupBahan.ForeColor = Color.Yellow

        DisableHasil()
        btnNewHasil.Enabled = True
        btnAddHasil.Enabled = True
        DGVGridHasil.Enabled = True
        GroupHasil.ForeColor = Color.Yellow

    End Sub

    ''' <summary>
    ''' Only the one login ID compared here may delete, whatever level GetAksesUser returned.
    ''' btnDelete is enabled only after a header row is selected, so txtKode holds an existing code.
    ''' The delete is a single HEADER/HAPUS call with no transaction. The Finally block runs even
    ''' when the user answers No or the call fails: it closes the connection, reloads the list and
    ''' resets to a new record.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If gStrLoginID <> "888" Then
            MessageBox.Show("Anda tidak memiliki akses untuk Delete", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Try
            If MessageBox.Show("Yakin Data akan dihapus...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                'Re-Open Connection
                Dim bolCloseConn As Boolean = True
                ConnectionChecking(bolCloseConn, "")
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spMasterProduksiIU"
                    .Parameters.Clear()

                    .Parameters.Add("@ProduksiID", SqlDbType.VarChar, 20).Value = txtKode.Text
                    .Parameters.Add("@TipeTask", SqlDbType.VarChar, 20).Value = "HEADER"
                    .Parameters.Add("@Action", SqlDbType.VarChar, 20).Value = "HAPUS"
                    .ExecuteNonQuery()
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()

            LoadGrid()
            Me.Cursor = Cursors.Default
            btnNew.PerformClick()
        End Try
    End Sub

    ''' <summary>
    ''' Reformats the typed quantity with FormatCurrency2 when focus leaves the box. btnAddBahan
    ''' later parses the text back with CDec.
    ''' </summary>
    Private Sub txtQtyBahan_Leave(sender As Object, e As EventArgs) Handles txtQtyBahan.Leave
        txtQtyBahan.Text = FormatCurrency2(txtQtyBahan.Text)
    End Sub

    ''' <summary>
    ''' Compares the typed code with column 2 of every row. In replace mode the current row is
    ''' skipped. For example, with rows A and B and row B being replaced, typing B passes but typing
    ''' A is refused. Any exception, such as having no current row, returns True, so Add is refused.
    ''' </summary>
    Private Function CekBarangBahan() As Boolean
        Try
            Dim intCount As Integer
            For intCount = 0 To DGVGridBahan.Rows.Count - 1
                If txtKdBrgBahan.Text = DGVGridBahan.Item(2, intCount).Value AndAlso Not (bitEditBahan AndAlso intCount = DGVGridBahan.CurrentRow.Index) Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Shows a SearchBox over Master_Barang with columns aliased No, Name and Desc. The three
    ''' picked values become code, name and unit (Satuan3). When bolPick is False the inputs are
    ''' left unchanged.
    ''' </summary>
    Private Sub btnBrgBahan_Click(sender As Object, e As EventArgs) Handles btnBrgBahan.Click
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Dim strQuery As String = "select Kd_Barang as 'No', Nama_Barang as 'Name', Satuan3 as 'Desc' from Master_Barang"
            If Application.OpenForms().OfType(Of ListBox).Any Then
            Else
                Dim diagSearch As New SearchBox
                With diagSearch
                    .Text = "Pilih Barang"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strQuery)
                    .ShowDialog()
                End With
                If diagSearch.bolPick Then
                    txtKdBrgBahan.Text = diagSearch.strValue1
                    txtNmBrgBahan.Text = diagSearch.strValue2
                    lblSatuanBahan.Text = diagSearch.strValue3
                End If
                diagSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the inputs for appending a new item. Replace mode is dropped by ClearBahan, and
    ''' row-level Edit and Delete are off because no row is being worked on.
    ''' </summary>
    Private Sub btnNewBahan_Click(sender As Object, e As EventArgs) Handles btnNewBahan.Click
        ClearBahan()
        EnableBahan()
        btnEditBahan.Enabled = False
        btnDeleteBahan.Enabled = False
    End Sub

    ''' <summary>
    ''' Validates the code, duplicates and quantity, then builds a row in the grid's column order:
    ''' ID, header name, code, item name, quantity, unit. In replace mode the current bound row is
    ''' deleted and the new one appended, so the replaced item moves to the end. The new row is then
    ''' selected and painted yellow, and New is triggered to clear the inputs and leave replace
    ''' mode.
    ''' </summary>
    Private Sub btnAddBahan_Click(sender As Object, e As EventArgs) Handles btnAddBahan.Click
        Try
            If txtKdBrgBahan.Text = "" Then
                MessageBox.Show("Item Barang belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Duplicates are refused. In replace mode the same code may be saved again on the
            ' replaced row with a new quantity.
            If CekBarangBahan() = True Then
                MessageBox.Show("Item ini sudah ada pada list!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' A non-numeric quantity makes CDec throw. The Catch below shows the message and
            ' nothing is added.
            If CDec(txtQtyBahan.Text) <= 0 Then
                MessageBox.Show("Qty harus diatas 0", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim strKdBrg As String = txtKdBrgBahan.Text
            Dim strNmBrg As String = txtNmBrgBahan.Text
            Dim intQty As Decimal = CDec(txtQtyBahan.Text)
            Dim strSatuan As String = lblSatuanBahan.Text
            Dim strProdID As String
            If txtKode.Text = "" Then
                ' A new record has no code yet, so the row carries "0" in its hidden ID column
                ' until SaveData supplies the real ID.
                strProdID = 0
            Else
                strProdID = txtKode.Text
            End If
            Dim row1 As String() = New String() {strProdID, txtNama.Text, strKdBrg, strNmBrg, intQty, strSatuan}
            If bitEditBahan = False Then
                DGVGridBahan.DataSource.Rows.Add(row1)
            Else
                ' DataBoundItem is the DataRowView behind the row, so Delete removes it from the
                ' bound DataTable rather than from the database.
                DGVGridBahan.CurrentRow.DataBoundItem.Delete()
                DGVGridBahan.DataSource.Rows.Add(row1)
            End If
            ' Column 5 (unit) is visible. Setting CurrentCell there makes the last, just-added row
            ' the current row so the next line can colour it.
            DGVGridBahan.CurrentCell = DGVGridBahan.Rows(DGVGridBahan.Rows.Count - 1).Cells(5)
            DGVGridBahan.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow

            btnNewBahan.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Only unlocks the quantity and the item inputs. bitEditBahan is already True from the row
    ''' click, so the next Add replaces that row.
    ''' </summary>
    Private Sub btnEditBahan_Click(sender As Object, e As EventArgs) Handles btnEditBahan.Click
        EnableBahan()
        btnEditBahan.Enabled = False
        btnDeleteBahan.Enabled = False
    End Sub

    ''' <summary>
    ''' Removes the row from the in-memory table only. The database is not touched until Save.
    ''' </summary>
    Private Sub btnDeleteBahan_Click(sender As Object, e As EventArgs) Handles btnDeleteBahan.Click
        If MessageBox.Show("Yakin item akan dihapus...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            DGVGridBahan.CurrentRow.DataBoundItem.Delete()
            ClearBahan()
            btnNewBahan.PerformClick()
        End If
    End Sub

    Private Sub txtQtyHasil_Leave(sender As Object, e As EventArgs) Handles txtQtyHasil.Leave
        txtQtyHasil.Text = FormatCurrency2(txtQtyHasil.Text)
    End Sub

    ''' <summary>
    ''' Unlike CekBarangBahan there is no replace-mode exclusion here. btnAddHasil_Click skips this
    ''' check entirely when bitEditHasil is True.
    ''' </summary>
    Private Function CekBarangHasil() As Boolean
        Try
            Dim intCount As Integer
            For intCount = 0 To DGVGridHasil.Rows.Count - 1
                If txtKdBrgHasil.Text = DGVGridHasil.Item(2, intCount).Value Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Same item picker as for Bahan, filling the Hasil inputs.
    ''' </summary>
    Private Sub btnBrgHasil_Click(sender As Object, e As EventArgs) Handles btnBrgHasil.Click
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Dim strQuery As String = "select Kd_Barang as 'No', Nama_Barang as 'Name', Satuan3 as 'Desc' from Master_Barang"
            If Application.OpenForms().OfType(Of ListBox).Any Then
            Else
                Dim diagSearch As New SearchBox
                With diagSearch
                    .Text = "Pilih Barang"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strQuery)
                    .ShowDialog()
                End With
                If diagSearch.bolPick Then
                    txtKdBrgHasil.Text = diagSearch.strValue1
                    txtNmBrgHasil.Text = diagSearch.strValue2
                    lblSatuanHasil.Text = diagSearch.strValue3
                End If
                diagSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors btnNewBahan_Click for the output item.
    ''' </summary>
    Private Sub btnNewHasil_Click(sender As Object, e As EventArgs) Handles btnNewHasil.Click
        ClearHasil()
        EnableHasil()
        btnEditHasil.Enabled = False
        btnDeleteHasil.Enabled = False
    End Sub

    ''' <summary>
    ''' Same flow as btnAddBahan_Click: validate, build the row in column order, then append it or
    ''' replace the current row, highlight it and reset the inputs.
    ''' </summary>
    Private Sub btnAddHasil_Click(sender As Object, e As EventArgs) Handles btnAddHasil.Click
        Try
            If txtKdBrgHasil.Text = "" Then
                MessageBox.Show("Item Barang belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If CekBarangHasil() = True And bitEditHasil = False Then
                MessageBox.Show("Item ini sudah ada pada list!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If CDec(txtQtyHasil.Text) <= 0 Then
                MessageBox.Show("Qty harus diatas 0", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim strKdBrg As String = txtKdBrgHasil.Text
            Dim strNmBrg As String = txtNmBrgHasil.Text
            Dim intQty As Decimal = CDec(txtQtyHasil.Text)
            Dim strSatuan As String = lblSatuanHasil.Text
            Dim strProdID As String
            ' "0" is a placeholder for a record not yet saved. SaveData ignores this column.
            If txtKode.Text = "" Then
                strProdID = 0
            Else
                strProdID = txtKode.Text
            End If
            Dim rowHsl As String() = New String() {strProdID, txtNama.Text, strKdBrg, strNmBrg, intQty, strSatuan}
            If bitEditHasil = False Then
                DGVGridHasil.DataSource.Rows.Add(rowHsl)
            Else
                ' Deletes the DataRowView behind the selected row from the bound table, then
                ' appends the rebuilt row.
                DGVGridHasil.CurrentRow.DataBoundItem.Delete()
                DGVGridHasil.DataSource.Rows.Add(rowHsl)
            End If

            DGVGridHasil.CurrentCell = DGVGridHasil.Rows(DGVGridHasil.Rows.Count - 1).Cells(5)
            DGVGridHasil.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow

            btnNewHasil.PerformClick()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlocks the Hasil inputs. bitEditHasil stays True from the row click, so Add replaces.
    ''' </summary>
    Private Sub btnEditHasil_Click(sender As Object, e As EventArgs) Handles btnEditHasil.Click
        EnableHasil()
        btnEditHasil.Enabled = False
        btnDeleteHasil.Enabled = False
    End Sub

    ''' <summary>
    ''' Removes the Hasil row in memory only. Save then fails its one-Hasil check until a new item
    ''' is added.
    ''' </summary>
    Private Sub btnDeleteHasil_Click(sender As Object, e As EventArgs) Handles btnDeleteHasil.Click
        If MessageBox.Show("Yakin item akan dihapus...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            DGVGridHasil.CurrentRow.DataBoundItem.Delete()
            ClearHasil()
            btnNewHasil.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Names are typed in upper case.
    ''' </summary>
    Private Sub txtNama_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNama.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Search text is upper-cased as typed. Enter is swallowed and runs the filter instead of being
    ''' inserted.
    ''' </summary>
    Private Sub txtSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Aquamarine shows that a search is active; pink shows an empty search box.
    ''' </summary>
    Private Sub txtSearch_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    ''' <summary>
    ''' Resets to an empty new record, then reloads the list using the current search text.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        btnNew_Click(btnNew, EventArgs.Empty)
        LoadGrid()
    End Sub

    ''' <summary>
    ''' Exports whatever table the main grid is bound to, so after a search only the filtered rows
    ''' go out. The file name is cleared first, so cancelling the dialog leaves it empty and jumps
    ''' to lewat, skipping the export.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try
                Dim filePath As String
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    filePath = .FileName
                End With
                If filePath = "" Then GoTo lewat

                Me.Cursor = Cursors.WaitCursor
                If ExportToExcell(filePath, DGVGrid.DataSource) Then
                    MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
' Reached both after cancelling the dialog and at the normal end, so the cursor is always
' restored.
lewat:
        Me.Cursor = Cursors.Default
    End Sub
End Class
