' Purchase order entry and browsing form. The top grid lists orders from vwPO for a date range and
' optional search text. Clicking a row copies its header into the editors and loads its items into
' the lower grid. A new order is built locally: supplier, outlet and items are picked through
' SearchBox dialogs, and each item row is appended to, or replaced in, the DataTable behind the
' item grid. SaveData then writes the header and every item in one transaction. The fields
' strTypeEksekusi and decPembagi carry the current mode and the unit conversion factor between
' handlers, txtNoPO holding "NEW ID" marks an unsaved order, and finish, cancel, Excel export and
' printing of ticked orders act on saved rows.
Imports System.Data.SqlClient

Public Class frmPO
    ''' <summary>
    ''' strTypeEksekusi holds the mode text set by ShowHeader, ShowDetail, EditDetail, NewDetail and
    ''' NewPO. btnSave_Click tests it for "NEW DETAIL" to choose between append and replace.
    ''' btnSavePO_Click overwrites it with "BARU" or "UBAH", and SaveData passes that as the last
    ''' argument of spPOHeaderIU. strAplikasi is only assigned, in SaveData.
    ''' </summary>
    Dim strTypeEksekusi, strAplikasi As String
    Dim ComboOutletDS As New DataSet
    ''' <summary>
    ''' Set True after an item is saved into the local grid and reset to False in the Finally of
    ''' CancelFinishPO.
    ''' </summary>
    Dim bolChangeDetail As Boolean = False
    ''' <summary>
    ''' Number of Qty3 units in one Qty1 unit for the item now in the editors. It is set by
    ''' btnBarang_Click from the picked item and by the item-grid click from the hidden column 11.
    ''' ChangeQty1 divides by it and ChangeQty3 multiplies by it, and both replace a 0 with 1 before
    ''' using it.
    ''' </summary>
    Dim decPembagi As Decimal = 0
    ''' <summary>
    ''' No value of the item row last clicked while the order is still unsaved. btnSave_Click reuses
    ''' it so an edited row is re-added under the same number.
    ''' </summary>
    Dim intUrut As Integer = 0

    ''' <summary>
    ''' Startup order matters: the validations are registered first, then the form is reset to a new
    ''' order, then the list dates are set and both grids are loaded, and finally the user's access
    ''' level decides which order buttons are visible.
    ''' </summary>
    Private Sub frmPO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registers per-box input rules: price, quantities, totals and exchange rate take
        ' decimals, while the day count takes whole numbers only.
        AssignValidation(txtHarga, ValidationType.Only_Decimal)
        AssignValidation(txtTotalBarang, ValidationType.Only_Decimal)
        AssignValidation(txtTotalHarga, ValidationType.Only_Decimal)
        AssignValidation(txtQty1, ValidationType.Only_Decimal)
        AssignValidation(txtQty3, ValidationType.Only_Decimal)
        AssignValidation(txtKurs, ValidationType.Only_Decimal)
        AssignValidation(txtHari, ValidationType.Only_Numbers)

        '===== REGION INPUT
        btnNewPO.PerformClick()
        ' dtFrom must be set before dtTo, because dtFrom_ValueChanged copies dtFrom into dtTo. In
        ' the reverse order, both pickers would end on the date one month back.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        lblMode.Text = "Mode : SHOW ALL"
        Call LoadGrid()
        Call LoadGridItem()
        ' This is a shared setting, so it turns off the cross-thread access check for every
        ' control in the process, not just this form.
        Control.CheckForIllegalCrossThreadCalls = False

        Dim strStatus As String = ""
        ' Here "READ" hides New PO and Save PO, while the four other listed levels show both. Any
        ' other returned string leaves the two buttons as the designer set them.
        strStatus = GetAksesUser(gStrLoginID, "frmPO")
        Select Case strStatus
            Case "READ"
                btnNewPO.Visible = False
                btnSavePO.Visible = False
                Exit Select
            Case "NEW"
                btnNewPO.Visible = True
                btnSavePO.Visible = True
                Exit Select
            Case "EDIT"
                btnNewPO.Visible = True
                btnSavePO.Visible = True
                Exit Select
            Case "FULL"
                btnNewPO.Visible = True
                btnSavePO.Visible = True
                Exit Select
            Case "CUSTOM"
                btnNewPO.Visible = True
                btnSavePO.Visible = True
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Returns the first column of the last row that spGetNewID_PO yields for the chosen PO date.
    ''' If the procedure returns no rows, the result stays "", which btnSavePO_Click treats as a
    ''' failure to get an ID.
    ''' </summary>
    Private Function GetNewID() As String
        GetNewID = ""
        Dim strsql As String = "exec spGetNewID_PO @TglPO"
        Dim server As String = gObjDbConString

        Using sqlConn As New SqlClient.SqlConnection(server)
            Using objCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, sqlConn)
                ' The date is sent as invariant "yyyy-MM-dd" text, so the machine's regional date
                ' format cannot change what the procedure receives.
                objCommand.Parameters.AddWithValue("@TglPO", dtTglPO.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture))
                sqlConn.Open()
                Dim objReader As SqlClient.SqlDataReader = objCommand.ExecuteReader
                While objReader.Read
                    GetNewID = objReader(0).ToString
                End While
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Rebuilds the order total from scratch by summing column 8 (line total) of every item-grid
    ''' row. For example, rows of 30000 and 12500 give 42500. With no rows, the total is 0. The text
    ''' then passes through txtTotalHarga_TextChanged, which reformats it.
    ''' </summary>
    Private Sub HitungTotalHarga()
        Dim decTmpHarga, decTmpTotHarga As Decimal
        decTmpTotHarga = 0
        Dim intRow As Integer = DGVGridChild.Rows.Count - 1
        Dim i As Integer
        For i = 0 To intRow
            decTmpHarga = DGVGridChild.Item(8, i).Value
            decTmpTotHarga = decTmpTotHarga + decTmpHarga
        Next
        txtTotalHarga.Text = decTmpTotHarga.ToString
    End Sub

    ''' <summary>
    ''' Reports whether the item code in txtKdBarang already appears in column 1 of any item row.
    ''' Any exception during the scan also returns True, so btnSave_Click refuses the add rather
    ''' than risk a duplicate.
    ''' </summary>
    Private Function CekBarang() As Boolean
        Try
            Dim intRow As Integer = DGVGridChild.Rows.Count - 1
            Dim i As Integer
            For i = 0 To intRow
                If txtKdBarang.Text = DGVGridChild.Item(1, i).Value Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Derives Qty1 from Qty3 as Qty3 / decPembagi; for example, Qty3 24 with decPembagi 12 gives
    ''' Qty1 2. An empty Qty3 counts as 1. A zero decPembagi is permanently set to 1, so Qty1 then
    ''' equals Qty3.
    ''' </summary>
    Private Sub ChangeQty1()
        Dim decQty3 As Decimal
        If txtQty3.Text = "" Then
            decQty3 = 1
        Else
            decQty3 = txtQty3.Text
        End If
        If decPembagi = 0 Then decPembagi = 1
        txtQty1.Text = decQty3 / decPembagi
        txtQty1.Text = FormatCurrency2(txtQty1.Text)
    End Sub

    ''' <summary>
    ''' The reverse of ChangeQty1: Qty3 = Qty1 * decPembagi. For example, Qty1 3 with decPembagi 12
    ''' gives 36. An empty Qty1 counts as 1, and a zero decPembagi is replaced by 1 before
    ''' multiplying.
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

    ''' <summary>
    ''' Line total is Qty1 times unit price, with an empty box counted as 0. For example, Qty1 2 at
    ''' price 15000 gives 30000, and an empty price gives 0. Qty3 plays no part in the amount.
    ''' </summary>
    Private Sub HitungTotalBarang()
        Dim decHarga As Decimal
        If txtHarga.Text = "" Then
            decHarga = 0
        Else
            decHarga = txtHarga.Text
        End If
        Dim decQty1 As Decimal
        If txtQty1.Text = "" Then
            decQty1 = 0
        Else
            decQty1 = txtQty1.Text
        End If
        txtTotalBarang.Text = decQty1 * decHarga
    End Sub

    Private Sub ClearHeader()
        ' "NEW ID" is the marker btnSavePO_Click checks to decide between fetching a new number
        ' and updating the existing one.
        txtNoPO.Text = "NEW ID"

        dtTglPO.Value = Date.Now
        dtTglDelivery.Value = Date.Now

        txtSupplierID.Text = ""
        txtSupplierName.Text = ""

        txtSyaratBayar.Text = ""
        txtHari.Text = ""

        cboValas.SelectedIndex = 0
        txtOutletID.Text = ""
        txtOutletName.Text = ""
        ' Rate 1.00 is the default matching the IDR handling in cboValas_SelectedValueChanged.
        txtKurs.Text = "1.00"

        txtKetPO.Text = ""
        txtTotalHarga.Text = 0
        ' DGVGridChild_CellClick only lets item rows be edited while this label reads "New PO", so
        ' this text also acts as the unsaved-order flag.
        lblStatusPO.Text = "New PO"
        lblStatusPO.ForeColor = Color.Black
    End Sub

    Private Sub ClearDetail()
        txtKdBarang.Text = ""
        txtNamaBarang.Text = ""
        txtQty1.Text = ""
        txtQty3.Text = ""
        txtHarga.Text = ""
        txtTotalBarang.Text = ""
        txtKetItem.Text = ""
    End Sub

    ''' <summary>
    ''' Locks the header after a saved order is selected. Cancel and Finish start disabled here, and
    ''' ClickGridHeader re-enables at most one of them from the row's flags.
    ''' </summary>
    Private Sub DisableHeader()
        dtTglPO.Enabled = False
        dtTglDelivery.Enabled = False
        btnSupplier.Enabled = False
        cboValas.Enabled = False
        btnOutlet.Enabled = False
        txtKurs.Enabled = False
        txtKetPO.ReadOnly = True
        btnCancelPO.Enabled = False
        btnFinishPO.Enabled = False

        ' Save PO stays off while a saved order is shown, so nothing saves until a new order is
        ' started.
        btnSavePO.Enabled = False


        ' This currency check decides the final state of txtKurs. For any currency other than IDR,
        ' the rate box ends up enabled even though it was disabled a few lines above.
        If cboValas.Text = "IDR" Then
            txtKurs.Enabled = False
            txtKurs.Text = "1.00"
        Else
            txtKurs.Enabled = True
        End If

        btnSavePO.Enabled = False
    End Sub

    ''' <summary>
    ''' Makes item editors read-only and turns off every item button, including Save PO. ShowDetail,
    ''' EditDetail and NewDetail each re-enable only what their mode needs.
    ''' </summary>
    Private Sub DisableDetail()
        txtQty1.ReadOnly = True
        txtQty3.ReadOnly = True
        txtKetItem.ReadOnly = True
        btnBarang.Enabled = False
        btnNew.Enabled = False
        btnEdit.Enabled = False
        btnSave.Enabled = False
        btnDelete.Enabled = False

        ' Jika sure on save
        btnSavePO.Enabled = False
    End Sub

    ''' <summary>
    ''' Reopens the header editors for a new order. The rate box stays locked until
    ''' cboValas_SelectedValueChanged enables it for a currency other than IDR. Item editors are
    ''' cleared and locked, leaving only the New item button usable.
    ''' </summary>
    Private Sub ShowHeader()
        strTypeEksekusi = "SHOW HEADER"
        lblMode.Text = "Mode : SHOW HEADER"
        dtTglPO.Enabled = True
        dtTglDelivery.Enabled = True
        btnSupplier.Enabled = True
        cboValas.Enabled = True
        btnOutlet.Enabled = True
        txtKurs.Enabled = False
        txtKetPO.ReadOnly = False

        ClearDetail()
        DisableDetail()
        btnNew.Enabled = True
    End Sub

    ''' <summary>
    ''' Entered when an item row of an unsaved order is clicked. The editors stay read-only, and
    ''' Edit becomes available to unlock them.
    ''' </summary>
    Private Sub ShowDetail()
        strTypeEksekusi = "SHOW DETAIL"
        lblMode.Text = "Mode : SHOW DETAIL"
        DisableDetail()
        btnNew.Enabled = True
        btnEdit.Enabled = True
        btnSavePO.Enabled = True
    End Sub

    ''' <summary>
    ''' Delete is enabled only in this mode, so a delete always acts on the row that was clicked
    ''' before Edit was pressed.
    ''' </summary>
    Private Sub EditDetail()
        strTypeEksekusi = "EDIT DETAIL"
        lblMode.Text = "Mode : EDIT DETAIL"
        txtQty1.ReadOnly = False
        txtQty3.ReadOnly = False
        txtKetItem.ReadOnly = False
        btnBarang.Enabled = True
        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = True
        btnDelete.Enabled = True

        ' Jika sure on save
        btnSavePO.Enabled = True
    End Sub

    ''' <summary>
    ''' The "NEW DETAIL" mode makes btnSave_Click run the duplicate-code check and append a new row
    ''' instead of replacing the current one. Delete is disabled because there is no row being
    ''' edited.
    ''' </summary>
    Private Sub NewDetail()
        strTypeEksekusi = "NEW DETAIL"
        lblMode.Text = "Mode : NEW DETAIL"
        ClearDetail()
        txtQty1.ReadOnly = False
        txtQty3.ReadOnly = False
        txtKetItem.ReadOnly = False
        btnBarang.Enabled = True
        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = True
        btnDelete.Enabled = False

        ' Jika sure on save
        btnSavePO.Enabled = True
    End Sub

    ''' <summary>
    ''' ShowHeader, called below, replaces the mode text set here with "SHOW HEADER", so after NewPO
    ''' the label and strTypeEksekusi read SHOW HEADER. Among the item buttons, only New is left on.
    ''' </summary>
    Private Sub NewPO()
        strTypeEksekusi = "NEW PO"
        lblMode.Text = "Mode : NEW PO"
        ClearHeader()
        ShowHeader()
        grpItem.Enabled = True
        btnSavePO.Enabled = True
        btnNew.Enabled = True
        btnEdit.Enabled = False
        btnSave.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Reloads the order list for the date range and applies the optional search. It then hides the
    ''' detail-only columns, updates the row counter, and leaves only the first column editable.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strsql As String = ""
        Try
            ' The closing parenthesis sits inside the format string for dtTo, and the formatter
            ' emits it as a literal character.
            GroupBox2.Text = Me.Text & " (Data dari " & dtFrom.Value.ToString("dd MMM yyyy") & "  s/d  " & dtTo.Value.ToString("dd MMM yyyy)")
            DGVGrid.DataSource = GetListGrid()

            If txtSearch.TextLength > 0 Then
                ' The filter uses each column's header text as the field name and matches the
                ' search text anywhere in the order number, supplier code, supplier or outlet.
                ' Apostrophes are doubled, so typing O'NEIL becomes 'O''NEIL' inside the literal.
                strsql = String.Format(DGVGrid.Columns("No_PO").HeaderText & " Like '%{0}%' " & vbCrLf & _
                                       " Or " & DGVGrid.Columns("Kd_Sup").HeaderText & " Like '%{0}%' " & vbCrLf & _
                                       " Or " & DGVGrid.Columns("Supplier").HeaderText & " Like '%{0}%' " & vbCrLf & _
                                       " Or " & DGVGrid.Columns("Outlet").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strsql, "No_PO")
            End If

            DGVGrid.Columns("Mata_Uang").Visible = False
            DGVGrid.Columns("Nilai_Kurs").Visible = False
            DGVGrid.Columns("Keterangan").Visible = False
            DGVGrid.Columns("PO_DelDate").Visible = False
            DGVGrid.Columns("Kd_Outlet").Visible = False
            DGVGrid.Columns("Total").Visible = False
            GroupBox2.ForeColor = Color.White
            GroupBox3.ForeColor = Color.White
            SetupGrid(DGVGrid, "H")
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
            ' The grid itself is left editable, but the loop below makes only column 0 accept
            ' edits; every later column is set read-only.
            DGVGrid.ReadOnly = False
            For n = 0 To DGVGrid.Columns.Count - 1
                If n = 0 Then
                    DGVGrid.Columns(n).ReadOnly = False
                Else
                    DGVGrid.Columns(n).ReadOnly = True
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the item grid to the rows returned for the current txtNoPO. It hides the Pembagi
    ''' column, sorts by No so rows show in their saved order, and marks the two columns Qty3_ROG
    ''' and Qty3_INV with yellow headers.
    ''' </summary>
    Private Sub LoadGridItem()
        Try
            DGVGridChild.DataSource = GetListGridItem()
            DGVGridChild.Columns("Pembagi").Visible = False
            DGVGridChild.Sort(DGVGridChild.Columns("No"), System.ComponentModel.ListSortDirection.Ascending)
            SetupGrid(DGVGridChild, "D")
            DGVGridChild.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            DGVGridChild.Columns("Qty3_ROG").HeaderCell.Style.BackColor = Color.Yellow
            DGVGridChild.Columns("Qty3_INV").HeaderCell.Style.BackColor = Color.Yellow
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every vwPO row from the From date through the whole of the To day. The upper bound
    ''' compares only the first 10 characters of Tgl_PO in style 120 (yyyy-mm-dd). An order stamped
    ''' late in the evening of the To day therefore still matches, which a plain datetime comparison
    ''' against midnight would exclude.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim DTGrid As New DataTable
        Dim server As String = gObjDbConString
        Dim sqlsel As String = "select * from vwPO " & vbCrLf & _
                                "where Tgl_PO >= @TglFrom " & vbCrLf & _
                                "And LEFT(CONVERT(VARCHAR, Tgl_PO, 120),10) <= @TglTo "

        Using sqlConn As New SqlConnection(server)
            Using objCommand As SqlCommand = New SqlCommand(sqlsel, sqlConn)
                objCommand.Parameters.Add("@TglFrom", SqlDbType.VarChar, 10).Value = dtFrom.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                objCommand.Parameters.Add("@TglTo", SqlDbType.VarChar, 10).Value = dtTo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                sqlConn.Open()
                Dim objReader As SqlDataReader = objCommand.ExecuteReader
                DTGrid.Load(objReader)
            End Using
        End Using
        Return DTGrid
    End Function

    ''' <summary>
    ''' Returns the item rows for the number in txtNoPO, including the "NEW ID" marker for an
    ''' unsaved order. An empty number box is sent as "KOSONG" instead of an empty string.
    ''' </summary>
    Private Function GetListGridItem() As DataTable
        Dim DTGrid As New DataTable
        Dim server As String = gObjDbConString
        Dim isiGrid As String
        If txtNoPO.Text = "" Then
            isiGrid = "KOSONG"
        Else
            isiGrid = txtNoPO.Text
        End If

        Using sqlConn As New SqlConnection(server)
            Using objCommand As SqlCommand = New SqlCommand("exec spListItemPO @PO_Num", sqlConn)
                objCommand.Parameters.AddWithValue("@PO_Num", isiGrid)
                sqlConn.Open()
                Dim objReader As SqlDataReader = objCommand.ExecuteReader
                DTGrid.Load(objReader)
            End Using
        End Using
        Return DTGrid
    End Function

    ''' <summary>
    ''' Clicking and key release both refresh the editors, so moving through the list with the arrow
    ''' keys also loads each row.
    ''' </summary>
    Private Sub DGVGrid_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        Call ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVGrid.KeyUp
        Call ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Copies the selected list row into the header editors by fixed column position, so these
    ''' indexes must follow the column order of vwPO. The header is then locked, the order's items
    ''' are loaded, and the total is recomputed. The status label, its colour and the Cancel/Finish
    ''' buttons are set from the row. Nothing happens when no row is current.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor
            Dim intXRow As Integer = DGVGrid.CurrentRow.Index
            txtNoPO.Text = DGVGrid(1, intXRow).Value
            dtTglPO.Value = DGVGrid(5, intXRow).Value
            txtSupplierID.Text = DGVGrid(2, intXRow).Value
            txtSupplierName.Text = DGVGrid(3, intXRow).Value

            txtSyaratBayar.Text = DGVGrid(6, intXRow).Value
            txtHari.Text = DGVGrid(7, intXRow).Value
            cboValas.Text = DGVGrid(12, intXRow).Value
            txtKurs.Text = DGVGrid(13, intXRow).Value
            txtOutletID.Text = DGVGrid(16, intXRow).Value
            txtOutletName.Text = DGVGrid(4, intXRow).Value

            txtKetPO.Text = DGVGrid(14, intXRow).Value
            dtTglDelivery.Value = DGVGrid(15, intXRow).Value

            DisableHeader()
            ' LoadGridItem reads txtNoPO, which is why the order number is copied above before
            ' this call. HitungTotalHarga must follow it so the total reflects the newly loaded
            ' items.
            LoadGridItem()

            HitungTotalHarga()
            ' Prefixing "" turns the cell value into a string before it is compared with the
            ' status names below.
            lblStatusPO.Text = "" & DGVGrid(9, intXRow).Value
            Select Case lblStatusPO.Text
                Case "Active"
                    lblStatusPO.ForeColor = Color.Green
                    Exit Select
                Case "Batal"
                    lblStatusPO.ForeColor = Color.Red
                    Exit Select
                Case "Closed"
                    lblStatusPO.ForeColor = Color.Blue
                    Exit Select
                Case Else
            End Select

            ' Only for an Active order, columns 10 and 11 are concatenated into a two-letter pair.
            ' "NN" allows Cancel only, "YN" allows Finish only, and any other pair leaves both
            ' off. For non-Active orders, both buttons keep the disabled state set by
            ' DisableHeader.
            If lblStatusPO.Text = "Active" Then
                If "" & DGVGrid(10, intXRow).Value & DGVGrid(11, intXRow).Value = "NN" Then
                    btnCancelPO.Enabled = True
                    btnFinishPO.Enabled = False
                ElseIf "" & DGVGrid(10, intXRow).Value & DGVGrid(11, intXRow).Value = "YN" Then
                    btnCancelPO.Enabled = False
                    btnFinishPO.Enabled = True
                Else
                    btnCancelPO.Enabled = False
                    btnFinishPO.Enabled = False
                End If
            End If

            ClearDetail()
            DisableDetail()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the clicked item row into the detail editors. Column positions are 1 code, 2 name, 3
    ''' Qty1, 4 unit 1, 5 Qty3, 6 unit 3, 7 price, 9 note and 11 conversion factor, matching the row
    ''' layout built in btnSave_Click.
    ''' </summary>
    Private Sub DGVGridChild_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGridChild.CellClick
        Try
            Cursor = Cursors.WaitCursor
            Dim intXRow As Integer = DGVGridChild.CurrentRow.Index
            txtKdBarang.Text = DGVGridChild(1, intXRow).Value
            txtNamaBarang.Text = DGVGridChild(2, intXRow).Value
            txtHarga.Text = DGVGridChild(7, intXRow).Value
            txtQty3.Text = DGVGridChild(5, intXRow).Value
            decPembagi = DGVGridChild(11, intXRow).Value
            txtQty1.Text = DGVGridChild(3, intXRow).Value
            lblSatuan1.Text = DGVGridChild(4, intXRow).Value
            lblSatuan3.Text = DGVGridChild(6, intXRow).Value

            txtKetItem.Text = DGVGridChild(9, intXRow).Value
            ' Items can only be opened for editing while the order is unsaved. For a saved order
            ' the editors show the values but stay read-only, and intUrut is left unchanged.
            If lblStatusPO.Text = "New PO" Then
                ShowDetail()
                intUrut = DGVGridChild(0, intXRow).Value
            End If

            ' Recomputes the line total from the loaded Qty1 and price, so txtTotalBarang matches
            ' the editors instead of the stored column 8.
            HitungTotalBarang()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtQty1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty1.Click
        txtQty1.SelectAll()
    End Sub

    Private Sub txtQty3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty3.Click
        txtQty3.SelectAll()
    End Sub

    ''' <summary>
    ''' Keeps the range to a single day whenever From changes, so the user must pick To after From
    ''' for a wider range.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFrom.ValueChanged
        dtTo.Value = dtFrom.Value
    End Sub

    ''' <summary>
    ''' Ticks or clears the Print cell on every list row to match the checkbox. btnPrint_Click later
    ''' counts these ticks.
    ''' </summary>
    Private Sub CheckBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseUp
        If CheckBox1.Checked = True Then
            For intLoop = 0 To DGVGrid.Rows.Count - 1
                DGVGrid.Rows(intLoop).Cells("Print").Value = True
            Next
        Else
            For intLoop = 0 To DGVGrid.Rows.Count - 1
                DGVGrid.Rows(intLoop).Cells("Print").Value = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets the header to a new order and then reloads the item grid for the "NEW ID" marker.
    ''' </summary>
    Private Sub btnNewPO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewPO.Click
        Call NewPO()
        Call LoadGridItem()
    End Sub

    ''' <summary>
    ''' Validates the item editors and writes one row into the DataTable behind the item grid,
    ''' either appended or replacing the current row. It then highlights the row, resets the editors
    ''' for the next item and recomputes the order total. An empty or non-numeric quantity makes
    ''' CDec throw, and the Catch shows that message instead of adding anything.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim intUrutan As Integer
        Try
            If txtKdBarang.Text = "" Then
                MessageBox.Show("Item Barang belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf CDec(txtQty1.Text) <= 0 Then
                MessageBox.Show("Qty1 harus diisi lebih dari 0!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtQty1.Focus()
            ElseIf CekBarang() = True And strTypeEksekusi = "NEW DETAIL" Then
                MessageBox.Show("Item ini sudah ada pada list!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtKetItem.Focus()
            Else
                ' New rows are numbered one past the current row count, so with 3 rows a new item
                ' gets No 4. An edited row reuses intUrut from the last click.
                If DGVGridChild.Rows.Count = 0 Then
                    intUrutan = DGVGridChild.Rows.Count + 1
                Else
                    If strTypeEksekusi = "NEW DETAIL" Then
                        intUrutan = DGVGridChild.Rows.Count + 1
                    Else
                        intUrutan = intUrut
                    End If
                End If

                Dim strKode, strNama, strSatuan1, strSatuan2, strKet As String
                Dim decHargaSat, decTotal, decQty1, decQty3, decRate As Decimal
                Dim aryNewRow() As String

                strKode = txtKdBarang.Text
                strNama = txtNamaBarang.Text

                decQty1 = CDec(txtQty1.Text)
                strSatuan1 = lblSatuan1.Text

                ' Qty 3 & Satuan 3
                decQty3 = CDec(txtQty3.Text)
                strSatuan2 = lblSatuan3.Text

                decHargaSat = CDec(txtHarga.Text)
                decTotal = CDec(txtTotalBarang.Text)
                strKet = txtKetItem.Text
                ' Conversion factor saved in column 11. For example, Qty3 24 over Qty1 2 gives 12,
                ' which DGVGridChild_CellClick later reads back into decPembagi.
                decRate = CDec(txtQty3.Text) / CDec(txtQty1.Text)

                aryNewRow = {intUrutan, strKode, strNama, decQty1, strSatuan1, decQty3, strSatuan2, decHargaSat, decTotal, strKet, "", decRate}

                ' An edit deletes the current bound row and adds the rebuilt one, so the
                ' replacement row is added at the end of the DataTable rather than updated in
                ' place.
                If DGVGridChild.Rows.Count = 0 Then
                    DGVGridChild.DataSource.Rows.Add(aryNewRow)
                Else
                    If strTypeEksekusi = "NEW DETAIL" Then
                        DGVGridChild.DataSource.Rows.Add(aryNewRow)
                    Else
                        DGVGridChild.CurrentRow.DataBoundItem.Delete()
                        DGVGridChild.DataSource.Rows.Add(aryNewRow)
                    End If
                End If

                ' Moves the current cell to column 5 of the last grid row and paints that row
                ' yellow.
                DGVGridChild.CurrentCell = DGVGridChild.Rows(DGVGridChild.Rows.Count - 1).Cells(5)
                DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow
                bolChangeDetail = True
                NewDetail()

                HitungTotalHarga()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Removes the current item row through its DataRowView and recomputes the total. The
        ' remaining rows keep their No values, but SaveData numbers rows 1..n by grid order
        ' anyway.
        DGVGridChild.CurrentRow.DataBoundItem.Delete()
        HitungTotalHarga()
    End Sub

    ''' <summary>
    ''' Exports the order list's DataTable to an .xlsx file chosen by the user, and reports whether
    ''' ExportToExcell returned True.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try
                Dim strFileExcell As String
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strFileExcell = .FileName
                End With

                ' An empty file name means the dialog was dismissed without choosing a file, so
                ' nothing is exported.
                If strFileExcell = "" Then
                Else
                    Me.Cursor = Cursors.WaitCursor
                    If ExportToExcell(strFileExcell, DGVGrid.DataSource) = True Then
                        System.Windows.Forms.MessageBox.Show(Me, "Export To Excel selesai", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    Else
                        System.Windows.Forms.MessageBox.Show(Me, "Export To Excel Gagal", "Info", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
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

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, focusing the control concerned.
    ''' After that come the date-window check, ID selection, a confirmation, SaveData, and a reload
    ''' that reselects the saved order.
    ''' </summary>
    Private Sub btnSavePO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSavePO.Click
        ' Validasi
        If txtSupplierID.Text = "" Then
            MessageBox.Show("Supplier belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnSupplier.Focus()
        ElseIf cboValas.Text = "" Then
            MessageBox.Show("Mata Uang belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboValas.Focus()
        ElseIf cboValas.Text = "USD" And txtKurs.Text = "" Then
            MessageBox.Show("Kurs harus diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKurs.Focus()
        ElseIf txtOutletID.Text = "" Then
            MessageBox.Show("Outlet belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnOutlet.Focus()
        ElseIf txtKetPO.Text = "" Then
            MessageBox.Show("Keterangan PO tidak boleh kosong!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKetPO.Focus()
        ElseIf CDbl(txtTotalHarga.Text) = 0 Then
            MessageBox.Show("Item PO belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf dtTglDelivery.Value < dtTglPO.Value Then
            MessageBox.Show("Tgl PO tidak boleh lebih besar dari Tgl Delivery!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            dtTglPO.Focus()
        Else
            ' Days from the PO date to today must be 0 to 7. A PO dated 3 days ago gives 3 and
            ' passes; 8 days ago gives 8 and is refused; tomorrow gives -1 and is refused.
            Dim lngBedaHari As Integer = DateAndTime.DateDiff(DateInterval.Day, dtTglPO.Value.Date, Date.Now.Date)
            If lngBedaHari > 7 Or lngBedaHari < 0 Then
                MessageBox.Show("Tgl PO hanya boleh maksimal H-7 sampai hari ini!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtTglPO.Focus()
            Else
                Try
                    Dim strKodeApplyNew As String = "", strTanggalApplyNew As String = ""

                    ' The "NEW ID" marker from ClearHeader selects an insert with a freshly
                    ' fetched number. Any other text is saved as an update of that number.
                    If txtNoPO.Text = "NEW ID" Then
                        strTypeEksekusi = "BARU"
                        strKodeApplyNew = GetNewID()

                        ' Validasi jika gagal ambil ID
                        If strKodeApplyNew = "" Then
                            MessageBox.Show("Gagal mendapatkan ID, Silahkan coba kembali!", "Failed GetNewID", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Leaving the Try still runs the Finally, so the cursor is reset and
                            ' nothing is saved.
                            Exit Try
                        End If
                    Else
                        strTypeEksekusi = "UBAH"
                        strKodeApplyNew = txtNoPO.Text
                    End If

                    If MessageBox.Show("Yakin Purchase Order akan disimpan...?" & vbCrLf & "Data tidak akan bisa diubah kembali..!", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor
                        ' Remembers the current list row so it can be reselected if the saved
                        ' order cannot be found after the reload.
                        Dim intIndexSelect As Integer
                        If DGVGrid.Rows.Count = 0 Then
                            intIndexSelect = 0
                        Else
                            intIndexSelect = DGVGrid.CurrentRow.Index
                        End If

                        ' SaveData rethrows any failure after rolling back, so the success message
                        ' and the reload below run only when both header and items were written.
                        Call SaveData(strKodeApplyNew)
                        System.Windows.Forms.MessageBox.Show("Purchase Order Berhasil Disimpan", "Data Saved", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                        LoadGrid()
                        LoadGridItem()
                        ShowHeader()

                        ' ============ REGION KHUSUS FINDING POSITION DGVGRID
                        Dim dt_Table As DataTable = DirectCast(DGVGrid.DataSource, DataTable)
                        Dim rowCount As Integer = dt_Table.Rows.Count - 1
                        ' Hashtable's capacity cannot be negative, so an empty list uses capacity
                        ' 0 instead of -1.
                        If rowCount = -1 Then rowCount = 0
                        Dim hash As New Hashtable(rowCount)
                        For intRow As Integer = 0 To dt_Table.Rows.Count - 1
                            hash.Add(dt_Table.Rows(intRow)("No_PO"), intRow)
                        Next

                        If hash.ContainsKey(strKodeApplyNew) Then
                            intIndexSelect = hash(strKodeApplyNew)
                        End If
                        If DGVGrid.Rows.Count > 0 Then
                            DGVGrid.CurrentCell = DGVGrid.Rows(intIndexSelect).Cells(0)
                            DGVGrid.Rows(intIndexSelect).Selected = True
                            Call ClickGridHeader()
                        End If
                        ' ============ REGION KHUSUS FINDING POSITION DGVGRID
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
    End Sub

    ''' <summary>
    ''' Writes the header through spPOHeaderIU and then each item through spPODetailIU on the shared
    ''' global connection, all inside one transaction. Any exception rolls back every step and is
    ''' rethrown to btnSavePO_Click. The connection is closed in every case.
    ''' </summary>
    Private Sub SaveData(strKode As String)
        Try
            strAplikasi = "frmPO"
            Dim decKurs As Decimal = Convert.ToDecimal(txtKurs.Text)
            Dim decTotHarga As Decimal = Convert.ToDecimal(txtTotalHarga.Text)

            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            ' The header call is built as one string with text fields' apostrophes doubled. PO and
            ' delivery dates are each combined with the current time of day. The Using closes the
            ' reader before the item commands run, because a SqlConnection cannot execute another
            ' command while a reader on it is still open unless MARS is enabled.
            Using drTrans As SqlDataReader = ExecuteReader_Tran("EXEC spPOHeaderIU '" & strKode & "','" & txtSupplierID.Text.Replace("'", "''") & "','" & cboValas.Text & "','" & decKurs & "','" & txtSyaratBayar.Text.Replace("'", "''") & "','" & txtHari.Text.Replace("'", "''") & "','" & txtOutletID.Text.Replace("'", "''") & "','" & txtKetPO.Text.Replace("'", "''") & "','" & decTotHarga & "','" & _
                                                            dtTglPO.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & Date.Now.ToString(" HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & _
                                                            dtTglDelivery.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & Date.Now.ToString(" HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & _
                                                            gStrLoginID & "','" & strTypeEksekusi & "'")
            End Using

            ' Items are numbered 1..n in grid order here, ignoring column 0. Gaps left by deleted
            ' rows therefore vanish; for example, rows No 1, 3 and 4 are saved as 1, 2 and 3.
            Dim intRowLoop As Integer, intNoUrut As Integer = 0
            For intRowLoop = 0 To DGVGridChild.Rows.Count - 1
                intNoUrut = intNoUrut + 1

                ' The shared command is reused for every row, so its parameters are cleared each
                ' time before being added again.
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spPODetailIU"
                    With .Parameters
                        .Clear()
                        .Add("@PO_Num", SqlDbType.VarChar, 15).Value = strKode
                        .Add("@No_Urut", SqlDbType.Int).Value = intNoUrut
                        .Add("@Kd_Barang", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(intRowLoop).Cells(1).Value.ToString
                        .Add("@Qty_Barang", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(intRowLoop).Cells(3).Value)
                        .Add("@Satuan1", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(intRowLoop).Cells(4).Value.ToString
                        .Add("@Qty_3", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(intRowLoop).Cells(5).Value)
                        .Add("@Satuan3", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(intRowLoop).Cells(6).Value.ToString
                        .Add("@Harga_Barang", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(intRowLoop).Cells(7).Value)
                        .Add("@Total_Harga", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(intRowLoop).Cells(8).Value)
                        .Add("@Ket_Barang", SqlDbType.VarChar, 160).Value = DGVGridChild.Rows(intRowLoop).Cells(9).Value.ToString
                    End With
                    .ExecuteNonQuery()
                End With
            Next

            ' Commit happens only after every item row succeeds, so a failure on any row leaves
            ' neither header nor items saved.
            gObjDbTransaction.Commit()

        Catch ex As SqlException
            ' Both catches roll back before rethrowing, so the caller's message appears only after
            ' the transaction has been undone.
            ConnectionRollback()
            Throw ex
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            ' Runs on success and failure alike, closing the global connection that
            ' ConnectionStandard opened.
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewDetail()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditDetail()
    End Sub

    ''' <summary>
    ''' Asks for a reason in a one-field InputTextBox prefilled with "FINISH PO". The order is
    ''' closed only if the user confirms, passing the trimmed number, "FINISH" and the typed reason.
    ''' </summary>
    Private Sub btnFinishPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinishPO.Click
        Dim strPertanyaan, strDefault As String
        strPertanyaan = "Yakin akan menyelesaikan Order di bawah:" & vbCrLf & vbCrLf & _
                        "No PO :  " & Trim(txtNoPO.Text) & vbCrLf & vbCrLf & _
                        "Lanjutkan...?"
        strDefault = "FINISH PO"
        Dim objInput1 As New InputTextBox

        With objInput1
            .Text = "Confirmation FINISH PO"
            .ShowIcon = True
            .Refresh()
            .SetInputBox(1)
            .SetPertanyaan(strPertanyaan)
            .SetDefaultLabel("Alasan", "", "", "", "")
            .SetDefaultTextBox(strDefault, "", "", "", "")
            .ShowDialog()
        End With

        If objInput1.bolPick = True Then
            Call CancelFinishPO(Trim(txtNoPO.Text), "FINISH", objInput1.strValue1)
        End If
    End Sub

    ''' <summary>
    ''' Confirms the cancellation of the selected order and asks for a reason prefilled with "CANCEL
    ''' PO". CancelFinishPO runs only if the dialog reports a pick.
    ''' </summary>
    Private Sub btnCancelPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelPO.Click
        Dim intXRow As Integer
        intXRow = DGVGrid.CurrentRow.Index

        If DGVGrid(9, intXRow).Value = "Y" Then
            System.Windows.Forms.MessageBox.Show("PO sudah di-Receive" & vbCrLf & "PO sudah tidak dapat dibatalkan!", "Failed Cancel PO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Else
            Dim strPertanyaan, strDefault As String
            strPertanyaan = "Yakin akan membatalkan Order di bawah:" & vbCrLf & vbCrLf & _
                            "No PO :  " & Trim(txtNoPO.Text) & vbCrLf & vbCrLf & _
                            "Lanjutkan...?"
            strDefault = "CANCEL PO"
            Dim objInput1 As New InputTextBox

            With objInput1
                .Text = "Confirmation Cancel PO"
                .ShowIcon = True
                .Refresh()
                .SetInputBox(1)
                .SetPertanyaan(strPertanyaan)
                .SetDefaultLabel("Alasan", "", "", "", "")
                .SetDefaultTextBox(strDefault, "", "", "", "")
                .ShowDialog()
            End With

            If objInput1.bolPick = True Then
                Call CancelFinishPO(Trim(txtNoPO.Text), "CANCEL", objInput1.strValue1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the finish or cancel request to spFinishCancelPO with the reason and login ID, shows a
    ''' message matching the type, reloads both grids and reselects the same order by number. A
    ''' single procedure call is made, so no transaction is opened.
    ''' </summary>
    Private Sub CancelFinishPO(pNoPO As String, pTipe As String, pText1 As String)
        Try
            ' ============ REGION KHUSUS FINDING POSITION DGVGRID
            Dim intIndexSelect As Integer
            If DGVGrid.Rows.Count = 0 Then
                intIndexSelect = 0
            Else
                ' Kept as a fallback position in case the order's number is missing from the
                ' reloaded list.
                intIndexSelect = DGVGrid.CurrentRow.Index
            End If

            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            With gObjDbCommand
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spFinishCancelPO"
                With .Parameters
                    .Clear()
                    .Add("@PO_Num", SqlDbType.VarChar, 15).Value = pNoPO
                    .Add("@Jenis", SqlDbType.VarChar, 20).Value = pTipe
                    .Add("@Text1", SqlDbType.VarChar, 50).Value = pText1
                    .Add("@User", SqlDbType.VarChar, 50).Value = gStrLoginID
                End With
                .ExecuteNonQuery()
            End With

            If pTipe = "FINISH" Then
                System.Windows.Forms.MessageBox.Show("Purchase Order berhasil di-Closed", "Data Saved", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            ElseIf pTipe = "CANCEL" Then
                System.Windows.Forms.MessageBox.Show("Purchase Order berhasil di-Cancel", "Data Saved", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Else
                System.Windows.Forms.MessageBox.Show("Nothing", "Data Saved", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End If

            LoadGrid()
            LoadGridItem()
            ShowHeader()

            Dim dt_Table As DataTable = DirectCast(DGVGrid.DataSource, DataTable)
            Dim rowCount As Integer = dt_Table.Rows.Count - 1
            ' Hashtable capacity cannot be negative, so an empty list uses 0.
            If rowCount = -1 Then rowCount = 0
            Dim hash As New Hashtable(rowCount)
            For intRow As Integer = 0 To dt_Table.Rows.Count - 1
                hash.Add(dt_Table.Rows(intRow)("No_PO"), intRow)
            Next

            If hash.ContainsKey(pNoPO) Then
                intIndexSelect = hash(pNoPO)
            End If
            If DGVGrid.Rows.Count > 0 Then
                DGVGrid.CurrentCell = DGVGrid.Rows(intIndexSelect).Cells(0)
                DGVGrid.Rows(intIndexSelect).Selected = True
                Call ClickGridHeader()
            End If
            ' ============ REGION KHUSUS FINDING POSITION DGVGRID

        Catch ex As SqlException
            ' For SQL error number 2627, the code shows a message that the data is already
            ' registered; every other SQL error shows its own text.
            If ex.Number = 2627 Then
                MessageBox.Show("Data sudah terdaftar" & vbCrLf & "Silahkan Ubah ID Data yang lain!", "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Clears the item-change flag and closes the global connection, whether the call
            ' succeeded or not.
            bolChangeDetail = False
            gObjDbConnection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Upper-cases each typed character as it is entered. Enter is swallowed and runs the filter
    ''' button, so the search applies without leaving the box.
    ''' </summary>
    Private Sub txtSearch_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtKetPO_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtKetPO.KeyPress
        ' Swallowing Enter keeps the note free of line breaks; the same rule applies to the item
        ' note below.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtKetItem_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtKetItem.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Aquamarine shows that a search text is active and pink that the box is empty.
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub


    ''' <summary>
    ''' Discards any unsaved order, then reloads the list with the current dates and search text and
    ''' the item grid for "NEW ID".
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        NewPO()
        Call LoadGrid()
        Call LoadGridItem()
    End Sub

    ''' <summary>
    ''' Leaving Qty1 recomputes Qty3 from it and then the line total, so Qty1 drives both. Qty1 is
    ''' formatted last, after its value has been read.
    ''' </summary>
    Private Sub txtQty1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty1.Leave
        Call ChangeQty3()
        Call HitungTotalBarang()
        txtQty1.Text = FormatCurrency2(txtQty1.Text)
    End Sub

    ''' <summary>
    ''' Leaving Qty3 recomputes Qty1 by dividing by decPembagi, then the line total from the new
    ''' Qty1.
    ''' </summary>
    Private Sub txtQty3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty3.Leave
        Call ChangeQty1()
        Call HitungTotalBarang()
        txtQty3.Text = FormatCurrency2(txtQty3.Text)
    End Sub

    ''' <summary>
    ''' These three boxes are reformatted on every text change, including the ones made by code, so
    ''' values read back with CDec elsewhere are the formatted text.
    ''' </summary>
    Private Sub txtTotalHarga_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalHarga.TextChanged
        txtTotalHarga.Text = FormatCurrency(txtTotalHarga.Text)
    End Sub

    Private Sub txtHarga_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHarga.TextChanged
        txtHarga.Text = FormatCurrency(txtHarga.Text)
    End Sub

    Private Sub txtTotalBarang_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalBarang.TextChanged
        txtTotalBarang.Text = FormatCurrency(txtTotalBarang.Text)
    End Sub

    ''' <summary>
    ''' The rate is formatted only on Leave, so typing is not disturbed while the value is entered.
    ''' </summary>
    Private Sub txtKurs_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKurs.Leave
        txtKurs.Text = FormatCurrency(txtKurs.Text)
    End Sub

    ''' <summary>
    ''' Lists the items of the chosen supplier through spBarangSupplier. Picking one fills the code,
    ''' name and both units. Qty1 is set to 1, while Qty3 and decPembagi take the item's conversion
    ''' count and the price comes from the sixth value. For example, a count of 12 at price 5000
    ''' gives Qty1 1, Qty3 12 and a line total of 5000.
    ''' </summary>
    Private Sub btnBarang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBarang.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strsql As String
            strsql = "exec spBarangSupplier '" & txtSupplierID.Text.Replace("'", "''") & "'"

            ' check opened Form
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else
                Dim obj_SearchBox As SearchBox = New SearchBox
                With obj_SearchBox
                    .Text = "Pilih Barang"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strsql)
                    .ShowDialog()
                End With

                If obj_SearchBox.bolPick = True Then
                    txtKdBarang.Text = obj_SearchBox.strValue1
                    txtNamaBarang.Text = obj_SearchBox.strValue2
                    lblSatuan1.Text = obj_SearchBox.strValue3
                    lblSatuan3.Text = obj_SearchBox.strValue4
                    txtQty1.Text = "1.0000"
                    txtQty3.Text = obj_SearchBox.decValue5
                    decPembagi = obj_SearchBox.decValue5
                    txtHarga.Text = obj_SearchBox.decValue6

                End If
                obj_SearchBox.Dispose()
                Call HitungTotalBarang()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Picks a supplier from Master_Supplier and copies its code, name, payment term and day count
    ''' into the header. The item grid is then reloaded and a new item entry is started, since items
    ''' are listed per supplier.
    ''' </summary>
    Private Sub btnSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupplier.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strsql As String
            strsql = "select top 50000 Supplier_ID as 'No', Supplier_Name as 'Name', TermPayment as 'Desc', TermJml as 'Desc2'  from Master_Supplier " & vbCrLf & _
                     "order by Supplier_ID "

            ' check opened Form
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else
                Dim obj_SearchBox As SearchBox = New SearchBox
                With obj_SearchBox
                    .Text = "Search Supplier"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strsql)
                    .ShowDialog()
                End With

                If obj_SearchBox.bolPick = True Then
                    txtSupplierID.Text = obj_SearchBox.strValue1
                    txtSupplierName.Text = obj_SearchBox.strValue2
                    txtSyaratBayar.Text = obj_SearchBox.strValue3
                    txtHari.Text = obj_SearchBox.intValue4
                    LoadGridItem()
                    ' PerformClick reaches NewDetail only when the New item button is enabled.
                    btnNew.PerformClick()
                End If
                obj_SearchBox.Dispose()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' IDR forces the rate to 1.00 and locks the box; any other currency unlocks it for entry.
    ''' </summary>
    Private Sub cboValas_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboValas.SelectedValueChanged
        If cboValas.Text = "IDR" Then
            txtKurs.Enabled = False
            txtKurs.Text = "1.00"
        Else
            txtKurs.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Colours Save PO green when enabled and red when disabled, so every helper that toggles it
    ''' also updates its colour.
    ''' </summary>
    Private Sub btnSavePO_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSavePO.EnabledChanged
        If btnSavePO.Enabled = True Then
            btnSavePO.BackColor = Color.Green
        Else
            btnSavePO.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Picks an active outlet (ActiveYN = 'Y') for the header. The outlet's description is copied
    ''' into the PO note, which the user may still change. ShowHeader then clears the item editors,
    ''' and the item grid is reloaded.
    ''' </summary>
    Private Sub btnOutlet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutlet.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strsql As String
            strsql = "select top 50000 Kd_Outlet as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from Master_Outlet " & vbCrLf & _
                     " where ActiveYN = 'Y' order by Kd_Outlet"

            ' check opened Form
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else
                Dim obj_SearchBox As SearchBox = New SearchBox
                With obj_SearchBox
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strsql)
                    .ShowDialog()
                End With

                If obj_SearchBox.bolPick = True Then
                    txtOutletID.Text = obj_SearchBox.strValue1
                    txtOutletName.Text = obj_SearchBox.strValue2
                    txtKetPO.Text = obj_SearchBox.strValue3
                    ShowHeader()
                    LoadGridItem()
                End If
                obj_SearchBox.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints the orders ticked in the Print column. One ticked order uses the single-order report.
    ''' Two to seven use the multi-order report with a detail subreport. The ticked orders must all
    ''' share one supplier, and the four rule lines come from an InputTextBox the user may change.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        Dim sqlCmdHeader As New SqlCommand
        Dim tblHeader As New DataTable
        Dim sqlCmdDetail As New SqlCommand
        Dim tblDetail As New DataTable
        Dim intJmlChecbox As Integer = 0
        Dim intCounter As Integer = 0
        Dim strReport As String = "Purchase Order"
        Dim strTampil(9, 2) As String
        Dim aryNoSup(), aryNoTgl(), arrNoTglDel() As String
        Dim strPertanyaan As String
        Dim objInput1 As InputTextBox

        If DGVGrid.Rows.Count >= 1 Then
            For intLoop = 0 To DGVGrid.Rows.Count - 1
                If DGVGrid.Rows(intLoop).Cells("Print").Value = True Then
                    intJmlChecbox = intJmlChecbox + 1
                End If
            Next
        End If

        ' ReDim to count - 1 sizes the arrays to the ticked count; with no ticks, -1 gives empty
        ' arrays and the range check below stops the print.
        ReDim aryNoSup(intJmlChecbox - 1)
        ReDim aryNoTgl(intJmlChecbox - 1)
        ReDim arrNoTglDel(intJmlChecbox - 1)

        ' Only 1 to 7 ticked orders are accepted, matching the seven header slots passed to
        ' spRptPOMulti.
        If intJmlChecbox >= 1 And intJmlChecbox < 8 Then
            For intLoop = 0 To DGVGrid.Rows.Count - 1
                If DGVGrid.Rows(intLoop).Cells("Print").Value = True Then
                    strTampil(intCounter, 0) = DGVGrid.Rows(intLoop).Cells("No_PO").Value 'hd_nomormutasi
                    strTampil(intCounter, 1) = DGVGrid.Rows(intLoop).Cells("Total").Value 'hd_total
                    strTampil(intCounter, 2) = DGVGrid.Rows(intLoop).Cells("Syarat_Bayar").Value
                    aryNoSup(intCounter) = DGVGrid.Rows(intLoop).Cells("Kd_Sup").Value 'aryNoSup
                    aryNoTgl(intCounter) = DGVGrid.Rows(intLoop).Cells("Tgl_PO").Value 'aryNoTgl
                    arrNoTglDel(intCounter) = DGVGrid.Rows(intLoop).Cells("PO_DelDate").Value 'arrNoTglDel
                    intCounter = intCounter + 1
                End If
            Next
        Else
            MessageBox.Show("Silahkan pilih Document yang ingin di Print!" & vbCrLf & _
                            "Hanya bisa Print 1-7 Document PO...", "Batal Print " & strReport, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Distinct over the supplier codes must leave one value; any mix of suppliers cancels the
        ' print.
        If aryNoSup.Distinct().Count > 1 Then
            MessageBox.Show("Supplier harus sama", "Batal Print " & strReport, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        strPertanyaan = "Yakin akan Print Dokumen PO:" & vbCrLf & vbCrLf & _
                        "No PO :  " & Trim(txtNoPO.Text) & vbCrLf & vbCrLf & _
                        "Lanjutkan...?"
        objInput1 = New InputTextBox

        With objInput1
            .Text = "Confirmation Print PO"
            .ShowIcon = True
            .Refresh()
            .SetInputBox(4)
            .SetPertanyaan(strPertanyaan)
            .SetDefaultLabel("Baris-1", "Baris-2", "Baris-3", "Baris-4", "")
            .SetDefaultTextBox("Barang akan dikembalikan bila tidak sesuai dengan PO", _
                               "Supplier wajib mencantumkan no PO ke dalam DO pada saat pengiriman barang", _
                               "Supplier wajib membawa copy PO saat tukar faktur (Jadwal Tukar Faktur : Rabu, pk.13 s/d 15)", _
                               "up. Dewi - (000) 55501234, 55501235", _
                               "")
            .ShowDialog()
        End With

        Try
            Cursor = Cursors.WaitCursor
            If objInput1.bolPick = True Then
                If intJmlChecbox = 1 Then
                    With sqlCmdHeader
                        ' The adapter opens the global connection if it is closed and returns it
                        ' to closed after Fill.
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spRptPOSingle"
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            .Add("@PO_Num", SqlDbType.VarChar, 15).Value = strTampil(0, 0)
                        End With
                    End With
                    Dim da As New SqlDataAdapter(sqlCmdHeader)
                    da.Fill(tblHeader)

                    Dim rptHeader As New rptPOSingle
                    With rptHeader
                        .SetDataSource(tblHeader)
                        ' The total is converted to words after CInt rounds it to a whole number;
                        ' for example, 1250.6 becomes 1251.
                        .SetParameterValue("@Terbilang", "## " & KonversiNilai(CInt(strTampil(0, 1))) & " Rupiah ##")
                        .SetParameterValue("@Rule1", "- " & objInput1.strValue1)
                        .SetParameterValue("@Rule2", "- " & objInput1.strValue2)
                        .SetParameterValue("@Rule3", "- " & objInput1.strValue3)
                        .SetParameterValue("@Rule4", "- " & objInput1.strValue4)
                        ' The payment term printed is the one from the first ticked order.
                        .SetParameterValue("@Rule5", "- Waktu Pembayaran : " & strTampil(0, 2))
                        .SetParameterValue("@UserNm", gStrLoginName)
                    End With
                    Dim MyReport As New frmPrint
                    With MyReport
                        .MdiParent = Me.ParentForm
                        .ShowIcon = True
                        .Text = .Text & " - Report " & strReport
                        .Label1.Text = "Report " & strReport
                        .CrystalReportViewer1.ReportSource = rptHeader
                        .CrystalReportViewer1.Refresh()
                        .Show()
                    End With
                Else
                    ' With two or more ticked orders, the header rows come from spRptPOMulti and
                    ' the item rows from spRptPOMulti_Detail, which feeds the report's "Tujuan"
                    ' subreport.
                    With sqlCmdHeader
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spRptPOMulti"
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            ' The header procedure gets the seven numbers that can be ticked and
                            ' the detail procedure all ten. Slots past the ticked count stay Nothing.
                            .Add("@PO_Num0", SqlDbType.VarChar, 15).Value = strTampil(0, 0)
                            .Add("@PO_Num1", SqlDbType.VarChar, 15).Value = strTampil(1, 0)
                            .Add("@PO_Num2", SqlDbType.VarChar, 15).Value = strTampil(2, 0)
                            .Add("@PO_Num3", SqlDbType.VarChar, 15).Value = strTampil(3, 0)
                            .Add("@PO_Num4", SqlDbType.VarChar, 15).Value = strTampil(4, 0)
                            .Add("@PO_Num5", SqlDbType.VarChar, 15).Value = strTampil(5, 0)
                            .Add("@PO_Num6", SqlDbType.VarChar, 15).Value = strTampil(6, 0)
                        End With
                    End With
                    Dim da As New SqlDataAdapter(sqlCmdHeader)
                    da.Fill(tblHeader)

                    With sqlCmdDetail
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spRptPOMulti_Detail"
                        .CommandTimeout = 480
                        With .Parameters
                            .Clear()
                            .Add("@PO_Num0", SqlDbType.VarChar, 15).Value = strTampil(0, 0)
                            .Add("@PO_Num1", SqlDbType.VarChar, 15).Value = strTampil(1, 0)
                            .Add("@PO_Num2", SqlDbType.VarChar, 15).Value = strTampil(2, 0)
                            .Add("@PO_Num3", SqlDbType.VarChar, 15).Value = strTampil(3, 0)
                            .Add("@PO_Num4", SqlDbType.VarChar, 15).Value = strTampil(4, 0)
                            .Add("@PO_Num5", SqlDbType.VarChar, 15).Value = strTampil(5, 0)
                            .Add("@PO_Num6", SqlDbType.VarChar, 15).Value = strTampil(6, 0)
                            .Add("@PO_Num7", SqlDbType.VarChar, 15).Value = strTampil(7, 0)
                            .Add("@PO_Num8", SqlDbType.VarChar, 15).Value = strTampil(8, 0)
                            .Add("@PO_Num9", SqlDbType.VarChar, 15).Value = strTampil(9, 0)
                        End With
                    End With
                    Dim da_det As New SqlDataAdapter(sqlCmdDetail)
                    da_det.Fill(tblDetail)

                    ' Sums the totals in the seven slots; slots left Nothing convert to 0.
                    Dim tot_hrg As Integer = CInt(strTampil(0, 1)) + CInt(strTampil(1, 1)) + CInt(strTampil(2, 1)) + CInt(strTampil(3, 1)) + CInt(strTampil(4, 1)) + CInt(strTampil(5, 1)) + CInt(strTampil(6, 1))
                    Dim rptHeader As New rptPOMulti
                    With rptHeader
                        .SetDataSource(tblHeader)
                        .Subreports("Tujuan").SetDataSource(tblDetail)
                        .SetParameterValue("@Terbilang", "## " & KonversiNilai(tot_hrg) & " Rupiah ##")
                        ' Parameter Rule
                        .SetParameterValue("@Rule1", "- " & objInput1.strValue1)
                        .SetParameterValue("@Rule2", "- " & objInput1.strValue2)
                        .SetParameterValue("@Rule3", "- " & objInput1.strValue3)
                        .SetParameterValue("@Rule4", "- " & objInput1.strValue4)
                        .SetParameterValue("@Rule5", "- Waktu Pembayaran : " & strTampil(0, 2))
                        .SetParameterValue("@UserNm", gStrLoginName)
                    End With
                    Dim MyReport As New frmPrint
                    With MyReport
                        ' The report window opens as an MDI child of this form's parent, and the
                        ' amount in words covers the summed total of all ticked orders.
                        .MdiParent = Me.ParentForm
                        .Text = .Text & " - Report " & strReport
                        .Label1.Text = "Report " & strReport
                        .CrystalReportViewer1.ReportSource = rptHeader
                        .CrystalReportViewer1.Refresh()
                        .Show()
                    End With
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & strReport, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
