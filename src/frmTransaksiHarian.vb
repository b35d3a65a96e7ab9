' Shows a daily-transaction report for one outlet over a date range, as a header grid with a
' detail grid under it. The user picks an outlet through a SearchBox dialog, and Print checks the
' inputs before loading the header rows from spTransaksiHarian. Selecting a header row copies its
' number and terminal into txtNomor and txtTerminal, and GetListGridItem reads those two boxes to
' load the detail rows. The sales/deposit radio choice is the shared state that decides which rows
' are fetched and whether details appear at all.
Imports System.Data.SqlClient

Public Class frmTransaksiHarian
    Private Sub frmTransaksiHarian_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting dtFrom raises dtFrom_ValueChanged, which copies this date into dtTo, so the next
        ' line must come after it to restore the one-month default range.
        dtFrom.Value = DateAdd("m", -1, Now)
        dtTo.Value = Now

        rbSales.Checked = True

        Control.CheckForIllegalCrossThreadCalls = False 'biar ngeload
    End Sub

    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Any change to the start date resets the end date to that same day, so the range is one
        ' day until the user moves dtTo again.
        dtTo.Value = dtFrom.Value
    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim sql As String
            sql = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"

            ' Only one SearchBox may be open at a time. The Exit Sub still runs the Finally block,
            ' so the cursor is restored.
            If Application.OpenForms().OfType(Of SearchBox).Any Then
                Exit Sub
            End If

            Dim searchNoCol As New SearchBox
            With searchNoCol
                .Text = "Search Outlet"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(sql)
                .ShowDialog()
            End With
            ' The three outlet boxes change only when the user actually picks a row; cancelling
            ' the dialog leaves the previous outlet in place.
            If searchNoCol.bolPick = True Then
                txtIDOut.Text = searchNoCol.strValue1
                txtNamaOut.Text = searchNoCol.strValue2
                txtKetOut.Text = searchNoCol.strValue3

            End If
            searchNoCol.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Because changing dtFrom copies its value into dtTo, this check fails only when dtTo was
        ' later moved earlier than dtFrom.
        If dtFrom.Value > dtTo.Value Then
            MessageBox.Show("Periode harus dari tanggal yang lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf txtIDOut.Text = "" Then
            MessageBox.Show("Outlet harus dipilih!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Call LoadGrid()
        End If
    End Sub

    Private Sub LoadGrid()
        Dim strFind As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The ")" inside the second format string is emitted literally, and it closes the
            ' parenthesis opened in "(Data dari".
            GroupBox2.Text = Me.Text & " (Data dari " & dtFrom.Value.ToString("dd MMM yyyy") & "  s/d  " & dtTo.Value.ToString("dd MMM yyyy)")

            DGVGrid.DataSource = GetListGrid()
            If txtSearch.TextLength > 0 Then
                ' The filter expression uses the header texts of the Nomor, Pembayaran and POS
                ' columns as field names. For the search "AB" it reads "<header> Like '%AB%'" for
                ' each column, joined by Or.
                strFind = String.Format(DGVGrid.Columns("Nomor").HeaderText & " Like '%{0}%' " & vbCrLf &
                                        " Or " & DGVGrid.Columns("Pembayaran").HeaderText & " Like '%{0}%' " & vbCrLf &
                                        " Or " & DGVGrid.Columns("POS").HeaderText & " Like '%{0}%' ", EscapeLikeValue(txtSearch.Text))

                DGVGrid.DataSource = mdlFungsi.GetGridFilter(DGVGrid, strFind, "Nomor")
            End If
            mdlFungsi.SetupGrid(DGVGrid, "H")

            ' The detail grid is cleared on every reload so details of a row from the previous
            ' result are not left showing.
            DGVGridChild.DataSource = Nothing
            DGVGridChild.Refresh()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub LoadGridItem()
        Try
            ' Detail rows are fetched only for sales; in deposit mode the detail grid is always
            ' empty.
            If rbSales.Checked Then
                DGVGridChild.DataSource = GetListGridItem()
                mdlFungsi.SetupGrid(DGVGridChild, "D")
            Else
                DGVGridChild.DataSource = Nothing
                DGVGridChild.Refresh()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Function GetListGrid() As DataTable
        Dim objList As DataTable = New DataTable
        Dim conString As String = gObjDbConString
        Dim strTanggal1, strTanggal2 As String
        Dim sales As String
        ' Dates are sent as invariant yyyy-MM-dd strings, so the values do not depend on the
        ' machine's culture settings.
        strTanggal1 = dtFrom.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        strTanggal2 = dtTo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

        ' The mode string passed as @Jenis is "SALES" when rbSales is checked and "DEPOSIT"
        ' otherwise.
        If rbSales.Checked = True Then
            sales = "SALES"
        Else
            sales = "DEPOSIT"
        End If
        Using con As New SqlConnection(conString)
            Using cmd As New SqlCommand("EXEC spTransaksiHarian @Outlet, @Tanggal1, @Tanggal2, @Jenis", con)
                cmd.Parameters.AddWithValue("@Outlet", txtIDOut.Text)
                cmd.Parameters.AddWithValue("@Tanggal1", strTanggal1)
                cmd.Parameters.AddWithValue("@Tanggal2", strTanggal2)
                cmd.Parameters.AddWithValue("@Jenis", sales)

                con.Open()
                Dim rdr As SqlDataReader
                rdr = cmd.ExecuteReader

                ' Load reads every row the procedure returns into the table before the Using
                ' blocks close the connection.
                objList.Load(rdr)

            End Using
        End Using

        Return objList
    End Function

    Private Function GetListGridItem() As DataTable
        Dim objList As DataTable = New DataTable
        Dim conString As String = gObjDbConString
        Using con As New SqlConnection(conString)
            Using cmd As New SqlCommand("EXEC spTransaksiHarianDetail @Nomor, @Terminal, @Outlet", con)
                ' These keys come from the text boxes filled by ClickGridHeader, so this must run
                ' after a header row has been selected.
                cmd.Parameters.AddWithValue("@Nomor", txtNomor.Text)
                cmd.Parameters.AddWithValue("@Terminal", txtTerminal.Text)
                cmd.Parameters.AddWithValue("@Outlet", txtIDOut.Text)

                con.Open()
                Dim rdr As SqlDataReader
                rdr = cmd.ExecuteReader

                objList.Load(rdr)

            End Using
        End Using

        Return objList
    End Function

    Private Sub DGVGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ' The mouse path and the keyboard path (KeyUp below) both refresh the detail grid, so
        ' arrow-key navigation also updates the details.
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    Private Sub ClickGridHeader()
        ' With no current row, for example in an empty grid, there is nothing to look up.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Columns 0 and 1 must be the transaction number and terminal, in that order.
            Dim rowAktif As Int32 = DGVGrid.CurrentRow.Index
            txtNomor.Text = DGVGrid.Item(0, rowAktif).Value
            txtTerminal.Text = DGVGrid.Item(1, rowAktif).Value

            LoadGridItem()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Typed characters are upper-cased before the text box receives them.
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Enter arrives as character code 13, which equals Keys.Enter. It is swallowed and runs
        ' the same reload as the Filter button.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' The background colour shows whether a search term is present, and so whether LoadGrid
        ' will filter.
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Call LoadGrid()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim xFile As String

        If DGVGrid.RowCount > 0 Then
            Try
                With SaveFileDialog1
                    ' FileName is cleared first so that cancelling the dialog leaves it empty, and
                    ' the empty-name check below then skips the export.
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    xFile = .FileName
                End With
                If xFile <> "" Then
                    Me.Cursor = Cursors.WaitCursor
                    ' The exported data is whatever the grid is bound to, so it is the filtered
                    ' rows when a search term was applied.
                    Dim res As Boolean = ExportToExcell(xFile, DGVGrid.DataSource)
                    If res Then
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

        ' This line also restores the cursor when an exception skipped the reset inside the Try
        ' block.
        Me.Cursor = Cursors.Default
    End Sub

End Class
