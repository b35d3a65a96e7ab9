' Records down payments against purchase orders, with a date-filtered grid of saved entries and an
' entry form beside it. The form has three modes held in strTypeEksekusi: new ("BARU"), edit
' ("UBAH") and read-only ("SHOW DATA"). When saving, the mode is passed to the stored procedure as
' the task type. Clicking or keying in the grid copies the current row into the form through
' ClickGridHeader, which also uses the row's status to decide whether edit and delete are allowed.
' Saving validates the form, checks for duplicates in new mode, calls spDownPaymentIU inside a
' transaction, reloads the grid and reselects the saved invoice; deleting calls the same procedure
' with task type "HAPUS".
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmDownPayment
    Dim strTypeEksekusi As String

    Private Sub frmDownPayment_Load(sender As Object, e As EventArgs) Handles Me.Load
        '== Text churency numeric ==
        AssignValidation(txtDP, ValidationType.Only_Decimal)
        AssignValidation(txtTotalPO, ValidationType.Only_Decimal)

        ' NewData runs before the grid loads, so the form opens empty and in new mode.
        NewData()

        ' Setting dtFrom raises dtFrom_ValueChanged, which copies the value into dtTo, so dtTo has
        ' to be set afterwards. The one-month-back date first lands in both pickers, then the next
        ' line moves dtTo to today.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now

        LoadGrid()

        '==untuk debug mode====
        Control.CheckForIllegalCrossThreadCalls = False

        'Check Hak Akses
        Dim strListAkses As String
        strListAkses = GetAksesUser(gStrLoginID, "frmDownPayment")

        ' Button visibility follows the access string. An unlisted value, including an empty one,
        ' leaves the designer defaults. btnDelete is touched only by "READ", which hides it; every
        ' other case keeps its current visibility.
        Select Case strListAkses
            Case "READ"
                btnNew.Visible = False
                btnEdit.Visible = False
                btnSave.Visible = False
                btnDelete.Visible = False
            Case "NEW"
                btnNew.Visible = True
                btnEdit.Visible = False
                btnSave.Visible = True
            Case "EDIT"
                btnNew.Visible = False
                btnEdit.Visible = True
                btnSave.Visible = True
            Case "FULL", "CUSTOM"
                btnNew.Visible = True
                btnEdit.Visible = True
                btnSave.Visible = True
        End Select

    End Sub


    ''' <summary>
    ''' Read-only mode: only the inputs are disabled here, so callers such as ClickGridHeader must
    ''' set the buttons themselves afterwards.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"

        DisableFitur()
    End Sub

    ''' <summary>
    ''' Edit mode re-enables the inputs but then locks invoice number, supplier, invoice date and
    ''' PO, so only the amount and note can change. These locked values are sent as they were loaded
    ''' from the grid.
    ''' </summary>
    Private Sub EditData()
        strTypeEksekusi = "UBAH"
        lblMode.Text = "Mode : EDIT DATA"

        EnableFitur()

        txtNoInvoice.Enabled = False
        btnSupplier.Enabled = False
        dtTglINV.Enabled = False
        btnPO.Enabled = False

        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry. Assigning 0 to txtTotalPO raises txtTotalPO_TextChanged,
    ''' which reformats it as currency.
    ''' </summary>
    Private Sub NewData()
        strTypeEksekusi = "BARU"
        lblMode.Text = "Mode : NEW DATA"

        'kosongkan
        txtNoInvoice.Text = ""
        dtTglINV.Value = Date.Now
        txtSupplierID.Text = ""
        txtSupplierName.Text = ""
        txtNoPO.Text = ""
        txtOutlet.Text = ""
        ' Default account code and name; btnAcc_Click writes the same pair, so both places must
        ' change together.
        txtkdAcc.Text = "112.200.000"
        txtNmAcc.Text = "UANG MUKA PEMBELIAN"
        txtDP.Text = 0
        txtTotalPO.Text = 0
        txtKet.Text = ""


        EnableFitur()

        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False

        lblStatusPO.Text = "New Item"
        lblStatusPO.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Also disables btnAcc, which EnableFitur never re-enables, so that button keeps whatever
    ''' state it was last given.
    ''' </summary>
    Private Sub DisableFitur()
        txtNoInvoice.Enabled = False
        dtTglINV.Enabled = False
        btnSupplier.Enabled = False
        btnPO.Enabled = False
        btnAcc.Enabled = False
        txtDP.Enabled = False
        txtKet.Enabled = False

    End Sub
    Private Sub EnableFitur()
        txtNoInvoice.Enabled = True
        dtTglINV.Enabled = True
        btnSupplier.Enabled = True
        btnPO.Enabled = True
        txtDP.Enabled = True
        txtKet.Enabled = True

    End Sub

    ''' <summary>
    ''' Fills the grid for the picked date range, optionally narrows it by the search text, then
    ''' hides the detail columns and shows the row count. Any error is shown in a message box rather
    ''' than thrown.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strSQLWhere = ""
        Try
            ' The closing bracket sits inside the second format string; it is not a format
            ' character, so it is copied literally and closes the caption.
            GroupBox2.Text = Me.Text & " (Data dari " & Me.dtFrom.Value.ToString("dd MMM yyyy") & "  s/d  " & Me.dtTo.Value.ToString("dd MMM yyyy)")

            DGVGrid.DataSource = Me.GetListGrid

            If txtSearch.TextLength > 0 Then
                ' The filter uses column header text as field names, so the headers must keep
                ' matching the column names. Single quotes are doubled so the text stays inside
                ' the quoted pattern; O'NEIL becomes O''NEIL. Search text arrives upper-cased from
                ' txtSearch_KeyPress.
                strSQLWhere = String.Format(DGVGrid.Columns("No.Invoice").HeaderText & " Like '%{0}%' " & vbNewLine &
               " Or " & DGVGrid.Columns("Kd_Sup").HeaderText & " Like '%{0}%' " & vbNewLine &
               " Or " & DGVGrid.Columns("Supplier").HeaderText & " Like '%{0}%' " & vbNewLine &
               " Or " & DGVGrid.Columns("Nama_Outlet").HeaderText & " Like '%{0}%' " & vbNewLine &
               " Or " & DGVGrid.Columns("No.PO").HeaderText & " Like '%{0}%' ",
               txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strSQLWhere, "No.Invoice")
            End If

            ' These columns are hidden, not removed, because ClickGridHeader reads cells by
            ' position, including indexes 7 to 11, and removing them would shift those positions.
            DGVGrid.Columns("Ket_DP").Visible = False
            DGVGrid.Columns("Nama_Outlet").Visible = False
            DGVGrid.Columns("Acc_DP").Visible = False
            DGVGrid.Columns("Nama_Acc_DP").Visible = False
            DGVGrid.Columns("Total_PO").Visible = False

            GroupBox2.ForeColor = Color.White

            SetupGrid(DGVGrid, "H")

            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the view for the picker range. The lower bound compares the stored datetime with
    ''' midnight of dtFrom. The upper bound compares the first ten characters of style 120, the
    ''' yyyy-mm-dd part, as text, so a row stamped 17:30 on the dtTo day gives the same text as the
    ''' bound and is kept.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim tableListDP As New DataTable

        Dim strConString As String = gObjDbConString

        Using objDBconnection As New SqlClient.SqlConnection(strConString)
            Using cmd As New SqlClient.SqlCommand("select * from vwDownPayment " & vbNewLine &
"where Tgl_Invoice >= '" & dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "' " & vbNewLine &
"And LEFT(CONVERT(VARCHAR, Tgl_Invoice, 120),10) <= '" & dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "' " _
, objDBconnection)
                objDBconnection.Open()
                Dim reader As SqlDataReader = cmd.ExecuteReader()

                ' Load consumes the whole reader before the connection is closed by the Using
                ' blocks.
                tableListDP.Load(reader)
            End Using
        End Using

        Return tableListDP
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' The checks run in this order, and the first failure focuses its control and stops the
        ' save without touching the database.
        If txtNoInvoice.Text = "" Then
            MessageBox.Show("No Invoice belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNoInvoice.Focus()
            Exit Sub
        End If

        ' Whole days between today and the invoice date, with times ignored. Only 0 to 7 passes: a
        ' date eight days back gives 8 and tomorrow gives -1, and both are rejected.
        Dim totalHari = (Date.Now.Date - dtTglINV.Value.Date).Days
        If totalHari > 7 Or totalHari < 0 Then
            MessageBox.Show("Tgl Invoice hanya boleh maksimal 7 hari yang lalu sampai dengan hari ini!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Information)
            dtTglINV.Focus()
            Exit Sub
        End If

        If txtSupplierID.Text = "" Then
            MessageBox.Show("Supplier belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnSupplier.Focus()
            Exit Sub
        End If

        If txtNoPO.Text = "" Then
            MessageBox.Show("No PO belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnPO.Focus()
            Exit Sub
        End If

        If txtkdAcc.Text = "" Then
            MessageBox.Show("Account belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtkdAcc.Focus()
            Exit Sub
        End If

        If CDec(txtDP.Text) <= 0 Then
            MessageBox.Show("Jumlah DP harus diisi lebih dari 0!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDP.Focus()
            Exit Sub
        End If

        ' The down payment must be strictly below the PO total. With a total of 1,000, a DP of
        ' 1,000 is rejected and 999 passes.
        If CDec(txtTotalPO.Text) <= CDec(txtDP.Text) Then
            MessageBox.Show("Jumlah DP tidak boleh lebih atau sama dengan Total PO, " & vbNewLine &
                            "Kurangi Jumlah DP untuk melanjutkan!",
                            "Pesan", MessageBoxButtons.OK, MessageBoxIcon.Error)

            txtDP.Focus()
            Exit Sub
        End If

        'cek data double
        Dim strSQL = ""
        ' In new mode only, the same invoice number for the same supplier must not exist in either
        ' Invoice_Header or Down_Payment. Edit mode skips this because the invoice number is
        ' locked there.
        If strTypeEksekusi = "BARU" Then
            strSQL = "select distinct Invoice_Num from Invoice_Header " & vbNewLine &
                     "where Invoice_Num = @param1 and Supplier_ID = @param2 " & vbNewLine &
                     "union " & vbNewLine &
                     "select distinct Invoice_Num from Down_Payment " & vbNewLine &
                     "where Invoice_Num = @param1 and Supplier_ID = @param2 "
            If SQL_ExistData(gObjDbConnection, strSQL, txtNoInvoice.Text, txtSupplierID.Text, "") Then
                MessageBox.Show("No Invoice sudah ada!", "Pesan", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNoInvoice.Focus()
                Exit Sub
            End If
        End If

        ' A PO that already appears on a supplier invoice detail cannot take a new down payment.
        If strTypeEksekusi = "BARU" Then
            strSQL = "select top 1 PO_Num from Invoice_Detail where PO_Num = @param1"
            If SQL_ExistData(gObjDbConnection, strSQL, txtNoPO.Text, "", "") Then
                MessageBox.Show("PO sudah dibuatkan Invoice Supplier, " & vbNewLine &
                                "Hapus PO pada Invoice terlebih dahulu jika ingin menambahkan DP!",
                                "Pesan", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNoInvoice.Focus()
                Exit Sub
            End If
        End If

        '==simpan data===
        Try
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Cursor = Cursors.WaitCursor

                ' The invoice number and current row are captured before the reload so the saved
                ' record can be found again afterwards. An empty grid starts the fallback row at
                ' 0.
                Dim strXNumGrid = txtNoInvoice.Text
                Dim rowIndex As Integer

                If DGVGrid.Rows.Count = 0 Then
                    rowIndex = 0
                Else
                    rowIndex = DGVGrid.CurrentRow.Index
                End If

                ' SaveData rethrows on failure, so the success message, reload and reselect below
                ' are skipped and the catch blocks here show the error.
                SaveData(strXNumGrid)

                If strTypeEksekusi = "BARU" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                End If

                LoadGrid()

                ' Maps each invoice number to its first row in the reloaded table; later rows with
                ' the same number are ignored.
                Dim dt As DataTable = CType(DGVGrid.DataSource, DataTable)
                Dim totRows As Integer = dt.Rows.Count - 1
                Dim rowIndexArr As New Hashtable(totRows + 1)
                For i = 0 To totRows
                    If Not rowIndexArr.ContainsKey(dt.Rows(i).Item("No.Invoice")) Then
                        rowIndexArr.Add(dt.Rows(i).Item("No.Invoice"), i)
                    End If
                Next

                ' If the saved invoice is not in the reloaded grid, for example because it falls
                ' outside the date range or search, the row that was current before the save is
                ' used.
                If rowIndexArr.ContainsKey(strXNumGrid) Then
                    rowIndex = rowIndexArr.Item(strXNumGrid)
                End If

                If DGVGrid.Rows.Count > 0 Then
                    DGVGrid.CurrentCell = DGVGrid.Rows(rowIndex).Cells(0)
                    DGVGrid.Rows(rowIndex).Selected = True

                    ' Reloads the form from the reselected row, which also switches to show-data
                    ' mode.
                    ClickGridHeader()
                End If
            End If
        Catch ex1 As SqlException
            MessageBox.Show(ex1.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex2 As Exception
            MessageBox.Show(ex2.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Opens the shared connection, starts a transaction on it, runs spDownPaymentIU through the
    ''' shared command and commits. Any error rolls back and is rethrown to the caller, and the
    ''' connection is closed in every case.
    ''' </summary>
    Private Sub SaveData(strKode As String)

        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spDownPaymentIU"

                'SP berkait dengan tabel: Down_Payment

                With .Parameters
                    .Clear()
                    .Add("@Invoice_Num", SqlDbType.VarChar, 25).Value = strKode
                    ' Combines the picker's date with the current time of day into one text value,
                    ' such as the picked day followed by 14:05:09. SqlClient converts that text
                    ' for the DateTime parameter.
                    .Add("@Invoice_Datetime", SqlDbType.DateTime).Value =
                            dtTglINV.Value.ToString("yyyy-MM-dd",
                            CultureInfo.InvariantCulture) & Date.Now.ToString(" HH:mm:ss",
                            CultureInfo.InvariantCulture)
                    .Add("@Supplier_ID", SqlDbType.VarChar, 4).Value = txtSupplierID.Text
                    .Add("@PO_Num", SqlDbType.VarChar, 15).Value = txtNoPO.Text
                    ' txtDP holds formatted text, so commas are stripped before the conversion;
                    ' 1,250.00 becomes 1250.00.
                    .Add("@Jml_DP", SqlDbType.Decimal).Value = Convert.ToDecimal(txtDP.Text.Replace(",", ""))
                    .Add("@Ket_DP", SqlDbType.VarChar, 50).Value = txtKet.Text
                    .Add("@Acc_DP", SqlDbType.VarChar, 11).Value = txtkdAcc.Text
                    .Add("@Nama_Acc_DP", SqlDbType.VarChar, 100).Value = txtNmAcc.Text
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With

                .ExecuteNonQuery()
            End With

            '==disini perlu di tandai bahwa proses transaction nya berhasil
            gObjDbTransaction.Commit()

        Catch ex1 As SqlException
            ConnectionRollback()
            Throw ex1
        Catch ex2 As Exception
            ConnectionRollback()
            Throw ex2
        Finally
            gObjDbConnection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Copies the current grid row into the form by column position, so the view's column order
    ''' must stay fixed. Index 5 is the amount, 6 the status, 7 the note, 8 the outlet, 9 and 10 the
    ''' account, and 11 the PO total. Nothing happens when no row is current.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub

        Try
            Dim rowIndex As Integer = DGVGrid.CurrentRow.Index

            txtNoInvoice.Text = DGVGrid(0, rowIndex).Value
            txtSupplierID.Text = DGVGrid(1, rowIndex).Value
            txtSupplierName.Text = DGVGrid(2, rowIndex).Value
            dtTglINV.Value = DGVGrid(3, rowIndex).Value
            txtNoPO.Text = DGVGrid(4, rowIndex).Value
            txtOutlet.Text = DGVGrid(8, rowIndex).Value
            txtkdAcc.Text = DGVGrid(9, rowIndex).Value
            txtNmAcc.Text = DGVGrid(10, rowIndex).Value
            txtDP.Text = DGVGrid(5, rowIndex).Value
            txtKet.Text = DGVGrid(7, rowIndex).Value

            txtDP.Text = FormatCurrency(txtDP.Text)

            ' This assignment raises txtTotalPO_TextChanged, which formats the total.
            txtTotalPO.Text = DGVGrid(11, rowIndex).Value

            lblStatusPO.Text = "" & DGVGrid(6, rowIndex).Value 'status 
            ' "Y" shows LUNAS in green and turns edit and delete off, and "N" shows ACTIVE in blue
            ' and turns them on. Any other status leaves its raw text in the label and the buttons
            ' as they were.
            Select Case lblStatusPO.Text
                Case "Y"
                    lblStatusPO.ForeColor = Color.Green
                    lblStatusPO.Text = "LUNAS"

                    btnDelete.Enabled = False
                    btnEdit.Enabled = False
                Case "N"
                    lblStatusPO.ForeColor = Color.Blue
                    lblStatusPO.Text = "ACTIVE"

                    btnDelete.Enabled = True
                    btnEdit.Enabled = True
                Case Else
                    'do nothing
            End Select

            ' Switching to read-only mode happens after the status check, and the lines below then
            ' set the buttons again. Save is always off here, and edit is on only for status "N".
            MunculkanData()

            If DGVGrid(6, rowIndex).Value = "N" Then
                btnEdit.Enabled = True
                btnSave.Enabled = False
            Else
                btnEdit.Enabled = False
                btnSave.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        NewData()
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
    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Typed characters are upper-cased. Enter, character code 13, matches the value of Keys.Enter
    ''' and runs the filter instead of reaching the box.
    ''' </summary>
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)

        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            Me.btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' The background shows whether a search term is present.
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    ''' <summary>
    ''' Clears the form into new mode before reloading with the current dates and search text.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        NewData()
        LoadGrid()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try

                Dim strExportFile As String = ""

                With SaveFileDialog1
                    .FileName = ""
                    ' A cancelled dialog leaves FileName empty, so the export below is skipped.
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strExportFile = .FileName
                End With

                If strExportFile <> "" Then
                    Cursor = Cursors.WaitCursor

                    ' Exports the grid's current data source, which is the filtered table when a
                    ' search is active.
                    If ExportToExcell(strExportFile, DGVGrid.DataSource) Then
                        MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK,
                                   MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK,
                                   MessageBoxIcon.Information)
                    End If

                    Cursor = Cursors.Default
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' Also resets the cursor when the export threw before its own reset.
        Cursor = Cursors.Default
    End Sub


    Private Sub btnPO_Click(sender As Object, e As EventArgs) Handles btnPO.Click

        Try

            Cursor = Cursors.WaitCursor

            ' Lists purchase orders of the selected supplier with status 'A'. The supplier code
            ' has its quotes doubled as in the grid search.
            Dim MasterPOSQL = "select a.PO_Num as 'No', b.Nama_Outlet as 'Name' ,a.Keterangan  as 'Desc',a.Total_PO from PO_Header A " & vbNewLine &
                " left join Master_Outlet B on A.Kd_Outlet = B.Kd_Outlet " & vbNewLine &
                " where a.Supplier_ID = '" + txtSupplierID.Text.Replace("'", "''") + "' and a.Status = 'A' " & vbNewLine &
                " order by PO_Num "

            ' If a search window is already open, the method returns early; Finally still restores
            ' the cursor.
            Dim SearchBoxForms = Application.OpenForms().OfType(Of SearchBox)()
            If SearchBoxForms.Any Then
                Exit Sub
            End If

            Dim formSearch As New SearchBox With {
                .Text = "Search PO",
                .ShowIcon = True
            }
            With formSearch
                .Refresh()
                .BuildGrid(MasterPOSQL)
                .ShowDialog()
            End With

            ' bolPick is set only when a row was picked. Assigning the total raises
            ' txtTotalPO_TextChanged, which formats it.
            If formSearch.bolPick Then
                txtNoPO.Text = formSearch.strValue1
                txtOutlet.Text = formSearch.strValue2
                txtTotalPO.Text = formSearch.decValue4
            End If
            formSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSupplier_Click(sender As Object, e As EventArgs) Handles btnSupplier.Click


        Try
            Cursor = Cursors.WaitCursor

            ' Lists active suppliers ordered by code, with at most 50000 rows.
            Dim MasterSupSQL = "select top 50000 Supplier_ID as 'No', Supplier_Name as 'Name', TermPayment as 'Desc', TermJml as 'Desc2'  from Master_Supplier " & vbNewLine &
                           "where ActiveYN = 'Y' order by Supplier_ID "

            Dim SearchBoxForms = Application.OpenForms().OfType(Of SearchBox)()
            If SearchBoxForms.Any Then
                Exit Sub
            End If

            Dim formSearch As New SearchBox With {
                .Text = "Search Supplier",
                .ShowIcon = True
            }
            With formSearch
                .Refresh()
                .BuildGrid(MasterSupSQL)
                .ShowDialog()
            End With

            ' A new supplier clears the PO, outlet and total, because the PO list depends on the
            ' supplier.
            If formSearch.bolPick Then
                txtSupplierID.Text = formSearch.strValue1
                txtSupplierName.Text = formSearch.strValue2
                txtNoPO.Text = ""
                txtOutlet.Text = ""
                txtTotalPO.Text = 0
            End If
            formSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAcc_Click(sender As Object, e As EventArgs) Handles btnAcc.Click
        ' Restores the fixed default account, the same pair NewData writes.
        txtkdAcc.Text = "112.200.000"
        txtNmAcc.Text = "UANG MUKA PEMBELIAN"

    End Sub

    Private Sub txtDP_Leave(sender As Object, e As EventArgs) Handles txtDP.Leave
        ' Formats the amount once the user leaves the box; SaveData later strips the commas this
        ' adds.
        txtDP.Text = FormatCurrency(txtDP.Text)
    End Sub

    Private Sub txtTotalPO_TextChanged(sender As Object, e As EventArgs) Handles txtTotalPO.TextChanged
        ' Assigning Text inside its own change handler can raise the event again, so
        ' FormatCurrency must give the same text when fed its own output.
        txtTotalPO.Text = FormatCurrency(txtTotalPO.Text)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        Try
            ' Deletion runs only after confirmation. It uses ConnectionChecking and no
            ' transaction, and sends the same parameters as a save with task type "HAPUS".
            If MessageBox.Show("Yakin Data akan dihapus...?", "Konfirmasi", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Cursor = Cursors.WaitCursor
                Dim bolNoError As Boolean = True

                ConnectionChecking(bolNoError, "")

                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spDownPaymentIU"

                    'SP berkait dengan tabel: Down_Payment

                    With .Parameters
                        .Clear()
                        .Add("@Invoice_Num", SqlDbType.VarChar, 25).Value = Me.txtNoInvoice.Text
                        ' Unlike SaveData, this sends the picker's own full date and time.
                        .Add("@Invoice_Datetime", SqlDbType.DateTime).Value = Me.dtTglINV.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                        .Add("@Supplier_ID", SqlDbType.VarChar, 4).Value = Me.txtSupplierID.Text
                        .Add("@PO_Num", SqlDbType.VarChar, 15).Value = Me.txtNoPO.Text
                        .Add("@Jml_DP", SqlDbType.Decimal).Value = Convert.ToDecimal(Me.txtDP.Text.Replace(",", ""))
                        .Add("@Ket_DP", SqlDbType.VarChar, 50).Value = Me.txtKet.Text
                        .Add("@Acc_DP", SqlDbType.VarChar, 11).Value = Me.txtkdAcc.Text
                        .Add("@Nama_Acc_DP", SqlDbType.VarChar, 100).Value = Me.txtNmAcc.Text
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                        .Add("@TipeTask", SqlDbType.VarChar, 10).Value = "HAPUS"
                    End With

                    .ExecuteNonQuery()
                    ' Reloads the grid straight after the delete, so a deleted row disappears at
                    ' once.
                    LoadGrid()

                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
            Cursor = Cursors.Default
            ' Delete is disabled after every attempt, including a cancelled one, until
            ' ClickGridHeader re-enables it for an "N" row.
            btnDelete.Enabled = False
        End Try

    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Moving the start date makes the range a single day until dtTo is changed.
        dtTo.Value = dtFrom.Value
    End Sub

    Private Sub txtDP_Click(sender As Object, e As EventArgs) Handles txtDP.Click
        ' Selecting the whole amount on click lets typing replace the formatted value.
        txtDP.SelectAll()
    End Sub
End Class
