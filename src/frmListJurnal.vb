' Lists journal headers for a date range, with optional text filtering, and shows the detail lines
' and debit/credit totals of the selected journal. Load sets both date pickers to today and
' disables download only for the "READ" access level. It then fills the header grid through
' GetListGrid and the detail grid through GetListGridItem. Clicking or keying in the header grid
' copies the first cell of the current row into txtNoJurnal, and GetListGridItem reads that box to
' pick whose details to fetch. Export writes the header grid's table to Excel, while download runs
' a separate detail query over the whole date range.
Imports System.Data.SqlClient
Imports System.Globalization
Public Class frmListJurnal

    Dim strTypeEksekusi As String
    Dim strAplikasi As String
    Dim ComboBarangDS As New DataSet
    Dim bolChangeDetail As Boolean = False
    Private Sub frmListJurnal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.dtFrom.Value = Date.Now
        Me.dtTo.Value = Date.Now

        Dim strAkses As String = GetAksesUser(gStrLoginID, "frmListJurnal")
        ''STANDAR AKSES DISINI
        Select Case strAkses
            Case "READ"
                Me.btnDownload.Enabled = False
            Case Else

        End Select
        LoadGrid()
        LoadGridItem()
        ' This is a shared property, so the setting applies to every control in the application,
        ' not just this form.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub
    ''' <summary>
    ''' Sums detail columns 6 and 7 by position over every row. Two rows with debit 100 and 250.5
    ''' give DebetTotal 350.5. A DBNull cell makes CDec throw, and the message box in LoadGridItem
    ''' reports it.
    ''' </summary>
    Private Sub HitungDebetKredit()

        Dim KreditTotal As Decimal = 0
        Dim DebetTotal As Decimal = 0
        For i As Integer = 0 To DGVGridChild.Rows.Count - 1 Step +1
            DebetTotal = DebetTotal + CDec(DGVGridChild.Item(6, i).Value)
            KreditTotal = KreditTotal + CDec(DGVGridChild.Item(7, i).Value)
        Next
        ' Assigning Text raises TextChanged, whose handlers replace the plain number with
        ' FormatCurrency output.
        Me.txtDebet.Text = DebetTotal.ToString
        Me.txtKredit.Text = KreditTotal.ToString
    End Sub

    Private Sub LoadGrid()
        Dim strFilter As String = ""
        Try
            Cursor = Cursors.WaitCursor

            ' The format string "dd MMM yyyy)" copies the ")" literally, which closes the
            ' parenthesis opened by "(Data dari".
            Me.GroupBox2.Text = Me.Text & " (Data dari " & Me.dtFrom.Value.ToString("dd MMM yyyy") & "  s/d  " & Me.dtTo.Value.ToString("dd MMM yyyy)")
            Me.DGVGrid.DataSource = GetListGrid()
            If txtSearch.TextLength > 0 Then
                ' The filter uses the column header texts as column names, and doubling single
                ' quotes keeps a typed apostrophe inside the LIKE literal. KeyPress upper-cases
                ' the typed text.
                strFilter = String.Format(DGVGrid.Columns("Kd_Jurnal").HeaderText & " Like '%{0}%' " & vbCrLf &
                               " Or " & DGVGrid.Columns("Nama_Payment").HeaderText & " Like '%{0}%' " & vbCrLf &
                               " Or " & DGVGrid.Columns("Ket_Jurnal").HeaderText & " Like '%{0}%' " & vbCrLf &
                               " Or " & DGVGrid.Columns("Creator").HeaderText & " Like '%{0}%' ", Me.txtSearch.Text.Replace("'", "''"))

                ' Filtering runs over the table just loaded, so the date range still applies and
                ' the text only narrows it.
                Me.DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kd_Jurnal")
            End If
            ''ganti warna tulisan title group box
            Me.GroupBox2.ForeColor = Color.White
            Me.GroupBox3.ForeColor = Color.White

            SetupGrid(Me.DGVGrid, "H")
            ' Counts rows after any filter, so the label matches what the grid shows.
            Me.lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub LoadGridItem()

        Try
            Me.DGVGridChild.DataSource = GetListGridItem()
            ' This has to follow the DataSource assignment, because the column only exists once
            ' the grid has been bound.
            Me.DGVGridChild.Columns("Tipe").Visible = False

            HitungDebetKredit()
            SetupGrid(Me.DGVGridChild, "D")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetListGrid() As DataTable

        Dim dt As New DataTable
        Dim strConn As String = gObjDbConString

        Using sqlConn As New SqlConnection(strConn)
            ' The lower bound compares the datetime with a "yyyy-MM-dd" string, which SQL Server
            ' reads as midnight. The upper bound compares the first 10 characters of style 120
            ' ("yyyy-mm-dd hh:mi:ss"), so the whole last day is included. With From equal to To,
            ' an entry at 15:30 that day matches both bounds.
            Using sqlCmd As New SqlCommand("select * from vwJurnalHeaderAll " & vbCrLf &
                                           "where Jurnal_DT >= @DateFrom " & vbCrLf &
                                           "And LEFT(CONVERT(VARCHAR, Jurnal_DT, 120),10) <= @DateTo ", sqlConn)
                ' The invariant culture keeps the digits and hyphens fixed whatever the user's
                ' regional settings are.
                sqlCmd.Parameters.Add("@DateFrom", SqlDbType.VarChar, 10).Value = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                sqlCmd.Parameters.Add("@DateTo", SqlDbType.VarChar, 10).Value = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)

                sqlConn.Open()

                Dim reader As SqlDataReader = sqlCmd.ExecuteReader()
                dt.Load(reader)
            End Using
        End Using

        Return dt
    End Function
    Private Function GetListGridItem() As DataTable

        Dim dt As New DataTable
        Dim strConn As String = gObjDbConString
        Dim strJurnal As String
        ' The placeholder means the procedure always gets a value, even when no header is
        ' selected, such as at load or after filtering.
        If txtNoJurnal.Text = "" Then
            strJurnal = "KOSONG"
        Else
            strJurnal = txtNoJurnal.Text
        End If

        Using sqlConn As New SqlConnection(strConn)
            Using sqlCmd As New SqlCommand("exec spJurnalDetailAll @NoJurnal", sqlConn)
                sqlCmd.Parameters.Add("@NoJurnal", SqlDbType.VarChar).Value = strJurnal

                sqlConn.Open()

                Dim reader As SqlDataReader = sqlCmd.ExecuteReader()
                dt.Load(reader)
            End Using
        End Using

        Return dt
    End Function
    Private Sub DGVGrid_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub
    ''' <summary>
    ''' Handling KeyUp as well means arrow-key navigation also refreshes the details, not just mouse
    ''' clicks.
    ''' </summary>
    Private Sub DGVGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub
    Private Sub ClickGridHeader()
        If Me.DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Cursor = Cursors.WaitCursor

            Dim idx As Integer = Me.DGVGrid.CurrentRow.Index
            ' Column 0 is taken as the journal number. A DBNull value makes CStr throw, and the
            ' catch below reports it.
            Me.txtNoJurnal.Text = CStr(Me.DGVGrid(0, idx).Value)
            Me.LoadGridItem()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Every change to From moves To to the same date, so a range has to be set by picking From
        ' first and then To.
        dtTo.Value = dtFrom.Value
    End Sub
    Private Sub txtDebet_TextChanged(sender As Object, e As EventArgs) Handles txtDebet.TextChanged
        txtDebet.Text = FormatCurrency(txtDebet.Text)
    End Sub
    Private Sub txtKredit_TextChanged(sender As Object, e As EventArgs) Handles txtKredit.TextChanged
        txtKredit.Text = FormatCurrency(txtKredit.Text)
    End Sub
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' DataSource is the filtered table when a search is active, so only the visible rows are
        ' exported.
        If DGVGrid.RowCount > 0 Then
            Try
                Dim filePath As String
                With SaveFileDialog1
                    ' The name is cleared first so that a cancelled dialog leaves it empty and the
                    ' check below exits.
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    filePath = .FileName
                End With

                If filePath = "" Then Exit Sub

                Cursor = Cursors.WaitCursor

                If ExportToExcell(filePath, DGVGrid.DataSource) Then
                    MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' Errors skip this line, so the reset at the end of the method restores the cursor
                ' on that path.
                Cursor = Cursors.Default
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Cursor = Cursors.Default
    End Sub
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Upper-cases each character as it is typed. Enter is swallowed and runs the filter
        ' instead of being inserted.
        e.KeyChar = Char.ToUpper(e.KeyChar)

        If (Asc(e.KeyChar) = Keys.Enter) Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            ' The colour shows whether a search term is currently active.
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Clearing the number makes the detail grid fall back to the placeholder query after the
        ' header reload.
        Me.txtNoJurnal.Text = ""
        LoadGrid()
        LoadGridItem()
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Dim dt As New DataTable
        Dim strQuery As String
        ' Download ignores the search text and the selected journal and uses only the two dates.
        If Windows.Forms.MessageBox.Show("Yakin akan download jurnal dari tgl " & vbCrLf &
                      Me.dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & " s/d " &
                      Me.dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & " ?", "Konfirmasi",
                      MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim filePath As String
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    filePath = .FileName
                End With

                ' This Exit Sub still passes through Finally, which resets the cursor.
                If filePath = "" Then Exit Sub

                Cursor = Cursors.WaitCursor
                ' The dates are formatted invariantly and embedded as quoted literals, then handed
                ' to SQL_GetData as one query string.
                strQuery = "EXEC spview_JurnalDetail '" & Me.dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "','" & Me.dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "' "
                dt = SQL_GetData(gObjDbConString, strQuery)

                ' Success or failure is reported as an information box, and exceptions go to the
                ' catch below.
                If ExportToExcellbyQuery(filePath, dt) Then
                    MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Cursor = Cursors.Default
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                Cursor = Cursors.Default
            End Try
        End If
    End Sub
End Class
