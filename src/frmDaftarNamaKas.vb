' Maintains the list of cash accounts: a master grid loaded from vwDaftarNamaKas, two history
' grids (Fin and Opr) for the selected account, and an edit panel of text boxes. The current mode
' lives in strTypeEksekusi. KosongkanData sets it to INSERT, MunculkanData to SHOW DATA and
' EditData to UPDATE, and SaveData passes it to the stored procedure. Clicking a grid row copies
' its cells by column position into the panel, switches to show mode and reloads both history
' grids for that code. Saving runs spDaftarNamaKasIU in one transaction, then reloads every grid
' and returns the form to insert mode.
Imports System.Data.SqlClient
Imports ClassLibrary1

Public Class frmDaftarNamaKas
    Dim strTypeEksekusi As String

    Private Sub frmDaftarNamaKas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AssignValidation(txtJmlFin, ValidationType.Only_Decimal)
        AssignValidation(txtPtgFin, ValidationType.Only_Decimal)
        AssignValidation(txtSelisihFin, ValidationType.Only_Decimal)
        AssignValidation(txtJmlOpr, ValidationType.Only_Decimal)
        AssignValidation(txtPtgOpr, ValidationType.Only_Decimal)
        AssignValidation(txtSelisihOpr, ValidationType.Only_Decimal)
        AssignValidation(txtSaldoFin, ValidationType.Only_Decimal)
        AssignValidation(txtSaldoOpr, ValidationType.Only_Decimal)

        GroupBox4.ForeColor = Color.White
        GroupBox5.ForeColor = Color.White
        GroupBox6.ForeColor = Color.White

        '-- Load Grid 
        LoadGrid()


        '-- Kosongkan Data
        KosongkanData()

        '-- Untuk Multi-Transaksi
        Control.CheckForIllegalCrossThreadCalls = False

        Dim strschmusr As String
        ' The access level returned for this form decides which buttons show; any value outside
        ' the five cases exits and leaves the designer's button settings.
        strschmusr = GetAksesUser(gStrLoginID, "frmDaftarNamaKas")

        Select Case strschmusr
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
                ' KosongkanData ran earlier in this handler and enabled Save, so this line must
                ' stay after it; an EDIT-only user gets Save only after choosing a row and
                ' pressing Edit.
                btnSave.Enabled = False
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
    ''' Read-only view of the row just picked: name and opening balances are locked, and only Edit
    ''' is offered.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"

        txtNama.Enabled = False

        txtSaldoFin.ReadOnly = True
        txtSaldoOpr.ReadOnly = True

        btnEdit.Enabled = True
        btnSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Unlocks only the name and the two opening balances; the amount, pertanggungan and selisih
    ''' boxes stay as loaded.
    ''' </summary>
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"

        txtNama.Enabled = True

        txtSaldoFin.ReadOnly = False
        txtSaldoOpr.ReadOnly = False

        btnSave.Enabled = True
        btnEdit.Enabled = False

    End Sub


    ''' <summary>
    ''' Resets to insert mode. The "NEW" placed in txtKode is tested by GetListGridFin and
    ''' GetListGridOpr and replaced by "0" in btnSave_Click before SaveData converts it to an
    ''' integer. Delete is disabled here and nothing in this form re-enables it.
    ''' </summary>
    Private Sub KosongkanData()
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"

        txtKode.Text = "NEW"
        txtNama.Text = ""
        txtNama.Enabled = True

        txtJmlFin.Text = "0"
        txtPtgFin.Text = "0"
        txtSelisihFin.Text = "0"
        txtSaldoFin.ReadOnly = False
        txtSaldoFin.Text = "0"

        txtSaldoOpr.ReadOnly = False
        txtSaldoOpr.Text = "0"
        txtJmlOpr.Text = "0"
        txtPtgOpr.Text = "0"
        txtSelisihOpr.Text = "0"

        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False

    End Sub


    ''' <summary>
    ''' The full view is always loaded first so DGVGrid has its columns, whose header texts then
    ''' serve as column names in the filter. The filtered table from GetGridFilter then replaces the
    ''' DataSource. That is why the hiding of columns comes after the filter step.
    ''' </summary>
    Private Sub LoadGrid()
        Dim vQuery As String = ""
        '-- Load Grid
        Try
            DGVGrid.DataSource = GetListGrid()

            If txtSearch.TextLength > 0 Or chkOutstanding.Checked Then
                If chkOutstanding.Checked Then
                    If txtSearch.TextLength > 0 Then
                        ' Search plus outstanding: the name must match AND at least one selisih
                        ' must be non-zero. Doubling single quotes keeps a search such as O'NEIL
                        ' inside the quoted literal as O''NEIL.
                        vQuery = String.Format(DGVGrid.Columns("Nama").HeaderText & " Like '%{0}%' " &
                                                      vbCrLf & " AND (Selisih_Fin <> 0 or Selisih_Opr <> 0) ", txtSearch.Text.Replace("'", "''"))
                    Else
                        ' Outstanding only: keeps rows where either the Fin or the Opr selisih is
                        ' not zero; the search text plays no part here.
                        vQuery = String.Format(" (Selisih_Fin <> 0 or Selisih_Opr <> 0) ", txtSearch.Text)
                    End If

                Else
                    ' Search only: the text may match the name or either status column; for ABC
                    ' the expression reads Nama Like '%ABC%' Or ... Like '%ABC%' twice more.
                    vQuery = String.Format(DGVGrid.Columns("Nama").HeaderText & " Like '%{0}%' " &
                                      vbCrLf & " Or " & DGVGrid.Columns("Status_KasFin").HeaderText & " Like '%{0}%' " &
                                      vbCrLf & " Or " & DGVGrid.Columns("Status_KasOpr").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))

                End If

                DGVGrid.DataSource = GetGridFilter(DGVGrid, vQuery, "No")

            End If

            ' Raw amount columns are hidden in the master grid but still read by index in
            ' ClickGridHeader.
            DGVGrid.Columns("Sld_Kas_Fin").Visible = False
            DGVGrid.Columns("Jml_Kas_Fin").Visible = False
            DGVGrid.Columns("Pertanggungan_Fin").Visible = False
            DGVGrid.Columns("Sld_Kas_Opr").Visible = False
            DGVGrid.Columns("Jml_Kas_Opr").Visible = False
            DGVGrid.Columns("Pertanggungan_Opr").Visible = False

            SetupGrid(DGVGrid, "H")

            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the whole view into a DataTable; the reader is fully consumed by Load before the Using
    ''' blocks close the connection.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim tblGrid As New DataTable
        Dim strDBConString As String = gObjDbConString

        Using conection As New SqlConnection(strDBConString)
            Using command As New SqlCommand("select * from vwDaftarNamaKas", conection)
                conection.Open()
                Dim sdrGrid As SqlDataReader = command.ExecuteReader
                tblGrid.Load(sdrGrid)

            End Using

        End Using
        Return tblGrid
    End Function

    Private Sub LoadGridFin()
        '-- Load Grid
        Try
            DGVFin.DataSource = GetListGridFin()

            DGVFin.Columns("No_Kas").Visible = False
            DGVFin.Columns("Nama_Kas").Visible = False
            DGVFin.Columns("Nilai").Visible = False
            SetupGrid(DGVFin, "D")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Function GetListGridFin() As DataTable
        Dim tblGridFin As New DataTable
        Dim strDBConString As String = gObjDbConString
        Dim strKondisi As String

        ' In insert mode there is no account code yet, so the query runs with the fixed key 999999
        ' instead of the text "NEW".
        If txtKode.Text = "NEW" Then
            strKondisi = "999999"
        Else
            strKondisi = txtKode.Text
        End If

        Using conection As New SqlConnection(strDBConString)
            Using command As New SqlCommand("select * from vwHistory_KasFin where No_Kas=@No_Kas", conection)
                command.Parameters.AddWithValue("@No_Kas", strKondisi)
                conection.Open()
                Dim sdrGrid As SqlDataReader = command.ExecuteReader
                tblGridFin.Load(sdrGrid)

            End Using

        End Using
        Return tblGridFin
    End Function

    Private Sub LoadGridOpr()
        '-- Load Grid
        Try
            DGVOpr.DataSource = GetListGridOpr()

            DGVOpr.Columns("No_Kas").Visible = False
            DGVOpr.Columns("Nama_Kas").Visible = False
            DGVOpr.Columns("Nilai").Visible = False
            SetupGrid(DGVOpr, "D")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Function GetListGridOpr() As DataTable
        Dim tblGridOpr As New DataTable
        Dim strDBConString As String = gObjDbConString
        Dim strKondisi As String

        ' Same substitution as in GetListGridFin, applied to the Opr history view.
        If txtKode.Text = "NEW" Then
            strKondisi = "999999"
        Else
            strKondisi = txtKode.Text
        End If

        Using conection As New SqlConnection(strDBConString)
            Using command As New SqlCommand("select * from vwHistory_KasOpr where No_Kas=@No_Kas", conection)
                command.Parameters.AddWithValue("@No_Kas", strKondisi)
                conection.Open()
                Dim sdrGrid As SqlDataReader = command.ExecuteReader
                tblGridOpr.Load(sdrGrid)

            End Using

        End Using
        Return tblGridOpr
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' In insert mode with New hidden (READ or EDIT access) the save is silently refused. This
        ' matters because the Filter button calls KosongkanData, which re-enables Save.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        '-- Validasi Input
        If txtKode.Text = "" Or txtNama.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()
            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Cursor = Cursors.WaitCursor
                '-- SIMPAN DATA DI DATABASE
                If strTypeEksekusi = "INSERT" Then
                    ' The code is sent as 0 on insert because "NEW" would make Convert.ToInt32 in
                    ' SaveData throw.
                    txtKode.Text = "0"
                End If
                SaveData()

                ' strTypeEksekusi still holds the mode used for the save, because KosongkanData
                ' resets it only at the end.
                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' The history grids reload with txtKode as it is now: "0" after an insert, the
                ' edited code after an update. KosongkanData then puts the form back in insert
                ' mode.
                LoadGrid()
                LoadGridFin()
                LoadGridOpr()
                KosongkanData()
            End If

        Catch ex As SqlException
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Uses the shared global connection, command and transaction set up by ConnectionStandard. Any
    ''' exception rolls back through ConnectionRollback and is rethrown to btnSave_Click, which
    ''' shows it. Finally always closes the connection.
    ''' </summary>
    Private Sub SaveData()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            gObjDbTransaction = gObjDbConnection.BeginTransaction()
            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spDaftarNamaKasIU"
                With .Parameters
                    .Clear()
                    ' The conversions run inside the Try, so a non-numeric code or balance causes
                    ' a rollback and an error message rather than a partial save.
                    .Add("@No_Kas", SqlDbType.VarChar, 7).Value = Convert.ToInt32(txtKode.Text)
                    .Add("@Nama_Kas", SqlDbType.VarChar, 50).Value = txtNama.Text
                    .Add("@SaldoFin", SqlDbType.Decimal).Value = Convert.ToDecimal(txtSaldoFin.Text)
                    .Add("@SaldoOpr", SqlDbType.Decimal).Value = Convert.ToDecimal(txtSaldoOpr.Text)
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With

                .ExecuteNonQuery()

            End With

            ' Commit is reached only when ExecuteNonQuery returns without throwing.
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

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        KosongkanData()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        EditData()
    End Sub

    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        '-- Klik Header Grid
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        '-- Klik Header Grid
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Fills the panel from fixed column positions, so the view's column order is a contract. Index
    ''' 0 is the code and 1 the name; 3, 4, 5 and 6 are the Fin saldo, jumlah, pertanggungan and
    ''' selisih; 8 to 11 are the Opr equivalents. Indexes 2 and 7 are not read. A failure anywhere
    ''' is reported and the remaining steps are skipped.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Dim vrow As Integer

        Try
            vrow = DGVGrid.CurrentRow.Index
            txtKode.Text = DGVGrid.Item(0, vrow).Value
            txtNama.Text = DGVGrid.Item(1, vrow).Value

            txtSaldoFin.Text = DGVGrid.Item(3, vrow).Value
            txtJmlFin.Text = DGVGrid.Item(4, vrow).Value
            txtPtgFin.Text = DGVGrid.Item(5, vrow).Value
            txtSaldoOpr.Text = DGVGrid.Item(8, vrow).Value
            txtJmlOpr.Text = DGVGrid.Item(9, vrow).Value
            txtPtgOpr.Text = DGVGrid.Item(10, vrow).Value
            txtSelisihFin.Text = DGVGrid.Item(6, vrow).Value
            txtSelisihOpr.Text = DGVGrid.Item(11, vrow).Value


            ' FormatCurrency turns each raw number into the locale's currency text, so the boxes
            ' show formatted values rather than the cell values.
            txtSaldoFin.Text = FormatCurrency(txtSaldoFin.Text)
            txtJmlFin.Text = FormatCurrency(txtJmlFin.Text)
            txtPtgFin.Text = FormatCurrency(txtPtgFin.Text)
            txtSelisihFin.Text = FormatCurrency(txtSelisihFin.Text)
            txtSaldoOpr.Text = FormatCurrency(txtSaldoOpr.Text)
            txtJmlOpr.Text = FormatCurrency(txtJmlOpr.Text)
            txtPtgOpr.Text = FormatCurrency(txtPtgOpr.Text)
            txtSelisihOpr.Text = FormatCurrency(txtSelisihOpr.Text)

            ' MunculkanData runs before the history reloads so the mode is set even if a history
            ' query fails; both reloads use the txtKode just filled.
            MunculkanData()
            LoadGridFin()
            LoadGridOpr()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNama.KeyPress
        ' Names are stored upper-case because each typed character is converted before it reaches
        ' the box.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)

        ' Enter is swallowed and runs the filter, so the search box acts like pressing Filter.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' Colour shows whether a search term is present: aquamarine when it has text, pink when
        ' empty.
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Clearing first puts txtKode back to "NEW", so the two history grids reload with the
        ' insert-mode key.
        KosongkanData()
        LoadGrid()
        LoadGridFin()
        LoadGridOpr()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click


        If DGVGrid.RowCount > 0 Then
            Try
                Dim filePath As String


                With SaveFileDialog1
                    ' FileName is reset before the dialog, so a cancelled dialog leaves it empty
                    ' and the export is skipped.
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"

                    .ShowDialog()
                    filePath = .FileName
                End With


                If filePath = "" Then
                    Exit Try
                End If

                Cursor = Cursors.WaitCursor
                ' Exports the grid's current DataSource, so a filter in effect limits the rows
                ' written.
                If ExportToExcell(filePath, DGVGrid.DataSource) Then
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

        ' Also restores the cursor when the Try ended early or through the error path.
        Cursor = Cursors.Default

    End Sub

    Private Sub txtSaldoFin_Leave(sender As Object, e As EventArgs) Handles txtSaldoFin.Leave
        ' Reformats a typed balance as currency when the box loses focus.
        txtSaldoFin.Text = FormatCurrency(txtSaldoFin.Text)

    End Sub

    Private Sub txtSaldoOpr_Leave(sender As Object, e As EventArgs) Handles txtSaldoOpr.Leave
        txtSaldoOpr.Text = FormatCurrency(txtSaldoOpr.Text)


    End Sub

    Private Sub chkOutstanding_Click(sender As Object, e As EventArgs) Handles chkOutstanding.Click
        ' The filter reads chkOutstanding.Checked itself, so each click re-runs it with the new
        ' state.
        btnFilter.PerformClick()
    End Sub
End Class
