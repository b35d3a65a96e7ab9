' Maintains outlet records and each outlet's account balances on one form. The top grid lists
' outlets from vwOutlet, optionally filtered by the search box, and picking a row copies its
' fields into the editors and loads that outlet's balances from vwOutletSaldo into the child grid.
' The form field strTypeEksekusi holds the mode (INSERT, UPDATE or SHOW DATA) set by
' KosongkanData, EditData and MunculkanData. SaveData passes that mode to spOutletIU, then writes
' every child row through spOutletIU_Saldo in the same transaction. Button visibility comes from
' the user's access level, read once at load.
Imports System.Data.SqlClient

Public Class frmOutlet
    Dim strTypeEksekusi As String
    Private Sub frmOutlet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call LoadGrid()
        Call IsiComboBox()
        Call KosongkanData()
        AssignValidation(txtSaldo, ValidationType.Only_Decimal)

        Control.CheckForIllegalCrossThreadCalls = False

        ' This runs after KosongkanData, so its button settings override the ones KosongkanData
        ' just made. For EDIT, Save stays disabled until Edit is clicked. An unmatched access
        ' value leaves the buttons as KosongkanData set them.
        Select Case GetAksesUser(gStrLoginID, "frmOutlet")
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
        With cboKategori
            ' The DBNull entry gives a blank choice that KosongkanData selects. Its text is empty,
            ' so the completeness check in btnSave_Click rejects a save until Premium or Regular
            ' is picked.
            .Items.Add(DBNull.Value)
            .Items.Add("Premium")
            .Items.Add("Regular")
        End With
    End Sub
    ''' <summary>
    ''' Read-only view of the row picked in the top grid. Code and name stay read-only here and in
    ''' EditData, so only a new record can set them.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"
        txtKode.ReadOnly = True
        txtNama.ReadOnly = True
        txtKeterangan.Enabled = False
        txtAlamat.Enabled = False
        cboKategori.Enabled = False
        chkStatus.Enabled = False
        GroupBox4.Enabled = False
        btnEdit.Enabled = True
        btnSave.Enabled = False
    End Sub
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"
        ' GroupBox4 is enabled only in this mode. KosongkanData and MunculkanData both disable it.
        GroupBox4.Enabled = True
        txtKeterangan.Enabled = True
        txtAlamat.Enabled = True
        cboKategori.Enabled = True
        chkStatus.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub
    ''' <summary>
    ''' Resets the editors to a blank new record and is also the state after each save and filter.
    ''' </summary>
    Private Sub KosongkanData()
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"
        txtKode.Text = "NEW"
        txtNama.Text = ""
        txtNama.ReadOnly = False
        txtKeterangan.Text = ""
        txtKeterangan.Enabled = True
        txtAlamat.Text = ""
        txtAlamat.Enabled = True
        txtNoACC.Text = ""
        txtNmACC.Text = ""
        txtSaldo.Text = "0.00"
        GroupBox4.Enabled = False
        ' LoadGridChild queries by txtKode.Text, so it must run after the code is reset to NEW. It
        ' loads whatever vwOutletSaldo holds under that code.
        Call LoadGridChild()
        cboKategori.SelectedItem = DBNull.Value
        cboKategori.Enabled = True
        chkStatus.Checked = True
        chkStatus.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub
    Private Sub LoadGrid()
        Dim strFilter As String = ""
        Try
            DGVGrid.DataSource = GetListGrid()
            If txtSearch.TextLength > 0 Then
                ' Header texts serve as the filter's column names, and single quotes in the search
                ' are doubled. For example, O'NE becomes 'O''NE' in each Like '%...%' clause.
                strFilter = String.Format(DGVGrid.Columns("Kode").HeaderText + " Like '%{0}%' " + vbCrLf + " Or " + DGVGrid.Columns("Nama_Outlet").HeaderText + " Like '%{0}%' " + vbCrLf + " Or " + DGVGrid.Columns("Keterangan").HeaderText + " Like '%{0}%' " + vbCrLf + " Or " + DGVGrid.Columns("Kategori").HeaderText + " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kode")
            End If
            GroupBox2.ForeColor = Color.White
            GroupBox3.ForeColor = Color.White
            SetupGrid(DGVGrid, "H")
            ' The count is taken after filtering, so it reflects the rows shown.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Function GetListGrid() As DataTable
        Dim objTable As New DataTable
        Dim strKoneksi As String = gObjDbConString

        Using KoneksiSQL As New SqlConnection(strKoneksi)
            ' The full view is read on every call, and filtering happens afterwards on the client.
            Using PerintahSQL As New SqlCommand("select * from vwOutlet", KoneksiSQL)
                KoneksiSQL.Open()
                Dim dr As SqlDataReader = PerintahSQL.ExecuteReader
                objTable.Load(dr)
            End Using
        End Using

        Return (objTable)
    End Function

    Private Sub LoadGridChild()
        Try
            DGVGridChild.DataSource = GetListGridChild()
            ' The balance stays in the data, at cell index 4, which DGVGridChild_CellClick and
            ' SaveData read. Only the column is hidden.
            DGVGridChild.Columns("Saldo").Visible = False
            SetupGrid(DGVGridChild, "D")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetListGridChild() As DataTable
        Dim objTable As New DataTable
        Dim strKoneksi As String = gObjDbConString

        Using KoneksiSQL As New SqlConnection(strKoneksi)
            Using PerintahSQL As New SqlCommand("select * from vwOutletSaldo WHERE Kd_Outlet=@Kd_Outlet", KoneksiSQL)
                PerintahSQL.Parameters.Add("@Kd_Outlet", SqlDbType.VarChar).Value = txtKode.Text
                KoneksiSQL.Open()
                Dim dr As SqlDataReader = PerintahSQL.ExecuteReader
                objTable.Load(dr)
            End Using
        End Using

        Return (objTable)
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A user whose access hides New (READ or EDIT) cannot insert. Save then returns silently
        ' while in new mode.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        If txtKode.Text = "" Or txtNama.Text = "" Or txtKeterangan.Text = "" Or txtAlamat.Text = "" Or cboKategori.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()
            Exit Sub
        End If
        Try
            ' strTypeEksekusi is still the mode of this save here, because SaveData does not
            ' change it. The right message is therefore chosen after saving.
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Cursor = Cursors.WaitCursor
                Call SaveData()

                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                Call LoadGrid()
                Call KosongkanData()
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
        Dim strStatus, strKategori As String
        Try
            If chkStatus.Checked Then
                strStatus = "Y"
            Else
                strStatus = "N"
            End If

            ' Any selection other than Premium maps to R. A blank category is already blocked by
            ' the check in btnSave_Click.
            If cboKategori.SelectedItem = "Premium" Then
                strKategori = "P"
            Else
                strKategori = "R"
            End If

            ' A new outlet is sent with code 0. The textbox shows 0 until KosongkanData resets it
            ' after the save.
            If strTypeEksekusi = "INSERT" Then txtKode.Text = "0"
            Call ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            ' BeginTransaction needs gObjDbConnection open, so ConnectionStandard must run first.
            ' The header insert/update and all balance rows then commit or roll back together.
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spOutletIU"
                With .Parameters
                    ' The shared command is reused for every call, so the previous parameters are
                    ' cleared first.
                    .Clear()
                    .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = txtKode.Text
                    .Add("@Nama_Outlet", SqlDbType.VarChar, 5).Value = txtNama.Text
                    .Add("@Keterangan", SqlDbType.VarChar, 50).Value = txtKeterangan.Text
                    .Add("@Alamat", SqlDbType.VarChar, 150).Value = txtAlamat.Text
                    .Add("@Kategori", SqlDbType.VarChar, 1).Value = strKategori
                    .Add("@Status", SqlDbType.VarChar, 1).Value = strStatus
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With
                .ExecuteNonQuery()
            End With

            ' Each balance row is written with the outlet code from its own first cell, not from
            ' txtKode. Columns 0, 2 and 4 are code, account and balance, matching the order btnAdd
            ' uses when it adds rows.
            For intLoop As Integer = 0 To DGVGridChild.Rows.Count - 1
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spOutletIU_Saldo"
                    With .Parameters
                        .Clear()
                        .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = DGVGridChild.Rows(intLoop).Cells(0).Value.ToString
                        .Add("@Kd_Acc", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(intLoop).Cells(2).Value.ToString
                        .Add("@Saldo", SqlDbType.Decimal).Value = CDec(DGVGridChild.Rows(intLoop).Cells(4).Value)
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    End With
                    .ExecuteNonQuery()
                End With
            Next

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
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Call KosongkanData()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Call EditData()
    End Sub

    Private Sub DGVGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ' CellClick and KeyUp both load the current row, so arrow-key moves load the row as well
        ' as mouse clicks.
        Call ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVGrid.KeyUp
        Call ClickGridHeader()
    End Sub
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Dim intIndex As Integer
        Dim strStatus As String
        Try
            intIndex = DGVGrid.CurrentRow.Index
            ' Grid columns 0 to 5 are read as code, name, description, address, category and
            ' status. The category value is matched against the combo items Premium and Regular.
            txtKode.Text = DGVGrid.Item(0, intIndex).Value
            txtNama.Text = DGVGrid.Item(1, intIndex).Value
            txtKeterangan.Text = DGVGrid.Item(2, intIndex).Value
            txtAlamat.Text = DGVGrid.Item(3, intIndex).Value
            cboKategori.SelectedItem = DGVGrid.Item(4, intIndex).Value
            strStatus = DGVGrid.Item(5, intIndex).Value
            ' Only the exact text Aktif counts as active. Any other status clears the box.
            If strStatus = "Aktif" Then
                chkStatus.Checked = True
            Else
                chkStatus.Checked = False
            End If
            ' This runs after txtKode is set, so the balances loaded belong to the clicked outlet.
            ' MunculkanData then switches the form to view mode.
            Call LoadGridChild()
            Call MunculkanData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub DGVGridChild_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGridChild.CellClick
        Dim intIndex As Integer
        Try
            intIndex = DGVGridChild.CurrentRow.Index
            ' Concatenating with "" turns a null cell into an empty string instead of failing.
            txtNoACC.Text = "" & DGVGridChild.Item(2, intIndex).Value
            txtNmACC.Text = "" & DGVGridChild.Item(3, intIndex).Value
            ' The balance is converted to Decimal first, then shown in the current culture's
            ' currency format.
            txtSaldo.Text = CDec(DGVGridChild.Item(4, intIndex).Value)
            txtSaldo.Text = FormatCurrency(txtSaldo.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtNama_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNama.KeyPress
        ' Only typed characters are uppercased here.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)

        ' Enter (character code 13) is swallowed and runs the filter instead. Every other key
        ' passes through, uppercased.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub txtSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        ' The form is reset before reloading, so no previously selected outlet stays in the
        ' editors while the grid changes.
        Call KosongkanData()
        LoadGrid()
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try
                Dim strFile As String

                With SaveFileDialog1
                    ' The file name is cleared before showing the dialog. A cancelled dialog
                    ' therefore leaves it empty and skips the export.
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strFile = .FileName
                End With

                If strFile = "" Then Exit Try

                Me.Cursor = Cursors.WaitCursor
                If ExportToExcell(strFile, DGVGrid.DataSource) = True Then
                    MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                lblRow.Visible = True
            End Try
        Else
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The cursor is reset here as well, so it returns to default on every path, including
        ' exceptions and the empty-grid message.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnACC_Click(sender As Object, e As EventArgs) Handles btnACC.Click
        Try
            Cursor = Cursors.WaitCursor

            ' Only accounts of type D are offered, capped at 50000 rows. The columns are aliased
            ' No, Name and Desc for the search form's grid.
            Dim search = "select top 50000 Kd_Acc as 'No', Nama_Acc as 'Name', '' as 'Desc'" &
                "from vwCOADetail " & vbCrLf &
                "where Type_Acc = 'D'"
            Dim SForm As SearchBox
            ' If a SearchBox is already open, this returns without opening another. Finally still
            ' restores the cursor.
            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Sub
            End If
            SForm = New SearchBox
            With SForm
                .Text = "Search Account"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(search)
                .ShowDialog()
            End With
            ' The account is copied only when the user picked a row. Closing the search form
            ' without a pick leaves the fields unchanged.
            If SForm.bolPick Then
                txtNoACC.Text = SForm.strValue1
                txtNmACC.Text = SForm.strValue2
            End If
            SForm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            If txtNmACC.Text = "" Then
                MessageBox.Show("Account belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim intRow As Integer = DGVGridChild.Rows.Count + 1
            Dim strNoAcc As String = txtNoACC.Text
            Dim strNmAcc As String = txtNmACC.Text
            Dim decSaldo As Decimal = CDec(txtSaldo.Text)
            ' The array order code, name, account number, account name and balance must match the
            ' child grid's columns, because SaveData reads them back by index 0, 2 and 4.
            Dim arrValue() As String = {txtKode.Text, txtNama.Text, strNoAcc, strNmAcc, decSaldo}

            ' The selected balance row is removed from the table (Mono's Rows.Remove of a bound row
            ' leaves it there) and an edited copy is appended, so a changed account moves to the end.
            DGVGridChild.DataSource.Rows.Remove(DGVGridChild.CurrentRow.DataBoundItem.Row)

            DGVGridChild.DataSource.Rows.Add(arrValue)

            ' Moving the current cell to the last row makes CurrentRow the appended copy. The
            ' yellow highlight marks it, and a later Add replaces this row.
            DGVGridChild.CurrentCell = DGVGridChild.Rows(DGVGridChild.Rows.Count - 1).Cells(3)
            DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtSaldo_Leave(sender As Object, e As EventArgs) Handles txtSaldo.Leave
        ' Reformats the balance whenever focus leaves the box. Load attaches a decimal-only
        ' validation to this field.
        txtSaldo.Text = FormatCurrency(txtSaldo.Text)
    End Sub
End Class
