Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient

Public Class frmKaryawan

    Private strTypeEksekusi As String

    Private Sub frmKaryawan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both stored procedures receive the login ID as an Int parameter, so input here is
        ' limited with the Only_Decimal validation type.
        AssignValidation(txtLoginid, mdlInputValidation.ValidationType.Only_Decimal)

        ' The combos are loaded first because KosongkanData sets their SelectedValue, which needs
        ' a bound data source.
        LoadDept()
        LoadJabatan()
        LoadGrid()
        KosongkanData()

        ' This is a shared property, so it switches off the cross-thread access check for every
        ' control in the process, not only this form.
        Control.CheckForIllegalCrossThreadCalls = False

    End Sub

    ''' <summary>
    ''' Read-only view of a picked grid row; Save is disabled here, so SaveData is not reached while
    ''' the mode is "SHOW DATA".
    ''' </summary>
    Private Sub MunculkanData()

        strTypeEksekusi = "SHOW DATA"

        lblMode.Text = "Mode : SHOW DATA"


        txtLoginid.Enabled = False
        txtNamaKaryawan.Enabled = False
        txtPass.Enabled = False
        txtRePass.Enabled = False
        cboDept.Enabled = False
        cboJabatan.Enabled = False
        chkStatus.Enabled = False

        btnEdit.Enabled = True
        btnSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Login ID is left disabled by MunculkanData and not re-enabled here, so the key of the record
    ''' being edited cannot be changed before the update.
    ''' </summary>
    Private Sub EditData()

        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"

        txtNamaKaryawan.Enabled = True
        txtPass.Enabled = True
        txtRePass.Enabled = True
        cboDept.Enabled = True
        cboJabatan.Enabled = True
        chkStatus.Enabled = True

        btnSave.Enabled = True
        btnEdit.Enabled = False

    End Sub

    ''' <summary>
    ''' btnPerbarui becomes enabled again only through a click on an access row in
    ''' DGVAkses_CellClick.
    ''' </summary>
    Private Sub ClearAkses()

        txtAplikasi.Text = ""
        cboAkses.SelectedIndex = -1

        btnPerbarui.Enabled = False

    End Sub

    ''' <summary>
    ''' New-record mode; the status box is forced checked and locked, so SaveData sends "Y" for
    ''' every new record. It ends by reloading the access grid for the now empty login ID.
    ''' </summary>
    Private Sub KosongkanData()

        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"

        txtNamaKaryawan.Text = ""
        txtNamaKaryawan.Enabled = True

        txtLoginid.Focus()
        txtLoginid.Text = ""
        txtLoginid.Enabled = True
        txtPass.Text = ""
        txtRePass.Text = ""
        txtPass.Enabled = True
        txtRePass.Enabled = True
        ' LoadDept and LoadJabatan put a NULL row at the top of each list; DBNull here targets
        ' that blank entry.
        cboDept.SelectedValue = DBNull.Value
        cboDept.Enabled = True
        cboJabatan.SelectedValue = DBNull.Value
        cboJabatan.Enabled = True
        chkStatus.Checked = True
        chkStatus.Enabled = False

        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False

        ClearAkses()
        LoadGridAkses()

    End Sub


    ''' <summary>
    ''' Always reloads the full list first, then replaces it with a filtered source when search text
    ''' exists. Example: with header text "Nama", typing O'NEIL builds Nama Like '%O''NEIL%',
    ''' doubling the quote for the filter expression.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strHeader As String = ""

        Try

            DGVListUser.DataSource = GetListUser()

            If txtSearch.TextLength > 0 Then
                strHeader = String.Format(DGVListUser.Columns("Nama").HeaderText + " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))

                DGVListUser.DataSource = GetGridFilter(DGVListUser, strHeader, "Kode")
            End If

            ' Hidden columns stay in the grid, so ClickGridHeader can still read cells by fixed
            ' index.
            DGVListUser.Columns("Kd_Dept").Visible = False
            DGVListUser.Columns("Kd_Jab").Visible = False

            Call SetupGrid(DGVListUser, "H")

            ' RowCount reflects the grid after any filtering.
            lblRow.Text = "( " & DGVListUser.RowCount & " row(s) affected )"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses its own connection inside Using blocks, so it neither needs nor disturbs the shared
    ''' global connection used by the save path.
    ''' </summary>
    Private Function GetListUser() As DataTable

        Dim tblListUser As New DataTable
        Dim StrConString As String = mdlStart.gObjDbConString

        Using objDbConnection As New SqlConnection(StrConString)
            Using MyCommand As New SqlCommand("select * from vwListUserLogin", objDbConnection)

                Dim dr As SqlDataReader

                objDbConnection.Open()
                dr = MyCommand.ExecuteReader
                tblListUser.Load(dr)

            End Using
        End Using

        Return tblListUser

    End Function

    ''' <summary>
    ''' Column indexes 0 and 1 are Aplikasi and Akses in the query's select order;
    ''' DGVAkses_CellClick reads the same indexes.
    ''' </summary>
    Private Sub LoadGridAkses()

        Try

            DGVAkses.DataSource = GetListGridAkses()
            DGVAkses.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            DGVAkses.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            DGVAkses.GridColor = Color.SkyBlue
            DGVAkses.DefaultCellStyle.ForeColor = Color.Black
            DGVAkses.DefaultCellStyle.BackColor = Color.LightBlue
            DGVAkses.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Function GetListGridAkses() As DataTable

        Dim ds As New DataTable
        Dim strConString As String = mdlStart.gObjDbConString

        Using connection As New SqlClient.SqlConnection(strConString)
            ' The text is compared with the int column, so an empty login ID converts to 0 and the
            ' "<> 0" condition returns no rows, giving an empty grid in new-record mode.
            Using MyCommand As New SqlCommand("select txtAplikasi as 'Aplikasi',txtAkses as 'Akses' from Addition_DataKaryawan_Akses with(nolock) where intID_Karyawan=@ID and intID_Karyawan<> 0 order by txtAplikasi ", connection)

                MyCommand.Parameters.Add("@ID", SqlDbType.VarChar, 50).Value = txtLoginid.Text

                Dim dr As SqlDataReader

                connection.Open()
                dr = MyCommand.ExecuteReader
                ds.Load(dr)

            End Using
        End Using

        Return ds

    End Function

    ''' <summary>
    ''' Opens the shared global connection through ConnectionStandard, fills the shared adapter and
    ''' dataset, binds the combo, and closes the connection in Finally even when the query fails.
    ''' </summary>
    Private Sub LoadDept()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            Dim strQuery As String
            ' UNION ALL adds a NULL row; ORDER BY applies to the whole union and SQL Server sorts
            ' NULL first, so the blank entry heads the list.
            strQuery = "Select  NULL AS 'Kd_Dept', NULL AS 'Nama_Dept'union all Select distinct Kd_Dept,Nama_Dept from Department order by Nama_Dept"

            gObjDbAdapter = New SqlDataAdapter(strQuery, gObjDbConnection)
            gObjDbDataset = New DataSet
            ' The combo keeps a reference to this table, so a later reassignment of gObjDbDataset
            ' by LoadJabatan or other code does not unbind it.
            gObjDbAdapter.Fill(gObjDbDataset)

            'bind data
            With cboDept
                .DataSource = gObjDbDataset.Tables(0)
                .DisplayMember = "Nama_Dept"
                .ValueMember = "Kd_Dept"

            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as LoadDept, for positions.
    ''' </summary>
    Private Sub LoadJabatan()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            Dim strQuery As String
            strQuery = "Select  NULL AS 'Kd_Jab', NULL AS 'Nama_Jab'union all Select distinct Kd_Jab,Nama_Jab from Jabatan order by Nama_Jab"

            gObjDbAdapter = New SqlDataAdapter(strQuery, gObjDbConnection)
            gObjDbDataset = New DataSet
            gObjDbAdapter.Fill(gObjDbDataset)

            'bind data
            With cboJabatan
                .DataSource = gObjDbDataset.Tables(0)
                .DisplayMember = "Nama_Jab"
                .ValueMember = "Kd_Jab"

            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: any empty field, then password mismatch, then a Yes/No confirmation. An
    ''' empty combo Text catches the blank NULL entry. Exceptions rethrown by SaveData land in the
    ''' Catch blocks here, and Finally restores the cursor on every path.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click


        If txtNamaKaryawan.Text = "" Or txtPass.Text = "" Or txtRePass.Text = "" Or txtLoginid.Text = "" Or cboDept.Text = "" Or cboJabatan.Text = "" Then

            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtLoginid.Focus()
            Exit Sub

        ElseIf txtPass.Text <> txtRePass.Text Then

            MessageBox.Show("Password Berbeda!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Else

            Try
                If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    SaveData()

                    ' The message is chosen before KosongkanData resets the mode to "INSERT";
                    ' reversing these steps would always show the insert message.
                    If strTypeEksekusi = "INSERT" Then
                        MessageBox.Show("Karyawan Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Informasi Karyawan Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    LoadGrid()
                    KosongkanData()
                End If
            Catch ex As SqlException
                MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.Cursor = Cursors.Default
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Encrypts the password with the settings key also used for decryption in ClickGridHeader,
    ''' maps the checkbox to "Y"/"N", and runs spKaryawanIU in a transaction that is committed on
    ''' success or rolled back and rethrown on any exception.
    ''' </summary>
    Private Sub SaveData()

        Try

            Dim hash As String = AES_Encrypt(txtPass.Text, My.Settings.KeyLogin)

            Dim strStatus As String
            Dim strLoginID As String

            If chkStatus.Checked = True Then
                strStatus = "Y"
            Else
                strStatus = "N"
            End If

            ' The login name "ujbuser" is sent as 888; any other gStrLoginID is passed unchanged
            ' and must convert to Int when the command runs.
            If gStrLoginID = "ujbuser" Then
                strLoginID = "888"
            Else
                strLoginID = gStrLoginID
            End If

            If True Then

                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'mulai transaksi
                gObjDbTransaction = gObjDbConnection.BeginTransaction

                'scope transaksi
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction

                    .CommandType = CommandType.StoredProcedure

                    .CommandText = "spKaryawanIU"

                    With .Parameters
                        ' gObjDbCommand is shared with UpdateAkses and other code, so earlier
                        ' parameters are cleared before adding these.
                        .Clear()
                        ' Text goes into Int parameters and is converted at execution; non-numeric
                        ' text fails there and triggers the rollback.
                        .Add("@ID_karyawan", SqlDbType.Int).Value = txtLoginid.Text
                        .Add("@Nama_Karyawan", SqlDbType.VarChar, 50).Value = txtNamaKaryawan.Text
                        .Add("@Kd_Dept", SqlDbType.Int).Value = cboDept.SelectedValue
                        .Add("@Kd_Jab", SqlDbType.Int).Value = cboJabatan.SelectedValue
                        .Add("@Password", SqlDbType.VarChar, 100).Value = hash
                        .Add("@Status", SqlDbType.VarChar, 1).Value = strStatus
                        .Add("@LoginID", SqlDbType.Int).Value = strLoginID
                        ' The same procedure serves both modes; only this value differs between
                        ' insert and update.
                        .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi

                    End With

                    .ExecuteNonQuery()
                End With

                ' Reached only after ExecuteNonQuery succeeds; the Finally below closes the shared
                ' connection whether the commit or the rollback path ran.
                gObjDbTransaction.Commit()
            End If

        Catch ex As SqlClient.SqlException
            ConnectionRollback()
            Throw ex
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        KosongkanData()

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditData()
    End Sub

    ''' <summary>
    ''' Both a mouse click and key navigation refresh the detail fields from the current row.
    ''' </summary>
    Private Sub DGVListUser_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVListUser.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVListUser_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVListUser.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Copies the current row into the edit fields by fixed column index (6 login ID, 1 name, 2 and
    ''' 4 combo values, 8 status text, 9 encrypted password), then switches to read-only mode and
    ''' loads that employee's access rows.
    ''' </summary>
    Private Sub ClickGridHeader()
        Try

            Dim strStatus As String

            ' Cleared first so an access row picked for the previous employee cannot be applied to
            ' the new one.
            Call ClearAkses()
            If DGVListUser.CurrentRow Is Nothing Then Exit Sub

            Dim index As Integer = DGVListUser.CurrentRow.Index
            txtLoginid.Text = DGVListUser(6, index).Value
            txtNamaKaryawan.Text = DGVListUser(1, index).Value

            cboDept.SelectedValue = DGVListUser(2, index).Value
            cboJabatan.SelectedValue = DGVListUser(4, index).Value

            strStatus = DGVListUser(8, index).Value

            ' Only the exact text "Aktif" checks the box; any other status text leaves it
            ' unchecked.
            If strStatus = "Aktif" Then
                chkStatus.Checked = True
            Else
                chkStatus.Checked = False
            End If

            ' The decrypted password fills both boxes, so a later edit passes the match check in
            ' btnSave_Click unless the user changes one.
            Dim d As String = AES_Decrypt(DGVListUser(9, index).Value, My.Settings.KeyLogin)

            txtPass.Text = d
            txtRePass.Text = d

            Call MunculkanData()
            ' Must follow the assignment to txtLoginid, because GetListGridAkses reads that text
            ' box for its @ID parameter.
            Call LoadGridAkses()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub DGVAkses_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVAkses.CellClick

        Try

            ' Guards against an empty access grid, where CurrentRow would have no row to read.
            If DGVAkses.Rows.Count <= 0 Then
                Exit Sub
            End If

            btnPerbarui.Enabled = True

            Dim index As Integer = DGVAkses.CurrentRow.Index
            txtAplikasi.Text = DGVAkses(0, index).Value
            cboAkses.Text = DGVAkses(1, index).Value


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' KeyPress covers typed characters only; pasted text is not upper-cased by this handler.
    ''' </summary>
    Private Sub txtNamaKaryawan_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNamaKaryawan.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub
    Private Sub txtSearch_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Enter is swallowed and runs the filter instead; other keys pass through after
        ' upper-casing.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Colour shows whether a search term is currently entered.
    ''' </summary>
    Private Sub txtSearch_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        ' Resets the form to new-record mode before reloading, so no previously picked row stays
        ' in the fields after filtering.
        btnNew.PerformClick()
        LoadGrid()
    End Sub
    ''' <summary>
    ''' Exports the grid's current DataSource, which is the filtered view when a search is active.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If DGVListUser.RowCount > 0 Then
            Try
                Dim strNameXLS As String
                With SaveFileDialog1
                    ' Clearing the name first means a cancelled dialog leaves it empty, and the
                    ' export is skipped.
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strNameXLS = .FileName
                End With

                If strNameXLS <> "" Then
                    Me.Cursor = Cursors.WaitCursor
                    If ExportToExcell(strNameXLS, DGVListUser.DataSource) = True Then
                        MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Me.Cursor = Cursors.Default
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Restores the cursor on every path, including when an exception skips the reset inside
        ' the Try.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Requires an access value, skips the update when it equals the value already in the picked
    ''' row, then asks for confirmation before calling UpdateAkses and refreshing the access grid.
    ''' </summary>
    Private Sub btnPerbarui_Click(sender As Object, e As EventArgs) Handles btnPerbarui.Click

        If cboAkses.Text = "" Then

            MessageBox.Show("Isi Akses terlebih dahulu!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Else


            ' The button is enabled only after an access row click, so a current row is expected
            ' here.
            Dim index As Integer = DGVAkses.CurrentRow.Index
            If DGVAkses(1, index).Value = cboAkses.SelectedItem Then
                Exit Sub
            End If

            Try
                If MessageBox.Show("Yakin Perbarui Akses..?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor

                    UpdateAkses()
                    MessageBox.Show("Akses berhasil diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    ClearAkses()
                    LoadGridAkses()

                End If
            Catch ex As SqlException
                MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Me.Cursor = Cursors.Default
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Runs spAksesIU on the shared command through KoneksiUtama_Buka and KoneksiUtama_Tutup,
    ''' without a transaction; exceptions are rethrown to btnPerbarui_Click after the connection is
    ''' closed.
    ''' </summary>
    Private Sub UpdateAkses()

        Try

            KoneksiUtama_Buka()

            With gObjDbCommand
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spAksesIU"
                With .Parameters
                    ' Clears parameters left on the shared command by SaveData or other callers.
                    .Clear()
                    .Add("@ID", SqlDbType.Int).Value = txtLoginid.Text
                    .Add("@Aplikasi", SqlDbType.VarChar, 100).Value = txtAplikasi.Text
                    .Add("@Akses", SqlDbType.VarChar, 20).Value = cboAkses.SelectedItem
                End With
                .ExecuteNonQuery()
            End With

        Catch ex As SqlException
            Throw ex
        Catch ex As Exception
            Throw ex
        Finally
            KoneksiUtama_Tutup()
        End Try

    End Sub
End Class
