' Maintains supplier invoices that group received-goods (ROG) lines. The form has a header list
' filtered by date range and search text, a detail grid of ROG lines for one invoice, and a grid
' of down payments tied to one PO. Selecting a header row fills the header fields, reloads both
' child grids and sets the button states from the row's Lunas value and editable flag. Adding a
' ROG line sets the shared strPO, which then scopes both the down-payment list and the next ROG
' search. Changes to the ROG, DP, discount or beban totals flow through text handlers into the
' invoice total. Saving checks the header, access level, duplicates and down-payment conditions,
' writes the header and numbered detail lines in one transaction, and reselects the saved row.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

Public Class frmTransInvoice

    ''' <summary>
    ''' Holds a mode keyword that ShowHeader, ShowDetail, EditAll, NewDetail and NewINV each set.
    ''' btnSaveINV_Click replaces it with "BARU" or "UBAH" just before SaveData, which passes it to
    ''' the header procedure.
    ''' </summary>
    Private strTypeEksekusi As String           'Nama Store Procedure
    ''' <summary>
    ''' Set by SaveData to the form name and sent to both the header procedure and the detail
    ''' procedure.
    ''' </summary>
    Private strAplikasi As String
    ''' <summary>
    ''' Set to True when btnAdd appends a row, and reset to False every time LoadGridItem rebinds
    ''' the detail grid.
    ''' </summary>
    Private bolChangeDetail As Boolean = False  'variable patokan apakah ada data pada detail yang berubah
    Private decPembagi As Decimal = 0
    Private strQty3Order As String = ""
    Private strQty3Receive As String = ""
    Private decQtyAvailable As Decimal = 0
    Private decSisa As Decimal = 0
    ''' <summary>
    ''' PO number that scopes GetListDP and the ROG search. It is set from a selected header row or
    ''' from the last added ROG line. It is cleared by NewINV and when the last detail row is
    ''' deleted.
    ''' </summary>
    Private strPO As String = ""


    Private Sub frmTransInvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AssignValidation(txtNilaiROG, ValidationType.Only_Decimal)
        AssignValidation(txtTotalROG, ValidationType.Only_Decimal)
        AssignValidation(txtTotalDP, ValidationType.Only_Decimal)
        AssignValidation(txtTotalInvoice, ValidationType.Only_Decimal)
        AssignValidation(txtDiscount, ValidationType.Only_Decimal)
        AssignValidation(txtBeban, ValidationType.Only_Decimal)
        AssignValidation(txtNilaiROG, ValidationType.Only_Decimal)

        ' Clicking New before any grid is loaded puts the form in NEW mode with an empty header.
        ' The following LoadGridItem and LoadGridDP calls therefore query with a blank invoice
        ' number, supplier and PO.
        btnNewINV.PerformClick()
        cboLunas.Enabled = False
        ' Setting dtFrom fires dtFrom_ValueChanged, which copies dtFrom into dtTo, so dtTo must be
        ' assigned after it. The result is a default range of one month back up to today.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        lblMode.Text = "Mode : SHOW ALL"
        LoadGrid()
        LoadGridItem()
        LoadGridDP()

        Control.CheckForIllegalCrossThreadCalls = False
        Dim strAkses As String
        'AKSES CHECKING FOR APLIKASI BASED ON USER LOGIN
        strAkses = GetAksesUser(gStrLoginID, "frmTransInvoice")
        If strAkses = "READ" Then
            'LOAD ONLY
            btnNewINV.Visible = False
            btnEditINV.Visible = False
            btnSaveINV.Visible = False
        ElseIf strAkses = "NEW" Then
            'load, new, save (include edit yang baru disave)
            btnNewINV.Visible = True
            btnEditINV.Visible = False
            btnSaveINV.Visible = True
        ElseIf strAkses = "EDIT" Then
            'load, new, edit, save (include new edit)
            btnNewINV.Visible = False
            btnEditINV.Visible = True
            btnSaveINV.Visible = True
        ElseIf strAkses = "FULL" Then
            'All Akses
            btnNewINV.Visible = True
            btnEditINV.Visible = True
            btnSaveINV.Visible = True
        ElseIf strAkses = "CUSTOM" Then
            btnNewINV.Visible = True
            btnEditINV.Visible = True
            btnSaveINV.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Adds column 9 (ROG value) of every detail row. Writing txtTotalROG fires
    ''' txtTotalROG_TextChanged, which formats the text and recomputes the invoice total. Example:
    ''' rows of 1500 and 2000 give "3500" before formatting.
    ''' </summary>
    Private Sub HitungTotalROG()
        Dim decQtyROG As Decimal = 0
        For i As Integer = 0 To DGVGridChild.Rows.Count - 1
            decQtyROG += CDec(DGVGridChild.Item(9, i).Value)

        Next

        txtTotalROG.Text = decQtyROG.ToString


    End Sub
    ''' <summary>
    ''' Adds column 3 of every down-payment row into txtTotalDP. Its TextChanged handler then
    ''' formats the value and recomputes the invoice total. An empty DP grid gives "0".
    ''' </summary>
    Private Sub HitungTotalDP()
        Dim decQtyROG As Decimal = 0
        For i As Integer = 0 To DGVGridDP.Rows.Count - 1
            decQtyROG += CDec(DGVGridDP.Item(3, i).Value)

        Next

        txtTotalDP.Text = decQtyROG.ToString


    End Sub
    ''' <summary>
    ''' Returns True when the picked ROG number already appears in column 3 of the detail grid, and
    ''' False for an empty grid. Any exception also returns True, so btnAdd refuses the line instead
    ''' of adding it.
    ''' </summary>
    Private Function CekBarang() As Boolean
        Try

            For i As Integer = 0 To DGVGridChild.Rows.Count - 1
                If txtNoROG.Text = DGVGridChild.Item(3, i).Value Then
                    Return True
                End If
            Next
            Return False

        Catch ex As Exception
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Commas are stripped from the four formatted boxes before conversion. Example: ROG 10,000
    ''' plus beban 500, minus DP 2,000 plus discount 0, gives 8500. txtTotalInvoice_TextChanged then
    ''' reformats that result.
    ''' </summary>
    Private Sub HitungTotalInvoice()

        '(Total ROG+Beban) - (DP+Discount)
        txtTotalInvoice.Text = CStr((CDec(Replace(txtTotalROG.Text, ",", "")) + CDec(Replace(txtBeban.Text, ",", ""))) - (CDec(Replace(txtTotalDP.Text, ",", "")) +
             CDec(Replace(txtDiscount.Text, ",", ""))))

    End Sub

    ''' <summary>
    ''' Amount boxes are reset to "0" rather than blank because HitungTotalInvoice converts each of
    ''' them. Each assignment can fire that box's TextChanged recompute.
    ''' </summary>
    Private Sub ClearHeader()

        txtNoINV.Text = ""
        dtTglINV.Value = Date.Now
        dtTempo.Value = Date.Now
        txtSupplierID.Text = ""
        txtSupplierName.Text = ""
        txtSupplierHari.Text = "0"
        txtNoTerima.Text = ""
        txtKeterangan.Text = ""

        chkDisc.Checked = False
        chkBeban.Checked = False

        txtTotalROG.Text = "0"
        txtTotalDP.Text = "0"
        txtDiscount.Text = "0"
        txtBeban.Text = "0"
        txtTotalInvoice.Text = "0"
        lblStatusPO.Text = "New Item"
        lblStatusPO.ForeColor = System.Drawing.Color.Black

    End Sub
    ''' <summary>
    ''' Clears only the ROG picker fields. Rows already in the detail grid are left in place.
    ''' </summary>
    Private Sub ClearDetail()
        txtOutletID.Text = ""
        txtOutletName.Text = ""
        txtNoROG.Text = ""
        txtNoPO.Text = ""
        dtTglPO.Value = Date.Now
        dtTglROG.Value = Date.Now
        txtNilaiROG.Text = "0"
    End Sub
    Private Sub DisableHeader()
        txtNoINV.ReadOnly = True
        dtTglINV.Enabled = False
        txtNoTerima.ReadOnly = True
        txtKeterangan.ReadOnly = True
        btnSupplier.Enabled = False
    End Sub
    ''' <summary>
    ''' The discount and beban checkboxes belong to the detail controls, so they can be toggled only
    ''' while detail editing is enabled.
    ''' </summary>
    Private Sub DisableDetail()
        btnOutlet.Enabled = False
        btnROG.Enabled = False
        chkDisc.Enabled = False
        chkBeban.Enabled = False

    End Sub
    Private Sub EnableHeader()
        txtNoINV.ReadOnly = False
        dtTglINV.Enabled = True
        txtNoTerima.ReadOnly = False
        txtKeterangan.ReadOnly = False
        btnSupplier.Enabled = True


    End Sub
    Private Sub EnableDetail()
        btnOutlet.Enabled = True
        btnROG.Enabled = True
        chkDisc.Enabled = True
        chkBeban.Enabled = True

    End Sub
    ''' <summary>
    ''' Read-only view used after a row is selected or saved. The header is locked, the picker is
    ''' cleared and disabled, and only New stays enabled.
    ''' </summary>
    Private Sub ShowHeader()
        strTypeEksekusi = "SHOW HEADER"
        lblMode.Text = "Mode : SHOW"
        DisableHeader()
        ClearDetail()
        DisableDetail()
        btnNewINV.Enabled = True
        btnEditINV.Enabled = False
        btnSaveINV.Enabled = False
    End Sub
    Private Sub ShowDetail()
        strTypeEksekusi = "SHOW DETAIL"
        lblMode.Text = "Mode : SHOW"
        EnableDetail()
        btnAdd.Enabled = True
        btnDelete.Enabled = True
        btnSaveINV.Enabled = True
    End Sub
    ''' <summary>
    ''' Edit mode unlocks only the receipt number and the remark. txtNoINV stays read-only, and
    ''' btnSaveINV_Click uses that to pick "UBAH" and skip the duplicate check.
    ''' </summary>
    Private Sub EditAll()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT"
        txtNoTerima.ReadOnly = False
        txtKeterangan.ReadOnly = False
        EnableDetail()
        btnAdd.Enabled = True
        btnDelete.Enabled = False
        btnSaveINV.Enabled = True
        btnNew.Enabled = True
        btnEditINV.Enabled = False

    End Sub
    ''' <summary>
    ''' Readies the picker for the next ROG line and enables Add. The "INSERT" keyword is replaced
    ''' by BARU or UBAH when the invoice is saved.
    ''' </summary>
    Private Sub NewDetail()
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW"
        ClearDetail()
        EnableDetail()
        btnAdd.Enabled = True
        btnDelete.Enabled = False
    End Sub
    ''' <summary>
    ''' Starts a blank invoice with an editable invoice number, which marks it as new at save time.
    ''' The picker and Add stay disabled until btnNew calls NewDetail. Clearing strPO makes the
    ''' caller's LoadGridDP return an empty list.
    ''' </summary>
    Private Sub NewINV()
        strTypeEksekusi = "NEW"
        lblMode.Text = "Mode : NEW"
        strPO = ""
        ClearHeader()
        EnableHeader()
        ClearDetail()
        DisableDetail()
        btnPrint.Enabled = False
        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnSaveINV.Enabled = True
        btnNew.Enabled = True
        btnEditINV.Enabled = False
    End Sub
    ''' <summary>
    ''' Loads the date range first. When search text or the Lunas filter is active, it builds a row
    ''' filter from each column's header text and replaces the data source with the GetGridFilter
    ''' result.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strFilter As String = ""
        Try
            ' The group caption repeats the active date range, so the user can see which range the
            ' list covers.
            GroupBox2.Text = Me.Text & " (Data dari " & CDate(dtFrom.Value).ToString("dd MMM yyyy") & "  s/d  " & CDate(dtTo.Value).ToString("dd MMM yyyy)")
            DGVGrid.DataSource = GetListGrid()

            ' The filter has three forms: search text ANDed with the Lunas value, the Lunas value
            ' alone, or search text alone. Single quotes in the search text are doubled so they
            ' stay inside the Like literals.
            If txtSearch.TextLength > 0 Or chkLunas.Checked Then
                If chkLunas.Checked Then
                    If txtSearch.TextLength > 0 Then
                        strFilter = String.Format("(" & DGVGrid.Columns("No.Invoice").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " & DGVGrid.Columns("Kd_Sup").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " &
                                                DGVGrid.Columns("Supplier").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " & DGVGrid.Columns("Tanda_Terima").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " &
                                                DGVGrid.Columns("Keterangan").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " & DGVGrid.Columns("PO_Num").HeaderText &
                                                " Like '%{0}%') and Lunas = '{1}'", txtSearch.Text.Replace("'", "''"), cboLunas.Text)

                    Else
                        ' In the Lunas-only form the expression uses placeholder {1}, the combo
                        ' text, and does not reference the search text.
                        strFilter = String.Format(" Lunas = '{1}'", txtSearch.Text, cboLunas.Text)

                    End If
                Else

                    strFilter = String.Format(DGVGrid.Columns("No.Invoice").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " & DGVGrid.Columns("Kd_Sup").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " &
                                                DGVGrid.Columns("Supplier").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " & DGVGrid.Columns("Tanda_Terima").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " &
                                                DGVGrid.Columns("Keterangan").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " & DGVGrid.Columns("PO_Num").HeaderText &
                                                " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"), cboLunas.Text)
                End If

                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "No.Invoice")
            End If

            ' These columns are hidden but keep their positions, so ClickGridHeader can still read
            ' remark, PO, discount and beban by index.
            DGVGrid.Columns("Keterangan").Visible = False
            DGVGrid.Columns("PO_Num").Visible = False
            DGVGrid.Columns("Total_Disc").Visible = False
            DGVGrid.Columns("Total_Beban").Visible = False
            DGVGrid.Columns("Total_DP").Visible = False
            DGVGrid.Columns("Total_Invoice").Visible = False
            DGVGrid.Columns("Total_Bayar").Visible = False


            GroupBox1.ForeColor = System.Drawing.Color.White
            GroupBox2.ForeColor = System.Drawing.Color.White
            GroupBox3.ForeColor = System.Drawing.Color.White
            SetupGrid(DGVGrid, "H")
            lblRow.Text = "( " & CStr(DGVGrid.RowCount) & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' spListItemINV is keyed by the current txtNoINV and txtSupplierID, so callers must set those
    ''' fields before reloading. Rows are sorted by the "No" column, which btnAdd fills with a
    ''' running number.
    ''' </summary>
    Private Sub LoadGridItem()
        Try
            DGVGridChild.DataSource = GetListGridItem()
            DGVGridChild.Columns("Kd_Outlet").Visible = False
            DGVGridChild.Columns("Nama_Outlet").Visible = False
            DGVGridChild.Columns("NO.Inv").Visible = False

            DGVGridChild.Columns("Tgl.ROG").Visible = False
            DGVGridChild.Columns("Supplier_ID").Visible = False
            DGVGridChild.Sort(DGVGridChild.Columns("No"), ListSortDirection.Ascending)
            SetupGrid(DGVGridChild, "D")
            bolChangeDetail = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    ''' <summary>
    ''' The list depends on strPO, so callers set or clear strPO first. HitungTotalDP runs
    ''' afterwards so the DP total and invoice total match the new rows.
    ''' </summary>
    Private Sub LoadGridDP()
        Try
            DGVGridDP.DataSource = GetListDP()
            DGVGridDP.Columns("VS").Visible = False
            DGVGridDP.Columns("TotalROG").Visible = False


            SetupGrid(DGVGridDP, "E")

            HitungTotalDP()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' The lower bound compares the full datetime against midnight of dtFrom. The upper bound
    ''' compares the first ten characters of style 120, the date part. An invoice at 18:30 on the
    ''' dtTo day has the same date text, so it passes the &lt;= test.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim strCon As String = gObjDbConString
        Dim Tbl As New DataTable
        Dim strTgl As String

        strTgl = dtFrom.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        Dim strSql As String = "select * from vwInvoiceSupplier " & vbCrLf & _
                               "where Tgl_Invoice >= '" & strTgl & "' " & vbCrLf & _
                               "And LEFT(CONVERT(VARCHAR, Tgl_Invoice, 120),10) <= '" & dtTo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' "

        Using scn As New SqlClient.SqlConnection(strCon)
            Using sqlComm As New SqlClient.SqlCommand(strSql, scn)
                scn.Open()
                Dim reader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                Tbl.Load(reader)
            End Using
        End Using
        Return Tbl
    End Function
    ''' <summary>
    ''' Runs spListItemINV with the invoice number and supplier ID as parameters. The result is
    ''' loaded into a new DataTable that becomes the detail grid's source.
    ''' </summary>
    Private Function GetListGridItem() As DataTable
        Dim strCon As String = gObjDbConString
        Dim Tbl As New DataTable
        Dim strInv As String = txtNoINV.Text

        Using scn As New SqlClient.SqlConnection(strCon)
            Using sqlComm As New SqlClient.SqlCommand("exec spListItemINV @param1, @param2", scn)
                sqlComm.Parameters.AddWithValue("@param1", strInv)
                sqlComm.Parameters.AddWithValue("@param2", txtSupplierID.Text)
                scn.Open()
                Dim reader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                Tbl.Load(reader)
            End Using
        End Using
        Return Tbl
    End Function
    ''' <summary>
    ''' Passes strPO as the only parameter. When no PO is set, an empty string is sent.
    ''' </summary>
    Private Function GetListDP() As DataTable
        Dim strCon As String = gObjDbConString
        Dim Tbl As New DataTable

        Using scn As New SqlClient.SqlConnection(strCon)
            Using sqlComm As New SqlClient.SqlCommand("exec spListItemDP @param1", scn)
                sqlComm.Parameters.AddWithValue("@param1", strPO)
                scn.Open()
                Dim reader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                Tbl.Load(reader)
            End Using
        End Using
        Return Tbl
    End Function

    ''' <summary>
    ''' Both click and key release route here, so moving through rows with the arrow keys also loads
    ''' the selected invoice.
    ''' </summary>
    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub
    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub
    Private Sub ClickGridHeader()
        ' Exits quietly when the grid has no current row, for example after a filter that matched
        ' nothing.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Dim intRow As Integer

        Try
            Cursor = Cursors.WaitCursor

            ' Fixed column positions from vwInvoiceSupplier: 0 invoice, 1 supplier ID, 2 name, 3
            ' receipt number, 4 invoice date, 5 due date, 7 total, 9 Lunas, 10 remark, 11 PO, 12
            ' discount, 13 beban, 14 editable flag. Reordering the view breaks this method.
            intRow = DGVGrid.CurrentRow.Index
            txtNoINV.Text = DGVGrid.Item(0, intRow).Value
            txtSupplierID.Text = DGVGrid.Item(1, intRow).Value
            txtSupplierName.Text = DGVGrid.Item(2, intRow).Value
            txtNoTerima.Text = DGVGrid.Item(3, intRow).Value
            ' Setting the invoice date fires dtTglINV_TextChanged, which uses the previous
            ' supplier day count. The assignments below then overwrite both the day count and the
            ' due date.
            dtTglINV.Value = DGVGrid.Item(4, intRow).Value

            ' The day count is rebuilt as due date minus invoice date. Example: a due date ten
            ' days after the invoice date gives 10, which later date edits use to move the due
            ' date.
            Dim xi As Integer = (DGVGrid.Item(5, intRow).Value - DGVGrid.Item(4, intRow).Value).Days

            txtSupplierHari.Text = xi.ToString
            dtTempo.Value = DGVGrid.Item(5, intRow).Value
            txtKeterangan.Text = DGVGrid.Item(10, intRow).Value
            ' The row's PO becomes strPO, so the LoadGridDP call below lists this invoice's down
            ' payments.
            strPO = DGVGrid.Item(11, intRow).Value

            'beban dan discount
            txtDiscount.Text = DGVGrid.Item(12, intRow).Value
            txtBeban.Text = DGVGrid.Item(13, intRow).Value
            ' Checking either box unchecks the other through the CheckStateChanged handlers.
            ' Unchecking resets that amount to "0", so a stored row is expected to carry at most
            ' one of discount or beban.
            If txtDiscount.Text = "0" Then
                chkDisc.Checked = False
            Else
                chkDisc.Checked = True
            End If
            If txtBeban.Text = "0" Then
                chkBeban.Checked = False
            Else
                chkBeban.Checked = True
            End If

            ' This stored total is shown first. HitungTotalROG and HitungTotalDP at the end then
            ' recompute it from the reloaded grids.
            txtTotalInvoice.Text = DGVGrid.Item(7, intRow).Value

            ' The order matters. ShowHeader clears the picker, NewDetail enables Add, and
            ' DisableDetail locks the picker again. The child grids then reload using the fields
            ' and strPO set above.
            ShowHeader()
            NewDetail()
            btnNew.Enabled = False
            DisableDetail()
            LoadGridItem()
            LoadGridDP()

            btnPrint.Enabled = True

            ' Prefixing "" turns a DBNull status into empty text, so the Select Case below does
            ' not throw.
            lblStatusPO.Text = "" & DGVGrid.Item(9, intRow).Value

            'status active
            Select Case lblStatusPO.Text
                Case "YES"
                    lblStatusPO.ForeColor = System.Drawing.Color.Green
                    lblStatusPO.Text = "LUNAS"
                    btnAdd.Enabled = False
                    btnNew.Enabled = False
                Case "NO"
                    lblStatusPO.ForeColor = System.Drawing.Color.Blue
                    lblStatusPO.Text = "ACTIVE"
                    btnAdd.Enabled = False
                Case Else

            End Select

            ' Only "Y" in column 14 enables Edit. DBNull becomes "" and keeps Edit disabled.
            Dim blEditable As Object = "" & DGVGrid.Item(14, intRow).Value
            If blEditable = "Y" Then
                btnEditINV.Enabled = True
            Else
                btnEditINV.Enabled = False
            End If

            HitungTotalROG()
            HitungTotalDP()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub DGVGridChild_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGridChild.CellClick
        Dim intRow As Integer
        Try
            Cursor = Cursors.WaitCursor

            intRow = DGVGridChild.CurrentRow.Index
            ' The outlet cells are prefixed with "" to tolerate DBNull. The date cells are
            ' assigned only when they are not DBNull, and otherwise the pickers keep their values.
            txtOutletID.Text = "" & DGVGridChild.Item(6, intRow).Value
            txtOutletName.Text = "" & DGVGridChild.Item(7, intRow).Value
            txtNoPO.Text = DGVGridChild.Item(2, intRow).Value
            txtNoROG.Text = DGVGridChild.Item(3, intRow).Value
            txtNilaiROG.Text = DGVGridChild.Item(9, intRow).Value

            If IsDBNull(DGVGridChild.Item(4, intRow).Value) = False Then
                dtTglPO.Value = DGVGridChild.Item(4, intRow).Value
            End If
            If IsDBNull(DGVGridChild.Item(5, intRow).Value) = False Then
                dtTglROG.Value = DGVGridChild.Item(5, intRow).Value
            End If

            ' Delete follows Add, so rows of a paid or active invoice cannot be removed.
            If btnAdd.Enabled = True Then
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub DGVGridChild_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DGVGridChild.UserDeletedRow
        ' Recomputes the ROG total after a user deletes a row, and that total then flows into the
        ' invoice total.
        HitungTotalROG()

    End Sub


    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Any change to dtFrom narrows the range to that single day until dtTo is changed again.
        dtTo.Value = dtFrom.Value
    End Sub

    Private Sub btnNewINV_Click(sender As Object, e As EventArgs) Handles btnNewINV.Click
        ' NewINV runs before the reloads so the child grids query with the cleared invoice,
        ' supplier and PO and come back empty.
        NewINV()
        LoadGridItem()
        LoadGridDP()
    End Sub
    Private Sub btnEditINV_Click(sender As Object, e As EventArgs) Handles btnEditINV.Click
        EditAll()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        Try
            ' A PO number exists only after btnROG has picked a ROG, so this check stops
            ' outlet-only picks from being added.
            If txtNoPO.Text = "" Then
                MessageBox.Show("ROG belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If CekBarang() Then
                MessageBox.Show("Item ini sudah ada pada list!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Running line number. Example: with three rows present, the new row gets 4.
            Dim intNomor As Integer = DGVGridChild.Rows.Count + 1

            Dim strQ1 As String = txtNoINV.Text
            Dim strQ2 As String = txtNoPO.Text
            Dim strQ3 As String = txtNoROG.Text
            Dim strQ4 As Date = dtTglPO.Value
            Dim strQ5 As Date = dtTglROG.Value
            Dim strQ6 As String = txtOutletID.Text
            Dim strQ7 As String = txtOutletName.Text
            Dim strQ10 As Decimal = txtNilaiROG.Text

            ' The array order follows the detail columns: No, invoice, PO, ROG, both dates, outlet
            ' ID, and the outlet name in columns 7 and 8. The value goes in column 9, which
            ' HitungTotalROG and SaveData read, and the supplier in column 10.
            Dim XR() As String = {intNomor, strQ1, strQ2, strQ3, strQ4, strQ5, strQ6, strQ7, strQ7, strQ10, txtSupplierID.Text}
            ' The row is added to the bound DataTable, and the new row is highlighted yellow to
            ' mark it as unsaved.
            DGVGridChild.DataSource.Rows.Add(XR)
            DGVGridChild.CurrentCell = DGVGridChild.Rows(DGVGridChild.Rows.Count - 1).Cells(3)

            DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = System.Drawing.Color.Yellow

            bolChangeDetail = True

            ' The added line's PO becomes strPO. LoadGridDP then lists that PO's down payments,
            ' and later ROG searches are limited to the same PO.
            strPO = strQ2
            NewDetail()
            LoadGridDP()
            HitungTotalROG()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        NewDetail()
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If DGVGridChild.Rows.Count > 0 Then
            ' Deletes the DataRowView behind the current row, which removes the row from the bound
            ' table.
            DGVGridChild.CurrentRow.DataBoundItem.Delete()
        End If

        HitungTotalROG()
        ' Once the grid is empty, strPO is cleared so the DP list empties and the next ROG search
        ' is no longer tied to one PO.
        If DGVGridChild.Rows.Count = 0 Then
            strPO = ""
            LoadGridDP()
        End If
        btnDelete.Enabled = False

    End Sub
    ''' <summary>
    ''' Exports the header grid's bound DataTable to an .xlsx file through ExportToExcell.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim strFileName As String

        If DGVGrid.RowCount > 0 Then

            Try

                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strFileName = .FileName
                End With
                ' Cancelling the dialog leaves FileName empty, so the export stops here.
                If strFileName = "" Then Exit Sub

                Cursor = Cursors.WaitCursor

                If ExportToExcell(strFileName, DGVGrid.DataSource) Then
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

        Cursor = Cursors.Default

    End Sub

    Private Sub btnSaveINV_Click(sender As Object, e As EventArgs) Handles btnSaveINV.Click

        ' The checks run in order: invoice number, supplier, receipt number, remark, at least one
        ' ROG line, the CUSTOM date window, duplicates, then down-payment rules. The first failure
        ' exits before anything is written.
        If txtNoINV.Text = "" Then
            MessageBox.Show("No Invoice belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNoINV.Focus()
            Exit Sub
        End If
        If txtSupplierID.Text = "" Then
            MessageBox.Show("Supplier belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnSupplier.Focus()
            Exit Sub
        End If
        If txtNoTerima.Text = "" Then
            MessageBox.Show("Tanda Terima belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If txtKeterangan.Text = "" Then
            MessageBox.Show("Keterangan tidak boleh kosong!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKeterangan.Focus()
            Exit Sub
        End If

        If DGVGridChild.Rows.Count <= 0 Then
            MessageBox.Show("Item ROG belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'AKSES CHECKING FOR APLIKASI BASED ON USER LOGIN
        Dim strAkses As String
        strAkses = GetAksesUser(gStrLoginID, "frmTransInvoice")
        If strAkses = "CUSTOM" Then
            'Input hanya boleh utk 7 hari sbelumnya
            Dim xDay As Integer = (Date.Now.Date - dtTglINV.Value.Date).Days

            If xDay > 7 Or xDay < 0 Then
                MessageBox.Show("Tgl Invoice hanya boleh maksimal 7 hari terakhir sampai dengan hari ini!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtTglINV.Focus()
                Exit Sub

            End If

        End If
        'cek duplicate
        If txtNoINV.ReadOnly = False Then
            ' Only new invoices are checked, because txtNoINV is editable only in NEW mode. The
            ' same number for the same supplier is rejected if it exists as an invoice or as a
            ' down payment.
            Dim strSQLCek As String = "select distinct Invoice_Num from Invoice_Header " & vbCrLf &
                                      "where Invoice_Num = @param1 and Supplier_ID = @param2 " & vbCrLf &
                                      "union " & vbCrLf &
                                      "select distinct Invoice_Num from Down_Payment " & vbCrLf &
                                      "where Invoice_Num = @param1 and Supplier_ID = @param2 "

            If SQL_ExistData(gObjDbConnection, strSQLCek, txtNoINV.Text, txtSupplierID.Text, "") Then
                MessageBox.Show("No Invoice sudah ada!", "Pesan", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNoINV.Focus()
                Exit Sub
            End If

        End If
        'jika ada DP syaratnya
        If DGVGridDP.Rows.Count > 0 Then
            ' The rules read the DP grid's current row. Column 6 "N" blocks an unpaid DP and
            ' column 4 "N" blocks an unfinished PO. Column 5 must equal the detail row count, so a
            ' DP row showing 3 against 2 detail lines is rejected.
            Dim intRow As Integer = DGVGridDP.CurrentRow.Index
            'dp belum bayar
            If DGVGridDP.Item(6, intRow).Value = "N" Then
                MessageBox.Show("Invoice dengan Down Payment: " & vbCrLf & "DP belum dibayarkan, silahkan Hapus atau Lunasi DP!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            'jumlah ROG belum complete
            If DGVGridDP.Item(4, intRow).Value = "N" Then
                MessageBox.Show("Invoice dengan Down Payment: " & vbCrLf & "PO harus sudah Finish!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If DGVGridDP.Item(5, intRow).Value = DGVGridChild.Rows.Count Then
                'Okee
            Else
                MessageBox.Show("Invoice dengan Down Payment: " & vbCrLf & "Ada ROG yang belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        Try
            Dim strKode As String = txtNoINV.Text

            'cek uniqe test baru
            If txtNoINV.ReadOnly = False Then
                strTypeEksekusi = "BARU"
            Else
                strTypeEksekusi = "UBAH"
            End If

            If MessageBox.Show("Yakin Invoice akan disimpan...?" & vbCrLf & "No.Invoice tidak bisa diubah kembali..!", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                Cursor = Cursors.WaitCursor

                ' SaveData begins its transaction on gObjDbConnection and closes that connection
                ' when it finishes, so this call runs before every save to provide it.
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                Dim intX As Integer
                ' Defaults to the previously selected row. The lookup below replaces it when the
                ' saved invoice is found.
                If DGVGrid.Rows.Count = 0 Then intX = 0 Else intX = DGVGrid.CurrentRow.Index
                SaveData(strKode)
                MessageBox.Show("Dokumen Invoice Berhasil Disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LoadGrid()
                LoadGridItem()
                LoadGridDP()
                ShowHeader()

                Dim dt As DataTable = DGVGrid.DataSource
                Dim UpperBound As Integer
                UpperBound = dt.Rows.Count - 1
                ' The Hashtable capacity cannot be negative, so an empty list uses 0.
                If UpperBound = -1 Then UpperBound = 0
                ' Maps invoice number and supplier to row index so the saved invoice can be
                ' selected again after LoadGrid.
                Dim ht As New Hashtable(UpperBound)
                For i = 0 To dt.Rows.Count - 1
                    Dim strKey As String = "" & dt.Rows(i)("No.Invoice") & vbTab & dt.Rows(i)("Kd_Sup")
                    ' Hashtable.Add throws on a repeated invoice and supplier key. The outer Catch
                    ' then shows that error after the data is already saved.
                    ht.Add(strKey, i)
                Next
                If ht.ContainsKey(strKode & vbTab & txtSupplierID.Text) Then
                    intX = ht(strKode & vbTab & txtSupplierID.Text)
                End If

                ' Guards against a stale index after the reload. ClickGridHeader then refreshes
                ' the header, the children and the button states for the reselected row.
                If intX < DGVGrid.Rows.Count Then
                    DGVGrid.CurrentCell = DGVGrid.Rows(intX).Cells(0)
                    DGVGrid.Rows(intX).Selected = True
                    ClickGridHeader()
                End If

            End If

        Catch ex As SqlClient.SqlException
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Writes the header first, then one detail call per grid row, all on gObjDbTransaction. The
    ''' transaction is committed only after every line succeeds. Any exception rolls back and is
    ''' rethrown to btnSaveINV_Click, and the connection is closed in every case.
    ''' </summary>
    Private Sub SaveData(strKode As String)
        Try
            strAplikasi = "frmTransInvoice"

            Dim decTotalInvoice As Decimal = Convert.ToDecimal(txtTotalInvoice.Text)
            'discount ada atau ngga
            Dim decDisc As Decimal = Convert.ToDecimal(txtDiscount.Text)
            Dim decBeban As Decimal = Convert.ToDecimal(txtBeban.Text)
            Dim decDP As Decimal = Convert.ToDecimal(txtTotalDP.Text)

            Dim strFlagDisc As String
            ' Each flag is "Y" only for an amount above zero. Example: a discount of 0 sends "N"
            ' with a value of 0.
            If decDisc > 0 Then strFlagDisc = "Y" Else strFlagDisc = "N"
            Dim strFlagBeban As String
            If decBeban > 0 Then strFlagBeban = "Y" Else strFlagBeban = "N"
            Dim strFlagDP As String
            If decDP > 0 Then strFlagDP = "Y" Else strFlagDP = "N"

            '(ROG + Beban) - (Disc + DP)
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            Dim intLine As Integer
            ' The Using block closes the header reader before the detail commands run. One
            ' connection allows only one open reader, so leaving it open would make
            ' ExecuteNonQuery fail.
            Using rdrHeader As SqlClient.SqlDataReader = ExecuteReader_Tran("EXEC spInvoiceSupHeaderIU '" & Replace(strKode, "'", "''") & "','" & _
                                    Replace(txtSupplierID.Text, "'", "''") & "','" & _
                                    Replace(txtNoTerima.Text, "'", "''") & "','" & _
                                    Replace(txtKeterangan.Text, "'", "''") & "','" & _
                                    dtTempo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & Date.Now.ToString(" HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & _
                                    strFlagDisc & "','" & _
                                    decDisc & "','" & _
                                    strFlagBeban & "','" & _
                                    decBeban & "','" & _
                                    strFlagDP & "','" & _
                                    decDP & "','" & _
                                    decTotalInvoice & "','" & _
                                    dtTglINV.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & Date.Now.ToString(" HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & _
                                    gStrLoginID & "','" & _
                                    strTypeEksekusi & "','" & _
                                    strAplikasi & "'")

            End Using
            intLine = 0
            For i As Integer = 0 To DGVGridChild.Rows.Count - 1
                'INVOICE SUPPLIER DETAIL --------
                ' spInvoiceSupDetailIU
                intLine += 1
                ' The shared gObjDbCommand is reused for every line, so its parameters are cleared
                ' before each row is added.
                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spInvoiceSupDetailIU"

                    With .Parameters
                        .Clear()
                        .Add("@Invoice_Num", SqlDbType.VarChar, 25).Value = strKode
                        .Add("@No_Urut", SqlDbType.Int).Value = intLine
                        .Add("@PO_Num", SqlDbType.VarChar, 16).Value = DGVGridChild.Rows(i).Cells(2).Value.ToString
                        .Add("@Terima_Num", SqlDbType.VarChar, 16).Value = DGVGridChild.Rows(i).Cells(3).Value.ToString
                        .Add("@Tgl_JatuhTempo", SqlDbType.DateTime).Value = dtTempo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & Date.Now.ToString(" HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                        .Add("@Total_PO", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(i).Cells(9).Value)
                        .Add("@disc", SqlDbType.Decimal).Value = Convert.ToDecimal(txtDiscount.Text)
                        .Add("@Beban", SqlDbType.Decimal).Value = Convert.ToDecimal(txtBeban.Text)
                        .Add("@Total_DP", SqlDbType.Decimal).Value = Convert.ToDecimal(txtTotalDP.Text)
                        .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = DGVGridChild.Rows(i).Cells(6).Value.ToString
                        .Add("@Nama_Outlet", SqlDbType.VarChar, 5).Value = DGVGridChild.Rows(i).Cells(7).Value.ToString
                        .Add("@Supplier_ID", SqlDbType.VarChar, 4).Value = DGVGridChild.Rows(i).Cells(10).Value.ToString
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                        .Add("@Aplikasi", SqlDbType.VarChar, 50).Value = strAplikasi
                    End With

                    .ExecuteNonQuery()
                End With

            Next i

            ' Commits only after the header and every detail line have run. Nothing is committed
            ' if any call fails.
            gObjDbTransaction.Commit()


        Catch ex As SqlClient.SqlException
            ' Rolls back the open transaction, then rethrows so the caller reports the error and
            ' skips its success message.
            ConnectionRollback()
            Throw ex
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            ' Runs after both commit and rollback, so the next save has to set up the connection
            ' again.
            gObjDbConnection.Close()

        End Try
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Search input is uppercased as it is typed. Enter is consumed and runs the filter instead
        ' of inserting a character.
        e.KeyChar = Char.ToUpper(e.KeyChar)
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()

        Else
            e.Handled = False
        End If

    End Sub

    Private Sub txtNoINV_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNoINV.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub
    Private Sub txtNoTerima_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNoTerima.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtKeterangan_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKeterangan.KeyPress
        ' Enter is swallowed, so the remark stays on one line. Every other key is uppercased.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True

        Else
            e.Handled = False
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' Colours the box as a cue: aquamarine while there is search text, pink when it is empty.
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = System.Drawing.Color.Aquamarine

        Else
            txtSearch.BackColor = System.Drawing.Color.Pink
        End If
    End Sub
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Resets to a new invoice before reloading, so no selection from the old list stays in the
        ' header or child grids.
        NewINV()
        LoadGrid()
        LoadGridItem()
        LoadGridDP()

    End Sub
    Private Sub chkLunas_Click(sender As Object, e As EventArgs) Handles chkLunas.Click
        ' Checking selects the first Lunas value. Unchecking clears the combo so LoadGrid drops
        ' the Lunas condition. Both cases then reapply the filter.
        If chkLunas.Checked = True Then
            cboLunas.Enabled = True
            cboLunas.SelectedIndex = 0
        Else
            cboLunas.Enabled = False
            cboLunas.SelectedIndex = -1

        End If
        btnFilter.PerformClick()

    End Sub

    Private Sub txtTotalInvoice_TextChanged(sender As Object, e As EventArgs) Handles txtTotalInvoice.TextChanged
        ' Reformats whatever total HitungTotalInvoice or ClickGridHeader wrote into the box.
        txtTotalInvoice.Text = FormatCurrency(txtTotalInvoice.Text)
    End Sub
    Private Sub txtNilaiROG_TextChanged(sender As Object, e As EventArgs) Handles txtNilaiROG.TextChanged
        txtNilaiROG.Text = FormatCurrency(txtNilaiROG.Text)
        ' The ROG value is not a term in HitungTotalInvoice. This call only refreshes the total
        ' whenever the picked ROG changes.
        HitungTotalInvoice()
    End Sub
    Private Sub txtTotalDP_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDP.TextChanged
        txtTotalDP.Text = FormatCurrency(txtTotalDP.Text)
        HitungTotalInvoice()
    End Sub
    Private Sub txtDiscount_Leave(sender As Object, e As EventArgs) Handles txtDiscount.Leave
        ' Discount and beban are recomputed on Leave rather than per keystroke, so half-typed
        ' amounts are never converted.
        txtDiscount.Text = FormatCurrency(txtDiscount.Text)
        HitungTotalInvoice()

    End Sub
    Private Sub txtBeban_Leave(sender As Object, e As EventArgs) Handles txtBeban.Leave
        txtBeban.Text = FormatCurrency(txtBeban.Text)
        HitungTotalInvoice()

    End Sub
    Private Sub txtTotalROG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalROG.TextChanged
        ' Formats the new ROG total and rolls it into the invoice total.
        txtTotalROG.Text = FormatCurrency(txtTotalROG.Text)
        HitungTotalInvoice()
    End Sub


    Private Sub btnSupplier_Click(sender As Object, e As EventArgs) Handles btnSupplier.Click


        Dim strSQL As String

        Try
            Cursor = Cursors.WaitCursor

            strSQL = "select top 50000 Supplier_ID as 'No', Supplier_Name as 'Name', TermPayment as 'Desc', TermJml as 'Desc2'  from Master_Supplier " & vbCrLf &
                    " where ActiveYN = 'Y'  order by Supplier_ID "

            ' Only one SearchBox may be open at a time, and the check runs before any dialog is
            ' created.
            If Application.OpenForms().OfType(Of SearchBox).Any Then Exit Sub

            Dim frm As New SearchBox

            With frm
                .Text = "Search Supplier"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With
            'validate your data
            If Not (frm.bolPick) Then
            Else
                txtSupplierID.Text = frm.strValue1
                txtSupplierName.Text = frm.strValue2
                txtSupplierHari.Text = frm.intValue4.ToString
                ' The due date is the invoice date plus the supplier's payment days. Example: 30
                ' days puts the due date 30 days after dtTglINV.
                dtTempo.Value = dtTglINV.Value.AddDays(frm.intValue4)

                ' Changing the supplier clears the picker and reloads both child grids for that
                ' supplier and the current strPO.
                ClearDetail()
                LoadGridItem()
                LoadGridDP()

            End If
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOutlet_Click(sender As Object, e As EventArgs) Handles btnOutlet.Click
        Dim strSQL As String

        Try
            Cursor = Cursors.WaitCursor

            strSQL = "select top 50000 Kd_Outlet as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from Master_Outlet " & vbCrLf &
                    " where ActiveYN = 'Y' " &
                    "order by Kd_Outlet"

            If Application.OpenForms().OfType(Of SearchBox).Any Then Exit Sub

            Dim frm As New SearchBox

            With frm
                .Text = "Search Outlet"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With
            'validate your data
            If Not (frm.bolPick) Then
            Else
                txtOutletID.Text = frm.strValue1
                txtOutletName.Text = frm.strValue2
                ' A new outlet clears the PO, ROG and value, so a ROG must be picked again for
                ' that outlet.
                txtNoPO.Text = ""
                txtNoROG.Text = ""
                txtNilaiROG.Text = 0

            End If
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub btnROG_Click(sender As Object, e As EventArgs) Handles btnROG.Click
        Dim strSQL As String
        Try
            Cursor = Cursors.WaitCursor

            ' The outstanding-ROG search is limited by outlet, supplier and strPO. Once a line is
            ' added, further ROGs come from the same PO.
            strSQL = "exec spSearchROGforInvoice '" & Replace(txtOutletID.Text, "'", "''") & "','" & Replace(txtSupplierID.Text, "'", "''") & "','" & Replace(strPO, "'", "''") & "'"

            If Application.OpenForms().OfType(Of SearchBox).Any Then Exit Sub

            Dim frm As New SearchBox

            With frm
                .Text = "Search ROG Outstanding"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With
            'validate your data
            If Not (frm.bolPick) Then
            Else
                txtNoPO.Text = frm.strValue1
                txtNoROG.Text = frm.strValue2
                dtTglPO.Value = frm.dtValue4
                dtTglROG.Value = frm.dtValue5
                ' The picked values fill the PO, ROG, both dates and the ROG value that btnAdd
                ' copies into the new row.
                txtNilaiROG.Text = frm.decValue6

            End If
            frm.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSaveINV_EnabledChanged(sender As Object, e As EventArgs) Handles btnSaveINV.EnabledChanged
        ' Colours the Save button as a cue: green while it is enabled, red while it is disabled.
        If btnSaveINV.Enabled = True Then
            btnSaveINV.BackColor = System.Drawing.Color.Green
        Else
            btnSaveINV.BackColor = System.Drawing.Color.Red
        End If
    End Sub

    Private Sub dtTglINV_TextChanged(sender As Object, e As EventArgs) Handles dtTglINV.TextChanged
        ' Keeps the due date at invoice date plus txtSupplierHari days. The code paths only ever
        ' write whole numbers to that box, starting from "0" in ClearHeader.
        dtTempo.Value = dtTglINV.Value.AddDays(CInt(txtSupplierHari.Text))
    End Sub

    Private Sub chkDisc_CheckStateChanged(sender As Object, e As EventArgs) Handles chkDisc.CheckStateChanged
        ' Discount and beban cannot both be active: checking one unchecks the other. Unchecking
        ' locks the box and resets its amount to "0".
        If chkDisc.Checked Then
            txtDiscount.ReadOnly = False
            chkBeban.Checked = False
        Else
            txtDiscount.ReadOnly = True
            txtDiscount.Text = "0"
            HitungTotalInvoice()

        End If
    End Sub

    Private Sub chkBeban_CheckStateChanged(sender As Object, e As EventArgs) Handles chkBeban.CheckStateChanged
        ' Same rule as the discount box: checking beban unchecks the discount, and unchecking
        ' locks beban and resets it to "0".
        If chkBeban.Checked Then
            txtBeban.ReadOnly = False
            chkDisc.Checked = False
        Else
            txtBeban.ReadOnly = True
            txtBeban.Text = "0"
            HitungTotalInvoice()

        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim cmdPrint As New SqlClient.SqlCommand
        Dim dtbPrint As New DataTable
        Dim strNamaLaporan As String = "Laporan Invoice"

        Try
            Cursor = Cursors.WaitCursor


            With cmdPrint
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spRptInvoice"
                ' Runs spRptInvoice for the current invoice number with a 480-second timeout. The
                ' data adapter opens a closed connection for Fill and closes it again.
                .CommandTimeout = 480

                With .Parameters
                    .Clear()
                    .Add("@Invoice_Num", SqlDbType.VarChar, 25).Value = txtNoINV.Text
                End With
            End With
            Dim dtaPrint As New SqlClient.SqlDataAdapter(cmdPrint)
            dtaPrint.Fill(dtbPrint)

            Dim rptDocument As rptInvoice
            rptDocument = New rptInvoice
            With rptDocument
                .SetDataSource(dtbPrint)
                ' The report receives the printing user's name as a parameter and is shown in an
                ' frmPrint child window under this form's MDI parent.
                .SetParameterValue("@PrintedBy", gStrLoginName)
            End With

            'View report
            Dim frm As New frmPrint
            With frm
                .MdiParent = ParentForm
                .Text = .Text & " - Report " & strNamaLaporan
                .Label1.Text = "Report " & strNamaLaporan
                .CrystalReportViewer1.ReportSource = rptDocument
                .CrystalReportViewer1.Refresh()
                .Show()

            End With
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & strNamaLaporan, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


End Class
