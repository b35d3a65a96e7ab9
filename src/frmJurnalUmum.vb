' Lets a user browse, create and edit balanced journal entries, each made of a header (number,
' date, payment name, description) and detail lines that post one account and outlet as either a
' debit or a credit. Headers for a date range load into DGVGrid, and clicking one copies its
' fields into the header controls and loads its lines into DGVGridChild. The debit and credit
' columns of those lines are summed into txtDebet and txtKredit. Lines are added, replaced and
' deleted only in the grid's bound DataTable until btnSaveAll checks the totals, the access window
' and the number against the date, and then SaveData writes the header and lines in one
' transaction. The fields strTypeEksekusi and bolChangeDetail carry the current mode and decide
' how the next add and save behave.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmJurnalUmum
    Dim strTypeEksekusi As String
    Dim strAplikasi As String
    ''' <summary>
    ''' Filled once by LoadAccount and bound to cboNamaAccount. cboNamaAccount_SelectedIndexChanged
    ''' indexes its first table by the combo's SelectedIndex, so the combo rows and the table rows
    ''' must keep the same order. LoadOutlet declares its own local DataSet of the same name, so
    ''' outlet rows never land here.
    ''' </summary>
    Dim ComboBarangDS As New DataSet
    ''' <summary>
    ''' Becomes True once the lines on screen may differ from the stored ones, which happens after
    ''' Edit or after any Add. SaveData sends the detail lines only while it is True and resets it
    ''' after a commit.
    ''' </summary>
    Dim bolChangeDetail As Boolean = False

    ''' <summary>
    ''' The order matters here. Both combos are filled before NewJurnal, because ClearDetail sets
    ''' SelectedIndex = 0 on each of them, and that needs rows to exist.
    ''' </summary>
    Private Sub frmJurnalUmum_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        AssignValidation(txtNilai, ValidationType.Only_Decimal)

        LoadOutlet()
        LoadAccount()
        NewJurnal()

        ' dtFrom is set first because its ValueChanged handler copies its value into dtTo. Setting
        ' dtTo on the next line gives the one-month range.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now
        lblMode.Text = "Mode : SHOW ALL"
        LoadGrid()
        LoadGridItem()

        CheckForIllegalCrossThreadCalls = False

        ' "CUSTOM" shows the same buttons as "FULL", but btnSaveAll_Click later limits that level
        ' to recent journal dates. Any other value leaves the buttons as the designer set them.
        Select Case GetAksesUser(gStrLoginID, "frmJurnalUmum")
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
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Asks spGetNewIDGL for a journal number for the chosen date, which is sent as yyyy-MM-dd text
    ''' in the invariant culture so the digits do not depend on the user's locale. The first column
    ''' of the last row read is kept. When no row comes back the result stays "", and btnSaveAll
    ''' treats that as a failure to get an ID.
    ''' </summary>
    Private Function GetNewID() As String
        Dim StrNewID As String = ""
        Dim strPosting As String
        Dim cmd As SqlCommand

        strPosting = gObjDbConString
        Using SQLConn As New SqlConnection(strPosting)

            cmd = New SqlCommand("exec spGetNewIDGL @TglJurnal", SQLConn)
            cmd.Parameters.AddWithValue("@TglJurnal", dtTglJurnal.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))

            Using cmd
                SQLConn.Open()

                Dim sdr As SqlDataReader = cmd.ExecuteReader
                While sdr.Read
                    StrNewID = sdr(0).ToString
                End While
            End Using
        End Using

        Return StrNewID

    End Function

    ''' <summary>
    ''' Totals the debit column (index 10) and credit column (index 11) over every child row. These
    ''' are the same positions btnAdd fills in aNew. For example, a row with 100 debit and another
    ''' with 100 credit give 100 in each box, and that equal pair is what btnSaveAll requires.
    ''' </summary>
    Private Sub HitungDebetKredit()
        Dim decDebet, decKredit As Decimal

        decDebet = 0
        decKredit = 0
        For i As Integer = 0 To DGVGridChild.Rows.Count - 1
            decDebet += CDec(DGVGridChild(10, i).Value)
            decKredit += CDec(DGVGridChild(11, i).Value)
        Next

        ' Writing Text fires the TextChanged handlers, which rewrite each box through
        ' FormatCurrency. btnSaveAll therefore compares currency-formatted strings, which are
        ' produced the same way for both sides.
        txtDebet.Text = decDebet.ToString
        txtKredit.Text = decKredit.ToString

    End Sub

    Private Sub ClearHeader()

        ' "NEW ID" is a sentinel. btnSaveAll checks for it to choose between fetching a new number
        ' and updating an existing one, and GetListGridItem passes it as the code when reloading
        ' lines.
        txtNoJurnal.Text = "NEW ID"
        dtTglJurnal.Value = DateTime.Now
        txtPayment.Text = ""
        txtKetJurnal.Text = ""
        txtDebet.Text = 0
        txtKredit.Text = 0

    End Sub

    ''' <summary>
    ''' Puts the header into read-only view. Edit and Save are both switched off, and ShowHeader
    ''' turns Edit back on afterwards. The payment name can only be changed through btnPayment, so
    ''' its button is what gets disabled.
    ''' </summary>
    Private Sub DisableHeader()

        txtNoJurnal.ReadOnly = True
        dtTglJurnal.Enabled = False
        txtKetJurnal.Enabled = False
        txtDebet.ReadOnly = True
        txtKredit.ReadOnly = True
        btnPayment.Enabled = False

        btnEditAll.Enabled = False
        btnSaveAll.Enabled = False

    End Sub

    ''' <summary>
    ''' txtNoJurnal stays read-only, so the number is always either the stored one or the "NEW ID"
    ''' sentinel. Enabling Save triggers btnSaveAll_EnabledChanged, which turns the button green.
    ''' </summary>
    Private Sub EnableHeader()

        dtTglJurnal.Enabled = True
        txtKetJurnal.Enabled = True
        txtDebet.ReadOnly = False
        txtKredit.ReadOnly = False
        btnPayment.Enabled = True

        btnEditAll.Enabled = False
        btnSaveAll.Enabled = True

    End Sub

    ''' <summary>
    ''' ClearHeader runs before LoadGridItem so that the child grid is reloaded for the "NEW ID"
    ''' code rather than for the previously shown journal. btnNew is enabled last because
    ''' DisableDetail has just turned it off, so a line can only be started through btnNew.
    ''' </summary>
    Private Sub NewJurnal()

        strTypeEksekusi = "NEW JURNAL"
        lblMode.Text = "Mode : NEW JURNAL"

        ClearHeader()
        EnableHeader()
        ClearDetail()
        DisableDetail()

        LoadGridItem()
        btnNew.Enabled = True

    End Sub

    ''' <summary>
    ''' Used after a header row is picked and after a save. The header becomes read-only and the
    ''' detail area is cleared, leaving Edit as the only way to make changes.
    ''' </summary>
    Private Sub ShowHeader()

        strTypeEksekusi = "SHOW HEADER"
        lblMode.Text = "Mode : SHOW HEADER"

        DisableHeader()
        ClearDetail()
        DisableDetail()

        btnEditAll.Enabled = True

    End Sub

    ''' <summary>
    ''' Index 0 selects the NULL row that both combo queries place on top, so each combo shows
    ''' blank.
    ''' </summary>
    Private Sub ClearDetail()

        txtNoAccount.Text = ""
        ' This fires cboNamaAccount_SelectedIndexChanged. With the NULL row selected, txtNoAccount
        ' becomes "" and the handler may move cboOutlet, so the outlet reset further down has to
        ' come after this line.
        cboNamaAccount.SelectedIndex = 0
        txtKdSubJurnal.Text = ""
        txtNmSubJurnal.Text = ""
        cboOutlet.SelectedIndex = 0
        rbDebet.Checked = False
        rbKredit.Checked = False
        txtKetItem.Text = ""
        txtNilai.Text = 0

    End Sub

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

    ''' <summary>
    ''' The sub-journal fields, btnSubJurnal and btnDelete are left as they are. Account selection
    ''' and ShowDetail toggle the sub-journal button, and a click on a child row enables Delete.
    ''' </summary>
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
    ''' Sets the mode to "NEW DETAIL", so the next btnAdd appends a line instead of replacing the
    ''' selected one.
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
    ''' The "EDIT DETAIL" mode makes the next btnAdd delete the selected row and append the edited
    ''' copy. Sub-journal picking is offered only for the same two account codes that
    ''' cboNamaAccount_SelectedIndexChanged checks.
    ''' </summary>
    Private Sub ShowDetail()

        strTypeEksekusi = "EDIT DETAIL"
        lblMode.Text = "Mode : EDIT DETAIL"

        If txtNoAccount.Text = "111.500.000" Or txtNoAccount.Text = "210.100.000" Then
            btnSubJurnal.Enabled = True
        Else
            btnSubJurnal.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Loads the header list for the date range, then re-binds it through GetGridFilter when search
    ''' text is present. The caption's closing parenthesis sits inside the second format string,
    ''' where it is copied out as a literal character.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strFilter As String = ""

        Try
            GroupBox2.Text = Me.Text & " (Data dari " & dtFrom.Value.ToString("dd MMM yyyy") & "  s/d  " & dtTo.Value.ToString("dd MMM yyyy)")
            DGVGrid.DataSource = GetListGrid()
            If txtSearch.TextLength > 0 Then

                ' Builds one filter expression that matches the search text as a substring of any
                ' of three columns, using their header texts as the column names. Single quotes
                ' are doubled, so O'NEIL becomes O''NEIL inside the quoted pattern.
                strFilter = String.Format(DGVGrid.Columns("Kd_Jurnal").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " _
                                          & DGVGrid.Columns("Nama_Payment").HeaderText & " Like '%{0}%' " & vbCrLf & " Or " _
                                          & DGVGrid.Columns("Ket_Jurnal").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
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

    ''' <summary>
    ''' Hides the bookkeeping columns of the detail table. The rest of the form reads the lines by
    ''' position: 5 account code, 6 account name, 7 outlet, 8 line text, 9 type D/K, 10 debit, 11
    ''' credit, 12 sub-journal code, 13 sub-journal name. The column order returned by
    ''' spListJurnalDetail must therefore match the aNew array built in btnAdd.
    ''' </summary>
    Private Sub LoadGridItem()

        Try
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
        Dim dtResult As New DataTable
        Dim cmd As SqlCommand
        Dim strPosting As String

        strPosting = gObjDbConString
        Using SQLConn As New SqlConnection(strPosting)

            cmd = New SqlCommand("select * from vwJurnalUmum " & vbCrLf _
                                 & "where Jurnal_DT >= @DateFrom " & vbCrLf _
                                 & "And LEFT(CONVERT(VARCHAR, Jurnal_DT, 120),10) <= @DateTo ", SQLConn)
            cmd.Parameters.AddWithValue("@DateFrom", dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
            cmd.Parameters.AddWithValue("@DateTo", dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))

            Using cmd
                SQLConn.Open()

                Dim sdr As SqlDataReader = cmd.ExecuteReader
                dtResult.Load(sdr)
            End Using
        End Using

        Return dtResult

    End Function

    ''' <summary>
    ''' Lines are fetched for whatever number the header box holds. An empty box sends "KOSONG"
    ''' instead of an empty string.
    ''' </summary>
    Private Function GetListGridItem() As DataTable
        Dim dtResult As New DataTable
        Dim strPosting, strKode As String

        strPosting = gObjDbConString

        If txtNoJurnal.Text = "" Then
            strKode = "KOSONG"
        Else
            strKode = txtNoJurnal.Text
        End If

        Using SQLConn As New SqlConnection(strPosting)

            Using cmd = New SqlCommand("exec spListJurnalDetail @Kd_Jurnal", SQLConn)
                cmd.Parameters.AddWithValue("@Kd_Jurnal", strKode)
                SQLConn.Open()

                Dim sdr As SqlDataReader = cmd.ExecuteReader
                dtResult.Load(sdr)
            End Using

        End Using

        Return dtResult

    End Function

    ''' <summary>
    ''' Both the mouse and the keyboard route to ClickGridHeader, so moving through the list with
    ''' the arrow keys also loads each journal.
    ''' </summary>
    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick

        ClickGridHeader()

    End Sub


    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp

        ClickGridHeader()

    End Sub

    ''' <summary>
    ''' Reads positions 0 (number), 1 (payment), 2 (description) and 3 (date) of the view row.
    ''' txtNoJurnal must be filled before LoadGridItem, which reads it, and the totals are
    ''' recomputed only after the lines arrive.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim numrow As Integer = DGVGrid.CurrentRow.Index
            txtNoJurnal.Text = DGVGrid(0, numrow).Value
            dtTglJurnal.Value = CDate(DGVGrid(3, numrow).Value)
            ' Prefixing "" makes a DBNull payment name come out as an empty string when VB
            ' concatenates it.
            txtPayment.Text = "" & DGVGrid(1, numrow).Value
            txtKetJurnal.Text = DGVGrid(2, numrow).Value

            ShowHeader()
            LoadGridItem()
            HitungDebetKredit()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Copies the clicked line into the detail controls. Setting SelectedValue on the account combo
    ''' fires its SelectedIndexChanged handler, which rewrites the account number, may clear the
    ''' sub-journal boxes and resets the outlet. The outlet and sub-journal values are therefore
    ''' assigned after that line, so they win.
    ''' </summary>
    Private Sub DGVGridChild_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGridChild.CellClick

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim numrow As Integer = DGVGridChild.CurrentRow.Index
            txtNoAccount.Text = DGVGridChild(5, numrow).Value
            cboNamaAccount.SelectedValue = DGVGridChild(5, numrow).Value
            cboOutlet.SelectedValue = DGVGridChild(7, numrow).Value
            txtKetItem.Text = DGVGridChild(8, numrow).Value
            txtKdSubJurnal.Text = "" & DGVGridChild(12, numrow).Value
            txtNmSubJurnal.Text = "" & DGVGridChild(13, numrow).Value
            ' "D" shows the debit column. Any other type shows the credit column and selects the
            ' credit radio button.
            Select Case CStr(DGVGridChild(9, numrow).Value)
                Case "D"
                    txtNilai.Text = FormatCurrency("" & DGVGridChild(10, numrow).Value)
                    rbDebet.Checked = True
                Case Else
                    txtNilai.Text = FormatCurrency("" & DGVGridChild(11, numrow).Value)
                    rbKredit.Checked = True
            End Select

            ShowDetail()

            ' Delete is offered only when detail editing is active (btnAdd enabled) and the line
            ' has an account.
            If txtNoAccount.Text <> "" And btnAdd.Enabled Then
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The query puts a NULL/NULL row first so the combo can show blank. It keeps detail-type
    ''' accounts outside the 111.400 prefix and caps the list at 50000 rows. The shared connection
    ''' comes from ConnectionStandard and is closed in Finally even if the fill fails.
    ''' </summary>
    Private Sub LoadAccount()
        Try
            'Get Connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            Dim strSql As String

            strSql = "select NULL as 'Kd_Acc',NULL as 'Nama_Acc' " & vbCrLf _
                     & " union all select top 50000 Kd_Acc, Nama_Acc from vwCOADetail " & vbCrLf _
                     & "where Type_Acc = 'D' and Kd_Acc not like '111.400.%'"
            gObjDbAdapter = New SqlDataAdapter(strSql, gObjDbConnection)

            gObjDbAdapter.Fill(ComboBarangDS)

            With Me.cboNamaAccount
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

    ''' <summary>
    ''' The list is built the same way as the account list, but only from active outlets. Each item
    ''' displays "name ==&gt; description" while its value is just the outlet name, and that value
    ''' is what btnAdd stores in column 7.
    ''' </summary>
    Private Sub LoadOutlet()
        Try
            'Get Connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            Dim strSql As String
            Dim ComboBarangDS As New DataSet

            strSql = "select NULL as 'Nama_Outlet',NULL as 'Keterangan' " & vbCrLf _
                     & " union all select top 50000 Nama_Outlet, Nama_Outlet + ' ==> ' + Keterangan as 'Keterangan' from Master_Outlet where ActiveYN = 'Y'"
            gObjDbAdapter = New SqlDataAdapter(strSql, gObjDbConnection)

            gObjDbAdapter.Fill(ComboBarangDS)

            With Me.cboOutlet
                .DataSource = ComboBarangDS.Tables(0)
                .DisplayMember = "Keterangan"
                .ValueMember = "Nama_Outlet"
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Selecting the whole amount on click lets typed digits replace it instead of being appended.
    ''' </summary>
    Private Sub txtNilai_Click(sender As Object, e As EventArgs) Handles txtNilai.Click
        txtNilai.SelectAll()
    End Sub

    ''' <summary>
    ''' Changing the start date collapses the range to that single day until the end date is
    ''' changed.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        dtTo.Value = dtFrom.Value
    End Sub

    ''' <summary>
    ''' A fresh journal starts with no pending line changes. The first Add sets the flag again.
    ''' </summary>
    Private Sub btnNewAll_Click(sender As Object, e As EventArgs) Handles btnNewAll.Click
        NewJurnal()
        bolChangeDetail = False
    End Sub

    ''' <summary>
    ''' The flag is set here so that saving an edited journal resends every line, even if none was
    ''' touched.
    ''' </summary>
    Private Sub btnEditAll_Click(sender As Object, e As EventArgs) Handles btnEditAll.Click
        EnableHeader()
        NewDetail()
        bolChangeDetail = True
    End Sub

    ''' <summary>
    ''' The checks run in this order: account, outlet, debit/credit type, non-zero amount, then a
    ''' sub-journal code whenever the sub-journal button is active. Each failure focuses the
    ''' relevant control and stops.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        Try

            If txtNoAccount.Text = "" Then
                MessageBox.Show("Account belum diisi!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboNamaAccount.Focus()
                Exit Sub
            End If

            If cboOutlet.Text = "" Then
                MessageBox.Show("Outlet belum diisi!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboOutlet.Focus()
                Exit Sub
            End If

            If rbDebet.Checked = False And rbKredit.Checked = False Then
                MessageBox.Show("Type belum dipilih, silahkan pilih terlebih dahulu!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNilai.Focus()
                Exit Sub
            End If

            If CDbl(txtNilai.Text) = 0 Then
                MessageBox.Show("Nilai masih 0, silahkan diisi terlebih dahulu!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNilai.Focus()
                Exit Sub
            End If

            If btnSubJurnal.Enabled = True And txtKdSubJurnal.Text = "" Then
                MessageBox.Show("SubJurnal belum diisi!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnSubJurnal.Focus()
                Exit Sub
            End If

            ' The current row count becomes the placeholder value of column 0. SaveData numbers
            ' the lines itself from 1 in grid order.
            Dim i As Integer = DGVGridChild.Rows.Count

            Dim strNoAccount, strNamaAccount, strNamaOutlet, strKetAcc, strTipe As String
            Dim decNilaiDebet, decNilaiKredit As Decimal

            strNoAccount = txtNoAccount.Text
            strNamaAccount = cboNamaAccount.Text
            strNamaOutlet = cboOutlet.SelectedValue
            strKetAcc = Trim(txtKetItem.Text)
            strTipe = ""

            If rbDebet.Checked = True Then
                strTipe = "D"
                ' Commas are stripped before conversion. Under a culture whose decimal separator
                ' is a period, "1,250.50" becomes 1250.50. Only one of the two amounts is set, and
                ' the other stays 0.
                decNilaiDebet = Convert.ToDecimal(Trim(txtNilai.Text.Replace(",", "")))
            Else
                strTipe = "K"
                decNilaiKredit = Convert.ToDecimal(Trim(txtNilai.Text.Replace(",", "")))
            End If

            Dim strKdSubJurnal, strNmSubJurnal As String
            strKdSubJurnal = txtKdSubJurnal.Text
            strNmSubJurnal = txtNmSubJurnal.Text

            ' The positions match the grid columns listed in LoadGridItem, with blanks in the
            ' hidden slots 1, 2 and 4. Numbers and the date go in as strings, and
            ' DataRowCollection.Add converts them to each column's type.
            Dim aNew() As String = {i, "", "", dtTglJurnal.Value, "", strNoAccount, strNamaAccount, strNamaOutlet, strKetAcc, strTipe, decNilaiDebet, decNilaiKredit _
                                    , strKdSubJurnal, strNmSubJurnal}

            ' An edit removes the selected bound row and appends the new version, so an edited
            ' line moves to the bottom of the grid.
            If strTypeEksekusi <> "EDIT DETAIL" Then

                DGVGridChild.DataSource.Rows.Add(aNew)
            Else
                DGVGridChild.CurrentRow.DataBoundItem.Delete()
                DGVGridChild.DataSource.Rows.Add(aNew)

            End If

            ' Selecting and highlighting the last row marks the line that was just added or
            ' edited.
            DGVGridChild.CurrentCell = DGVGridChild.Rows(DGVGridChild.Rows.Count - 1).Cells(5)
            DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow

            bolChangeDetail = True
            ' Resetting to "NEW DETAIL" makes the next Add append rather than replace.
            NewDetail()

            HitungDebetKredit()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Exports the table currently bound to the header grid, which is the filtered one when a
    ''' search is active. Cancelling the dialog leaves FileName empty and leaves the Try early.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim strFileXls As String

        If DGVGrid.RowCount > 0 Then
            Try
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strFileXls = .FileName
                End With

                If strFileXls = "" Then Exit Try

                Me.Cursor = Cursors.WaitCursor
                'Call modExcell, untuk proses Export To Excell
                'Selalu kirim Parameter 1: Lokasi Excell, 2: Datasource

                If ExportToExcell(strFileXls, DGVGrid.DataSource) = True Then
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

    ''' <summary>
    ''' The checks run in order: description present, debit text equal to credit text, totals
    ''' non-zero, the date window for the CUSTOM access level, and a number that matches the date's
    ''' month and year.
    ''' </summary>
    Private Sub btnSaveAll_Click(sender As Object, e As EventArgs) Handles btnSaveAll.Click

        If txtKetJurnal.Text = "" Then
            MessageBox.Show("Keterangan Jurnal tidak boleh kosong!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKetJurnal.Focus()
            Exit Sub
        End If

        If txtDebet.Text <> txtKredit.Text Then
            MessageBox.Show("Nilai Debet & Kredit tidak sama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNoJurnal.Focus()
            Exit Sub
        End If

        If CDbl(txtDebet.Text) = 0 Then
            MessageBox.Show("Item Jurnal harus diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnNew.PerformClick()
            Exit Sub
        End If

        ' Check Group Akses Yang Bisa New & Edit
        If GetAksesUser(gStrLoginID, "frmJurnalUmum") = "CUSTOM" Then

            Dim dtTglCustom As DateTime
            If Date.Now.Day > 10 Then
                dtTglCustom = DateAdd("M", 0, DateSerial(Year(Date.Now), Month(Date.Now), 1))
                If dtTglJurnal.Value < dtTglCustom Then
                    MessageBox.Show("Akses dibatasi, " & vbCrLf & "New & Edit maksimal data bulan ini!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtKetJurnal.Focus()
                    Exit Sub
                End If
            Else
                dtTglCustom = DateAdd("M", -1, DateSerial(Year(Date.Now), Month(Date.Now), 1))
                If dtTglJurnal.Value < dtTglCustom Then
                    MessageBox.Show("Akses dibatasi," & vbCrLf & "New & Edit maksimal data bulan sebelumnya!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtKetJurnal.Focus()
                    Exit Sub
                End If
            End If

        End If

        ' Check New ID kalau data lama tgl harus sama MM/Yy nya
        If txtNoJurnal.Text = "NEW ID" Then
            ' Tidak cek MM/Yy nya, biarkan long entry bebas 
        Else
            ' For an existing journal, the last five characters of the number must equal the
            ' date's MM/yy, so the date can only move within the month encoded in the number.
            Dim strBulanTahunID = txtNoJurnal.Text.Substring(txtNoJurnal.Text.Length - 5)
            Dim strBulanTahunJurnal = dtTglJurnal.Value.ToString("MM") & "/" & dtTglJurnal.Value.ToString("yy")

            If strBulanTahunID <> strBulanTahunJurnal Then
                MessageBox.Show("Tgl Jurnal harus sama dengan No Jurnal!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dtTglJurnal.Focus()
                Exit Sub
            End If
        End If

        Try
            Dim strKode As String = ""

            ' The new number is requested before the confirmation prompt, so answering No still
            ' leaves one call made to spGetNewIDGL.
            If txtNoJurnal.Text = "NEW ID" Then
                strTypeEksekusi = "BARU"

                strKode = GetNewID()
                If strKode = "" Then
                    MessageBox.Show("Gagal mendapatkan ID, Silahkan coba kembali!", "Failed GetNewID", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                strTypeEksekusi = "UBAH"
                strKode = txtNoJurnal.Text
            End If

            If MessageBox.Show("Yakin jurnal akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Me.Cursor = Cursors.WaitCursor
                ' intRow remembers the selected header row so a nearby row can be reselected after
                ' the reload.
                Dim intRow As Integer

                If DGVGrid.Rows.Count = 0 Then
                    intRow = 0
                Else
                    intRow = DGVGrid.CurrentRow.Index
                End If

                ' SaveData rethrows on failure, so the success message and the reload below are
                ' skipped and the Catch blocks show the error.
                SaveData(strKode)

                MessageBox.Show("Jurnal Berhasil Disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                LoadGrid()
                LoadGridItem()
                ShowHeader()

                Dim dtGrid As DataTable
                dtGrid = DGVGrid.DataSource
                ' A journal saved outside the listed days leaves no row to reselect.
                If dtGrid.Rows.Count = 0 Then Exit Try
                Dim intLastRow As Integer = dtGrid.Rows.Count - 1
                If intLastRow = -1 Then intLastRow = 0
                ' Maps each journal number in the reloaded list to its row index, so the saved
                ' journal can be found by its code.
                Dim HtGrid As New Hashtable(intLastRow)

                Dim idx As Integer
                For idx = 0 To intLastRow
                    HtGrid.Add(dtGrid.Rows(idx)("Kd_Jurnal"), idx)
                Next

                ' The saved journal is reselected if it is listed. Otherwise the old index is
                ' clamped to the last row, so with 3 rows and a remembered index of 5 the
                ' selection lands on row 2.
                If HtGrid.ContainsKey(strKode) Then
                    intRow = HtGrid.Item(strKode)
                ElseIf intRow > intLastRow Then
                    intRow = intLastRow
                End If

                DGVGrid.CurrentCell = DGVGrid.Rows(intRow).Cells(0)
                DGVGrid.Rows(intRow).Selected = True

                ' Reloads the header and lines from the database, so the screen shows what was
                ' actually stored.
                ClickGridHeader()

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
    ''' Runs the header and all lines inside one transaction on the shared connection. On any error
    ''' it rolls back and rethrows, so either everything is written or nothing is.
    ''' </summary>
    Private Sub SaveData(ByVal strKode As String)

        Try
            strAplikasi = "frmJurnalUmum"

            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            ' @Kd_Jurnal appears twice in the EXEC text, and the single parameter supplies the
            ' same value to both positions.
            Using cmdHeader As New SqlCommand("EXEC spJurnalHeaderIU @Kd_Jurnal, @Ket_Jurnal, @Jurnal_DT, @Nama_Payment, @LoginID, @TypeEksekusi, @Kd_Jurnal", gObjDbConnection, gObjDbTransaction)
                With cmdHeader.Parameters
                    .Add("@Kd_Jurnal", SqlDbType.VarChar).Value = strKode
                    .Add("@Ket_Jurnal", SqlDbType.VarChar).Value = Trim(txtKetJurnal.Text)
                    ' The stored date is the chosen journal day plus the current clock time.
                    .Add("@Jurnal_DT", SqlDbType.VarChar).Value = dtTglJurnal.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & DateTime.Now.ToString(" HH:mm:ss", CultureInfo.InvariantCulture)
                    .Add("@Nama_Payment", SqlDbType.VarChar).Value = txtPayment.Text
                    .Add("@LoginID", SqlDbType.VarChar).Value = gStrLoginID
                    .Add("@TypeEksekusi", SqlDbType.VarChar).Value = strTypeEksekusi
                End With

                ' The reader is opened and closed at once, which runs the procedure and frees the
                ' connection for the detail commands that follow.
                Using sdr As SqlDataReader = cmdHeader.ExecuteReader()
                End Using
            End Using


            If bolChangeDetail = True Then

                Dim decNilaiDetail As Decimal
                Dim i As Integer = 0

                ' Lines are sent in grid order with numbers 1, 2, 3 and so on, whatever column 0
                ' holds. Each line sends the amount from the column its type selects, and the type
                ' itself goes separately as @Tipe_Jurnal.
                For x As Integer = 0 To DGVGridChild.Rows.Count - 1
                    ' Sequential No. agar GL CFM berurutan ke INV
                    i = i + 1

                    If DGVGridChild.Rows(x).Cells(9).Value.ToString = "D" Then
                        decNilaiDetail = Convert.ToDecimal(DGVGridChild.Rows(x).Cells(10).Value)
                    Else
                        decNilaiDetail = Convert.ToDecimal(DGVGridChild.Rows(x).Cells(11).Value)
                    End If

                    With gObjDbCommand

                        ' Set up command object properties
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spJurnalDetailIU"

                        ' Define Parameters
                        With .Parameters
                            ' The shared command object is reused for every line, so its
                            ' parameters are cleared before each set is added.
                            .Clear()
                            .Add("@No_Urut", SqlDbType.Int).Value = i
                            .Add("@Kd_Jurnal", SqlDbType.VarChar, 20).Value = strKode
                            .Add("@Kd_Acc", SqlDbType.VarChar, 11).Value = DGVGridChild.Rows(x).Cells(5).Value.ToString
                            .Add("@Nama_Acc", SqlDbType.VarChar, 100).Value = DGVGridChild.Rows(x).Cells(6).Value.ToString
                            .Add("@Nama_Outlet", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(x).Cells(7).Value.ToString
                            .Add("@Ket_Acc", SqlDbType.VarChar, 100).Value = DGVGridChild.Rows(x).Cells(8).Value.ToString
                            .Add("@Tipe_Jurnal", SqlDbType.VarChar, 1).Value = DGVGridChild.Rows(x).Cells(9).Value.ToString
                            .Add("@Nilai_Jurnal", SqlDbType.Decimal).Value = decNilaiDetail
                            .Add("@Sub_Jurnal", SqlDbType.VarChar, 10).Value = DGVGridChild.Rows(x).Cells(12).Value.ToString
                            .Add("@LoginID", SqlDbType.VarChar, 100).Value = gStrLoginID
                            .Add("@Aplikasi", SqlDbType.VarChar, 20).Value = strAplikasi
                        End With

                        ' Execute the query
                        .ExecuteNonQuery()

                    End With

                Next

            End If

            ' The flag is cleared only after the commit succeeds, so a failed save keeps the lines
            ' marked for resending.
            gObjDbTransaction.Commit()
            bolChangeDetail = False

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

    ''' <summary>
    ''' Mirrors Save's enabled state in the button's color, green when enabled and red when not.
    ''' </summary>
    Private Sub btnSaveAll_EnabledChanged(sender As Object, e As EventArgs) Handles btnSaveAll.EnabledChanged
        If btnSaveAll.Enabled Then
            btnSaveAll.BackColor = Color.Green
        Else
            btnSaveAll.BackColor = Color.Red
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        NewDetail()
    End Sub

    ''' <summary>
    ''' Deleting through the bound DataRowView removes the line from the grid's view. SaveData loops
    ''' over the visible rows, so it no longer sends this line.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        DGVGridChild.CurrentRow.DataBoundItem.Delete()
        HitungDebetKredit()

        btnDelete.Enabled = False
        btnNew.PerformClick()
    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Search text is upper-cased as it is typed. Enter runs the filter and is swallowed so the box
    ''' does not receive it.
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
    ''' Enter is swallowed, so it adds nothing to the journal description.
    ''' </summary>
    Private Sub txtKetJurnal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKetJurnal.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed here as well, so the line description stays on one line.
    ''' </summary>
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
    ''' Returns the form to a blank new journal before reloading the list with the current range and
    ''' search text.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        NewJurnal()
        LoadGrid()
        LoadGridItem()
    End Sub


    ''' <summary>
    ''' Reformats whatever is written into the box, including the totals from HitungDebetKredit and
    ''' the zero from ClearHeader.
    ''' </summary>
    Private Sub txtDebet_TextChanged(sender As Object, e As EventArgs) Handles txtDebet.TextChanged
        txtDebet.Text = FormatCurrency(txtDebet.Text)
    End Sub

    Private Sub txtKredit_TextChanged(sender As Object, e As EventArgs) Handles txtKredit.TextChanged
        txtKredit.Text = FormatCurrency(txtKredit.Text)
    End Sub

    ''' <summary>
    ''' Formats the typed amount when focus leaves. btnAdd strips the commas again before converting
    ''' it.
    ''' </summary>
    Private Sub txtNilai_Leave(sender As Object, e As EventArgs) Handles txtNilai.Leave
        txtNilai.Text = FormatCurrency(txtNilai.Text)
    End Sub

    ''' <summary>
    ''' Looks up the account code by row position in ComboBarangDS, which works only because that
    ''' table is the combo's own data source in the same order. The leading NULL row yields "".
    ''' </summary>
    Private Sub cboNamaAccount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNamaAccount.SelectedIndexChanged

        Dim intRow As Integer = cboNamaAccount.SelectedIndex
        If intRow < 0 Then Exit Sub

        txtNoAccount.Text = ComboBarangDS.Tables(0).Rows(intRow).ItemArray(0).ToString
        ' 111.500.000 , 210.100.000
        If txtNoAccount.Text = "111.500.000" Or txtNoAccount.Text = "210.100.000" Then
            btnSubJurnal.Enabled = True
        Else
            btnSubJurnal.Enabled = False
            txtKdSubJurnal.Text = ""
            txtNmSubJurnal.Text = ""
        End If

        Dim strSQL As String

        strSQL = "select top 1 Kd_Acc from Master_COA with(nolock) " & vbCrLf _
                & "where Kd_Acc =  @param1 and Type_Saldo = 'OUTLET'"

        ' SQL_ExistData is given the account code to check whether the account has an 'OUTLET'
        ' balance type. If it does, the outlet must be picked by hand, starting from the blank row
        ' 0.
        If SQL_ExistData(gObjDbConnection, strSQL, txtNoAccount.Text, "", "") Then
            cboOutlet.Enabled = True
            cboOutlet.SelectedIndex = 0
        Else
            cboOutlet.Enabled = False
            ' For other accounts the outlet is locked to the list's third row, so the outlet list
            ' needs at least three rows here.
            cboOutlet.SelectedIndex = 2 ' Except Outlet Except Purchase
        End If

    End Sub

    ''' <summary>
    ''' Clears typed account text that matches no item, so a name cannot stay in the box without a
    ''' list entry behind it.
    ''' </summary>
    Private Sub cboNamaAccount_Leave(sender As Object, e As EventArgs) Handles cboNamaAccount.Leave
        Try
            Dim cbo As ComboBox = CType(sender, ComboBox)
            Dim x As Integer = cbo.FindString(cbo.Text, 1)
            If x = -1 Then cboNamaAccount.Text = ""
        Catch ex As Exception
            cboNamaAccount.Text = ""
            MessageBox.Show("Data Tidak Ada", "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Offers the same account set as LoadAccount through a SearchBox. It is not opened while
    ''' another SearchBox is already open, and the picked code and name fill the account fields.
    ''' </summary>
    Private Sub btnAcc_Click(sender As Object, e As EventArgs) Handles btnAcc.Click

        Dim strSQL As String

        Try
            Me.Cursor = Cursors.WaitCursor

            strSQL = "select top 50000 Kd_Acc as 'No', Nama_Acc as 'Name', '' as 'Desc'from vwCOADetail " & vbCrLf _
                     & "where Type_Acc = 'D' and Kd_Acc not like '111.400.%'"

            If Application.OpenForms.OfType(Of SearchBox).Any Then
                Exit Try
            End If

            Dim frmSearch As New SearchBox
            With frmSearch
                .Text = "Search Account"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With

            If frmSearch.bolPick Then
                txtNoAccount.Text = frmSearch.strValue1
                cboNamaAccount.Text = frmSearch.strValue2
            End If
            frmSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub btnPayment_Click(sender As Object, e As EventArgs) Handles btnPayment.Click

        Dim strSQL As String

        Try
            Me.Cursor = Cursors.WaitCursor

            strSQL = "Select distinct convert(varchar(4),No_Payment) as 'No',Nama_Payment as 'Name','' as 'Desc' from Daftar_Payment with(nolock) order by Nama_Payment"

            If Application.OpenForms.OfType(Of SearchBox).Any Then
                Exit Try
            End If

            Dim frmSearch As New SearchBox
            With frmSearch
                .Text = "Search Payment"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With

            If frmSearch.bolPick Then
                txtPayment.Text = frmSearch.strValue2
            End If
            frmSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnSubJurnal_Click(sender As Object, e As EventArgs) Handles btnSubJurnal.Click

        Dim strSQL As String

        Try
            Me.Cursor = Cursors.WaitCursor

            If txtNoAccount.Text = "111.500.000" Then
                strSQL = "select top 50000 CONVERT(varchar, No_Kas) as 'No', Nama_Kas as 'Name', '' as 'Desc'  from Daftar_NmKas"
            Else
                strSQL = "select distinct Supplier_ID as 'No',Supplier_Name as 'Name', '' as 'Desc' from master_supplier"
            End If

            If Application.OpenForms.OfType(Of SearchBox).Any Then
                Exit Try
            End If

            Dim frmSearch As New SearchBox
            With frmSearch
                .Text = "Search Sub Jurnal"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)
                .ShowDialog()
            End With

            If frmSearch.bolPick Then
                txtKdSubJurnal.Text = frmSearch.strValue1
                txtNmSubJurnal.Text = frmSearch.strValue2
            End If
            frmSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the current journal's lines with the same procedure as the grid. The report also
    ''' receives the formatted totals from txtDebet and txtKredit and is opened as an MDI child of
    ''' this form's parent.
    ''' </summary>
    Private Sub PrintJurnalUmum()
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim strKet As String = "Jurnal VOC"

        Try
            Me.Cursor = Cursors.WaitCursor

            With cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spListJurnalDetail"
                With .Parameters
                    .Clear()
                    .Add("@Kd_Jurnal", SqlDbType.VarChar, 50).Value = txtNoJurnal.Text
                End With
            End With

            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)

            Dim f As New frmPrint
            With f
                .MdiParent = Me.ParentForm
                .Text &= " - Report " & strKet
                .Label1.Text = "Report " & strKet
                .SetReportGL(dt, txtNoJurnal.Text, txtKetJurnal.Text, txtDebet.Text, txtKredit.Text, dtTglJurnal.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
                .Show()
            End With

        Catch ex As Exception

            ' ex.ToString includes the stack trace, not only the message.
            MessageBox.Show(ex.ToString, "Error " & strKet, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds the second printout from spRptGLBukti for the same journal number, passing the
    ''' payment name instead of the totals.
    ''' </summary>
    Private Sub PrintBukti()
        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim strKet As String = "Bank Out"

        Try
            Me.Cursor = Cursors.WaitCursor

            With cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spRptGLBukti"
                With .Parameters
                    .Clear()
                    .Add("@Kd_Jurnal", SqlDbType.VarChar, 50).Value = txtNoJurnal.Text
                End With
            End With

            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)

            Dim f As New frmPrint
            With f
                .MdiParent = Me.ParentForm
                .Text &= " - Report " & strKet
                .Label1.Text = "Report " & strKet
                .SetReportGLBukti(dt, txtNoJurnal.Text, txtKetJurnal.Text, txtPayment.Text, dtTglJurnal.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
                .Show()
            End With

        Catch ex As Exception

            MessageBox.Show(ex.ToString, "Error " & strKet, MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        PrintJurnalUmum()
    End Sub

    Private Sub btnPrintBukti_Click(sender As Object, e As EventArgs) Handles btnPrintBukti.Click
        PrintBukti()
    End Sub
End Class
