' Lets a user build and save transfers of items from a source outlet to a destination outlet, and
' browse and print past transfers. The upper grid lists transfers in a date range from the view
' named by strView; clicking a row loads that transfer read-only with its item lines. For a new
' transfer, the user picks both outlets through SearchBox dialogs, then adds lines whose two
' quantities are linked by a divisor. Form fields carry the selected item's divisor, stock and row
' number between the click, Leave and save handlers. btnSaveAll_Click checks the header, then
' SaveData writes the header and five procedures per line inside one SQL transaction.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmTransferPerlengkapan

    Dim strTypeEksekusi As String
    Dim strAplikasi As String
    ' The kind of transfer and its list; frmTransferKeOutlet sets its own.
    Protected strJenis As String = "PERLENGKAPAN"
    ''' <summary>
    ''' Joined straight into the select text in GetListGrid rather than passed as a parameter, so it
    ''' must hold a plain view name.
    ''' </summary>
    Protected strView As String = "vwTransferPerlengkapan"
    Dim ComboOutletDS As New DataSet
    ''' <summary>
    ''' Set to True by btnSave_Click whenever a line is added or replaced.
    ''' </summary>
    Dim bolChangeDetail As Boolean = False

    ''' <summary>
    ''' Number of unit-3 quantities per unit-1 quantity for the selected item. It is taken from the
    ''' search box or from the hidden Pembagi column. ChangeQty1 and ChangeQty3 convert with it;
    ''' with a divisor of 12, a Qty1 of 2 becomes a Qty3 of 24.
    ''' </summary>
    Dim decPembagi As Decimal = 0
    Dim decStockSaatIni As Decimal = 0
    ''' <summary>
    ''' Sequence number of the clicked item line, captured only while the transfer is still "NEW
    ''' ID". btnSave_Click reuses it as the No of a line replaced in edit mode.
    ''' </summary>
    Dim intUrut As Integer = 0

    Dim cmdStockIN As New SqlCommand
    ''' <summary>
    ''' These commands are reused for every line in SaveData. Each pass resets Connection,
    ''' Transaction, CommandType and CommandText, and clears Parameters before executing, so nothing
    ''' from the previous line carries over.
    ''' </summary>
    Dim cmdStockOUT As New SqlCommand
    Dim cmdPersediaan As New SqlCommand
    Dim cmdPersediaanDetail As New SqlCommand
    Dim cmdJurnalDetail As New SqlCommand

    Private Sub frmTransferPerlengkapan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AssignValidation(txtQty1, ValidationType.Only_Decimal)
        AssignValidation(txtQty3, ValidationType.Only_Decimal)

        ' Runs NewPO and LoadGridItem, so the form opens with a cleared header numbered "NEW ID"
        ' and the item grid loaded for that number.
        btnNewPO.PerformClick()

        ' dtFrom_ValueChanged copies dtFrom into dtTo, so dtTo must be set after dtFrom. Swapping
        ' these two lines would leave both pickers at one month ago.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now

        lblMode.Text = "Mode : SHOW ALL"

        LoadGrid()
        LoadGridItem()

        ' This is a shared Control setting, so it turns off the framework's cross-thread access
        ' check for every control in the process, not just this form.
        CheckForIllegalCrossThreadCalls = False

        ' READ hides the new-transfer and save buttons; NEW, EDIT, FULL and CUSTOM show them. Any
        ' other value leaves the visibility set in the designer.
        Dim strAction As String = GetAksesUser(gStrLoginID, Me.Name)
        Select Case strAction
            Case "READ"
                btnNewPO.Visible = False
                btnSaveAll.Visible = False
            Case "NEW"
                btnNewPO.Visible = True
                btnSaveAll.Visible = True
            Case "EDIT"
                btnNewPO.Visible = True
                btnSaveAll.Visible = True
            Case "FULL"
                btnNewPO.Visible = True
                btnSaveAll.Visible = True
            Case "CUSTOM"
                btnNewPO.Visible = True
                btnSaveAll.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Asks spGetNewID_TransPlkp for a transfer number for the chosen date and source outlet. It
    ''' reads every returned row and keeps the first column of the last one. If no row comes back it
    ''' returns "", which btnSaveAll_Click treats as failure and stops the save.
    ''' </summary>
    Private Function GetNewID() As String
        GetNewID = ""
        Dim strConString As String = gObjDbConString
        Using ObjDBCon As New SqlConnection(strConString)
            Dim objDbCommand As New SqlCommand("exec spGetNewID_TransPlkp @Tanggal, @IDAsal", ObjDBCon)
            ' The invariant culture keeps the digits and separators the same whatever the
            ' machine's locale, so the procedure always receives yyyy-MM-dd HH:mm:ss text.
            objDbCommand.Parameters.Add("@Tanggal", SqlDbType.VarChar).Value = dtTglTI.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            objDbCommand.Parameters.Add("@IDAsal", SqlDbType.VarChar).Value = txtIDAsal.Text
            Try
                ObjDBCon.Open()
                Dim objDbrd As SqlDataReader = objDbCommand.ExecuteReader

                While objDbrd.Read()
                    GetNewID = objDbrd(0).ToString
                End While
            Finally
                objDbCommand.Dispose()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Returns True when the chosen item code equals column 1 of any line already in the item grid.
    ''' Any exception while reading the rows also yields True, so btnSave_Click then refuses the new
    ''' line.
    ''' </summary>
    Private Function CekBarang() As Boolean
        'cek apakah item barang yang dipilih sudah ada dalam list
        Try
            For I As Integer = 0 To DGVGridChild.Rows.Count - 1
                If txtKdBarang.Text = DGVGridChild.Item(1, I).Value Then
                    CekBarang = True
                    Exit Function
                End If
            Next
            CekBarang = False
        Catch ex As Exception
            CekBarang = True
        End Try
    End Function

    ''' <summary>
    ''' Derives Qty1 from Qty3 divided by the divisor; an empty Qty3 counts as 1. For example, Qty3
    ''' 24 with a divisor of 12 gives Qty1 2.0000 after formatting.
    ''' </summary>
    Private Sub ChangeQty1()
        Dim decQty3 As Decimal
        If txtQty3.Text = "" Then
            decQty3 = 1
        Else
            decQty3 = txtQty3.Text
        End If
        ' The reset is written back to the field, so later conversions and saves also use 1 until
        ' another item is picked.
        If decPembagi = 0 Then decPembagi = 1

        txtQty1.Text = decQty3 / decPembagi
        txtQty1.Text = FormatCurrency2(txtQty1.Text)

    End Sub

    ''' <summary>
    ''' Derives Qty3 from Qty1 times the divisor; an empty Qty1 counts as 1. For example, Qty1 1.5
    ''' with a divisor of 12 gives Qty3 18.
    ''' </summary>
    Private Sub ChangeQty3()
        Dim decQty1 As Decimal
        If txtQty1.Text = "" Then
            decQty1 = 1
        Else
            decQty1 = txtQty1.Text
        End If
        If decPembagi = 0 Then decPembagi = 1

        txtQty3.Text = decQty1 * decPembagi
        txtQty3.Text = FormatCurrency2(txtQty3.Text)

    End Sub

    Private Sub ClearHeader()
        ' "NEW ID" is the marker that GetListGridItem, DGVGridChild_CellClick and btnSaveAll_Click
        ' test to tell an unsaved transfer from a loaded one.
        txtNoTI.Text = "NEW ID"
        dtTglTI.Value = Date.Now
        txtIDAsal.Text = ""
        txtNamaAsal.Text = ""
        txtKetAsal.Text = ""
        txtIDTujuan.Text = ""
        txtNamaTujuan.Text = ""
        txtKetTujuan.Text = ""
        txtKetTI.Text = ""
    End Sub

    ''' <summary>
    ''' Resets both quantities to one but leaves the unit labels, decPembagi and decStockSaatIni as
    ''' they were, so these still describe the last item picked until a new one is chosen.
    ''' </summary>
    Private Sub ClearDetail()
        txtKdBarang.Text = ""
        txtNamaBarang.Text = ""
        txtQty1.Text = "1.0000"
        txtQty3.Text = "1.0000"
    End Sub

    ''' <summary>
    ''' Locks the date, both outlet buttons and the note once a line has been added or a saved
    ''' transfer is loaded, so the outlets cannot change under existing lines.
    ''' </summary>
    Private Sub DisableHeader()
        dtTglTI.Enabled = False
        btnOutletAsal.Enabled = False
        btnOutletTujuan.Enabled = False
        txtKetTI.ReadOnly = True
        btnSaveAll.Enabled = False
        btnSaveAll.Enabled = False
    End Sub

    Private Sub DisableDetail()
        txtQty1.ReadOnly = True
        txtQty3.ReadOnly = True
        btnBarang.Enabled = False
        btnNew.Enabled = False
        btnEdit.Enabled = False
        btnSave.Enabled = False
        btnDelete.Enabled = False
        btnSaveAll.Enabled = False
    End Sub

    ''' <summary>
    ''' Reopens the header for editing and clears and locks the detail editors, leaving only New
    ''' enabled among the detail buttons. It is called after an outlet is picked, from NewPO and
    ''' after a save.
    ''' </summary>
    Private Sub ShowHeader()
        strTypeEksekusi = "SHOW HEADER"
        lblMode.Text = "Mode : SHOW HEADER"
        dtTglTI.Enabled = True
        btnOutletAsal.Enabled = True
        btnOutletTujuan.Enabled = True
        txtKetTI.ReadOnly = False

        ClearDetail()
        DisableDetail()

        btnNew.Enabled = True
    End Sub

    ''' <summary>
    ''' Entered by clicking a line of an unsaved transfer. The quantities stay read-only until Edit
    ''' is pressed, but New, Edit and Save All are allowed.
    ''' </summary>
    Private Sub ShowDetail()
        strTypeEksekusi = "SHOW DETAIL"
        lblMode.Text = "Mode : SHOW DETAIL"
        DisableDetail()

        btnNew.Enabled = True
        btnEdit.Enabled = True
        btnSaveAll.Enabled = True
    End Sub

    ''' <summary>
    ''' This is the only mode that enables Delete. Pressing Save here replaces the current line
    ''' instead of appending one.
    ''' </summary>
    Private Sub EditDetail()
        strTypeEksekusi = "EDIT DETAIL"
        lblMode.Text = "Mode : EDIT DETAIL"
        txtQty1.ReadOnly = False
        txtQty3.ReadOnly = False
        btnBarang.Enabled = True
        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = True
        btnDelete.Enabled = True
        btnSaveAll.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears the editors for a fresh line. Save is enabled, while Edit and Delete are off until a
    ''' line is clicked.
    ''' </summary>
    Private Sub NewDetail()
        strTypeEksekusi = "NEW DETAIL"
        lblMode.Text = "Mode : NEW DETAIL"

        ClearDetail()
        txtQty1.ReadOnly = False
        txtQty3.ReadOnly = False
        btnBarang.Enabled = True
        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = True
        btnDelete.Enabled = False
        btnSaveAll.Enabled = True
    End Sub

    Private Sub NewPO()
        strTypeEksekusi = "NEW PO"
        lblMode.Text = "Mode : NEW PO"

        ' ShowHeader runs after this and overwrites both strTypeEksekusi and lblMode, so after
        ' NewPO the mode reads SHOW HEADER.
        ClearHeader()

        ShowHeader()

        grpItem.Enabled = True
        btnSaveAll.Enabled = True
        btnPrint.Enabled = False

        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = False
        btnDelete.Enabled = False
    End Sub

    Private Sub LoadGrid()
        Dim strWhere As String = ""
        Try
            ' The closing parenthesis sits inside the second date format string, where it is
            ' printed as a literal character.
            GroupBox2.Text = Me.Text & " (Data dari " + dtFrom.Value.ToString("dd MMM yyyy") + "  s/d  " + dtTo.Value.ToString("dd MMM yyyy)")
            DGVGrid.DataSource = GetListGrid()

            ' The filter uses the grid's column header texts as field names. Single quotes in the
            ' search text are doubled so they stay inside the LIKE literal; for example, O'NE
            ' becomes '%O''NE%'.
            If txtSearch.TextLength > 0 Then
                strWhere = _
                   String.Format(DGVGrid.Columns("No").HeaderText & " Like '%{0}%' " & vbCrLf & _
                                 " Or " & DGVGrid.Columns("IDAsal").HeaderText & " Like '%{0}%' " & vbCrLf & _
                                 " Or " & DGVGrid.Columns("NamaAsal").HeaderText & " Like '%{0}%' " & vbCrLf & _
                                 " Or " & DGVGrid.Columns("IDTujuan").HeaderText & " Like '%{0}%' " & vbCrLf & _
                                 " Or " & DGVGrid.Columns("NamaTujuan").HeaderText & " Like '%{0}%' ", _
                                 txtSearch.Text.Replace("'", "''"))

                DGVGrid.DataSource = GetGridFilter(DGVGrid, strWhere, "No")
            End If

            GroupBox2.ForeColor = Color.White
            GroupBox3.ForeColor = Color.White
            SetupGrid(DGVGrid, "H")

            ' When a search is active, the count is taken after filtering, so it reflects the
            ' filtered rows.
            lblRow.Text = "( " & CStr(DGVGrid.RowCount) & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the lines of the transfer in txtNoTI and sorts them by No. The Pembagi and
    ''' StockSaatIni columns are hidden but kept, because btnSave_Click fills them and SaveData
    ''' reads column 8 for the stock.
    ''' </summary>
    Private Sub LoadGridItem()
        Try
            DGVGridChild.DataSource = GetListGridItem()

            DGVGridChild.Columns("StockSaatIni").Visible = False
            DGVGridChild.Columns("Pembagi").Visible = False

            DGVGridChild.Sort(DGVGridChild.Columns("No"), System.ComponentModel.ListSortDirection.Ascending)
            SetupGrid(DGVGridChild, "D")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The lower bound compares TglTrans with a yyyy-MM-dd string, which the server reads as
    ''' midnight. The upper bound compares only the first ten characters of the style-120 text, so a
    ''' transfer at 17:30 on the To day still passes.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim ObjDbTable As New DataTable
        Dim strConString As String = gObjDbConString
        Using ObjDBCon As New SqlConnection(strConString)
            Dim objDbCommand As New SqlCommand("select * from " & strView & " " & vbCrLf & _
                                               "where TglTrans >= @TglFrom " & vbCrLf & _
                                               "And LEFT(CONVERT(VARCHAR, TglTrans, 120),10) <= @TglTo ", ObjDBCon)
            objDbCommand.Parameters.Add("@TglFrom", SqlDbType.VarChar).Value = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            objDbCommand.Parameters.Add("@TglTo", SqlDbType.VarChar).Value = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Try
                ObjDBCon.Open()
                Dim objDbrd As SqlDataReader = objDbCommand.ExecuteReader

                ObjDbTable.Load(objDbrd)
            Finally
                objDbCommand.Dispose()
            End Try
        End Using
        Return ObjDbTable
    End Function

    Private Function GetListGridItem() As DataTable
        Dim ObjDbTable As New DataTable
        Dim strConString As String = gObjDbConString

        Dim NoTI As String = ""
        ' An empty number box sends "KOSONG"; otherwise the box text is sent as is, including "NEW
        ' ID" for an unsaved transfer.
        If txtNoTI.Text = "" Then
            NoTI = "KOSONG"
        Else
            NoTI = txtNoTI.Text
        End If

        Using ObjDBCon As New SqlConnection(strConString)
            Using objDbCommand As New SqlCommand("exec spListItemTI @NoTI", ObjDBCon)
                objDbCommand.Parameters.Add("@NoTI", SqlDbType.VarChar).Value = NoTI
                ObjDBCon.Open()
                Dim objDbrd As SqlDataReader = objDbCommand.ExecuteReader
                ObjDbTable.Load(objDbrd)
            End Using
        End Using
        Return ObjDbTable
    End Function

    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    Private Sub ClickGridHeader()
        ' Fills the header from fixed column positions of the selected row, with column 7 as the
        ' date and column 8 as the note. It then locks the header, reloads the lines, enables
        ' Print and clears the detail editors.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor

            ' KeyUp also comes here, so any key on the grid reloads the form.
            Dim LIntCurrRow1 As Integer = DGVGrid.CurrentRow.Index

            txtNoTI.Text = DGVGrid.Item(0, LIntCurrRow1).Value
            dtTglTI.Value = DGVGrid.Item(7, LIntCurrRow1).Value
            txtIDAsal.Text = DGVGrid.Item(1, LIntCurrRow1).Value
            txtNamaAsal.Text = DGVGrid.Item(2, LIntCurrRow1).Value
            txtKetAsal.Text = DGVGrid.Item(3, LIntCurrRow1).Value
            txtIDTujuan.Text = DGVGrid.Item(4, LIntCurrRow1).Value
            txtNamaTujuan.Text = DGVGrid.Item(5, LIntCurrRow1).Value
            txtKetTujuan.Text = DGVGrid.Item(6, LIntCurrRow1).Value
            txtKetTI.Text = DGVGrid.Item(8, LIntCurrRow1).Value

            DisableHeader()
            ' This must come after txtNoTI is set, because GetListGridItem reads the number from
            ' that box.
            LoadGridItem()
            btnPrint.Enabled = True

            ClearDetail()
            DisableDetail()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked line into the detail editors, including the divisor and stock from hidden
    ''' columns 7 and 8. Only for an unsaved transfer does it switch to SHOW DETAIL and remember the
    ''' line's No; a loaded transfer only shows the values.
    ''' </summary>
    Private Sub DGVGridChild_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGridChild.CellClick
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim LIntCurrRow1 As Integer = DGVGridChild.CurrentRow.Index
            txtKdBarang.Text = DGVGridChild.Item(1, LIntCurrRow1).Value
            txtNamaBarang.Text = DGVGridChild.Item(2, LIntCurrRow1).Value

            txtQty3.Text = DGVGridChild.Item(5, LIntCurrRow1).Value
            decStockSaatIni = DGVGridChild.Item(8, LIntCurrRow1).Value

            decPembagi = DGVGridChild.Item(7, LIntCurrRow1).Value

            txtQty1.Text = DGVGridChild.Item(3, LIntCurrRow1).Value
            lblSatuan1.Text = DGVGridChild.Item(4, LIntCurrRow1).Value
            lblSatuan3.Text = DGVGridChild.Item(6, LIntCurrRow1).Value

            If txtNoTI.Text = "NEW ID" Then
                ShowDetail()
                intUrut = DGVGridChild.Item(0, LIntCurrRow1).Value
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtQty1_Click(sender As Object, e As EventArgs) Handles txtQty1.Click
        txtQty1.SelectAll()
    End Sub

    Private Sub txtQty3_Click(sender As Object, e As EventArgs) Handles txtQty3.Click
        txtQty3.SelectAll()
    End Sub

    ''' <summary>
    ''' Changing From also moves To to the same day, so the user must set To after From to get a
    ''' longer range.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        dtTo.Value = dtFrom.Value
    End Sub

    Private Sub btnNewPO_Click(sender As Object, e As EventArgs) Handles btnNewPO.Click
        NewPO()
        LoadGridItem()
    End Sub

    ''' <summary>
    ''' Checks are tried in order: an item is chosen, Qty1 is above zero, Qty3 does not exceed the
    ''' item's stock, the outlets differ, and, only for a new line, the item is not already listed.
    ''' The first one that fails shows its message and stops the save.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If txtKdBarang.Text = "" Then
                MessageBox.Show("Item Barang belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf CDec(txtQty1.Text) <= 0 Then
                MessageBox.Show("Qty1 harus diisi lebih dari 0!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtQty1.Focus()
            ElseIf txtQty3.Text > decStockSaatIni Then
                MessageBox.Show("Stock tidak mencukupi!" + vbCrLf + _
                                "Stock Ready : " + decStockSaatIni.ToString + " " + lblSatuan3.Text, _
                                "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtQty3.Focus()
            ElseIf txtIDAsal.Text = txtIDTujuan.Text Then
                MessageBox.Show("Outlet Asal dan Tujuan harus berbeda!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtIDAsal.Focus()
            ElseIf CekBarang() And strTypeEksekusi = "NEW DETAIL" Then
                MessageBox.Show("Item ini sudah ada pada list!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim strUrut As Integer
                ' A new line gets the row count plus one; for example, with three lines, the next
                ' one gets 4. An edited line keeps the No captured when it was clicked.
                If DGVGridChild.Rows.Count = 0 Then
                    strUrut = DGVGridChild.Rows.Count + 1
                ElseIf strTypeEksekusi = "NEW DETAIL" Then
                    strUrut = DGVGridChild.Rows.Count + 1
                Else
                    strUrut = intUrut
                End If

                Dim strKode As String = txtKdBarang.Text
                Dim strNama As String = txtNamaBarang.Text
                Dim decQty1 As Decimal = txtQty1.Text
                Dim strSatuan1 As String = lblSatuan1.Text
                Dim decQty3 As Decimal = txtQty3.Text
                Dim strSatuan3 As String = lblSatuan3.Text
                ' The stored divisor is recomputed from the entered pair rather than taken from
                ' decPembagi; for example, Qty3 24 over Qty1 2 gives 12. The earlier Qty1 check
                ' prevents a division by zero here.
                Dim strPembagi As Decimal = CDec(txtQty3.Text) / CDec(txtQty1.Text)
                Dim decStockSekarang As Decimal = decStockSaatIni

                ' The array order must match the item grid columns: No, code, name, Qty1, unit 1,
                ' Qty3, unit 3, divisor and stock. SaveData reads columns 1 to 8 by position.
                Dim item As String() = {strUrut, strKode, strNama, decQty1, strSatuan1, decQty3, strSatuan3, strPembagi, decStockSekarang}

                If DGVGridChild.Rows.Count = 0 Then
                    ' Rows are added to the bound DataTable through a late-bound call, so the grid
                    ' shows the line at once.
                    DGVGridChild.DataSource.Rows.Add(item)
                Else
                    If strTypeEksekusi = "NEW DETAIL" Then
                        DGVGridChild.DataSource.Rows.Add(item)
                    Else
                        'Modifikasi item saat klik row yang mau diedit
                        DGVGridChild.Rows.Remove(DGVGridChild.CurrentRow)
                        'Masukkin sesuai row yang dipencet
                        DGVGridChild.DataSource.Rows.Add(item)
                    End If
                End If
                ' Moves focus to the last grid row and paints it yellow to mark a line added or
                ' changed in this session.
                DGVGridChild.CurrentCell = DGVGridChild.Rows(DGVGridChild.Rows.Count - 1).Cells(5)
                DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow
                bolChangeDetail = True

                ' After the first line is in, the outlets and date are locked, and the editors are
                ' readied for the next line.
                DisableHeader()
                NewDetail()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' The remaining lines keep their No values, but SaveData numbers lines by grid position,
        ' so any gap disappears on save.
        DGVGridChild.Rows.Remove(DGVGridChild.CurrentRow)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Only the header grid is exported, using its current data source, which is the filtered
        ' table when a search is active. An empty file name means the dialog was cancelled.
        If DGVGrid.RowCount > 0 Then
            Dim strFilename As String
            Try
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strFilename = .FileName
                End With

                If strFilename <> "" Then
                    Me.Cursor = Cursors.WaitCursor

                    If ExportToExcell(strFilename, DGVGrid.DataSource) Then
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
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSaveAll_Click(sender As Object, e As EventArgs) Handles btnSaveAll.Click
        If txtIDAsal.Text = "" Then
            MessageBox.Show("Outlet Asal belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnOutletAsal.Focus()
        ElseIf txtIDTujuan.Text = "" Then
            MessageBox.Show("Outlet Tujuan belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnOutletTujuan.Focus()
        Else
            'Cek Selisih Hari pemilihan Data TI dengan hari ini
            Dim SelisihHari As Integer = (Date.Now.Date - dtTglTI.Value.Date).Days
            If SelisihHari > 7 Or SelisihHari < 0 Then
                MessageBox.Show("Tgl hanya boleh maksimal H-7 sampai hari ini!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtTglTI.Focus()
            Else
                If DGVGridChild.Rows.Count <= 0 Then
                    MessageBox.Show("Item Barang belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Try
                        Dim strKode As String = ""
                        ' An unsaved transfer gets a new number and type "BARU"; a loaded one
                        ' keeps its number with type "UBAH". The number is requested before the
                        ' confirmation prompt.
                        If txtNoTI.Text = "NEW ID" Then
                            strTypeEksekusi = "BARU"
                            strKode = GetNewID()
                            If strKode = "" Then
                                MessageBox.Show("Gagal mendapatkan ID, Silahkan coba kembali!", "Failed GetNewID", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End If
                        Else 'Edit Transaksi
                            strTypeEksekusi = "UBAH"
                            strKode = txtNoTI.Text
                        End If

                        If MessageBox.Show("Yakin TransferOut akan disimpan...?" + vbCrLf + _
                                   "Data tidak akan bisa diubah kembali..!", _
                                   "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            Me.Cursor = Cursors.WaitCursor

                            Dim intLastRow As Integer
                            If DGVGrid.Rows.Count = 0 Then
                                intLastRow = 0
                            Else
                                intLastRow = DGVGrid.CurrentRow.Index
                            End If

                            ' SaveData rethrows on any failure after rolling back, so the success
                            ' message and reloads below run only after a commit; the Catch blocks
                            ' show the error otherwise.
                            SaveData(strKode)

                            MessageBox.Show("TransferOut Berhasil", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            ' Both grids are refreshed with the saved data before the header is
                            ' reopened with ShowHeader.
                            LoadGrid()
                            LoadGridItem()

                            ShowHeader()

                            ' Get datatable from gridview datasource
                            Dim dtAll As DataTable = DirectCast(DGVGrid.DataSource, DataTable)

                            ' Get last index of datatable
                            Dim lastIndex As Integer = dtAll.Rows.Count - 1

                            If lastIndex = -1 Then ' no record
                                lastIndex = 0
                            End If

                            ' Create hashtable
                            Dim hashTable As New Hashtable(lastIndex)
                            For i As Integer = 0 To dtAll.Rows.Count - 1
                                hashTable.Add(dtAll.Rows.Item(i).Item("No"), i)
                            Next

                            ' Find index
                            If hashTable.ContainsKey(strKode) Then
                                intLastRow = CInt(hashTable.Item(strKode))

                            DGVGrid.CurrentCell = DGVGrid.Rows(intLastRow).Cells(0)
                            DGVGrid.Rows(intLastRow).Selected = True

                            ClickGridHeader()
                            End If

                        End If
                    Catch ex As SqlException
                        MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        Me.Cursor = Cursors.Default
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Connects through ConnectionStandard, starts one transaction on gObjDbConnection, writes the
    ''' header, then runs five procedures for every line, and commits only after all lines succeed.
    ''' Any exception rolls everything back and is rethrown to the caller, and the connection is
    ''' closed in every case.
    ''' </summary>
    Private Sub SaveData(ByVal strKode As String)
        Try
            strAplikasi = Me.Name
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            'Begin Transaction
            gObjDbTransaction = gObjDbConnection.BeginTransaction()

            '  execute master procedure
            Using cmdHeader As New SqlCommand("EXEC spTransOutHeaderIU @Kode, @Tujuan, '', @Keterangan, @Tanggal, @LoginID, @Asal, @Tipe, @Jenis ", gObjDbConnection, gObjDbTransaction)
                With cmdHeader.Parameters
                    .Add("@Kode", SqlDbType.VarChar).Value = strKode
                    .Add("@Tujuan", SqlDbType.VarChar).Value = txtIDTujuan.Text
                    .Add("@Keterangan", SqlDbType.VarChar).Value = txtKetTI.Text
                    .Add("@Tanggal", SqlDbType.VarChar).Value = dtTglTI.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & _
                                                                Date.Now.ToString(" HH:mm:ss", CultureInfo.InvariantCulture)
                    .Add("@LoginID", SqlDbType.VarChar).Value = gStrLoginID
                    .Add("@Asal", SqlDbType.VarChar).Value = txtIDAsal.Text
                    .Add("@Tipe", SqlDbType.VarChar).Value = strTypeEksekusi
                    .Add("@Jenis", SqlDbType.VarChar).Value = strJenis
                End With
                ' The reader is closed at once, because a SqlConnection without multiple active
                ' result sets accepts no further command while a reader is open on it.
                Using dr As SqlDataReader = cmdHeader.ExecuteReader()
                End Using
            End Using

            Dim counter As Integer = 0

            ' execute detail procedure
            For r As Integer = 0 To DGVGridChild.Rows.Count - 1
                counter = counter + 1
                ' gObjDbCommand is the shared global command; it is rebound to the transaction and
                ' its parameters are cleared on each pass.
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spTransOutDetailIU"

                    With .Parameters
                        .Clear()
                        .Add("@TransferOut_Num", SqlDbType.VarChar, 17).Value = strKode
                        .Add("@No_Urut", SqlDbType.Int).Value = counter
                        .Add("@Kd_Barang", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(r).Cells(1).Value.ToString()
                        .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = DGVGridChild.Rows(r).Cells(2).Value.ToString()
                        .Add("@Qty1", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(3).Value)
                        .Add("@Satuan1", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(r).Cells(4).Value.ToString()
                        .Add("@Qty_3", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(5).Value)
                        .Add("@Satuan3", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(r).Cells(6).Value.ToString()
                        .Add("@StockSaatIni", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(8).Value)
                        .Add("@Asal_Outlet", SqlDbType.VarChar, 3).Value = txtIDAsal.Text
                        .Add("@Tujuan_Outlet", SqlDbType.VarChar, 3).Value = txtIDTujuan.Text
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID

                    End With
                    .ExecuteNonQuery()
                End With

                '=================================================
                'Update Stock_Barang
                With cmdStockOUT
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spStok_BarangIU"

                    With .Parameters
                        .Clear()
                        .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = txtIDAsal.Text
                        .Add("@Nama_Outlet", SqlDbType.VarChar, 10).Value = txtNamaAsal.Text
                        .Add("@Date", SqlDbType.DateTime).Value = dtTglTI.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & _
                                                                  Date.Now.ToString(" HH:mm:ss", CultureInfo.InvariantCulture)
                        .Add("@Kode_Trans", SqlDbType.VarChar, 30).Value = strKode
                        .Add("@Kd_Barang", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(r).Cells(1).Value.ToString()
                        .Add("@Qty_Barang", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(3).Value)
                        .Add("@Satuan1", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(r).Cells(4).Value.ToString()
                        .Add("@Qty_3", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(5).Value)
                        .Add("@Satuan3", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(r).Cells(6).Value.ToString()
                        .Add("@Qty_Used", SqlDbType.Decimal).Value = 0
                        .Add("@Jenis", SqlDbType.VarChar, 50).Value = "TRANSFEROUT"
                    End With
                    .ExecuteNonQuery()
                End With
                '=================================================

                '=================================================
                'Update PersediaanDetail ASAL
                With cmdPersediaanDetail
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spPersediaan_DetailIU"

                    With .Parameters
                        .Clear()
                        .Add("@Asal_ID", SqlDbType.VarChar, 3).Value = txtIDAsal.Text
                        .Add("@Asal_Nama", SqlDbType.VarChar, 10).Value = txtNamaAsal.Text
                        .Add("@Tujuan_ID", SqlDbType.VarChar, 3).Value = txtIDTujuan.Text
                        .Add("@Tujuan_Nama", SqlDbType.VarChar, 10).Value = txtNamaTujuan.Text
                        .Add("@Date", SqlDbType.DateTime).Value = dtTglTI.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & _
                                                                  Date.Now.ToString(" HH:mm:ss", CultureInfo.InvariantCulture)
                        .Add("@Kode_Trans", SqlDbType.VarChar, 30).Value = strKode
                        .Add("@Kd_Barang", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(r).Cells(1).Value.ToString()
                        .Add("@Qty_3", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(5).Value)
                        .Add("@Satuan3", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(r).Cells(6).Value.ToString()
                        .Add("@Qty_Used", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(5).Value)
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                        .Add("@Tipe", SqlDbType.VarChar, 20).Value = "TRANSOUT"
                    End With
                    .ExecuteNonQuery()
                End With
                '=================================================
                '=================================================
                'Update Persediaan TUJUAN
                With cmdPersediaan
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spPersediaanIU"

                    With .Parameters
                        .Clear()
                        .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = txtIDTujuan.Text
                        .Add("@Nama_Outlet", SqlDbType.VarChar, 10).Value = txtNamaTujuan.Text
                        .Add("@Date", SqlDbType.DateTime).Value = dtTglTI.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & _
                                                                  Date.Now.ToString(" HH:mm:ss", CultureInfo.InvariantCulture)
                        .Add("@Kode_Trans", SqlDbType.VarChar, 30).Value = strKode
                        .Add("@Kd_Barang", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(r).Cells(1).Value.ToString()
                        .Add("@Qty_Barang", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(3).Value)
                        .Add("@Satuan1", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(r).Cells(4).Value.ToString()
                        .Add("@Qty_3", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(5).Value)
                        .Add("@Satuan3", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(r).Cells(6).Value.ToString()
                        .Add("@Qty_Used", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(r).Cells(5).Value)
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                        .Add("@Tipe", SqlDbType.VarChar, 20).Value = "TRANSOUT"
                        .Add("@Asal_Outlet", SqlDbType.VarChar, 3).Value = txtIDAsal.Text

                    End With
                    .ExecuteNonQuery()
                End With
                '=================================================
                'Update Jurnal
                With cmdJurnalDetail
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spStockJurnalTransPerlengkapan"

                    With .Parameters
                        .Clear()
                        .Add("@Kode_Trans", SqlDbType.VarChar, 30).Value = strKode
                        .Add("@Kd_Barang", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(r).Cells(1).Value.ToString()
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                        .Add("@Aplikasi", SqlDbType.VarChar, 50).Value = strAplikasi

                    End With
                    .ExecuteNonQuery()
                End With
                '=================================================

            Next

            'Send to Table
            gObjDbTransaction.Commit()
        Catch ex As SqlException
            ' The error is passed to btnSaveAll_Click after ConnectionRollback, and that handler
            ' shows it in a Failed Save message.
            ConnectionRollback()
            Throw ex
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            ' Closes the shared connection whether the save committed or rolled back.
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' Both outlets must be chosen before a line can be started, since the item search and the
        ' stock checks depend on the source outlet.
        If txtIDAsal.Text = "" Or txtIDTujuan.Text = "" Then
            MessageBox.Show("Outlet Asal & Tujuan harus diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKetTI.Focus()
        Else
            NewDetail()
        End If
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        EditDetail()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Typed characters are upper-cased, and Enter runs the filter through btnFilter instead of
        ' reaching the box.
        e.KeyChar = Char.ToUpper(e.KeyChar)
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtKetTI_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKetTI.KeyPress
        ' Enter is swallowed so that it does not insert a line break into the note.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtKetItem_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' The colour shows whether a search term is active.
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    ''' <summary>
    ''' Resets to a new transfer before reloading the list, so any unsaved lines are dropped when
    ''' filtering.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        NewPO()
        LoadGrid()
        LoadGridItem()
    End Sub

    ''' <summary>
    ''' Leaving Qty1 recomputes Qty3 from it, and leaving Qty3 recomputes Qty1, so the box edited
    ''' last drives the other.
    ''' </summary>
    Private Sub txtQty1_Leave(sender As Object, e As EventArgs) Handles txtQty1.Leave
        ChangeQty3()
        txtQty1.Text = FormatCurrency2(txtQty1.Text)
    End Sub

    Private Sub txtQty3_Leave(sender As Object, e As EventArgs) Handles txtQty3.Leave
        ChangeQty1()
        txtQty3.Text = FormatCurrency2(txtQty3.Text)
    End Sub

    Private Sub btnBarang_Click(sender As Object, e As EventArgs) Handles btnBarang.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Lists the items with stock at the source outlet. The outlet ID is quote-doubled
            ' because it is joined into the SQL text.
            Dim strSQL As String = "exec spBarangStockReady '" & txtIDAsal.Text.Replace("'", "''") & "'"
            If Application.OpenForms().OfType(Of ListBox).Any Then
            Else
                Dim frmSearch As New SearchBox
                With frmSearch
                    .Text = "Pilih Barang"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                If frmSearch.bolPick Then
                    txtKdBarang.Text = frmSearch.strValue1
                    txtNamaBarang.Text = frmSearch.strValue2
                    ' Qty3 starts at the same returned value that becomes the stock cap, so the
                    ' default line takes the full available quantity.
                    txtQty1.Text = frmSearch.decValue4
                    lblSatuan1.Text = frmSearch.strValue5
                    txtQty3.Text = frmSearch.decValue6
                    lblSatuan3.Text = frmSearch.strValue7
                    decPembagi = frmSearch.decValue8
                    decStockSaatIni = frmSearch.decValue6
                End If
                frmSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOutletAsal_Click(sender As Object, e As EventArgs) Handles btnOutletAsal.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The source outlet is limited to active outlets whose code is in the listed pair; the
            ' search box opens only if no other SearchBox is already open.
            Dim strSQL As String = "select top 50000 Kd_Outlet as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from Master_Outlet " & vbCrLf & _
                                   " where ActiveYN = 'Y' and Kd_Outlet in('001','000') order by Kd_Outlet"
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else
                Dim frmSearch As New SearchBox
                With frmSearch
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                If frmSearch.bolPick Then
                    txtIDAsal.Text = frmSearch.strValue1
                    txtNamaAsal.Text = frmSearch.strValue2
                    txtKetAsal.Text = frmSearch.strValue3
                    ' Picking an outlet reopens the header and reloads the lines for the current
                    ' number, clearing the detail editors.
                    ShowHeader()
                    LoadGridItem()
                End If
                frmSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnOutletTujuan_Click(sender As Object, e As EventArgs) Handles btnOutletTujuan.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The destination may be any active outlet; btnSave_Click separately refuses a
            ' destination equal to the source.
            Dim strSQL As String = "select top 50000 Kd_Outlet as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from Master_Outlet " & vbCrLf & _
                                   " where ActiveYN = 'Y' order by Kd_Outlet"
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else
                Dim frmSearch As New SearchBox
                With frmSearch
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                If frmSearch.bolPick Then
                    txtIDTujuan.Text = frmSearch.strValue1
                    txtNamaTujuan.Text = frmSearch.strValue2
                    txtKetTujuan.Text = frmSearch.strValue3
                    ShowHeader()
                    LoadGridItem()
                End If
                frmSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSaveAll_EnabledChanged(sender As Object, e As EventArgs) Handles btnSaveAll.EnabledChanged
        ' Colours Save All green when it is enabled and red when it is disabled, so its state is
        ' visible at a glance.
        If btnSaveAll.Enabled = True Then
            btnSaveAll.BackColor = Color.Green
        Else
            btnSaveAll.BackColor = Color.Red
        End If

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Runs spRptTransferInv for the number in txtNoTI on the shared connection.
        ' SqlDataAdapter.Fill opens a closed connection itself and closes it again, and the
        ' command is allowed 480 seconds.
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim strRptName As String = "Surat Jalan"

        Try
            Me.Cursor = Cursors.WaitCursor

            'Fill DataTable
            With cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spRptTransferInv"
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    .Add("@TransferOut_Num", SqlDbType.VarChar, 17).Value = txtNoTI.Text
                End With
            End With


            Dim da As New SqlDataAdapter(cmd)

            da.Fill(dt)

            ' Buat object Report
            Dim rptDoc As New rptTransferINV
            rptDoc.SetDataSource(dt)

            'Preview
            Dim objPrint As New frmPrint
            ' The report opens in a frmPrint window as an MDI child of this form's parent, with
            ' the report name added to its title.
            With objPrint
                .MdiParent = Me.ParentForm
                .Text = .Text & " - Report " & strRptName
                .Label1.Text = "Report " & strRptName
                .CrystalReportViewer1.ReportSource = rptDoc
                .CrystalReportViewer1.Refresh()
                .Show()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & strRptName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
