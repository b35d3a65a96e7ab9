' Drives a form for entering, editing, listing, exporting and printing cash journals. Each journal
' is a header (number, date, payment, note) plus debit and credit lines. The header list is filled
' from vwJurnalKAS for the chosen date range. Clicking a header copies its fields into the header
' boxes and reloads its lines through spListJurnalDetail. Lines are added, replaced or removed
' only in the bound DataTable of the detail grid. Nothing reaches the database until Save, which
' writes the header and, when lines changed, every line in one transaction, then reloads both
' grids and reselects the saved journal.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmJurnalKas
    ''' <summary>
    ''' Current mode text. Most values only feed lblMode, but btnAdd reads "EDIT DETAIL" to replace
    ''' the selected line instead of appending. btnSaveAll sets "BARU" or "UBAH", which SaveData
    ''' passes to spJurnalHeaderIU.
    ''' </summary>
    Dim strTypeEksekusi As String
    ''' <summary>
    ''' Application name sent with each detail row; SaveData sets it before writing.
    ''' </summary>
    Dim strAplikasi As String
    ''' <summary>
    ''' Kept as a field so cboNamaAccount_SelectedIndexChanged can read the account code by the
    ''' combo's index from the same table the combo is bound to.
    ''' </summary>
    Dim ComboBarangDS As New DataSet
    ''' <summary>
    ''' True once lines may differ from the database, whether through Edit or Add. SaveData writes
    ''' detail rows only while it is True and clears it after commit.
    ''' </summary>
    Dim bolChangeDetail As Boolean = False

    Private Sub frmJurnalKas_Load(sender As Object, e As EventArgs) Handles Me.Load
        AssignValidation(txtNilai, ValidationType.Only_Decimal)

        LoadOutlet()
        LoadAccount()

        ClearHeader()
        ShowHeader()
        ' dtFrom must be set before dtTo, because dtFrom_ValueChanged copies dtFrom into dtTo; the
        ' next line then widens the range back out to today.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        lblMode.Text = "Mode : SHOW ALL"
        LoadGrid()
        ' Runs while txtNoJurnal still holds "NEW ID" from ClearHeader, so this fetch uses that
        ' text as the journal code.
        LoadGridItem()

        Control.CheckForIllegalCrossThreadCalls = False

        ' The access level decides which of New, Edit and Save are visible. A value matching no
        ' case leaves the designer's visibility untouched. CUSTOM shows the same buttons as FULL,
        ' but btnSaveAll later limits how far back its journal dates may go.
        Dim strAkses As String = GetAksesUser(gStrLoginID, "frmJurnalKas")
        Select Case strAkses
            Case "READ"
                btnNewAll.Visible = False
                btnEditAll.Visible = False
                btnSaveAll.Visible = False
            Case "NEW"
                btnNewAll.Visible = True
                btnEditAll.Visible = False
                btnSaveAll.Visible = True
            Case "EDIT"
                btnNewAll.Visible = False
                btnEditAll.Visible = True
                btnSaveAll.Visible = True
            Case "FULL"
                btnNewAll.Visible = True
                btnEditAll.Visible = True
                btnSaveAll.Visible = True
            Case "CUSTOM"
                btnNewAll.Visible = True
                btnEditAll.Visible = True
                btnSaveAll.Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Asks spGetNewIDKAS for the next journal number for the date in dtTglJurnal. Only the first
    ''' column of the last row read is kept. If no row comes back, the result stays empty, and
    ''' btnSaveAll treats that as a failed request.
    ''' </summary>
    Private Function GetNewID() As String
        Dim strNewId As String = ""
        Dim strConn As String = gObjDbConString

        Using conn As New Data.SqlClient.SqlConnection(strConn)
            Using command As New SqlCommand("exec spGetNewIDKAS @Tgl", conn)
                command.Parameters.AddWithValue("@Tgl", dtTglJurnal.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
                conn.Open()
                Dim answer As SqlDataReader = command.ExecuteReader
                While answer.Read = True
                    strNewId = answer.Item(0).ToString
                End While
            End Using
        End Using

        Return strNewId
    End Function

    ''' <summary>
    ''' Sums column 10 (debit) and column 11 (credit) over every detail row. For example, lines of
    ''' 100 debit and 100 credit give totals of 100 and 100, and btnSaveAll later requires the two
    ''' totals to match. An empty grid yields 0 and 0.
    ''' </summary>
    Private Sub HitungDebetKredit()
        Dim decTotalDebet As Decimal = 0
        Dim decTotalKredit As Decimal = 0

        For i = 0 To DGVGridChild.Rows.Count - 1
            decTotalDebet += CDec(DGVGridChild.Item(10, i).Value)
            decTotalKredit += CDec(DGVGridChild.Item(11, i).Value)
        Next

        txtDebet.Text = decTotalDebet.ToString
        txtKredit.Text = decTotalKredit.ToString
    End Sub

    Private Sub ClearHeader()
        ' "NEW ID" is the marker that btnSaveAll checks to decide between asking for a new number
        ' and updating the shown one.
        txtNoJurnal.Text = "NEW ID"
        dtTglJurnal.Value = Date.Now
        txtPayment.Text = ""
        txtKetJurnal.Text = ""
        txtDebet.Text = 0
        txtKredit.Text = 0
    End Sub

    ''' <summary>
    ''' Locks the header for viewing. Save is disabled here, so a shown journal can only be saved
    ''' after Edit re-enables it.
    ''' </summary>
    Private Sub DisableHeader()
        txtNoJurnal.ReadOnly = True
        dtTglJurnal.Enabled = False
        btnPayment.Enabled = False
        txtKetJurnal.Enabled = False
        txtDebet.ReadOnly = True
        txtKredit.ReadOnly = True

        btnEditAll.Enabled = False
        btnSaveAll.Enabled = False
    End Sub

    Private Sub EnableHeader()
        dtTglJurnal.Enabled = True
        btnPayment.Enabled = True
        txtKetJurnal.Enabled = True
        txtDebet.ReadOnly = False
        txtKredit.ReadOnly = False

        btnEditAll.Enabled = False
        btnSaveAll.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets the form for a blank journal. The detail inputs stay locked, and only btnNew is left
    ''' on, so the user must press it to start entering lines.
    ''' </summary>
    Private Sub NewJurnal()
        strTypeEksekusi = "NEW JURNAL"
        lblMode.Text = "Mode : NEW JURNAL"
        ClearHeader()
        EnableHeader()
        ClearDetail()
        DisableDetail()
        ' Reloads the detail grid for "NEW ID", so that lines are added to a freshly fetched table
        ' rather than to the previous journal's lines.
        LoadGridItem()

        btnNew.Enabled = True
    End Sub

    ''' <summary>
    ''' Read-only view of the selected journal, with the detail inputs cleared and locked. Edit is
    ''' then enabled even if DisableHeader had turned it off.
    ''' </summary>
    Private Sub ShowHeader()
        strTypeEksekusi = "SHOW HEADER"
        lblMode.Text = "Mode : SHOW HEADER"
        DisableHeader()

        ClearDetail()
        DisableDetail()

        btnEditAll.Enabled = True
    End Sub

    Private Sub ClearDetail()
        txtNoAccount.Text = ""
        ' Index 0 is the NULL row that LoadAccount and LoadOutlet put first, so this blanks both
        ' combos.
        cboNamaAccount.SelectedIndex = 0
        txtKdSubJurnal.Text = ""
        txtNmSubJurnal.Text = ""
        cboOutlet.SelectedIndex = 0
        rbDebet.Checked = False
        rbKredit.Checked = False
        txtKetItem.Text = ""
        txtNilai.Text = 0
    End Sub

    ''' <summary>
    ''' Also disables Add and Delete, which is what DGVGridChild_CellClick checks before allowing a
    ''' line to be deleted.
    ''' </summary>
    Private Sub DisableDetail()
        cboNamaAccount.Enabled = False
        txtKdSubJurnal.Enabled = False
        txtNmSubJurnal.Enabled = False
        cboOutlet.Enabled = False
        rbDebet.Enabled = False
        rbKredit.Enabled = False
        txtKetItem.Enabled = False
        txtNilai.Enabled = False
        btnAcc.Enabled = False
        btnSubJurnal.Enabled = False

        btnNew.Enabled = False
        btnAdd.Enabled = False
        btnDelete.Enabled = False
    End Sub

    Private Sub EnableDetail()
        cboNamaAccount.Enabled = True
        cboOutlet.Enabled = True
        rbDebet.Enabled = True
        rbKredit.Enabled = True
        txtKetItem.Enabled = True
        txtNilai.Enabled = True
        btnAcc.Enabled = True

        btnNew.Enabled = True
        btnAdd.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears and unlocks the line inputs. The sub-journal button stays as ClearDetail's account
    ''' change leaves it, because EnableDetail does not touch it.
    ''' </summary>
    Private Sub NewDetail()
        strTypeEksekusi = "NEW DETAIL"
        lblMode.Text = "Mode : NEW DETAIL"
        ClearDetail()
        EnableDetail()

        rbDebet.Checked = False
        rbKredit.Checked = False
    End Sub

    ''' <summary>
    ''' Called on every detail-row click, even in view mode, so the next Add after a click replaces
    ''' that row instead of appending a new one.
    ''' </summary>
    Private Sub ShowDetail()
        strTypeEksekusi = "EDIT DETAIL"
        lblMode.Text = "Mode : EDIT DETAIL"
        ' Only these two account codes need a sub-journal. btnAdd refuses the line while the
        ' sub-journal button is enabled and no code has been picked.
        If txtNoAccount.Text = "111.400.000" Or txtNoAccount.Text = "210.100.000" Then
            btnSubJurnal.Enabled = True
        Else
            btnSubJurnal.Enabled = False
        End If
    End Sub

    Private Sub LoadGrid()
        Dim strFilter As String = ""

        Try
            ' The caption shows the active range; the closing parenthesis is written as a literal
            ' inside the format text.
            GroupBox2.Text = Me.Text & " (Data dari " & dtFrom.Value.ToString("dd MMM yyyy") & "  s/d  " & dtTo.Value.ToString("dd MMM yyyy)")

            DGVGrid.DataSource = GetListGrid()

            ' With search text present, the grid is narrowed on the journal code, note and payment
            ' columns. The filter uses each column's header text as the field name, and single
            ' quotes in the search text are doubled so they stay inside the LIKE literals.
            If txtSearch.TextLength > 0 Then
                strFilter = String.Format(DGVGrid.Columns("Kd_Jurnal").HeaderText & " Like '%{0}%' " & vbCrLf &
                    " Or " & DGVGrid.Columns("Ket_Jurnal").HeaderText & " Like '%{0}%' " & vbCrLf &
                    " Or " & DGVGrid.Columns("Nama_Payment").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))

                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kd_Jurnal")
            End If

            DGVGrid.Columns("Nilai").Visible = False

            GroupBox2.ForeColor = Color.White
            GroupBox3.ForeColor = Color.White
            SetupGrid(DGVGrid, "H")
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LoadGridItem()
        Try
            ' The hidden columns still hold data: SaveData and btnAdd address lines by position (5
            ' account, 6 account name, 7 outlet, 8 note, 9 type, 10 debit, 11 credit, 12 and 13
            ' sub-journal code and name).
            DGVGridChild.DataSource = GetListGridItem()
            DGVGridChild.Columns("No_Urut").Visible = False
            DGVGridChild.Columns("Kd_Jurnal").Visible = False
            DGVGridChild.Columns("Nama_Payment").Visible = False
            DGVGridChild.Columns("Jurnal_DT").Visible = False
            DGVGridChild.Columns("Ket_Jurnal").Visible = False
            DGVGridChild.Columns("Nama_Kas").Visible = False
            DGVGridChild.Columns("Sub_Jurnal").Visible = False

            SetupGrid(DGVGridChild, "D")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetListGrid() As DataTable
        Dim dt As New DataTable

        Dim strConn As String = gObjDbConString

        Using conn As New Data.SqlClient.SqlConnection(strConn)
            ' The lower bound compares the full timestamp against midnight of the start day. The
            ' upper bound compares only the yyyy-MM-dd text of Jurnal_DT (style 120, first 10
            ' characters), so any time on the end day still passes.
            Using command As New SqlCommand("select * from vwJurnalKAS 
where Jurnal_DT >= @DateFrom 
And LEFT(CONVERT(VARCHAR, Jurnal_DT, 120),10) <= @DateTo ", conn)
                command.Parameters.AddWithValue("@DateFrom", dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
                command.Parameters.AddWithValue("@DateTo", dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
                conn.Open()
                Dim answer As SqlDataReader = command.ExecuteReader
                dt.Load(answer)
            End Using
        End Using

        Return dt
    End Function

    Private Function GetListGridItem() As DataTable
        Dim dt As New DataTable
        Dim strKode As String

        Dim strConn As String = gObjDbConString

        ' An empty number is sent as "KOSONG"; any other text, including "NEW ID", is sent
        ' unchanged.
        If txtNoJurnal.Text = "" Then
            strKode = "KOSONG"
        Else
            strKode = txtNoJurnal.Text
        End If

        Using conn As New Data.SqlClient.SqlConnection(strConn)
            Using command As New SqlCommand("exec spListJurnalDetail @Kd_Jurnal", conn)
                command.Parameters.AddWithValue("@Kd_Jurnal", strKode)
                conn.Open()
                Dim answer As SqlDataReader = command.ExecuteReader
                dt.Load(answer)
            End Using
        End Using

        Return dt
    End Function

    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Copies header columns 0 to 3 (number, payment, note, date) into the header inputs. The
    ''' number must be set before LoadGridItem, which reads txtNoJurnal to fetch the lines. The
    ''' totals are computed only after the lines are loaded.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor

            ' A KeyUp with no current row was already filtered out above, so the index here is
            ' valid.
            Dim iRow As Integer = DGVGrid.CurrentRow.Index
            txtNoJurnal.Text = DGVGrid.Item(0, iRow).Value
            dtTglJurnal.Value = DGVGrid.Item(3, iRow).Value
            ' Prefixing with an empty string turns a DBNull payment into empty text instead of
            ' raising an error.
            txtPayment.Text = "" & DGVGrid.Item(1, iRow).Value
            txtKetJurnal.Text = DGVGrid.Item(2, iRow).Value

            ShowHeader()

            LoadGridItem()
            HitungDebetKredit()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the clicked line into the detail inputs. Column 9 holds "D" or "K", and the amount is
    ''' taken from the debit or the credit column to match it.
    ''' </summary>
    Private Sub DGVGridChild_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGridChild.CellClick
        Dim strTmp As String

        Try
            Cursor = Cursors.WaitCursor

            Dim iRow As Integer = DGVGridChild.CurrentRow.Index
            txtNoAccount.Text = DGVGridChild.Item(5, iRow).Value
            cboNamaAccount.SelectedValue = DGVGridChild.Item(5, iRow).Value
            cboOutlet.SelectedValue = DGVGridChild.Item(7, iRow).Value
            txtKetItem.Text = DGVGridChild.Item(8, iRow).Value
            ' Sub-journal cells may be DBNull, and concatenating with an empty string makes them
            ' empty text.
            txtKdSubJurnal.Text = "" & DGVGridChild.Item(12, iRow).Value
            txtNmSubJurnal.Text = "" & DGVGridChild.Item(13, iRow).Value

            strTmp = DGVGridChild.Item(9, iRow).Value
            If strTmp = "D" Then
                txtNilai.Text = FormatCurrency("" & DGVGridChild.Item(10, iRow).Value)
                rbDebet.Checked = True
            Else
                txtNilai.Text = FormatCurrency("" & DGVGridChild.Item(11, iRow).Value)
                rbKredit.Checked = True
            End If

            ShowDetail()

            ' Delete is offered only while line editing is enabled (Add is enabled) and the row
            ' has an account.
            If txtNoAccount.Text <> "" And btnAdd.Enabled = True Then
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

    ''' <summary>
    ''' Keeps the totals in step when a row is removed with the grid's own delete key.
    ''' </summary>
    Private Sub DGVGridChild_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DGVGridChild.UserDeletedRow
        HitungDebetKredit()
    End Sub

    ''' <summary>
    ''' Fills the account combo from vwCOADetail, leaving out the listed code prefixes. The combo
    ''' and btnAcc's search use the same account filter.
    ''' </summary>
    Private Sub LoadAccount()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            ' The NULL row put first makes index 0 a blank choice. Its code converts to empty
            ' text, which btnAdd rejects as "no account".
            Dim strSQL = "select NULL as 'Kd_Acc',NULL as 'Nama_Acc' 
 union all select top 50000 Kd_Acc, Nama_Acc from vwCOADetail 
where Type_Acc = 'D' and Kd_Acc not like '111.100.%' 
and Kd_Acc not like '111.300.%' and Kd_Acc not like '111.500.%' and Kd_Acc not like '210.%'  "

            gObjDbAdapter = New SqlDataAdapter(strSQL, gObjDbConnection)
            ' The global adapter fills this form's own DataSet. The global connection is closed in
            ' Finally whether or not the fill succeeds.
            gObjDbAdapter.Fill(ComboBarangDS)

            With cboNamaAccount
                .DataSource = ComboBarangDS.Tables(0)
                .DisplayMember = "Nama_Acc"
                .ValueMember = "Kd_Acc"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub LoadOutlet()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            ' Active outlets only, with a NULL row at index 0 as the blank choice. Each item shows
            ' "name ==> description" and keeps the bare name as its value, which btnAdd stores in
            ' column 7.
            Dim strSQL = "select NULL as 'Nama_Outlet',NULL as 'Keterangan' 
 union all select top 50000 Nama_Outlet, Nama_Outlet + ' ==> ' + Keterangan as 'Keterangan' from Master_Outlet where ActiveYN = 'Y'"

            gObjDbAdapter = New SqlDataAdapter(strSQL, gObjDbConnection)
            Dim ValuesDS As New DataSet
            gObjDbAdapter.Fill(ValuesDS)

            With cboOutlet
                .DataSource = ValuesDS.Tables(0)
                .DisplayMember = "Keterangan"
                .ValueMember = "Nama_Outlet"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub txtNilai_Click(sender As Object, e As EventArgs) Handles txtNilai.Click
        txtNilai.SelectAll()
    End Sub

    ''' <summary>
    ''' Changing the start date also moves the end date to it, so a new range starts as a single day
    ''' until dtTo is changed.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        dtTo.Value = dtFrom.Value
    End Sub

    ''' <summary>
    ''' Starting a new journal clears the change flag; btnAdd sets it again as soon as a line is
    ''' added.
    ''' </summary>
    Private Sub btnNewAll_Click(sender As Object, e As EventArgs) Handles btnNewAll.Click
        NewJurnal()
        bolChangeDetail = False
    End Sub

    ''' <summary>
    ''' Edit unlocks the header and the line inputs and marks lines as changed, so a later Save
    ''' rewrites every detail row even if none was touched.
    ''' </summary>
    Private Sub btnEditAll_Click(sender As Object, e As EventArgs) Handles btnEditAll.Click
        EnableHeader()
        NewDetail()
        bolChangeDetail = True
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: account, outlet, debit/credit type, non-zero amount, then
    ''' sub-journal. Only the first failure is reported, with focus moved to its input.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            If txtNoAccount.Text = "" Then
                MessageBox.Show("Account belum diisi!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboNamaAccount.Focus()
                Exit Sub
            ElseIf cboOutlet.Text = "" Then
                MessageBox.Show("Outlet belum diisi!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboOutlet.Focus()
                Exit Sub
            ElseIf (rbDebet.Checked = False) And (rbKredit.Checked = False) Then
                MessageBox.Show("Type belum dipilih, silahkan pilih terlebih dahulu!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNilai.Focus()
                Exit Sub
            ElseIf txtNilai.Text = 0 Then
                MessageBox.Show("Nilai masih 0, silahkan diisi terlebih dahulu!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNilai.Focus()
                Exit Sub
            ElseIf btnSubJurnal.Enabled = True And txtKdSubJurnal.Text = "" Then
                MessageBox.Show("SubJurnal belum diisi!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnSubJurnal.Focus()
                Exit Sub
            End If


            Dim iRows As Integer
            ' The current row count goes into the first column only as a placeholder; SaveData
            ' numbers the lines again from 1 in grid order.
            iRows = DGVGridChild.Rows.Count

            Dim strNoAccount As String = txtNoAccount.Text
            Dim strNamaAccount As String = cboNamaAccount.Text
            Dim strNamaOutlet As String = cboOutlet.SelectedValue
            Dim strKetItem As String = Trim(txtKetItem.Text)
            Dim strTipe As String = ""
            Dim decDebet As Decimal
            Dim decKredit As Decimal
            ' Thousands commas are removed before conversion, so "1,250,000.00" becomes 1250000.00
            ' when the culture's decimal mark is a point. The unused side keeps its default of 0.
            If rbDebet.Checked = True Then
                strTipe = "D"
                decDebet = Convert.ToDecimal(Trim(txtNilai.Text.Replace(",", "")))
            Else
                strTipe = "K"
                decKredit = Convert.ToDecimal(Trim(txtNilai.Text.Replace(",", "")))
            End If

            Dim str_kdSubJurnal As String = txtKdSubJurnal.Text
            Dim str_nmSubJurnal As String = txtNmSubJurnal.Text

            ' The values follow the detail table's column order, 14 in all: placeholder number,
            ' blanks for the header fields, journal date, then the line data at positions 5 to 13.
            Dim strNewLine As String() = {iRows, "", "", dtTglJurnal.Value, "", strNoAccount, strNamaAccount, strNamaOutlet, strKetItem, _
                    strTipe, decDebet, decKredit, str_kdSubJurnal, str_nmSubJurnal}

            ' In edit-detail mode the selected row is deleted and the new values are appended, so
            ' an edited line moves to the end of the grid.
            If strTypeEksekusi <> "EDIT DETAIL" Then
                DGVGridChild.DataSource.Rows.Add(strNewLine)
            Else
                DGVGridChild.CurrentRow.DataBoundItem.Delete()
                DGVGridChild.DataSource.Rows.Add(strNewLine)
            End If

            ' The last row is the one just added; it is made current and painted yellow to show an
            ' unsaved line.
            DGVGridChild.CurrentCell = DGVGridChild.Rows(DGVGridChild.Rows.Count - 1).Cells(5)
            DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow

            ' Resets the inputs for the next line and recomputes the totals from the grid.
            bolChangeDetail = True
            NewDetail()
            HitungDebetKredit()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exports whatever table the header grid is bound to, including a search-filtered table if one
    ''' is applied.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try
                Dim fileName As String

                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    fileName = .FileName
                End With

                ' A cancelled dialog leaves FileName empty, so nothing is written.
                If fileName = "" Then Exit Try

                Cursor = Cursors.WaitCursor
                Dim bolHasil As Boolean

                bolHasil = mdlExcell.ExportToExcell(fileName, DGVGrid.DataSource)

                If bolHasil = True Then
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

    ''' <summary>
    ''' Save order: header checks, the CUSTOM date limit, number-versus-date match, choosing a new
    ''' or the existing number, confirmation, SaveData, then reload and reselect. Any early return
    ''' leaves the form as it was.
    ''' </summary>
    Private Sub btnSaveAll_Click(sender As Object, e As EventArgs) Handles btnSaveAll.Click
        If txtKetJurnal.Text = "" Then
            MessageBox.Show("Keterangan Jurnal tidak boleh kosong!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKetJurnal.Focus()
            Exit Sub
        ElseIf txtDebet.Text <> txtKredit.Text Then
            MessageBox.Show("Nilai Debet & Kredit tidak sama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNoJurnal.Focus()
            Exit Sub
        ElseIf txtDebet.Text = 0 Then
            MessageBox.Show("Item Jurnal harus diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnNew.PerformClick()
            Exit Sub
        End If

        ' CUSTOM users may only save journals dated within a recent window. After day 10 of the
        ' month, the earliest date is the first of the current month. Up to day 10, it is the
        ' first of the previous month. So on the 8th a last-month entry is accepted, while on the
        ' 12th it is refused.
        If GetAksesUser(gStrLoginID, "frmJurnalKas") = "CUSTOM" Then
            Dim newdate As DateTime
            If Date.Now.Day > 10 Then
                newdate = DateAdd("M", 0, DateSerial(Year(Now), Month(Now), 1))
                If dtTglJurnal.Value < newdate Then
                    MessageBox.Show("Akses dibatasi, " & vbCrLf & "New & Edit maksimal data bulan ini!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtKetJurnal.Focus()
                    Exit Sub
                End If
            Else
                newdate = DateAdd("M", -1, DateSerial(Year(Now), Month(Now), 1))
                If dtTglJurnal.Value < newdate Then
                    MessageBox.Show("Akses dibatasi," & vbCrLf & "New & Edit maksimal data bulan sebelumnya!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtKetJurnal.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' The number check applies only to an existing number.
        If txtNoJurnal.Text = "NEW ID" Then
        Else
            Dim strMonthYear, strTglJurnal As String
            ' The last five characters must equal the journal date's month and two-digit year
            ' joined by a slash. A journal cannot be moved to another month without a new number.
            strMonthYear = txtNoJurnal.Text.Substring(txtNoJurnal.Text.Length - 5)
            strTglJurnal = dtTglJurnal.Value.ToString("MM") & "/" & dtTglJurnal.Value.ToString("yy")
            If strMonthYear <> strTglJurnal Then
                MessageBox.Show("Tgl Jurnal harus sama dengan No Jurnal!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtTglJurnal.Focus()
                Exit Sub
            End If
        End If

        Try
            Dim strCodeHeader As String = ""

            ' A new journal is numbered only now, from the date chosen, and the confirmation comes
            ' after that request.
            If txtNoJurnal.Text = "NEW ID" Then
                strTypeEksekusi = "BARU"
                strCodeHeader = GetNewID()
                If strCodeHeader = "" Then
                    MessageBox.Show("Gagal mendapatkan ID, Silahkan coba kembali!", "Failed GetNewID", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                strTypeEksekusi = "UBAH"
                strCodeHeader = txtNoJurnal.Text
            End If

            If MessageBox.Show("Yakin jurnal akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Try
            End If

            Cursor = Cursors.WaitCursor

            'get current location
            Dim iRow As Integer
            ' The old position is kept as a fallback for reselecting after the reload.
            If DGVGrid.Rows.Count = 0 Then
                iRow = 0
            Else
                iRow = DGVGrid.CurrentRow.Index
            End If

            'save to database
            SaveData(strCodeHeader)

            MessageBox.Show("Jurnal Berhasil Disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

            'load grid
            LoadGrid()
            ' The detail grid is refreshed before ShowHeader locks the form.
            LoadGridItem()
            ShowHeader()

            ' Get the DataTable from the grid. 
            Dim table As DataTable = DirectCast(DGVGrid.DataSource, DataTable)
            ' A journal saved outside the listed days leaves no row to reselect.
            If table.Rows.Count = 0 Then Exit Try

            ' Create a Hashtable so we can find a row index by primary key value. 
            Dim iLastRow As Integer = table.Rows.Count - 1
            If iLastRow = -1 Then
                iLastRow = 0
            End If
            ' Maps each journal number to its row index so the saved journal can be found. Add
            ' throws if a number appears twice, so each listed row needs a distinct Kd_Jurnal.
            Dim lookup As New Hashtable(iLastRow)
            For i As Integer = 0 To iLastRow
                lookup.Add(table.Rows(i)("Kd_Jurnal"), i)
            Next

            ' If the saved journal falls outside the listed range, the old row position is
            ' reselected instead.
            If lookup.ContainsKey(strCodeHeader) Then
                iRow = lookup.Item(strCodeHeader)
            End If

            DGVGrid.CurrentCell = DGVGrid.Rows(iRow).Cells(0)
            DGVGrid.Rows(iRow).Selected = True

            ' Copies the reselected row back into the header and reloads its lines, as a click
            ' would.
            ClickGridHeader()
        Catch ex As SqlException
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes everything inside one transaction on the global connection. The header is written
    ''' first, then, only if bolChangeDetail is set, every grid line.
    ''' </summary>
    Private Sub SaveData(strKode As String)
        Try
            strAplikasi = "frmJurnalKas"

            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            gObjDbTransaction = gObjDbConnection.BeginTransaction

            ' The same number is passed as both the new and the old key, and the mode tells the
            ' procedure whether to insert or update.
            Using cmdHeader As New SqlCommand("EXEC spJurnalHeaderIU @Kode, @KetJurnal, @TglJurnal, @Payment, @LoginID, @TypeEksekusi, @KodeLama", gObjDbConnection, gObjDbTransaction)
                With cmdHeader.Parameters
                    .AddWithValue("@Kode", strKode)
                    .AddWithValue("@KetJurnal", Trim(txtKetJurnal.Text))
                    ' The chosen journal date is combined with the current time of day, so saved
                    ' entries carry the time of saving.
                    .AddWithValue("@TglJurnal", dtTglJurnal.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & Date.Now.ToString(" HH:mm:ss", CultureInfo.InvariantCulture))
                    .AddWithValue("@Payment", txtPayment.Text)
                    .AddWithValue("@LoginID", gStrLoginID)
                    .AddWithValue("@TypeEksekusi", strTypeEksekusi)
                    .AddWithValue("@KodeLama", strKode)
                End With

                ' Opening and at once disposing the reader runs the procedure; its results are not
                ' read.
                Using cmdHeader.ExecuteReader()

                End Using
            End Using

            If bolChangeDetail = True Then
                Dim decNilai As Decimal
                Dim iCount As Integer = 0

                ' Lines are numbered 1, 2, 3… in grid order. A single amount is sent, taken from
                ' the debit column for "D" and otherwise from the credit column.
                For i = 0 To DGVGridChild.Rows.Count - 1
                    iCount += 1
                    If DGVGridChild.Rows(i).Cells(9).Value.ToString = "D" Then
                        decNilai = Convert.ToDecimal(DGVGridChild.Rows(i).Cells(10).Value)
                    Else
                        decNilai = Convert.ToDecimal(DGVGridChild.Rows(i).Cells(11).Value)
                    End If

                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spJurnalDetailIU"

                        With .Parameters
                            .Clear()
                            .Add("@No_Urut", SqlDbType.Int).Value = iCount
                            .Add("@Kd_Jurnal", SqlDbType.VarChar, 20).Value = strKode
                            .Add("@Kd_Acc", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(i).Cells(5).Value.ToString
                            .Add("@Nama_Acc", SqlDbType.VarChar, 100).Value = DGVGridChild.Rows(i).Cells(6).Value.ToString
                            .Add("@Nama_Outlet", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(i).Cells(7).Value.ToString
                            .Add("@Ket_Acc", SqlDbType.VarChar, 100).Value = DGVGridChild.Rows(i).Cells(8).Value.ToString
                            .Add("@Tipe_Jurnal", SqlDbType.VarChar, 1).Value = DGVGridChild.Rows(i).Cells(9).Value.ToString
                            .Add("@Nilai_Jurnal", SqlDbType.Decimal).Value = decNilai
                            .Add("@Sub_Jurnal", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(i).Cells(12).Value.ToString
                            .Add("@LoginID", SqlDbType.VarChar, 100).Value = gStrLoginID
                            .Add("@Aplikasi", SqlDbType.VarChar, 20).Value = strAplikasi
                        End With

                        .ExecuteNonQuery()
                    End With
                Next

            End If

            'Commit all data
            gObjDbTransaction.Commit()
            ' Cleared only after a successful commit, so a failed save leaves the lines marked for
            ' the next attempt.
            bolChangeDetail = False

        Catch ex As SqlException
            ' Rolls back the header and any lines already written, then rethrows so btnSaveAll
            ' shows the message and skips its reload.
            ConnectionRollback()
            Throw ex
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            ' Runs on success and failure, so the global connection is always returned closed.
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Save is shown green when enabled and red when disabled.
    ''' </summary>
    Private Sub btnSaveAll_EnabledChanged(sender As Object, e As EventArgs) Handles btnSaveAll.EnabledChanged
        If btnSaveAll.Enabled = True Then
            btnSaveAll.BackColor = Color.Green
        Else
            btnSaveAll.BackColor = Color.Red
        End If

    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        NewDetail()
    End Sub

    ''' <summary>
    ''' Removes the current line from the bound table, recomputes the totals, then resets the inputs
    ''' through btnNew.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        DGVGridChild.CurrentRow.DataBoundItem.Delete()
        HitungDebetKredit()

        btnDelete.Enabled = False

        btnNew.PerformClick()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs)
        EnableHeader()
        NewDetail()
    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Search text is typed in upper case, and Enter runs the filter instead of being inserted.
    ''' </summary>
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)

        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed so it adds no line break to the journal note.
    ''' </summary>
    Private Sub txtKetJurnal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKetJurnal.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtKetItem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKetItem.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    ''' <summary>
    ''' Filtering also discards any unsaved journal, because NewJurnal resets the header and lines
    ''' first.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        NewJurnal()
        LoadGrid()
        LoadGridItem()
    End Sub

    ''' <summary>
    ''' Each total is shown in currency format, so the balance check in btnSaveAll compares
    ''' formatted texts.
    ''' </summary>
    Private Sub txtDebet_TextChanged(sender As Object, e As EventArgs) Handles txtDebet.TextChanged
        txtDebet.Text = FormatCurrency(txtDebet.Text)
    End Sub

    Private Sub txtKredit_TextChanged(sender As Object, e As EventArgs) Handles txtKredit.TextChanged
        txtKredit.Text = FormatCurrency(txtKredit.Text)
    End Sub

    ''' <summary>
    ''' Reformats the typed amount as currency when focus leaves; btnAdd removes the commas again
    ''' before converting.
    ''' </summary>
    Private Sub txtNilai_Leave(sender As Object, e As EventArgs) Handles txtNilai.Leave
        txtNilai.Text = FormatCurrency(txtNilai.Text)
    End Sub

    ''' <summary>
    ''' A negative index means no selection, and then nothing changes. Index 0 is the blank row,
    ''' whose code becomes empty text.
    ''' </summary>
    Private Sub cboNamaAccount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNamaAccount.SelectedIndexChanged
        Dim iRow As Integer
        iRow = cboNamaAccount.SelectedIndex
        If iRow < 0 Then Exit Sub
        ' Reads the code by position, which relies on the combo listing the DataSet's rows in
        ' their stored order.
        txtNoAccount.Text = ComboBarangDS.Tables(0).Rows(iRow).ItemArray(0).ToString

        ' Picking an account outside the two sub-journal codes also clears any sub-journal already
        ' chosen.
        If txtNoAccount.Text = "111.400.000" Or txtNoAccount.Text = "210.100.000" Then
            btnSubJurnal.Enabled = True
        Else
            btnSubJurnal.Enabled = False
            txtKdSubJurnal.Text = ""
            txtNmSubJurnal.Text = ""
        End If

        ' The account takes an outlet only when Master_COA marks it with Type_Saldo OUTLET.
        Dim strSQL As String =
            "select top 1 Kd_Acc from Master_COA with(nolock) 
where Kd_Acc =  @param1 and Type_Saldo = 'OUTLET'"
        If SQL_ExistData(gObjDbConnection, strSQL, txtNoAccount.Text, "", "") = True Then
            cboOutlet.Enabled = True
            cboOutlet.SelectedIndex = 0
        Else
            cboOutlet.Enabled = False
            ' Other accounts get a fixed outlet at index 2, the second outlet after the blank row,
            ' and the combo is locked. This needs at least two active outlets.
            cboOutlet.SelectedIndex = 2
        End If
    End Sub

    Private Sub cboNamaAccount_Leave(sender As Object, e As EventArgs) Handles cboNamaAccount.Leave
        Try
            'If a match is not found, clear the textbox
            If DirectCast(sender, ComboBox).FindString(DirectCast(sender, ComboBox).Text, 1) = -1 Then
                cboNamaAccount.Text = ""
            End If
        Catch ex As Exception
            cboNamaAccount.Text = ""
            MessageBox.Show("Data Tidak Ada", "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnAcc_Click(sender As Object, e As EventArgs) Handles btnAcc.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String = "select top 50000 Kd_Acc as 'No', Nama_Acc as 'Name', '' as 'Desc'from vwCOADetail 
where Type_Acc = 'D' and Kd_Acc not like '111.100.%' 
and Kd_Acc not like '111.300.%' and Kd_Acc not like '111.500.%' and Kd_Acc not like '210.%'  "

            ' If a SearchBox is already open, the click does nothing.
            If Application.OpenForms.OfType(Of SearchBox)().Any() Then
            Else
                Dim frmSearch As SearchBox = New SearchBox
                With frmSearch
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                ' A pick sets the code and the displayed name. btnAdd takes the code from
                ' txtNoAccount and the name from the combo text.
                If frmSearch.bolPick = True Then
                    txtNoAccount.Text = frmSearch.strValue1
                    cboNamaAccount.Text = frmSearch.strValue2
                End If
                frmSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPayment_Click(sender As Object, e As EventArgs) Handles btnPayment.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Only the payment name is kept from the pick; the number column is used just for
            ' display in the search.
            Dim strSQL As String = "Select distinct convert(varchar(4),No_Payment) as 'No',Nama_Payment as 'Name','' as 'Desc' from Daftar_Payment with(nolock) order by Nama_Payment"

            If Application.OpenForms.OfType(Of SearchBox)().Any() Then
            Else
                Dim frmSearch As SearchBox = New SearchBox
                With frmSearch
                    .Text = "Search Payment"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                If frmSearch.bolPick = True Then
                    txtPayment.Text = frmSearch.strValue2
                End If
                frmSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSubJurnal_Click(sender As Object, e As EventArgs) Handles btnSubJurnal.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strSQL As String
            ' The first sub-journal account picks from the cash list and the other from suppliers.
            ' Both keep the picked code and name.
            If txtNoAccount.Text = "111.400.000" Then
                strSQL = "select top 50000 CONVERT(varchar, No_Kas) as 'No', Nama_Kas as 'Name', '' as 'Desc'  from Daftar_NmKas"
            Else
                strSQL = "select distinct Supplier_ID as 'No',Supplier_Name as 'Name', '' as 'Desc' from master_supplier"
            End If

            If Application.OpenForms.OfType(Of SearchBox)().Any() Then
            Else
                Dim frmSearch As SearchBox = New SearchBox
                With frmSearch
                    .Text = "Search Sub Jurnal"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With

                If frmSearch.bolPick = True Then
                    txtKdSubJurnal.Text = frmSearch.strValue1
                    txtNmSubJurnal.Text = frmSearch.strValue2
                End If
                frmSearch.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Prints the shown journal's lines with its header fields and the displayed totals. The
    ''' adapter opens and closes the global connection itself if it is closed.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim CmdReport = New SqlCommand
        Dim dtReport = New DataTable
        Dim strDescReport As String = "Jurnal KAS"

        Try
            Cursor = Cursors.WaitCursor

            With CmdReport
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spListJurnalDetail"
                .CommandTimeout = 480

                With .Parameters
                    .Clear()
                    .Add("@Kd_Jurnal", SqlDbType.VarChar, 50).Value = txtNoJurnal.Text
                End With
            End With

            Dim daReport = New SqlDataAdapter(CmdReport)
            daReport.Fill(dtReport)

            Dim objPrint As frmPrint
            objPrint = New frmPrint
            With objPrint
                .MdiParent = Me.ParentForm
                .Text = .Text & " - Report " & strDescReport
                .Label1.Text = "Report " & strDescReport
                .SetReportKAS(dtReport, txtNoJurnal.Text, txtKetJurnal.Text, txtDebet.Text, txtKredit.Text, dtTglJurnal.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
                .Show()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & strDescReport, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Prints the voucher for the shown journal from spRptKASBukti, passing the payment name
    ''' instead of the totals.
    ''' </summary>
    Private Sub btnPrintBukti_Click(sender As Object, e As EventArgs) Handles btnPrintBukti.Click
        Dim CmdReport = New SqlCommand
        Dim dtReport = New DataTable
        Dim strDescReport As String = "Kas Out"

        Try
            Cursor = Cursors.WaitCursor

            With CmdReport
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spRptKASBukti"
                .CommandTimeout = 480

                With .Parameters
                    .Clear()
                    .Add("@Kd_Jurnal", SqlDbType.VarChar, 50).Value = txtNoJurnal.Text
                End With
            End With

            Dim daReport = New SqlDataAdapter(CmdReport)
            daReport.Fill(dtReport)

            Dim objPrint As frmPrint
            objPrint = New frmPrint
            With objPrint
                .MdiParent = Me.ParentForm
                .Text = .Text & " - Report " & strDescReport
                .Label1.Text = "Report " & strDescReport
                .SetReportKASBukti(dtReport, txtNoJurnal.Text, txtKetJurnal.Text, txtPayment.Text, dtTglJurnal.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
                .Show()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & strDescReport, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


End Class
