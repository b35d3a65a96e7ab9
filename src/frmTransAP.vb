' Records payments against supplier invoices. A header grid lists payment documents within a date
' range. A child grid holds the invoices attached to the selected document, and a payment panel
' holds the account, outlet and amount. Selecting a header row fills the panels and reloads that
' document's invoices by the code in txtNoAP, while picking invoices through SearchBox dialogs
' appends rows to the bound child table. Saving checks the panels, obtains a new code when txtNoAP
' reads "NEW ID", then writes header, detail and journal rows in one transaction on the shared
' global connection. The mode helpers switch which controls are editable, and strTypeEksekusi
' carries the current mode into the save.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Globalization

Public Class frmTransAP

    ''' <summary>
    ''' The mode helpers set strTypeEksekusi, and btnSaveAP_Click replaces it with "BARU" or "UBAH"
    ''' before SaveData sends it to the header procedure. SaveData sets strAplikasi to the form name
    ''' and passes it to both the header and journal procedures.
    ''' </summary>
    Private strTypeEksekusi, strAplikasi As String
    ''' <summary>
    ''' Set to True when an invoice row is added by hand, and reset to False on every reload of the
    ''' child grid in LoadGridItem.
    ''' </summary>
    Private bolChangeDetail As Boolean = False

    Private decPembagi As Decimal = 0
    Private strQty3Order As String = "", strQty3Receive As String = ""
    Private decQtyAvailable As Decimal = 0
    Private decSisa As Decimal = 0

    ''' <summary>
    ''' One form-level command reused for every journal call in SaveData. Its connection,
    ''' transaction and parameters are reassigned on each loop pass, so nothing from a previous row
    ''' carries over.
    ''' </summary>
    Dim cmdJurnal As New SqlClient.SqlCommand

    ''' <summary>
    ''' The order of steps matters here. Validation is attached first. Then the New click resets the
    ''' panels, so txtNoAP reads "NEW ID" before the grids load. The date range is set next, because
    ''' LoadGrid reads it.
    ''' </summary>
    Private Sub frmTransAP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AssignValidation(txtNilaiBayar, ValidationType.Only_Decimal)
        AssignValidation(txtTagihan, ValidationType.Only_Decimal)
        AssignValidation(txtDP, ValidationType.Only_Decimal)
        AssignValidation(txtSisaBayar, ValidationType.Only_Decimal)

        AssignValidation(txtTotalTagihan, ValidationType.Only_Decimal)
        AssignValidation(txtTotalPayment, ValidationType.Only_Decimal)
        AssignValidation(txtNilaiBayar, ValidationType.Only_Decimal)

        'Call button New
        btnNewINV.PerformClick()

        ' Setting dtFrom fires dtFrom_ValueChanged, which copies it into dtTo. dtTo must therefore
        ' be set afterwards, giving an opening range of one month ago through today.
        dtFrom.Value = DateAdd("m", -1, Date.Now)
        dtTo.Value = Date.Now

        lblMode.Text = "Mode : SHOW ALL"
        LoadGrid()
        ' LoadGridItem reads txtNoAP, which the reset above left as "NEW ID". The child grid
        ' therefore shows whatever the item procedure returns for that code.
        LoadGridItem()

        ' This is a shared property of Control, so it turns off the cross-thread access check for
        ' every control in the application, not only this form.
        CheckForIllegalCrossThreadCalls = False

        'Call Checking Akses User
        Select Case GetAksesUser(gStrLoginID, "frmTransAP")
            ' GetAksesUser returns the access level for this login and form. Each case sets only
            ' the visibility of the New, Edit and Save buttons, and any other value leaves them as
            ' designed. CUSTOM shows the same buttons as FULL here, but btnSaveAP_Click also lets
            ' it skip the seven-day payment rule.
            Case "READ"
                btnNewINV.Visible = False
                btnEditINV.Visible = False
                btnSaveAP.Visible = False
            Case "NEW"
                btnNewINV.Visible = True
                btnEditINV.Visible = False
                btnSaveAP.Visible = True
            Case "EDIT"
                btnNewINV.Visible = False
                btnEditINV.Visible = True
                btnSaveAP.Visible = True
            Case "FULL"
                btnNewINV.Visible = True
                btnEditINV.Visible = True
                btnSaveAP.Visible = True
            Case "CUSTOM"
                btnNewINV.Visible = True
                btnEditINV.Visible = True
                btnSaveAP.Visible = True

        End Select

    End Sub


#Region "Function and Sub"

    ''' <summary>
    ''' Sums column 7 of every child row, the remaining balance that btnAdd_Click fills from
    ''' txtSisaBayar, into txtTotalTagihan. For example, rows of 100 and 250 give 350. The
    ''' TextChanged handler then reformats the total as currency.
    ''' </summary>
    Private Sub HitungTotalINV()
        Dim decTotal As Decimal = 0
        For i As Integer = 0 To DGVGridChild.Rows.Count - 1
            decTotal += CDec(DGVGridChild.Item(7, i).Value)
        Next
        txtTotalTagihan.Text = decTotal.ToString()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a single-quoted SQL literal. For
    ''' example, AB'C becomes AB''C.
    ''' </summary>
    Private Function QuoteSql(ByVal strValue As String) As String
        Return strValue.Replace("'", "''")
    End Function

    'Menggunakan SP
    Private Function GetNewID() As String
        ' Starts empty so that a procedure returning no rows yields "", which btnSaveAP_Click
        ' treats as failure. If several rows come back, the first column of the last row wins.
        GetNewID = ""
        Dim strConn As String = gObjDbConString
        Using cnn As New SqlClient.SqlConnection(strConn)
            ' The header date goes in as yyyy-MM-dd with the invariant culture, so the text is the
            ' same whatever the user's regional settings, and the new code can depend on that
            ' date.
            Using cmd As New SqlClient.SqlCommand("exec spGetNewID_AP '" & dtTglAP.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'", cnn)
                cnn.Open()
                Dim rdr As SqlDataReader = cmd.ExecuteReader
                While rdr.Read
                    GetNewID = rdr(0).ToString
                End While
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns True when the invoice number in txtNoINV already sits in column 2 of any child row,
    ''' and btnAdd_Click then refuses the add. Any exception also returns True, so a failed
    ''' comparison blocks the add instead of letting a possible duplicate through.
    ''' </summary>
    Private Function CekBarang() As Boolean
        Try
            For i As Integer = 0 To DGVGridChild.Rows.Count - 1
                If txtNoINV.Text = DGVGridChild.Item(2, i).Value Then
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
    ''' Resets the header to the new-document state. The "NEW ID" text is the marker btnSaveAP_Click
    ''' checks to decide whether to request a fresh code.
    ''' </summary>
    Private Sub ClearHeader()

        txtNoAP.Text = "NEW ID"
        dtTglAP.Value = Date.Now
        txtSupplierID.Text = ""
        txtSupplierName.Text = ""
        txtKeterangan.Text = ""

        chkBayar.Checked = False 'Hilangkan penandaaan jika transaksi sudah dibayarkan
        ' Called directly because CheckStateChanged fires only when the state actually changes. If
        ' the box was already unchecked, the payment panel would otherwise not be cleared and
        ' locked.
        CekTandaBayar()

        ' Assigning 0 stores "0", which the TextChanged handlers then turn into currency text.
        txtTotalTagihan.Text = 0
        txtTotalPayment.Text = 0

        lblStatusPO.Text = "New Item"
        lblStatusPO.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Clearing txtNilaiBayar also copies into txtTotalPayment through its TextChanged handler, so
    ''' both payment figures go back to zero together.
    ''' </summary>
    Private Sub ClearBayar()
        txtNoAP.Text = "NEW ID"
        dtTglBayar.Value = Date.Now
        txtNoMIB.Text = ""
        txtNoACC.Text = ""
        txtNmACC.Text = ""
        txtOutletID.Text = ""
        txtOutletName.Text = ""
        txtNilaiBayar.Text = 0
    End Sub

    ''' <summary>
    ''' Clears only the invoice entry fields. Rows already in the child grid stay as they are.
    ''' </summary>
    Private Sub ClearDetail()
        txtNoINV.Text = ""
        dtINV.Value = Date.Now
        dtTempo.Value = Date.Now
        txtDP.Text = 0
        txtTagihan.Text = 0
        txtSisaBayar.Text = 0
    End Sub

    Private Sub DisableHeader()
        txtNoAP.ReadOnly = True
        dtTglAP.Enabled = False
        txtKeterangan.ReadOnly = True
        btnSupplier.Enabled = False
    End Sub

    Private Sub DisableBayar()
        dtTglBayar.Enabled = False
        txtNoMIB.ReadOnly = True
        btnACC.Enabled = False
        btnOutlet.Enabled = False
        btnCopyTagihan.Enabled = False
        txtNilaiBayar.ReadOnly = True
    End Sub



    Private Sub DisableDetail()
        btnINV.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Leaves txtNoAP and dtTglAP as DisableHeader set them. It also enables chkBayar, which
    ''' DisableHeader does not touch.
    ''' </summary>
    Private Sub EnableHeader()
        txtKeterangan.ReadOnly = False
        chkBayar.Enabled = True

        btnSupplier.Enabled = True
    End Sub

    Private Sub EnableBayar()
        dtTglBayar.Enabled = True
        txtNoMIB.ReadOnly = False
        btnACC.Enabled = True
        ' The outlet picker stays off here. Only txtNoACC_TextChanged or btnACC_Click turn it on,
        ' when the account code matches, so after this call it stays off until the account text
        ' changes.
        btnOutlet.Enabled = False
        btnCopyTagihan.Enabled = True
        txtNilaiBayar.ReadOnly = False
    End Sub

    Private Sub EnableDetail()
        btnINV.Enabled = True
    End Sub

    ''' <summary>
    ''' Read-only view used after a header row is selected or a save completes. Everything is locked
    ''' except New, and the invoice entry fields are cleared.
    ''' </summary>
    Private Sub ShowHeader()
        strTypeEksekusi = "SHOW HEADER"
        lblMode.Text = "Mode : SHOW"
        DisableHeader()
        DisableBayar()
        ClearDetail()
        DisableDetail()
        btnNewINV.Enabled = True
        btnEditINV.Enabled = False
        btnSaveAP.Enabled = False
    End Sub

    Private Sub ShowDetail()
        strTypeEksekusi = "SHOW DETAIL"
        lblMode.Text = "Mode : SHOW"
        EnableDetail()
        btnAdd.Enabled = True
        btnDelete.Enabled = True
        btnSaveAP.Enabled = True
    End Sub

    ''' <summary>
    ''' The "UPDATE" value set here does not reach the database. btnSaveAP_Click replaces it with
    ''' "UBAH" because txtNoAP then holds an existing code. Supplier and AP date stay locked, and
    ''' Delete stays off until a child row is clicked.
    ''' </summary>
    Private Sub EditAll()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT"

        txtKeterangan.ReadOnly = False

        EnableBayar()
        EnableDetail()

        btnAdd.Enabled = True
        btnDelete.Enabled = False
        btnSaveAP.Enabled = True
        btnNew.Enabled = True
        btnEditINV.Enabled = False
    End Sub

    ''' <summary>
    ''' Prepares the entry fields for the next invoice. It runs after each add and from
    ''' btnNew_Click.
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
    ''' Full reset for a new document. Invoice picking stays off until btnNew runs NewDetail, and
    ''' Print is disabled because nothing has been saved yet.
    ''' </summary>
    Private Sub NewINV()
        strTypeEksekusi = "NEW"
        lblMode.Text = "Mode : NEW"

        ClearHeader()
        EnableHeader()


        ClearBayar()
        EnableBayar()

        ClearDetail()
        DisableDetail()

        btnPrint.Enabled = False

        btnAdd.Enabled = False
        btnDelete.Enabled = False
        btnSaveAP.Enabled = True
        btnNew.Enabled = True
        btnEditINV.Enabled = False

    End Sub

    ''' <summary>
    ''' Errors are shown in a message box and not thrown, so callers carry on with whatever the grid
    ''' held before.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strFilter As String = ""
        Try

            ' The closing parenthesis sits inside the second format string. Because it is not a
            ' format character, it is copied into the caption literally.
            GroupBox2.Text = Me.Text & " (Data dari " & dtFrom.Value.ToString("dd MMM yyyy") & "  s/d  " & dtTo.Value.ToString("dd MMM yyyy)")

            DGVGrid.DataSource = GetListGrid()

            If txtSearch.TextLength > 0 Then
                ' The filter expression is built from each column's header text, and {0} is used
                ' five times for the same search text. QuoteSql keeps a typed quote inside each
                ' LIKE literal. txtSearch_KeyPress has already uppercased the text.
                strFilter = String.Format(DGVGrid.Columns.Item("No.AP").HeaderText & " Like '%{0}%' " &
                                          vbCrLf & " Or " & DGVGrid.Columns.Item("Kd_Sup").HeaderText & " Like '%{0}%' " &
                                          vbCrLf & " Or " & DGVGrid.Columns.Item("Supplier").HeaderText & " Like '%{0}%' " &
                                          vbCrLf & " Or " & DGVGrid.Columns.Item("Account").HeaderText & " Like '%{0}%' " &
                                          vbCrLf & " Or " & DGVGrid.Columns.Item("Kode_Bayar").HeaderText & " Like '%{0}%' ", QuoteSql(txtSearch.Text))
                ' The grid is bound to whatever GetGridFilter returns for this expression, which
                ' replaces the unfiltered table loaded just above.
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "No.AP")
            End If

            ' Hidden columns stay in the grid, so the positional indexes read in ClickGridHeader
            ' still count them.
            DGVGrid.Columns.Item("Jml_Bayar").Visible = False

            DGVGrid.Columns.Item("OutletID").Visible = False
            DGVGrid.Columns.Item("OutletName").Visible = False


            GroupBox1.ForeColor = Color.White
            GroupBox2.ForeColor = Color.White

            SetupGrid(DGVGrid, "H")
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the invoice rows for the code in txtNoAP. Any rows added by hand but not saved are
    ''' replaced in the process.
    ''' </summary>
    Private Sub LoadGridItem()
        Try
            DGVGridChild.DataSource = GetListGridItem()

            DGVGridChild.Columns.Item("Kode_AP").Visible = False

            DGVGridChild.Columns.Item("Total_DP").Visible = False
            DGVGridChild.Columns.Item("Lunas").Visible = False

            ' Sorting by No keeps the displayed order in line with the sequence numbers.
            DGVGridChild.Sort(DGVGridChild.Columns("No"), System.ComponentModel.ListSortDirection.Ascending)

            SetupGrid(DGVGridChild, "D")


            bolChangeDetail = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The lower bound compares Tgl_Bayar with a date-only string, so it starts at midnight of
    ''' dtFrom. The upper bound compares the first ten characters of the style-120 text. A payment
    ''' at 15:30 on the dtTo day gives that day's yyyy-mm-dd text, which equals the bound, so the
    ''' whole last day is included.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        GetListGrid = New DataTable
        Dim strConn As String = gObjDbConString
        Dim strSQL As String = "select * from vwTransaksiAP " & vbCrLf &
            "where Tgl_Bayar >= '" & dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "' " & vbCrLf &
            "And LEFT(CONVERT(VARCHAR, Tgl_Bayar, 120),10) <= '" & dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "' "
        Using cnn As New SqlClient.SqlConnection(strConn)
            Using cmd As New SqlClient.SqlCommand(strSQL, cnn)
                cnn.Open()
                Dim rdr As SqlDataReader = cmd.ExecuteReader
                GetListGrid.Load(rdr)
            End Using
        End Using
    End Function


    Private Function GetListGridItem() As DataTable
        GetListGridItem = New DataTable
        Dim strConn As String = gObjDbConString

        Dim strKode As String = txtNoAP.Text

        Using cnn As New SqlClient.SqlConnection(strConn)
            Using cmd As New SqlClient.SqlCommand("exec spListItemAP @Kode_AP", cnn)
                ' The code is sent as a typed parameter. In new mode it is the literal "NEW ID".
                cmd.Parameters.Add("@Kode_AP", SqlDbType.VarChar, 25).Value = strKode
                cnn.Open()
                Dim rdr As SqlDataReader = cmd.ExecuteReader
                GetListGridItem.Load(rdr)
            End Using
        End Using
    End Function


#End Region


#Region "Transaksi"


#Region "Click"

    ''' <summary>
    ''' Both the click and the key-up handlers route to ClickGridHeader, so moving through rows with
    ''' the keyboard also loads the panels.
    ''' </summary>
    Private Sub DGVGrid_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Reads the selected header row by column position, so reordering the view's columns shifts
    ''' every field. Only columns 3 and 8 are prefixed with "" &amp; to turn a DBNull into empty
    ''' text. A DBNull in the other columns read here raises an error, which the catch shows.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor

            Dim intCurrentRow As Integer = DGVGrid.CurrentRow.Index

            txtNoAP.Text = DGVGrid(0, intCurrentRow).Value

            dtTglAP.Value = DGVGrid(10, intCurrentRow).Value
            txtSupplierID.Text = DGVGrid(1, intCurrentRow).Value
            txtSupplierName.Text = DGVGrid(2, intCurrentRow).Value
            txtKeterangan.Text = DGVGrid(11, intCurrentRow).Value

            dtTglBayar.Value = DGVGrid(4, intCurrentRow).Value
            txtNoMIB.Text = "" & DGVGrid(3, intCurrentRow).Value
            txtNoACC.Text = DGVGrid(5, intCurrentRow).Value
            txtNmACC.Text = DGVGrid(6, intCurrentRow).Value
            txtNilaiBayar.Text = DGVGrid(7, intCurrentRow).Value
            ' Shows the amount as currency text. Its TextChanged handler has already mirrored the
            ' raw value into txtTotalPayment, which formats it too.
            txtNilaiBayar.Text = FormatCurrency(txtNilaiBayar.Text)

            txtOutletID.Text = DGVGrid(12, intCurrentRow).Value
            txtOutletName.Text = DGVGrid(13, intCurrentRow).Value

            ShowHeader()
            btnNew.Enabled = False

            DisableDetail()

            ' Must run after txtNoAP is set, because LoadGridItem reads the code from that box.
            LoadGridItem()
            HitungTotalINV()

            'Tampilkan status AP-nya
            lblStatusPO.Text = "" & DGVGrid(8, intCurrentRow).Value
            ' Column 8 holds the status. "Y" locks the document as FINISH, "N" marks it ACTIVE and
            ' enables Edit, and any other value is shown as it is with the colours unchanged.
            Select Case lblStatusPO.Text
                Case "Y"
                    lblStatusPO.ForeColor = Color.Green
                    lblStatusPO.Text = "FINISH"
                    btnAdd.Enabled = False

                    btnNew.Enabled = False
                    chkBayar.Enabled = False 'Tidak boleh di-edit 
                    ' Checking the box fires CekTandaBayar, which enables the payment panel. The
                    ' DisableBayar call after the Select locks it again.
                    chkBayar.Checked = True

                Case "N"
                    lblStatusPO.ForeColor = Color.Blue
                    lblStatusPO.Text = "ACTIVE"
                    btnEditINV.Enabled = True
                    btnAdd.Enabled = False

                    ' If this changes the check state, CekTandaBayar runs and, for unchecked,
                    ' clears the payment fields filled above.
                    chkBayar.Enabled = False
                    chkBayar.Checked = False


                Case Else

            End Select

            DisableBayar()
            btnPrint.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Copies the clicked invoice into the entry fields by column position. The date columns are
    ''' skipped when DBNull. Delete is offered only while Add is enabled, so a locked document
    ''' cannot lose rows.
    ''' </summary>
    Private Sub DGVGridChild_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGridChild.CellClick
        Try
            Cursor = Cursors.WaitCursor

            Dim intCurrentRow As Integer = DGVGridChild.CurrentRow.Index

            'Bawa data ke Detail
            txtNoINV.Text = DGVGridChild(2, intCurrentRow).Value
            txtDP.Text = DGVGridChild(5, intCurrentRow).Value
            txtTagihan.Text = DGVGridChild(6, intCurrentRow).Value
            txtSisaBayar.Text = DGVGridChild(7, intCurrentRow).Value

            If Not IsDBNull(DGVGridChild(3, intCurrentRow).Value) Then dtINV.Value = DGVGridChild(3, intCurrentRow).Value
            If Not IsDBNull(DGVGridChild(4, intCurrentRow).Value) Then dtTempo.Value = DGVGridChild(4, intCurrentRow).Value

            If btnAdd.Enabled Then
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
    ''' Keeps the total in step when a row is removed with the grid's own delete key.
    ''' </summary>
    Private Sub DGVGridChild_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGVGridChild.UserDeletedRow
        HitungTotalINV()
    End Sub

    ''' <summary>
    ''' Only this one account code lets the user pick an outlet. The handler also fires when
    ''' ClickGridHeader or CekTandaBayar set or clear the account.
    ''' </summary>
    Private Sub txtNoACC_TextChanged(sender As Object, e As EventArgs) Handles txtNoACC.TextChanged

        If txtNoACC.Text = "111.200.000" Then
            btnOutlet.Enabled = True
            lblOutlet.BackColor = Color.PaleTurquoise
        Else
            btnOutlet.Enabled = False
            lblOutlet.BackColor = Color.Red
        End If

    End Sub

    Private Sub btnOutlet_Click(sender As Object, e As EventArgs) Handles btnOutlet.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim strSQL As String = "select top 50000 Kd_Outlet as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from Master_Outlet " &
                                   vbCrLf & " where ActiveYN = 'Y' order by Kd_Outlet"

            ' Only one SearchBox may be open at a time. Exit Sub inside Try still runs Finally, so
            ' the cursor is reset.
            If Application.OpenForms.OfType(Of SearchBox).Any() Then
                Exit Sub
            End If

            Dim frmSearch As New SearchBox
            With frmSearch
                .Text = "Search Outlet"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)

                .ShowDialog()
            End With
            ' The outlet fields change only when the dialog reports a pick. Cancelling leaves the
            ' previous outlet in place.
            If frmSearch.bolPick Then
                txtOutletID.Text = frmSearch.strValue1
                txtOutletName.Text = frmSearch.strValue2
            End If
            frmSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub txtNilaiBayar_Click(sender As Object, e As EventArgs) Handles txtNilaiBayar.Click
        txtNilaiBayar.SelectAll()
    End Sub

    ''' <summary>
    ''' Moving the start date snaps the end date onto it, so the user must set dtTo after dtFrom.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        dtTo.Value = dtFrom.Value
    End Sub

    ''' <summary>
    ''' NewINV enables the payment panel, but the last CekTandaBayar sees chkBayar unchecked by
    ''' ClearHeader. It clears and locks the panel again, so payment entry waits until the box is
    ''' ticked.
    ''' </summary>
    Private Sub btnNewINV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewINV.Click
        NewINV()
        LoadGridItem()

        CekTandaBayar()
    End Sub

    ''' <summary>
    ''' EditAll enables the payment panel. For ACTIVE documents, ticking chkBayar fires
    ''' CekTandaBayar, which keeps the panel enabled for entry. Edit is only enabled for the "N"
    ''' status, so the FINISH branch is reached only if the label changed some other way.
    ''' </summary>
    Private Sub btnEditINV_Click(sender As Object, e As EventArgs) Handles btnEditINV.Click

        EditAll()

        'Untuk detail pembayaran
        Select Case lblStatusPO.Text
            Case "FINISH"
                chkBayar.Enabled = False
                chkBayar.Checked = True
            Case "ACTIVE"
                chkBayar.Enabled = True
                chkBayar.Checked = True
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Checks that an invoice is picked and is not already listed. It then appends a row to the
    ''' bound table with values in the child grid's column order: code, number, invoice, dates, down
    ''' payment, invoice amount, remaining, and Lunas set to "N".
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try


            If txtNoINV.Text = "" Then
                MessageBox.Show("Invoice belum dipilih!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If CekBarang() Then
                MessageBox.Show("Item ini sudah ada pada list!", "Failed Add Item", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The number is the row count plus one, so two rows give 3. After deletions the
            ' numbers can repeat, but SaveData renumbers rows 1..n anyway.
            Dim intNo As Integer = DGVGridChild.Rows.Count + 1
            Dim strNoINV As String = txtNoINV.Text
            Dim dtINVDate As DateTime = dtINV.Value
            Dim dtINVTempo As DateTime = dtTempo.Value
            Dim decDP As Decimal = txtDP.Text
            Dim decInvoice As Decimal = txtTagihan.Text
            Dim decSisa As Decimal = txtSisaBayar.Text

            Dim strRow() As String = {txtNoAP.Text, intNo, strNoINV, dtINVDate, dtINVTempo, decDP, decInvoice, decSisa, "N"}

            DGVGridChild.DataSource.Rows.Add(strRow)

            ' Moves to the new last row so its style can be set. The yellow highlight is lost when
            ' the grid reloads.
            DGVGridChild.CurrentCell = DGVGridChild.Rows(DGVGridChild.Rows.Count - 1).Cells(3)

            DGVGridChild.CurrentRow.DefaultCellStyle.BackColor = Color.Yellow
            '-----------------------------------------------------------------------------------------------

            bolChangeDetail = True
            NewDetail()
            HitungTotalINV()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewDetail()
    End Sub

    ''' <summary>
    ''' Deletes the bound row through its DataRowView and recomputes the total. The database changes
    ''' only when SaveData writes the rows that remain.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DGVGridChild.CurrentRow.DataBoundItem.Delete()
        HitungTotalINV()
        btnDelete.Enabled = False
    End Sub


    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If DGVGrid.RowCount > 0 Then
            Try
                ' FileName is cleared first, so cancelling the dialog leaves it empty and the Exit
                ' Try below stops the export.
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                End With

                Dim strResult As String = SaveFileDialog1.FileName

                If strResult = "" Then
                    Exit Try
                End If

                Cursor = Cursors.WaitCursor

                ' The grid's current data source is exported, so an active search filter limits
                ' what gets written.
                If ExportToExcell(strResult, DGVGrid.DataSource) Then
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
    ''' Runs the supplier and item checks first, then the payment checks if chkBayar is ticked, then
    ''' settles the document code. After confirmation it saves, reloads, and reselects the saved
    ''' document.
    ''' </summary>
    Private Sub btnSaveAP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAP.Click

        If txtSupplierID.Text = "" Then
            MessageBox.Show("Supplier belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnSupplier.Focus()
            Exit Sub
        End If

        If DGVGridChild.Rows.Count <= 0 Then
            MessageBox.Show("Item Invoice belum ditambahkan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim strMsg As String
        Dim strKodeByr As String

        If chkBayar.Checked Then

            strMsg = "Data dengan Informasi Pembayaran tidak akan bisa diedit kembali...!"

            'Pengecekan khusus saat update data
            Select Case GetAksesUser(gStrLoginID, "frmTransAP")
                ' CUSTOM access skips the date limit. Every other level must pay within seven days
                ' of the AP date.
                Case "CUSTOM"
                Case Else
                    ' Only calendar days count. An AP paid eight days later gives 8 and is
                    ' refused, seven days later passes, and a payment dated before the AP gives a
                    ' negative number and also passes.
                    Dim intDays As Integer = (dtTglBayar.Value.Date - dtTglAP.Value.Date).Days
                    If intDays > 7 Then
                        MessageBox.Show("Tgl Pembayaran hanya boleh maksimal 7 hari setelah pembuatan AP!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dtTglBayar.Focus()
                        Exit Sub
                    End If
            End Select

            ' An outlet is required only for the account code that enables the outlet picker.
            If txtNoACC.Text = "111.200.000" And txtOutletID.Text = "" Then
                MessageBox.Show("Outlet belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If txtNoMIB.Text = "" Then
                MessageBox.Show("Kode Bayar belum diisi!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNoMIB.Focus()
                Exit Sub
            End If

            If txtNoACC.Text = "" Then
                MessageBox.Show("Account belum dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                btnACC.Focus()
                Exit Sub
            End If

            If CDec(txtNilaiBayar.Text) <= 0 Then
                MessageBox.Show("Jumlah bayar harus lebih dari 0!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNilaiBayar.Focus()
                Exit Sub
            End If

            ' A single invoice may be paid in part, up to its total. Several invoices must be paid
            ' exactly in full. This matches SaveData, which gives a lone row the whole payment and
            ' each of several rows its own remaining amount. For example, 600 and 400 must be paid
            ' with exactly 1,000.
            If DGVGridChild.Rows.Count = 1 Then
                If CDec(txtTotalPayment.Text) > CDec(txtTotalTagihan.Text) Then
                    MessageBox.Show("Total payment tidak boleh lebih dari total tagihan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    btnSupplier.Focus()
                    Exit Sub
                End If
            Else
                If CDec(txtTotalPayment.Text) <> CDec(txtTotalTagihan.Text) Then
                    MessageBox.Show("Total payment harus sama dengan total tagihan!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    btnSupplier.Focus()
                    Exit Sub
                End If
            End If

            'Cek outstanding item, jika status lunas = Y artinya masih nyangkut di AP yang lain
            For i As Integer = 0 To DGVGridChild.Rows.Count - 1
                ' Column 8 is the Lunas flag. Rows added on this form carry "N", so a "Y" can only
                ' come from loaded data.
                If DGVGridChild.Rows(i).Cells(8).Value = "Y" Then
                    MessageBox.Show(DGVGridChild.Rows(i).Cells(2).Value.ToString & " : " & "Invoice ini sudah lunas pada AP lain," & vbCrLf &
                                    "hapus terlebih dahulu!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next

        Else
            strMsg = "Data tanpa Informasi Pembayaran," & vbCrLf &
                        " tidak dibuatkan informasi Jurnal dan belum update invoice..."
        End If

        ' "NEW ID" marks an unsaved document. The code is requested before the confirmation, so
        ' answering No still calls the ID procedure.
        If txtNoAP.Text = "NEW ID" Then
            strTypeEksekusi = "BARU"
            'Dapatkan ID jika New ID
            strKodeByr = GetNewID()
            If strKodeByr = "" Then
                MessageBox.Show("Gagal mendapatkan ID, Silahkan coba kembali!", "Failed GetNewID", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Else 'Jika bukan NEW ID berarti proses rubah
            strTypeEksekusi = "UBAH" 'Artinya ini proses EDIT
            strKodeByr = txtNoAP.Text
        End If

        Try

            If MessageBox.Show("Yakin Pembayaran AP akan disimpan...?" & vbCrLf &
                                "" & strMsg,
                                "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Cursor = Cursors.WaitCursor

                ' Keeps the current position as a fallback when the saved code is not in the
                ' reloaded list.
                Dim intCurrent As Integer
                If DGVGrid.Rows.Count = 0 Then
                    intCurrent = 0
                Else
                    intCurrent = DGVGrid.CurrentRow.Index
                End If

                ' SaveData rolls back and rethrows on failure, which sends control to the catches
                ' below and skips the success message and reload.
                SaveData(strKodeByr)

                MessageBox.Show("Dokumen Pembayaran AP Berhasil Disimpan",
                                "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                LoadGrid()
                LoadGridItem()
                ShowHeader()


                Dim intLast As Integer
                Dim dt As DataTable = DirectCast(DGVGrid.DataSource, DataTable)
                intLast = dt.Rows.Count - 1
                If intLast = -1 Then Exit Try

                ' Maps each No.AP to its row index so the saved document can be reselected. A code
                ' shown twice in the list would make Add raise an error.
                Dim myHash As New Hashtable(intLast)

                For intX = 0 To intLast
                    myHash.Add(dt.Rows(intX)("No.AP"), intX)
                Next

                If myHash.ContainsKey(strKodeByr) Then
                    intCurrent = myHash(strKodeByr)
                End If

                DGVGrid.CurrentCell = DGVGrid.Rows(intCurrent).Cells(0)
                DGVGrid.Rows(intCurrent).Selected = True

                ' Reloads the panels and the status from the newly selected row.
                ClickGridHeader()
            End If

        Catch exSql As SqlException
            MessageBox.Show(exSql.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region "SAVE"

    ''' <summary>
    ''' Writes the header, then a detail row and a journal row per invoice, all inside one
    ''' transaction on the global connection. It commits only after the last row, so any failure
    ''' leaves nothing written.
    ''' </summary>
    Private Sub SaveData(strKode As String)
        Dim decTotalPAYAP As Decimal = 0, decPembayaran As Decimal
        Dim strDetail As String

        Try
            strAplikasi = "frmTransAP"

            decTotalPAYAP = Convert.ToDecimal(txtTotalPayment.Text)

            ' The detail flag is "N" when the payment reference or account is missing or the
            ' amount is not positive, and "Y" otherwise. It also becomes @LockYN for every journal
            ' call.
            If txtNoMIB.Text = "" Or txtNoACC.Text = "" Or CDbl(txtNilaiBayar.Text) <= 0 Then
                strDetail = "N"
            Else
                strDetail = "Y"
            End If

            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            ' Every command later in this method is bound to this transaction on gObjDbConnection.
            gObjDbTransaction = gObjDbConnection.BeginTransaction

            Dim decPiutang As Integer
            ' The header procedure takes its arguments by position as quoted literals. The payment
            ' date joins the chosen date with the current clock time. The Using closes the reader
            ' before the detail commands run on the same connection.
            Using dr As SqlDataReader = ExecuteReader_Tran("EXEC spTransAPHeaderIU '" & QuoteSql(strKode) & "','" &
                                                           QuoteSql(txtSupplierID.Text) & "','" &
                                                           QuoteSql(txtNoMIB.Text) & "','" &
                                                           QuoteSql(txtNoACC.Text) & "','" &
                                                           QuoteSql(txtNmACC.Text) & "','" &
                                                           decTotalPAYAP & "','" &
                                                           QuoteSql(txtKeterangan.Text) & "','" &
                                                           dtTglBayar.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & Date.Now.ToString(" HH:mm:ss", CultureInfo.InvariantCulture) & "','" &
                                                           strDetail & "','" &
                                                           gStrLoginID & "','" &
                                                           strTypeEksekusi & "','" &
                                                           strAplikasi & "'")
            End Using

            decPiutang = 0
            ' decPiutang numbers the rows 1..n in grid order, whatever the No column holds.
            For i = 0 To DGVGridChild.Rows.Count - 1

                decPiutang += 1

                ' A lone invoice receives the whole payment. With several, each receives its
                ' remaining amount from column 7, which btnSaveAP_Click has made add up to the
                ' payment.
                If DGVGridChild.Rows.Count = 1 Then 'Hanya 1 item dengan pembayaran tunai
                    decPembayaran = decTotalPAYAP
                Else
                    decPembayaran = Convert.ToDecimal(DGVGridChild.Rows(i).Cells(7).Value)
                End If


                'Detail Invoice
                With gObjDbCommand
                    ' gObjDbCommand is shared across the application, so it is rebound and its
                    ' parameters cleared on each pass.
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction

                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spTransAPDetailIU"

                    With .Parameters
                        .Clear()
                        .Add("@Kode_AP", SqlDbType.VarChar, 25).Value = strKode
                        .Add("@No_Urut", SqlDbType.Int).Value = decPiutang
                        .Add("@Invoice_Num", SqlDbType.VarChar, 25).Value = DGVGridChild.Rows(i).Cells(2).Value.ToString
                        .Add("@Invoice_Datetime", SqlDbType.DateTime).Value = DGVGridChild.Rows(i).Cells(3).Value.ToString
                        .Add("@Tgl_JatuhTempo", SqlDbType.DateTime).Value = DGVGridChild.Rows(i).Cells(4).Value.ToString
                        .Add("@Total_DP", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(i).Cells(5).Value)
                        .Add("@Total_Invoice", SqlDbType.Decimal).Value = Convert.ToDecimal(DGVGridChild.Rows(i).Cells(7).Value)
                        .Add("@Supplier_ID", SqlDbType.VarChar, 4).Value = txtSupplierID.Text
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    End With
                    .ExecuteNonQuery()
                End With

                'Create Jurnal
                With cmdJurnal
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction

                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spTransAPJurnalIU"

                    With .Parameters
                        .Clear()
                        .Add("@LockYN", SqlDbType.VarChar, 1).Value = strDetail

                        .Add("@Kode_AP", SqlDbType.VarChar, 25).Value = strKode
                        .Add("@Supplier_ID", SqlDbType.VarChar, 4).Value = txtSupplierID.Text
                        .Add("@Outlet_ID", SqlDbType.VarChar, 3).Value = txtOutletID.Text
                        .Add("@Invoice_Num", SqlDbType.VarChar, 25).Value = DGVGridChild.Rows(i).Cells(2).Value.ToString
                        .Add("@No_Urut", SqlDbType.Int).Value = decPiutang
                        .Add("@Kd_Acc", SqlDbType.VarChar, 11).Value = txtNoACC.Text
                        .Add("@Nama_Acc", SqlDbType.VarChar, 100).Value = txtNmACC.Text


                        .Add("@Tgl_Bayar", SqlDbType.DateTime).Value = dtTglBayar.Value
                        ' Every journal row receives the document's total payment alongside that
                        ' row's own share in @Bayar.
                        .Add("@TotalPAY", SqlDbType.Decimal).Value = decTotalPAYAP
                        .Add("@Bayar", SqlDbType.Decimal).Value = decPembayaran

                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                        .Add("@Aplikasi", SqlDbType.VarChar, 20).Value = strAplikasi
                    End With
                    .ExecuteNonQuery()
                End With
            Next

            gObjDbTransaction.Commit()

        Catch exSql As SqlException
            ConnectionRollback()
            ' Rolling back before rethrowing leaves no partial header or detail rows.
            ' btnSaveAP_Click then shows the message.
            Throw exSql
        Catch ex As Exception
            ConnectionRollback()
            Throw ex
        Finally
            ' The connection is closed both after a commit and after a rollback.
            gObjDbConnection.Close()
        End Try
    End Sub

#End Region


#End Region

#Region "CheckChange"

    ''' <summary>
    ''' Uppercases typing, and turns Enter into a filter run so the key is not passed on.
    ''' </summary>
    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress

        e.KeyChar = Char.ToUpper(e.KeyChar)
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtNoAP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoAP.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtNoTerima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Enter is swallowed so the remark cannot take a line break, and other keys are uppercased.
    ''' </summary>
    Private Sub txtKeterangan_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtKeterangan.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
        Else
            e.Handled = False
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

#End Region


    Private Sub txtSearch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    ''' <summary>
    ''' Resets the panels to new mode first, so a filtered list never leaves a stale document on
    ''' screen, then reloads both grids.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        btnNewINV_Click(btnNewINV, EventArgs.Empty)

        LoadGrid()
        LoadGridItem()
    End Sub

    ''' <summary>
    ''' Any text placed here, including the value mirrored from txtNilaiBayar, is reformatted as
    ''' currency.
    ''' </summary>
    Private Sub txtTotalPayment_TextChanged(sender As Object, e As EventArgs) Handles txtTotalPayment.TextChanged
        txtTotalPayment.Text = FormatCurrency(txtTotalPayment.Text)
    End Sub
    ''' <summary>
    ''' The total payment follows the payment box keystroke by keystroke, so the two figures
    ''' compared at save time match.
    ''' </summary>
    Private Sub txtNilaiBayar_TextChanged(sender As Object, e As EventArgs) Handles txtNilaiBayar.TextChanged
        txtTotalPayment.Text = txtNilaiBayar.Text
    End Sub
    ''' <summary>
    ''' Formatting waits until the box loses focus, so the caret is not disturbed while typing.
    ''' </summary>
    Private Sub txtNilaiBayar_Leave(sender As Object, e As EventArgs) Handles txtNilaiBayar.Leave
        txtNilaiBayar.Text = FormatCurrency(txtNilaiBayar.Text)
        txtTotalPayment.Text = txtNilaiBayar.Text
    End Sub
    Private Sub txtTotalTagihan_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTagihan.TextChanged
        txtTotalTagihan.Text = FormatCurrency(txtTotalTagihan.Text)
    End Sub
    Private Sub txtTagihan_TextChanged(sender As Object, e As EventArgs) Handles txtTagihan.TextChanged
        txtTagihan.Text = FormatCurrency(txtTagihan.Text)
    End Sub


    Private Sub txtDP_TextChanged(sender As Object, e As EventArgs) Handles txtDP.TextChanged
        txtDP.Text = FormatCurrency(txtDP.Text)
    End Sub
    Private Sub txtSisaBayar_TextChanged(sender As Object, e As EventArgs) Handles txtSisaBayar.TextChanged
        txtSisaBayar.Text = FormatCurrency(txtSisaBayar.Text)
    End Sub


    ''' <summary>
    ''' Supplier lookup through SearchBox. The reload below uses txtNoAP and not the supplier, so
    ''' rows added but not yet saved are discarded when a supplier is picked.
    ''' </summary>
    Private Sub btnSupplier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupplier.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim strSQL As String = "select top 50000 Supplier_ID as 'No', Supplier_Name as 'Name', TermPayment as 'Desc', TermJml as 'Desc2' " &
                                   " from Master_Supplier " & vbCrLf &
                                   " where ActiveYN = 'Y' " &
                                   " order by Supplier_ID "

            If Application.OpenForms.OfType(Of SearchBox).Any() Then
                Exit Sub
            End If

            Dim frmSearch As New SearchBox
            With frmSearch
                .Text = "Search Supplier"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)

                .ShowDialog()
            End With
            If frmSearch.bolPick = True Then
                txtSupplierID.Text = frmSearch.strValue1
                txtSupplierName.Text = frmSearch.strValue2

                LoadGridItem()
            End If
            frmSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Lists the outstanding invoices for the chosen supplier. A picked invoice is refused if any
    ''' AP header with LockYN 'N' already holds it in its details, and the first match is enough.
    ''' </summary>
    Private Sub btnINV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnINV.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim strSQL As String = "exec spInvoiceOutstanding '" & QuoteSql(txtSupplierID.Text) & "'"

            If Application.OpenForms.OfType(Of SearchBox).Any() Then
                Exit Sub
            End If

            Dim frmSearch As New SearchBox
            With frmSearch
                .Text = "Search Invoice"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)

                .ShowDialog()
            End With
            If frmSearch.bolPick Then

                'Tambahan pengecekan jika invoice kekunci di proses AP
                Dim strSQLx As String = "select top 1 b.* from TransAP_Header a with(nolock) " & vbCrLf &
                                        " left join TransAP_Detail b with(nolock)on a.Kode_AP=b.Kode_AP " & vbCrLf &
                                        " where a.LockYN= 'N' and b.Invoice_Num = @param1 "
                If SQL_ExistData(gObjDbConnection, strSQLx, frmSearch.strValue1, "", "") Then
                    MessageBox.Show("Invoice ini sedang dalam proses pembayaran AP!" & vbCrLf &
                                    "Gagal mengambil data...", "Pesan", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    btnINV.Focus()
                    Exit Sub
                End If

                ' Amounts go into text boxes whose TextChanged handlers format them as currency.
                txtNoINV.Text = frmSearch.strValue1
                dtINV.Value = frmSearch.dtValue2
                dtTempo.Value = frmSearch.dtValue3
                txtDP.Text = frmSearch.decValue4
                txtTagihan.Text = frmSearch.decValue5
                txtSisaBayar.Text = frmSearch.decValue6
            End If
            frmSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' After an account is picked, the outlet rule runs. The matching code clears the outlet and
    ''' opens the picker, while any other code fills outlet "001" named "HO" and locks the picker.
    ''' </summary>
    Private Sub btnACC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnACC.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim strSQL As String = "select * from vwAccountAP"

            If Application.OpenForms.OfType(Of SearchBox).Any() Then
                Exit Sub
            End If

            Dim frmSearch As New SearchBox
            With frmSearch
                .Text = "Search Account Pembayaran AP"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(strSQL)

                .ShowDialog()
            End With
            If frmSearch.bolPick = True Then
                txtNoACC.Text = frmSearch.strValue1
                txtNmACC.Text = frmSearch.strValue2

                'Untuk Outlet
                If txtNoACC.Text = "111.200.000" Then
                    btnOutlet.Enabled = True
                    txtOutletID.Text = ""
                    txtOutletName.Text = ""
                    lblOutlet.BackColor = Color.PaleTurquoise
                Else
                    btnOutlet.Enabled = False
                    txtOutletID.Text = "001"
                    txtOutletName.Text = "HO"
                    lblOutlet.BackColor = Color.Red
                End If

            End If
            frmSearch.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Save shows green when enabled and red when disabled, following every change to its Enabled
    ''' state.
    ''' </summary>
    Private Sub btnSaveAP_EnabledChanged(sender As Object, e As EventArgs) Handles btnSaveAP.EnabledChanged
        If btnSaveAP.Enabled Then
            btnSaveAP.BackColor = Color.Green
        Else
            btnSaveAP.BackColor = Color.Red
        End If
    End Sub

    Private Sub btnCopyTagihan_Click(sender As Object, e As EventArgs) Handles btnCopyTagihan.Click
        ' The payment box's TextChanged handler copies this into txtTotalPayment, so the total
        ' payment equals the invoice total.
        txtNilaiBayar.Text = txtTotalTagihan.Text
        txtNilaiBayar.Text = FormatCurrency(txtNilaiBayar.Text)
    End Sub

    Private Sub chkBayar_CheckStateChanged(sender As Object, e As EventArgs) Handles chkBayar.CheckStateChanged
        CekTandaBayar()
    End Sub

    ''' <summary>
    ''' Unticking clears the account, outlet, reference and amount as well as locking them. A save
    ''' afterwards therefore writes the header with the detail flag "N".
    ''' </summary>
    Private Sub CekTandaBayar()
        If chkBayar.Checked Then
            EnableBayar()
        Else
            DisableBayar()

            dtTglBayar.Value = Date.Now
            txtNoMIB.Text = ""
            txtNoACC.Text = ""
            txtNmACC.Text = ""
            txtOutletID.Text = ""
            txtOutletName.Text = ""
            txtNilaiBayar.Text = 0

        End If
    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim frmChild As frmPrint
        Dim strReport As String = "Laporan Pembayaran AP"
        Dim thisCommand As New SqlClient.SqlCommand
        Dim thisAdapter As SqlClient.SqlDataAdapter
        Dim thisDataSet As New DataTable

        Dim viewType As String

        ' The report title depends on the status label: FINISH prints as a payment receipt,
        ' anything else as a payment request.
        If lblStatusPO.Text = "FINISH" Then
            viewType = "BUKTI PEMBAYARAN AP"
        Else
            viewType = "PERMINTAAN PEMBAYARAN"
        End If

        Try
            Cursor = Cursors.WaitCursor

            With thisCommand
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spRptAP"
                .CommandTimeout = 480

                With .Parameters
                    .Clear()
                    .Add("@Kode_AP", SqlDbType.VarChar, 15).Value = txtNoAP.Text
                End With
            End With

            thisAdapter = New SqlClient.SqlDataAdapter(thisCommand)
            ' The adapter opens the global connection if it is closed and closes it again after
            ' filling.
            thisAdapter.Fill(thisDataSet)

            frmChild = New frmPrint
            With frmChild
                .MdiParent = ParentForm
                .Text = .Text & " - Report " & strReport
                .Label1.Text = "Report " & strReport
                .SetReportAP(thisDataSet, viewType)
                .Show()
            End With

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & strReport, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try


    End Sub

    
End Class
