' Maintains supplier records: the grid lists every row of the vwSupplier view, optionally narrowed
' by the search box. Clicking or keying through a row copies its columns into locked entry fields,
' Edit unlocks them, and New clears them for a fresh record. Save sends the fields to the stored
' procedure spSupplierIU inside a transaction on the shared global connection. strTypeEksekusi is
' the shared state: each mode method sets it, and saving reads it to pick insert or update and the
' success message. The user's access level, read once on load, decides which of New, Edit and Save
' are shown.
Imports System.Data.SqlClient

Public Class frmSupplier
    Private strTypeEksekusi As String
    Private Sub frmSupplier_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The grid is filled first and the fields are then cleared, so the form opens in new-data
        ' mode.
        LoadGrid()
        KosongkanData()

        'BUat validasi angka
        AssignValidation(txtSaldo, ValidationType.Only_Decimal)

        Control.CheckForIllegalCrossThreadCalls = False

        ' An access value not matched below leaves the buttons as the designer set them.
        Select Case GetAksesUser(gStrLoginID, "frmSupplier")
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
                ' Load has just put the form in INSERT mode, so Save stays off until Edit switches
                ' to UPDATE.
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
    ''' Read-only view of a picked row, where only Edit is offered.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"

        txtKode.Enabled = False
        txtNama.Enabled = False
        txtAlamat.Enabled = False
        txtCP.Enabled = False
        txtHari.Enabled = False
        txtTelpFax.Enabled = False
        txtSaldo.ReadOnly = True
        btnTOP.Enabled = False
        chkStatus.Enabled = False
        btnEdit.Enabled = True
        btnSave.Enabled = False
    End Sub
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"

        txtNama.Enabled = True
        txtAlamat.Enabled = True
        txtCP.Enabled = True
        ' The days value is never typed; it only comes from the term-of-payment picker in
        ' btnTOP_Click.
        txtHari.Enabled = False
        txtTelpFax.Enabled = True
        txtSaldo.ReadOnly = False
        btnTOP.Enabled = True
        chkStatus.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub
   
    ''' <summary>
    ''' Only this mode enables txtKode, so a supplier code can be typed only for a new record. A new
    ''' supplier always starts active, because the status box is checked and locked.
    ''' </summary>
    Private Sub KosongkanData()
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"

        txtKode.Text = ""
        txtKode.Enabled = True
        txtNama.Text = ""
        txtNama.Enabled = True
        txtAlamat.Text = ""
        txtAlamat.Enabled = True
        ' Starting at "0" lets the required-field check and the decimal conversion in SaveData
        ' pass when no balance is entered.
        txtSaldo.Text = "0"
        txtSaldo.ReadOnly = False
        txtCP.Text = ""
        txtCP.Enabled = True
        txtTelpFax.Text = ""
        txtTelpFax.Enabled = True
        txtTOP.Text = ""
        txtHari.Text = ""
        lblKodeBayar.Text = ""
        chkStatus.Checked = True
        chkStatus.Enabled = False
        btnTOP.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False


    End Sub
    ''' <summary>
    ''' Reloads the full view each time, then narrows it when search text exists, so a cleared
    ''' search box shows all rows again.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strFilter As String = ""

        Try
            DGVGrid.DataSource = GetListGrid()

            If txtSearch.TextLength > 0 Then
                ' The filter matches the text anywhere in code, name or contact person. Quotes are
                ' doubled, so a search for O'NEIL becomes Like '%O''NEIL%' and the expression
                ' stays well formed.
                strFilter = String.Format(DGVGrid.Columns("Kode").HeaderText & " Like '%{0}%' " & vbCrLf _
                              & " Or " & DGVGrid.Columns("Nama_Supplier").HeaderText & " Like '%{0}%' " & vbCrLf _
                              & " Or " & DGVGrid.Columns("Contact_Person").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))

                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kode")
            End If
            ' Hidden columns keep their values, and ClickGridHeader still reads them by position.
            DGVGrid.Columns("Kd_Bayar").Visible = False
            DGVGrid.Columns("Saldo").Visible = False
            SetupGrid(DGVGrid, "H")
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Uses its own connection from gObjDbConString rather than the global connection.
    ''' DataTable.Load reads every row before the Using blocks close the connection.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim foo As New DataTable
        Dim strConString As String = gObjDbConString
        Dim strSQL As String

        strSQL = "select * from vwSupplier"

        Using objconnection = New SqlConnection(strConString)
            Using objcommand = New SqlCommand(strSQL, objconnection)

                objconnection.Open()
                Dim objreader As SqlDataReader = objcommand.ExecuteReader()
                foo.Load(objreader)

            End Using
        End Using

        Return foo
    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Users whose access hides New cannot save while the form is in INSERT mode. That is the
        ' mode after load, save and filter.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        ' Term of payment and days are not checked here. An empty days box fails later at
        ' Convert.ToInt32 in SaveData and is reported by the catch below.
        If txtKode.Text = "" Or txtNama.Text = "" Or txtAlamat.Text = "" Or txtTelpFax.Text = "" Or txtCP.Text = "" Or txtSaldo.Text = "" Then

            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()
            Exit Sub
        End If

        Try
            If (MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes) Then
                Me.Cursor = Cursors.WaitCursor

                SaveData()

                ' strTypeEksekusi is still the mode that was saved, because the reset to INSERT
                ' only happens afterwards.
                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If


                ' A successful save refreshes the list and returns the form to new-data mode.
                LoadGrid()
                KosongkanData()

            End If

        Catch ex As SqlException
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch err As Exception
            MessageBox.Show(err.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Uses the global connection, command and transaction objects. BeginTransaction needs an open
    ''' connection, so ConnectionStandard must run first.
    ''' </summary>
    Private Sub SaveData()
        Try
            Dim strAktif As String
            If chkStatus.Checked = True Then
                strAktif = "Y"
            Else
                strAktif = "N"
            End If

            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            gObjDbTransaction = gObjDbConnection.BeginTransaction()

            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spSupplierIU"
                With .Parameters
                    ' The command object is shared, so parameters from an earlier call are cleared
                    ' before these are added.
                    .Clear()
                    .Add("@Supplier_ID", SqlDbType.VarChar, 4).Value = txtKode.Text
                    .Add("@Supplier_Name", SqlDbType.VarChar, 100).Value = txtNama.Text
                    .Add("@Alamat", SqlDbType.VarChar, 150).Value = txtAlamat.Text
                    .Add("@PhoneFax", SqlDbType.VarChar, 50).Value = txtTelpFax.Text
                    .Add("@Contact_Person", SqlDbType.VarChar, 50).Value = txtCP.Text
                    .Add("@TermPayment", SqlDbType.VarChar, 30).Value = txtTOP.Text
                    ' Days must be integer text; for example "30" gives 30, and an empty box
                    ' throws FormatException.
                    .Add("@TermJml", SqlDbType.Int).Value = Convert.ToInt32(txtHari.Text)
                    .Add("@Status", SqlDbType.VarChar, 1).Value = strAktif
                    .Add("@Saldo", SqlDbType.Decimal).Value = Convert.ToDecimal(txtSaldo.Text)
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                    .Add("@KodeBayar", SqlDbType.VarChar, 10).Value = lblKodeBayar.Text
                End With
                .ExecuteNonQuery()
            End With

            ' The commit happens only after ExecuteNonQuery succeeds. Any exception rolls back and
            ' is rethrown, so btnSave_Click shows it and skips the reload.
            gObjDbTransaction.Commit()
        Catch ex As SqlException
            ConnectionRollback()
            Throw ex
        Catch err As Exception
            ConnectionRollback()
            Throw err
        Finally
            ' The shared connection is closed on success and failure alike.
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        'BARU
        KosongkanData()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        EditData()
    End Sub

    ''' <summary>
    ''' Clicking a cell and releasing a key both call ClickGridHeader, so arrow-key navigation also
    ''' refreshes the fields.
    ''' </summary>
    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick

        ClickGridHeader()

    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp

        ClickGridHeader()

    End Sub

    ''' <summary>
    ''' Reads cells by position, so the view's column order must match. Positions 0 and 1 hold code
    ''' and name, 2 and 3 the term name and days, 4 the status text, 5 the balance, 7 to 9 the
    ''' address, phone and contact, and 10 the payment code. The method ends by switching to show
    ''' mode.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Dim strValue As String
        Dim i As Integer
        Try
            i = DGVGrid.CurrentRow.Index


            txtKode.Text = DGVGrid.Item(0, i).Value   ' kode
            txtNama.Text = DGVGrid.Item(1, i).Value   ' name

            txtAlamat.Text = DGVGrid.Item(7, i).Value  'alamat
            txtTelpFax.Text = DGVGrid.Item(8, i).Value  'TelpFax
            txtCP.Text = DGVGrid.Item(9, i).Value  ' cp
            txtTOP.Text = DGVGrid.Item(2, i).Value  'TERM OF PAYMENT
            txtHari.Text = DGVGrid.Item(3, i).Value  'HARI
            lblKodeBayar.Text = DGVGrid.Item(10, i).Value  'ID BAYAR

            txtSaldo.Text = DGVGrid.Item(5, i).Value  ' SALDO'
            ' Shows the balance in the current culture's currency format, the same as when the box
            ' is left.
            txtSaldo.Text = FormatCurrency(txtSaldo.Text)

            strValue = DGVGrid.Item(4, i).Value  'Status

            ' Only the exact text "Aktif" counts as active; anything else unchecks the box.
            If strValue = "Aktif" Then
                chkStatus.Checked = True
            Else
                chkStatus.Checked = False
            End If

            MunculkanData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtSaldo_Leave(sender As Object, e As EventArgs) Handles txtSaldo.Leave
        txtSaldo.Text = FormatCurrency(txtSaldo.Text)
    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNama.KeyPress
        ' Names are uppercased as they are typed.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)

        ' Enter runs the filter, and marking it handled keeps the Enter character out of the box.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True

            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp

        ' The search box turns aquamarine while it holds text and pink when it is empty.
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If

    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Filtering discards any entry in progress and returns to new-data mode before reloading.
        KosongkanData()

        LoadGrid()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try
                Dim strFileName As String


                ' If the dialog is cancelled, FileName stays empty and the method exits below.
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strFileName = .FileName
                End With


                If strFileName = "" Then Exit Sub

                Me.Cursor = Cursors.WaitCursor

                ' Exports the grid's current DataSource, so a filtered grid exports only the
                ' filtered rows.
                If ExportToExcell(strFileName, DGVGrid.DataSource) Then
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

    Private Sub btnTOP_Click(sender As Object, e As EventArgs) Handles btnTOP.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strSQL As String = "select distinct CONVERT(INT,Kd_bayar) AS 'Kd_bayar',Nama_Bayar,CONVERT(INT,Jml_Hari) AS 'Jml_Hari' from Master_Bayar where ActiveYN='Y'"

            ' If a SearchBox is already open anywhere in the application, the click does nothing.
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else

                Using objForm As New SearchBox()
                With objForm
                    .Text = "Search TOP"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()

                End With
                ' bolPick is read after ShowDialog returns and before the form is disposed.
                If objForm.bolPick Then
                    lblKodeBayar.Text = objForm.intValue1
                    txtTOP.Text = objForm.strValue2
                    txtHari.Text = objForm.intValue3
                End If
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


End Class
