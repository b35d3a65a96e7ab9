''' <summary>
''' Maintains the mapping between a department, either of kind BARANG or MENU as chosen in cboDept,
''' and a list of detail rows that each carry three account codes picked from vwCOADetail. The upper
''' grid DGVGrid lists every department header; clicking one copies it into the header fields,
''' switches to show mode and reloads the lower grid DGVGridChild with that department's details.
''' Details are edited only in the child grid's in-memory DataTable through btnAdd, and nothing
''' reaches the database until btnSaveMapping runs SaveData. SaveData writes the header and then
''' each child row inside one transaction on the shared global connection, and commits only after
''' all of them succeed. The Enable/Disable helpers, together with ShowData, EditData and NewDept,
''' decide which controls are editable in each mode.
''' </summary>
Public Class frmMapCOADept
    ''' <summary>
    ''' Current mode name, which ShowData sets to "SHOW".
    ''' </summary>
    Dim strTypeEksekusi As String
    ''' <summary>
    ''' Set by SaveData just before it writes to the database.
    ''' </summary>
    Dim strAplikasi As String
    Dim ComboBarangDS As New DataSet

    ''' <summary>
    ''' Set to True once btnAdd has changed the child grid, and back to False after SaveData
    ''' commits.
    ''' </summary>
    Dim bolChangeDetail As Boolean = False
    ''' <summary>
    ''' NewDept runs first so the header starts empty and editable before either grid is loaded.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        NewDept()

        AssignValidation(txtIDDeptMenu, ValidationType.Only_Decimal)
        AssignValidation(txtIDDeptBrg, ValidationType.Only_Characters)

        lblMode.Text = "Mode : SHOW ALL"
        LoadGrid()
        ' The header fields are empty at this point, so the detail query matches no department and
        ' the child grid gets an empty table that still has its columns; btnAdd adds new rows into
        ' that table.
        LoadGridItem()
        CheckForIllegalCrossThreadCalls = False

    End Sub
    ''' <summary>
    ''' Returns True when txtNmDetail exactly matches the detail name in column 3 of any child row;
    ''' for example "KOPI" matches "KOPI" but not "KOPI " with a trailing space. On any exception it
    ''' also returns True, so btnAdd treats an error as a duplicate and refuses to add.
    ''' </summary>
    Private Function CekBarang() As Boolean
        Try

            For i As Int32 = 0 To DGVGridChild.Rows.Count - 1
                If txtNmDetail.Text = DGVGridChild.Item(3, i).Value Then
                    Return True
                End If
            Next

            Return False
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Resets the header to an empty new mapping whose transaction type defaults to the "none"
    ''' option, rbTidakAda.
    ''' </summary>
    Private Sub ClearHeader()
        cboDept.SelectedIndex = -1
        txtIDDeptBrg.Text = ""
        txtIDDeptMenu.Text = ""
        txtNmDept.Text = ""
        rbTidakAda.Checked = True
    End Sub
    Private Sub ClearDetail()
        ' "NEW ID" marks the detail fields as a new row; btnAdd checks for this exact text to
        ' decide between appending a row and replacing the current one.
        txtIDDetail.Text = "NEW ID"
        txtNmDetail.Text = ""
        txtID_AccDef.Text = ""
        txtNm_AccDef.Text = ""
        txtID_AccHPP.Text = ""
        txtNm_AccHPP.Text = ""

        txtID_AccSJ.Text = ""
        txtNm_AccSJ.Text = ""
    End Sub
    ''' <summary>
    ''' Also turns off the save and edit buttons; ShowData turns edit back on after calling this.
    ''' </summary>
    Private Sub DisableHeader()
        cboDept.Enabled = False
        txtIDDeptBrg.ReadOnly = True
        txtIDDeptMenu.ReadOnly = True
        txtNmDept.ReadOnly = True
        rbTidakAda.Enabled = False
        rbTransferOut.Enabled = False
        rbPerlengkapan.Enabled = False

        btnSaveMapping.Enabled = False
        btnEditMapping.Enabled = False
    End Sub
    Private Sub EnableHeader()
        cboDept.Enabled = True
        txtIDDeptBrg.ReadOnly = False
        txtIDDeptMenu.ReadOnly = False
        txtNmDept.ReadOnly = False
        rbTidakAda.Enabled = True
        rbTransferOut.Enabled = True
        rbPerlengkapan.Enabled = True

        btnSaveMapping.Enabled = True
        btnEditMapping.Enabled = True
    End Sub
    Private Sub DisableDetail()
        txtIDDetail.ReadOnly = True
        txtNmDetail.ReadOnly = True
        txtID_AccDef.ReadOnly = True
        txtNm_AccDef.ReadOnly = True
        txtID_AccHPP.ReadOnly = True
        txtNm_AccHPP.ReadOnly = True

        btnAccDef.Enabled = False
        btnAccHPP.Enabled = False

        btnAccSJ.Enabled = False

        btnClearROG.Enabled = False
        btnClearHPP.Enabled = False
        btnClearSJ.Enabled = False

        btnNew.Enabled = False
        btnAdd.Enabled = False
    End Sub
    ''' <summary>
    ''' Only the detail name becomes typeable; the account boxes are filled by the search buttons
    ''' and emptied by the clear buttons.
    ''' </summary>
    Private Sub EnableDetail()

        txtNmDetail.ReadOnly = False

        btnAccDef.Enabled = True
        btnAccHPP.Enabled = True

        btnAccSJ.Enabled = True

        btnClearROG.Enabled = True
        btnClearHPP.Enabled = True
        btnClearSJ.Enabled = True

        btnNew.Enabled = True
        btnAdd.Enabled = True

    End Sub
    ''' <summary>
    ''' Read-only view of the selected mapping in which only the edit button stays usable;
    ''' ClearDetail puts the detail back to "NEW ID".
    ''' </summary>
    Private Sub ShowData()
        strTypeEksekusi = "SHOW"
        lblMode.Text = "Mode : SHOW"
        DisableHeader()
        DisableDetail()
        ClearDetail()

        btnEditMapping.Enabled = True
        btnNew.Enabled = False

    End Sub
    ''' <summary>
    ''' Makes the header editable again but keeps both department ID boxes read-only, because the ID
    ''' is the key of an existing mapping; btnEditMapping_Click also locks cboDept.
    ''' </summary>
    Private Sub EditData()

        EnableHeader()
        NewDetail()

        txtIDDeptBrg.ReadOnly = True
        txtIDDeptMenu.ReadOnly = True
        btnEditMapping.Enabled = False
    End Sub
    Private Sub NewDetail()
        ClearDetail()
        EnableDetail()

    End Sub
    ''' <summary>
    ''' Starts a fresh mapping: with the header cleared, LoadGridItem queries an empty department
    ''' and the child grid is emptied.
    ''' </summary>
    Private Sub NewDept()
        ClearHeader()
        EnableHeader()
        NewDetail()

        LoadGridItem()

        btnEditMapping.Enabled = False

    End Sub

    ''' <summary>
    ''' Loads all headers and, when search text is present, replaces the source with a filtered one
    ''' built from a Like expression over three columns. Single quotes in the search text are
    ''' doubled so they stay inside the literal; for example O'NE becomes O''NE.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strFilter As String = ""
        Try
            DGVGrid.DataSource = GetListGrid()
            If txtSearch.TextLength > 0 Then
                ' Each column's HeaderText is used as the column name in the filter expression, so
                ' the expression depends on the header texts matching the table's column names at
                ' this point.
                strFilter = String.Format(DGVGrid.Columns("Departemen").HeaderText & " Like '%{0}%' " + vbCrLf + _
                                                    " Or " & DGVGrid.Columns("Nama").HeaderText & " Like '%{0}%' " + vbCrLf + _
                                                    " Or " & DGVGrid.Columns("Tipe_Trans").HeaderText & " Like '%{0}%' " _
                                                    , txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Departemen")
            End If
            GroupBox2.ForeColor = Color.White
            GroupBox3.ForeColor = Color.White

            SetupGrid(DGVGrid, "H")

            ' Counts the rows left after any filter.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' The hidden Departemen and Kd_Dept columns still hold positions 0 and 1. Other code reads
    ''' cells by index in this order: 0 kind, 1 department code, 2 detail code, 3 detail name, 4/5
    ''' default account code/name, 6/7 HPP account code/name, 8/9 SJ account code/name.
    ''' </summary>
    Private Sub LoadGridItem()
        DGVGridChild.DataSource = GetListGridItem()
        DGVGridChild.Columns("Departemen").Visible = False
        DGVGridChild.Columns("Kd_Dept").Visible = False

        ' Sorted by detail code, so a row's position does not match the order in which it was
        ' added; btnAdd finds new rows by code for this reason.
        DGVGridChild.Sort(DGVGridChild.Columns("Kd_Detail"), System.ComponentModel.ListSortDirection.Ascending)

        SetupGrid(DGVGridChild, "D")

    End Sub

    ''' <summary>
    ''' Reads the whole header view into a DataTable; the reader is fully consumed by Load before
    ''' the Using blocks close the connection.
    ''' </summary>
    Private Function GetListGrid() As DataTable

        Dim dtb As New DataTable
        Dim strConnString = gObjDbConString
        Using sqlConn As New SqlClient.SqlConnection(strConnString)
            Using sqlCmd As New SqlClient.SqlCommand("select * from vwDeptHeader_BrgMenu ", sqlConn)
                sqlConn.Open()
                Dim dtr As SqlClient.SqlDataReader = sqlCmd.ExecuteReader

                dtb.Load(dtr)
            End Using
        End Using
        Return dtb
    End Function

    ''' <summary>
    ''' Returns the detail rows of the department shown in the header. The code comes from the
    ''' BARANG ID box only when cboDept is "BARANG"; any other text, including empty, uses the MENU
    ''' ID box. With an empty header, only rows whose Departemen is empty can match.
    ''' </summary>
    Private Function GetListGridItem() As DataTable

        Dim dtb As New DataTable
        Dim strConnString = gObjDbConString
        Dim strKdDept As String = ""
        If cboDept.Text = "BARANG" Then
            strKdDept = txtIDDeptBrg.Text
        Else
            strKdDept = txtIDDeptMenu.Text
        End If

        Using sqlConn As New SqlClient.SqlConnection(strConnString)

            Using sqlCmd As New SqlClient.SqlCommand("select * from vwDeptDetail_BrgMenu where Departemen=@Departemen and Kd_Dept=@KdDept", sqlConn)
                sqlCmd.Parameters.AddWithValue("@Departemen", cboDept.Text)
                sqlCmd.Parameters.AddWithValue("@KdDept", strKdDept)
                sqlConn.Open()
                Dim dtr As SqlClient.SqlDataReader = sqlCmd.ExecuteReader

                dtb.Load(dtr)
            End Using
        End Using

        Return dtb

    End Function

    Private Sub DGVGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Refreshes the header fields when the user moves through the grid with the keyboard, not only
    ''' on a click.
    ''' </summary>
    Private Sub DGVGrid_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Copies header grid columns 0 to 3 (kind, code, name, transaction type) into the header
    ''' fields, then shows that department's details.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim currindex As Integer = DGVGrid.CurrentRow.Index

            cboDept.Text = "" & DGVGrid.Item(0, currindex).Value

            If cboDept.Text = "BARANG" Then
                ' The ID is written after cboDept because cboDept_SelectedValueChanged blanks both
                ' ID boxes when the selection changes.
                txtIDDeptBrg.Text = "" & DGVGrid.Item(1, currindex).Value
            Else
                txtIDDeptMenu.Text = "" & DGVGrid.Item(1, currindex).Value
            End If

            txtNmDept.Text = "" & DGVGrid.Item(2, currindex).Value

            ' Any transaction type other than the two known values falls back to the "none"
            ' option.
            If "" & DGVGrid.Item(3, currindex).Value = "TRANSFER OUT" Then
                rbTransferOut.Checked = True
            ElseIf "" & DGVGrid.Item(3, currindex).Value = "PERLENGKAPAN" Then
                rbPerlengkapan.Checked = True
            Else
                rbTidakAda.Checked = True
            End If

            ShowData()
            ' Must run after the header fields are filled, because GetListGridItem reads cboDept
            ' and the ID boxes.
            LoadGridItem()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Loads a child row into the detail fields. Because txtIDDetail then holds a real code instead
    ''' of "NEW ID", the next Add replaces this row. A click with no current row throws, and the
    ''' error is shown in a message box.
    ''' </summary>
    Private Sub DGVGridChild_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGridChild.CellClick
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim currindex As Integer = DGVGridChild.CurrentRow.Index

            txtIDDetail.Text = "" & DGVGridChild.Item(2, currindex).Value
            txtNmDetail.Text = "" & DGVGridChild.Item(3, currindex).Value

            txtID_AccDef.Text = "" & DGVGridChild.Item(4, currindex).Value
            txtNm_AccDef.Text = "" & DGVGridChild.Item(5, currindex).Value
            txtID_AccHPP.Text = "" & DGVGridChild.Item(6, currindex).Value
            txtNm_AccHPP.Text = "" & DGVGridChild.Item(7, currindex).Value

            txtID_AccSJ.Text = "" & DGVGridChild.Item(8, currindex).Value
            txtNm_AccSJ.Text = "" & DGVGridChild.Item(9, currindex).Value

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub btnNewMapping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewMapping.Click
        NewDept()
        ' NewDept disables edit already; save is explicitly enabled because the mapping is new.
        btnSaveMapping.Enabled = True
        btnEditMapping.Enabled = False
    End Sub

    ''' <summary>
    ''' Validates the header and detail, then appends the detail to the child grid's DataTable or
    ''' replaces the current row; nothing is written to the database here.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try
            If cboDept.Text = "" Then
                MessageBox.Show("Departemen belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNmDept.Focus()
                Exit Sub
            End If
            If cboDept.Text = "MENU" And txtIDDeptMenu.Text = "" Then
                MessageBox.Show("ID Dept belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNmDept.Focus()
                Exit Sub
            End If
            If cboDept.Text = "BARANG" And txtIDDeptBrg.Text = "" Then
                MessageBox.Show("ID Dept belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNmDept.Focus()
                Exit Sub
            End If

            If txtNmDept.Text = "" Then
                MessageBox.Show("Nama Dept belum diisi!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNmDept.Focus()
                Exit Sub
            End If

            If txtNmDetail.Text = "" Then
                MessageBox.Show("Nama Detail belum diisi!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNmDetail.Focus()
                Exit Sub
            End If

            ' Duplicate names are rejected only for new rows, so an edited row may keep its own
            ' name.
            If CekBarang() And txtIDDetail.Text = "NEW ID" Then
                MessageBox.Show("Item dengan Nama ini sudah ada pada list!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' A new detail code is the department ID, a dash and the row count plus one; for
            ' example, ID "A1" with 3 rows gives "A1-4".
            Dim intIndex As Int32 = DGVGridChild.Rows.Count + 1
            Dim strKdDept As String
            Dim strKdDetail As String

            Dim strIDAccDef As String

            If txtIDDetail.Text = "NEW ID" Then
                If cboDept.Text = "MENU" Then
                    strKdDept = txtIDDeptMenu.Text
                    strKdDetail = txtIDDeptMenu.Text & "-" & intIndex.ToString
                Else
                    strKdDept = txtIDDeptBrg.Text
                    strKdDetail = txtIDDeptBrg.Text & "-" & intIndex.ToString
                End If

            Else
                strKdDetail = txtIDDetail.Text

                If cboDept.Text = "MENU" Then
                    strKdDept = txtIDDeptMenu.Text
                Else
                    strKdDept = txtIDDeptBrg.Text
                End If

            End If

            strIDAccDef = txtID_AccDef.Text
            ' The element order matches the child table's column order, which the CellClick
            ' handler and SaveData read by index.
            Dim aRow() As String = {cboDept.Text, strKdDept, strKdDetail, _
                                    txtNmDetail.Text, _
                                    txtID_AccDef.Text, txtNm_AccDef.Text, _
                                    txtID_AccHPP.Text, txtNm_AccHPP.Text, _
                                    txtID_AccSJ.Text, txtNm_AccSJ.Text _
                                   }

            If txtIDDetail.Text = "NEW ID" Then
                ' The DataSource is the DataTable returned by GetListGridItem, so the array
                ' becomes a new DataRow in the bound table.
                DGVGridChild.DataSource.Rows.Add(aRow)
            Else
                ' Replacing means deleting the DataRow behind the current grid row, which is the
                ' one clicked to load this detail, and adding the edited copy.
                DGVGridChild.CurrentRow.DataBoundItem.Delete()
                DGVGridChild.DataSource.Rows.Add(aRow)
            End If


            ' Finds the just-added row by its detail code, because the grid is sorted, and makes
            ' it current so it can be highlighted. Column 5 is used because the current cell must
            ' be visible, and columns 0 and 1 are hidden.
            For Each dgvRow As DataGridViewRow In DGVGridChild.Rows
                If "" & dgvRow.Cells(2).Value = strKdDetail Then
                    DGVGridChild.CurrentCell = dgvRow.Cells(5)
                    Exit For
                End If
            Next
            DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow
            bolChangeDetail = True

            NewDetail()

            ' After the first detail is added, the department fields are locked so every row
            ' shares the same kind and code.
            cboDept.Enabled = False
            txtIDDeptBrg.ReadOnly = True
            txtIDDeptMenu.ReadOnly = True
            txtNmDept.ReadOnly = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Exports the header grid's current source, which is filtered when a search is active, to an
    ''' .xlsx file.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try
                Dim path As String
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    path = .FileName
                End With
                ' A cancelled dialog leaves FileName empty; Exit Try jumps past the export to the
                ' cursor reset at the end.
                If path = "" Then
                    Exit Try
                End If

                Me.Cursor = Cursors.WaitCursor

                If ExportToExcell(path, DGVGrid.DataSource) Then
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
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Repeats the header checks from btnAdd, requires at least one detail row and asks for
    ''' confirmation before calling SaveData.
    ''' </summary>
    Private Sub btnSaveMapping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveMapping.Click

        If cboDept.Text = "" Then
            MessageBox.Show("Departemen belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNmDept.Focus()
            Exit Sub
        End If
        If cboDept.Text = "MENU" And txtIDDeptMenu.Text = "" Then
            MessageBox.Show("ID Dept belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNmDept.Focus()
            Exit Sub
        End If
        If cboDept.Text = "BARANG" And txtIDDeptBrg.Text = "" Then
            MessageBox.Show("ID Dept belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNmDept.Focus()
            Exit Sub
        End If
        If txtNmDept.Text = "" Then
            MessageBox.Show("Nama Dept belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNmDept.Focus()
            Exit Sub
        End If

        If DGVGridChild.Rows.Count < 1 Then  ' jika tidak ditemukan detail 1 pun
            MessageBox.Show("Detail belum ada yang ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            NewDetail()
            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Mapping COA akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                SaveData()

                MessageBox.Show("Mapping COA Berhasil Disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloads both grids and then ends in NewDept's state, so after a save the form is
                ' ready for a new mapping.
                LoadGrid()
                LoadGridItem()
                ShowData()
                NewDept()
            End If
        Catch ex As SqlClient.SqlException
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Writes the header and then each child row in one transaction. Any failure rolls back and
    ''' rethrows to btnSaveMapping_Click, which shows the message; the shared connection is closed
    ''' in every case.
    ''' </summary>
    Private Sub SaveData()
        Try
            strAplikasi = "frmMapCOADept"

            Dim StrKdDept As String
            If cboDept.Text = "MENU" Then
                StrKdDept = txtIDDeptMenu.Text
            Else
                StrKdDept = txtIDDeptBrg.Text
            End If

            Dim strJenisCrit As String
            ' Maps the selected radio button to the transaction type text; when neither of the
            ' first two is checked, "TIDAK ADA" is sent.
            If rbTransferOut.Checked Then
                strJenisCrit = "TRANSFER OUT"
            Else
                If rbPerlengkapan.Checked Then
                    strJenisCrit = "PERLENGKAPAN"
                Else
                    strJenisCrit = "TIDAK ADA"
                End If

            End If


            ' ConnectionStandard must leave gObjDbConnection open, because the next line begins
            ' the transaction on it.
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            ' Text values are quote-doubled before they are joined into the EXEC statement. The
            ' Using closes the reader before the detail commands run on the same connection, which
            ' cannot run another command while a reader is open.
            Using rdHeader As SqlClient.SqlDataReader = ExecuteReader_Tran("EXEC spMappingCOA_BrgMenuIU '" & cboDept.Text.Replace("'", "''") & "','" & StrKdDept.Replace("'", "''") & "','" & txtNmDept.Text.Replace("'", "''") & "','" & gStrLoginID & "','" & strJenisCrit & "' ")


            End Using

            Dim intDetail As Integer = 0
            ' Sends every row in the grid, both rows loaded from the database and rows added in
            ' this session.
            For r As Int32 = 0 To DGVGridChild.Rows.Count - 1
                intDetail = intDetail + 1
                ' The shared gObjDbCommand is reused for each row; clearing its parameters on each
                ' pass keeps them from piling up.
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction

                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spMappingCOA_BrgMenu_DetailIU"
                    With .Parameters
                        .Clear()
                        ' Only the code columns 0, 1, 2, 4, 6 and 8 plus the name in column 3 are
                        ' sent; the account name columns 5, 7 and 9 are display-only.
                        .Add("@Jenis", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(r).Cells(0).Value.ToString
                        .Add("@IDDept", SqlDbType.VarChar, 5).Value = DGVGridChild.Rows(r).Cells(1).Value.ToString
                        .Add("@IDDetail", SqlDbType.VarChar, 5).Value = DGVGridChild.Rows(r).Cells(2).Value.ToString
                        .Add("@NmDetail", SqlDbType.VarChar, 50).Value = DGVGridChild.Rows(r).Cells(3).Value.ToString
                        .Add("@Acc_Default", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(r).Cells(4).Value.ToString
                        .Add("@Acc_HPP", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(r).Cells(6).Value.ToString
                        .Add("@Acc_SJ", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(r).Cells(8).Value.ToString
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    End With
                    .ExecuteNonQuery()

                End With
            Next

            ' Reached only if the header and all detail calls succeeded, so a partial mapping is
            ' never committed.
            gObjDbTransaction.Commit()
            bolChangeDetail = False

        Catch Ex As SqlClient.SqlException
            ConnectionRollback()
            Throw Ex
        Catch Ex As Exception
            ConnectionRollback()
            Throw Ex
        Finally
            gObjDbConnection.Close()
        End Try

    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewDetail()

    End Sub
    ''' <summary>
    ''' Edit leaves the kind locked along with the ID, so only the name, transaction type and
    ''' details can change.
    ''' </summary>
    Private Sub btnEditMapping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditMapping.Click
        EditData()
        cboDept.Enabled = False
    End Sub

    ''' <summary>
    ''' Upper-cases typed characters; Enter is consumed and runs the filter through btnFilter.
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
    ''' The ID, name and detail-name boxes upper-case typed characters, so stored values and
    ''' CekBarang's exact comparisons see upper case.
    ''' </summary>
    Private Sub txtIDDeptBrg_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDDeptBrg.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtIDDeptMenu_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDDeptMenu.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtNmDept_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNmDept.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtNmDetail_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNmDetail.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)

    End Sub

    ''' <summary>
    ''' Colours the search box to show whether a filter text is present.
    ''' </summary>
    Private Sub txtSearch_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to a new mapping before reloading, so a header that was selected is not kept
    ''' after filtering.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        NewDept()
        LoadGrid()
        LoadGridItem()
    End Sub

    ''' <summary>
    ''' Green when saving is possible and red when it is not, following every change to Enabled.
    ''' </summary>
    Private Sub btnSaveMapping_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveMapping.EnabledChanged
        If btnSaveMapping.Enabled Then
            btnSaveMapping.BackColor = Color.Green
        Else
            btnSaveMapping.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Opens a modal account picker over detail-type accounts (Type_Acc = 'D'), capped at 50000
    ''' rows. If a SearchBox is already open it does nothing; otherwise, when bolPick shows a
    ''' choice, it copies the picked code and name into the default account boxes.
    ''' </summary>
    Private Sub btnAccDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccDef.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            Dim strSQL As String
            strSQL = "select top 50000 " & _
                    "Kd_Acc as 'No', " & _
                      "Nama_Acc as 'Name', " & _
                      "'' as 'Desc'" & _
                      "from vwCOADetail " & vbCrLf & _
                      "where Type_Acc = 'D'"

            Dim form = From f As SearchBox In Application.OpenForms().OfType(Of SearchBox)()
            Dim bolFormOpen As Boolean = form.Any
            If bolFormOpen Then

            Else
                Dim objForm As New SearchBox
                With objForm
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                If objForm.bolPick Then
                    txtID_AccDef.Text = objForm.strValue1
                    txtNm_AccDef.Text = objForm.strValue2
                End If
                objForm.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same account picker as btnAccDef_Click, filling the HPP account boxes.
    ''' </summary>
    Private Sub btnAccHPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccHPP.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            Dim strSQL As String
            strSQL = "select top 50000 " & _
                      "Kd_Acc as 'No', " & _
                      "Nama_Acc as 'Name', " & _
                      "'' as 'Desc'" & _
                      "from vwCOADetail " & vbCrLf & _
                      "where Type_Acc = 'D' "

            Dim form = From f As SearchBox In Application.OpenForms().OfType(Of SearchBox)()
            Dim bolFormOpen As Boolean = form.Any
            If bolFormOpen Then

            Else
                Dim objForm As New SearchBox
                With objForm
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                If objForm.bolPick Then
                    txtID_AccHPP.Text = objForm.strValue1
                    txtNm_AccHPP.Text = objForm.strValue2
                End If
                objForm.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same account picker as btnAccDef_Click, filling the SJ account boxes.
    ''' </summary>
    Private Sub btnAccSJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccSJ.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            Dim strSQL As String
            strSQL = "select top 50000 " & _
                      "Kd_Acc as 'No', " & _
                      "Nama_Acc as 'Name', " & _
                      "'' as 'Desc'" & _
                      "from vwCOADetail " & vbCrLf & _
                      "where Type_Acc = 'D' "

            Dim form = From f As SearchBox In Application.OpenForms().OfType(Of SearchBox)()
            Dim bolFormOpen As Boolean = form.Any
            If bolFormOpen Then

            Else
                Dim objForm As New SearchBox
                With objForm
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                If objForm.bolPick Then
                    txtID_AccSJ.Text = objForm.strValue1
                    txtNm_AccSJ.Text = objForm.strValue2
                End If
                objForm.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Any change of kind blanks both ID boxes and shows only the box for the chosen kind. Other
    ''' text, including empty, leaves visibility as it was.
    ''' </summary>
    Private Sub cboDept_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDept.SelectedValueChanged
        txtIDDeptBrg.Text = ""
        txtIDDeptMenu.Text = ""
        If cboDept.Text = "MENU" Then
            txtIDDeptBrg.Visible = False
            txtIDDeptMenu.Visible = True

        ElseIf cboDept.Text = "BARANG" Then
            txtIDDeptBrg.Visible = True
            txtIDDeptMenu.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The clear buttons empty an account's code and name together, so SaveData sends an empty code
    ''' for that account.
    ''' </summary>
    Private Sub btnClearROG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearROG.Click
        txtID_AccDef.Text = ""
        txtNm_AccDef.Text = ""

    End Sub

    Private Sub btnClearHPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearHPP.Click
        txtID_AccHPP.Text = ""
        txtNm_AccHPP.Text = ""
    End Sub

    Private Sub btnClearSJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSJ.Click
        txtID_AccSJ.Text = ""
        txtNm_AccSJ.Text = ""
    End Sub

End Class
