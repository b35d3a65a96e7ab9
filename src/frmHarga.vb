' Maintains supplier prices for items. A grid lists current prices from vwHarga, and a second grid
' shows the price history of the selected item and supplier pair. The mode field starts as INSERT
' when the form is cleared. Clicking a grid row switches it to SHOW DATA, and the Edit button
' switches it to UPDATE. Saving sends that mode, with the codes and price, to the spHargaIU
' procedure inside a transaction on the shared global connection, then reloads both grids. The
' user's access level decides which of the New, Edit and Save buttons are shown.
Imports System.Data.SqlClient
Imports System.Data

Public Class frmHarga

    Dim strTypeEksekusi, strNilai As String

    Private Sub frmHarga_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Limits typing in the price box to decimal input before any data is shown.
        AssignValidation(txtHarga, ValidationType.Only_Decimal)

        LoadGrid()
        KosongkanData()

        Control.CheckForIllegalCrossThreadCalls = False

        Dim StrAkses As String
        StrAkses = GetAksesUser(gStrLoginID, "frmHarga")

        ' Any access value not listed here leaves the buttons as the designer set them.
        Select Case StrAkses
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
                ' EDIT users start with Save disabled until a row is shown and Edit is pressed.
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
    ''' Called after a grid row is loaded: the keys and price are locked, so only Edit can move on
    ''' to a save.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"

        txtKdBarang.Enabled = False
        txtKdSupplier.Enabled = False
        txtHarga.Enabled = False
        btnBarang.Enabled = False
        btnSupplier.Enabled = False

        btnEdit.Enabled = True
        btnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Only the price is unlocked, so an update keeps the item and supplier keys of the loaded row.
    ''' </summary>
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"

        txtHarga.Enabled = True

        btnSave.Enabled = True
        btnEdit.Enabled = False

    End Sub

    ''' <summary>
    ''' Resets to INSERT mode. The history grid is reloaded with empty keys, which clears it unless
    ''' rows match empty codes.
    ''' </summary>
    Private Sub KosongkanData()
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"

        txtKdBarang.Text = ""
        txtKdSupplier.Text = ""
        txtHarga.Text = ""
        txtHarga.Enabled = True
        txtNamaBarang.Text = ""
        txtNamaSupplier.Text = ""

        btnBarang.Enabled = True
        btnSupplier.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False

        LoadGridHistori()
        ' The string "0" becomes the baseline, so a new price whose text is exactly "0" is refused
        ' as unchanged.
        strNilai = 0

    End Sub

    Private Sub LoadGrid()

        Dim filterstring As String = ""

        Try
            DGVGrid.DataSource = GetListGrid()

            ' The filter is built from the column header texts, with any single quote in the
            ' search text doubled. For example, O'NEIL becomes O''NEIL inside each Like '%...%'
            ' term.
            If txtSearch.TextLength > 0 Then

                filterstring = _
                     String.Format( _
                         DGVGrid.Columns("Kd_Brg").HeaderText + " Like '%{0}%' " & vbCrLf & _
                         " Or " + DGVGrid.Columns("Nama_Barang").HeaderText + " Like '%{0}%' " & vbCrLf & _
                         " Or " + DGVGrid.Columns("Kd_Supl").HeaderText + " Like '%{0}%' " & vbCrLf & _
                         " Or " + DGVGrid.Columns("Nama_Supplier").HeaderText + " Like '%{0}%' " _
                         , txtSearch.Text.Replace("'", "''"))

                DGVGrid.DataSource = GetGridFilter(DGVGrid, filterstring, "Kd_Brg")

            End If

            ' The price column is hidden in the list but still read by index in ClickGridHeader.
            DGVGrid.Columns("Harga").Visible = False

            SetupGrid(DGVGrid, "H")

            ' RowCount is taken after filtering, so it shows the number of visible rows.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole vwHarga view into a DataTable. The reader is consumed by Load before the
    ''' connection is disposed.
    ''' </summary>
    Private Function GetListGrid() As DataTable

        Dim iData As New DataTable
        Dim strCon = gObjDbConString

        Using conn As New SqlClient.SqlConnection(strCon)
            Using da As New SqlClient.SqlCommand("select * from vwHarga", conn)

                conn.Open()
                Dim dr As SqlDataReader = da.ExecuteReader()
                iData.Load(dr)

            End Using
        End Using

        Return iData

    End Function

    Private Sub LoadGridHistori()
        Try
            DGVHistori.DataSource = GetListGridHistori()
            SetupGrid(DGVHistori, "D")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the history for the item and supplier codes in the text boxes, newest Tgl_Berlaku
    ''' first, using parameters instead of string concatenation.
    ''' </summary>
    Private Function GetListGridHistori() As DataTable

        Dim iData As New DataTable
        Dim strCon = gObjDbConString

        Using conn As New SqlClient.SqlConnection(strCon)
            Using da As New SqlClient.SqlCommand("select * from vwHarga_Histori where kd_barang= @kd_barang" & _
                                                 " and supplier_id = @supplier_id order by Tgl_Berlaku desc", conn)

                da.Parameters.AddWithValue("@kd_barang", txtKdBarang.Text)
                da.Parameters.AddWithValue("@supplier_id", txtKdSupplier.Text)

                conn.Open()
                Dim dr As SqlDataReader = da.ExecuteReader()
                iData.Load(dr)

            End Using
        End Using

        Return iData

    End Function


    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Users whose New button is hidden (READ or EDIT access) cannot save while the form is in
        ' INSERT mode; the click does nothing.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        If txtKdBarang.Text = "" Or txtNamaBarang.Text = "" Or _
            txtKdSupplier.Text = "" Or txtNamaSupplier.Text = "" Or _
            txtHarga.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKdBarang.Focus()
            Exit Sub
        Else
            ' This is a plain string comparison, so a price entered with different formatting than
            ' the loaded text counts as changed.
            If strNilai = txtHarga.Text Then
                MessageBox.Show("Harga tidak berubah!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtHarga.Focus()
                Exit Sub
            End If
        End If

        Try

            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
               Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor

                ' Any exception from SaveData has already been rolled back there and is shown by
                ' the handlers below.
                SaveData()

                ' The mode is read again after saving, so the message matches what was sent as
                ' @TipeTask.
                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                LoadGrid()
                LoadGridHistori()

            End If

        Catch ex As SqlException
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Uses the global connection, transaction and command objects. BeginTransaction needs
    ''' gObjDbConnection to be open after ConnectionStandard returns.
    ''' </summary>
    Private Sub SaveData()
        Try

            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction

                .CommandType = CommandType.StoredProcedure
                .CommandText = "spHargaIU"

                With .Parameters
                    ' The command object is shared, so parameters left from an earlier call must
                    ' be cleared.
                    .Clear()

                    .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = txtKdBarang.Text
                    .Add("@Supplier_ID", SqlDbType.VarChar, 4).Value = txtKdSupplier.Text
                    ' Thousands separators are stripped before conversion, so 1,250,000 becomes
                    ' 1250000.
                    .Add("@Harga", SqlDbType.Decimal).Value = Convert.ToDecimal(Trim(txtHarga.Text.Replace(",", "")))
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi

                End With

                .ExecuteNonQuery()
            End With

            ' Commit is reached only if the procedure ran without throwing.
            gObjDbTransaction.Commit()

        Catch Ex As SqlException
            ConnectionRollback()
            ' Rethrown after rollback so btnSave_Click reports the error and skips its success
            ' message.
            Throw Ex
        Catch Ex As Exception
            ConnectionRollback()
            Throw Ex
        Finally
            ' Runs on both success and failure, so the shared connection is never left open by
            ' this method.
            gObjDbConnection.Close()
        End Try


    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        KosongkanData()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditData()
    End Sub

    Private Sub DGVGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub


    ''' <summary>
    ''' Runs on both cell clicks and key releases, so moving with arrow keys also loads the row.
    ''' Columns are read by position: 0 and 1 hold the item, 3 and 4 the supplier, and 5 the price,
    ''' with index 2 unused.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Dim iRow As Integer

            iRow = DGVGrid.CurrentRow.Index

            txtKdBarang.Text = DGVGrid.Item(0, iRow).Value
            txtNamaBarang.Text = DGVGrid.Item(1, iRow).Value
            txtKdSupplier.Text = DGVGrid.Item(3, iRow).Value
            txtNamaSupplier.Text = DGVGrid.Item(4, iRow).Value

            ' Prepending "" turns a null cell into an empty string before currency formatting.
            txtHarga.Text = FormatCurrency("" & DGVGrid.Item(5, iRow).Value)
            ' The formatted text becomes the baseline that btnSave_Click compares against.
            strNilai = txtHarga.Text

            MunculkanData()
            ' The history is loaded after the key boxes are filled, because its query reads them.
            LoadGridHistori()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtKdBarang_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKdBarang.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        Dim KeyAscii As Short
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Enter produces character code 13, which equals Keys.Enter, so pressing it runs the
        ' filter instead of typing.
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        ' The colour shows whether a search term is active.
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    Private Sub btnFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilter.Click
        ' Puts the form back into INSERT mode with empty keys before reloading, also for users
        ' with READ or EDIT access, whose New button is hidden.
        KosongkanData()
        LoadGrid()
    End Sub

    Private Sub txtHarga_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHarga.Leave
        ' Uses the current culture's currency format. SaveData later strips commas before
        ' converting the text.
        txtHarga.Text = FormatCurrency(txtHarga.Text)
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Dim iFileName As String

        If DGVGrid.RowCount > 0 Then
            Try
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    iFileName = .FileName
                End With

                ' An empty name means the dialog was cancelled, so the export is skipped.
                If iFileName = "" Then Exit Try

                Me.Cursor = Cursors.WaitCursor

                ' The grid's current DataSource is exported, so an active filter limits the rows
                ' written.
                If ExportToExcell(iFileName, DGVGrid.DataSource) = True Then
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

        ' Also resets the cursor when an exception skipped the reset inside the Try.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnBarang_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBarang.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim strSQL As String

            ' Only active items, at most 50000 rows, with columns aliased No, Name and Desc for
            ' the search box.
            strSQL = "select top 50000 Kd_Barang as 'No', Nama_Barang as 'Name', Kd_Department as 'Desc' from Master_Barang " & vbCrLf & _
                        "where ActiveYN='Y' order by Nama_Barang"

            Dim OpenForm = Application.OpenForms.OfType(Of SearchBox)().Any()

            ' If a SearchBox is already open, the click does nothing.
            If OpenForm Then
            Else

                Dim iForm As New SearchBox

                With iForm
                    .Text = "Search Barang"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                ' The code and name boxes change only when the user actually picked a row.
                If iForm.bolPick = True Then
                    txtKdBarang.Text = iForm.strValue1
                    txtNamaBarang.Text = iForm.strValue2
                End If
                iForm.Dispose()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSupplier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupplier.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim strSQL As String

            ' Only active suppliers are listed, aliased like the item search so the same SearchBox
            ' layout applies.
            strSQL = "select distinct Supplier_ID as 'No',Supplier_Name as 'Name', Alamat as 'Desc' from master_supplier " & vbCrLf & _
                       "where ActiveYN='Y' order by Supplier_Name"
            Dim OpenForm = Application.OpenForms.OfType(Of SearchBox)().Any()

            If OpenForm Then
            Else

                Dim iForm As New SearchBox

                With iForm
                    .Text = "Search Supplier"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                ' As with items, the supplier boxes are left unchanged unless a row was picked.
                If iForm.bolPick = True Then
                    txtKdSupplier.Text = iForm.strValue1
                    txtNamaSupplier.Text = iForm.strValue2
                End If
                iForm.Dispose()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
