' A Windows form for keeping a list of cash names. It loads rows from the view
' vwDaftarNamaKasFinance into a grid, shows a picked row in the text boxes, and saves new or
' edited names through the stored procedure spDaftarNamaKasFinanceIU. The field strTypeEksekusi
' holds the current mode: KosongkanData sets it to "INSERT", EditData to "UPDATE" and
' MunculkanData to "SHOW DATA". btnSave reads that mode to decide what it sends. The search box
' and the Outstanding check box together build one RowFilter on the bound table's DefaultView, and
' the export button writes that table to an .xlsx file.
Imports System.Data.SqlClient

Public Class frmDaftarNamaKasFinance

    Dim strTypeEksekusi As String

    Private Sub frmDaftarNamaKasFinance_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim serverName As String
        If (gStrDBServerName = ".") Then
            serverName = "(local)"
        Else
            serverName = gStrDBServerName
        End If

        ' Only the three amount boxes are limited to decimals. Their TextChanged handlers below
        ' regroup the digits after each change.
        AssignValidation(txtJumlah, ValidationType.Only_Decimal)
        AssignValidation(txtPertanggungan, ValidationType.Only_Decimal)
        AssignValidation(txtSelisih, ValidationType.Only_Decimal)

        ' KosongkanData runs after the grid is filled, so the form opens in new-entry mode with no
        ' row shown.
        LoadGrid()
        KosongkanData()


        CheckForIllegalCrossThreadCalls = False 'Option buat Multi Thread


    End Sub
    ''' <summary>
    ''' Read-only view of the row picked in the grid. Edit is offered and Save is withheld until
    ''' EditData runs. The Delete button's state is left as it is.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"
        txtNama.Enabled = False

        btnEdit.Enabled = True
        btnSave.Enabled = False

    End Sub
    ''' <summary>
    ''' Keeps the code of the row picked in the grid, so Save sends that code with mode "UPDATE".
    ''' </summary>
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"
        txtNama.Enabled = True

        btnSave.Enabled = True
        btnEdit.Enabled = False

    End Sub
    ''' <summary>
    ''' "NEW" is only a placeholder in txtKode. btnSave replaces it with "0" before Convert.ToInt32,
    ''' which could not parse "NEW". The amount boxes are set to "0", which their TextChanged
    ''' handlers leave unformatted.
    ''' </summary>
    Private Sub KosongkanData()
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"
        txtKode.Text = "NEW"
        txtNama.Text = ""
        txtNama.Enabled = True
        txtJumlah.Text = "0"
        txtPertanggungan.Text = "0"
        txtSelisih.Text = "0"

        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Binds a new DataTable on every call. Any RowFilter set earlier belonged to the old table's
    ''' view, so the grid shows all rows until the search box or check box sets a filter again.
    ''' </summary>
    Private Sub LoadGrid()
        DGVGrid.DataSource = GetListGrid()


        'column pada datagrid yang tidak di tampilkan
        DGVGrid.Columns("Selisih").Visible = False

        DGVGrid.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DGVGrid.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        DGVGrid.GridColor = Color.SkyBlue
        DGVGrid.DefaultCellStyle.ForeColor = Color.Black
        DGVGrid.DefaultCellStyle.BackColor = Color.LightBlue
        DGVGrid.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan

    End Sub

    ''' <summary>
    ''' Uses its own connection built from gObjDbConString, apart from the shared gObjDbConnection
    ''' that saving uses. The Using blocks close the connection once the table is loaded.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim dt As DataTable = New DataTable()

        Dim sqlConnString As String = gObjDbConString

        Using conn As New SqlConnection(sqlConnString)

            Using cmd As New SqlCommand("select * from vwDaftarNamaKasFinance", conn)
                conn.Open()
                Dim reader = cmd.ExecuteReader()
                dt.Load(reader)
            End Using

        End Using
        Return dt
    End Function
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Only empty strings are rejected. A name made of spaces passes this check.
        If txtKode.Text = "" Or txtNama.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()
            Return

        End If

        Try
            ' Runs before the confirmation prompt. The Finally block closes gObjDbConnection
            ' whether the user answers Yes or No.
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If strTypeEksekusi = "INSERT" Then
                    txtKode.Text = "0"
                End If


                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spDaftarNamaKasFinanceIU"
                    With .Parameters
                        .Clear()
                        ' The parameter is declared VarChar(7) but is given an Int32 built from
                        ' txtKode. A code that is not numeric throws FormatException, which the
                        ' general Catch shows as a message.
                        .Add("@No_Kas", SqlDbType.VarChar, 7).Value = Convert.ToInt32(txtKode.Text)
                        .Add("@Nama_Kas", SqlDbType.VarChar, 50).Value = txtNama.Text
                        .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                        .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                    End With

                    .ExecuteNonQuery()

                    If strTypeEksekusi = "INSERT" Then
                        MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    ' The grid is reloaded and the form reset only after a successful save. If the
                    ' save fails, the entered data stays on screen, although for an insert txtKode
                    ' already reads "0".
                    LoadGrid()
                    KosongkanData()

                End With

            End If

        Catch ex As Data.SqlClient.SqlException
            If ex.Number = 2627 Then 'No. Error untuk data sudah terdaftar/duplicate field
                MessageBox.Show("Data sudah terdaftar" & vbCrLf & "Silahkan Ubah ID Data yang lain!", "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Any other server error shows its own message text.
                MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        KosongkanData()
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


    ''' <summary>
    ''' Runs on a cell click and on a key release, so moving through the grid with the arrow keys
    ''' also fills the boxes. Cells are read by position, so this depends on the view's column
    ''' order. CInt rounds to the nearest whole number, with halves going to the even number: 1500.5
    ''' becomes 1500. A DBNull value throws, and the Catch shows the error. Setting the amount boxes
    ''' fires their TextChanged handlers, so 1500 appears as "1,500".
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try

            Dim xRow As Integer
            xRow = DGVGrid.CurrentRow.Index
            txtKode.Text = DGVGrid.Item(0, xRow).Value
            txtNama.Text = DGVGrid.Item(1, xRow).Value
            txtJumlah.Text = CInt(DGVGrid.Item(3, xRow).Value)
            txtPertanggungan.Text = CInt(DGVGrid.Item(5, xRow).Value)
            txtSelisih.Text = CInt(DGVGrid.Item(7, xRow).Value)


            MunculkanData()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNama.KeyPress
        ' Only typed characters are made upper case. Text that is pasted in keeps its case.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' With one character or none, the filter matches every name and still follows the
        ' Outstanding box.
        If txtSearch.TextLength > 1 Then
            If chkOutstanding.Checked Then
                ' The grid shows the DefaultView, so changing RowFilter narrows the rows at once.
                ' Typing "KA" gives the filter Nama like '%KA%'.
                CType(DGVGrid.DataSource, DataTable).DefaultView.RowFilter = String.Format("Selisih <> 0 and Nama like '%{0}%'", EscapeLikeValue(txtSearch.Text))
            Else
                CType(DGVGrid.DataSource, DataTable).DefaultView.RowFilter = String.Format("Nama like '%{0}%'", EscapeLikeValue(txtSearch.Text))
            End If




        Else
            CType(DGVGrid.DataSource, DataTable).DefaultView.RowFilter = If(chkOutstanding.Checked, "Selisih <> 0", "Nama like '%%'")
        End If

    End Sub

    ''' <summary>
    ''' Builds the same filter strings as txtSearch_KeyUp. If either handler's filter text changes,
    ''' the other must change with it, or the result will depend on which control was used last.
    ''' </summary>
    Private Sub chkOutstanding_Click(sender As Object, e As EventArgs) Handles chkOutstanding.Click
        If chkOutstanding.Checked Then
            If txtSearch.TextLength > 1 Then
                CType(DGVGrid.DataSource, DataTable).DefaultView.RowFilter = String.Format("Selisih <> 0 and Nama like '%{0}%'", EscapeLikeValue(txtSearch.Text))
            Else
                CType(DGVGrid.DataSource, DataTable).DefaultView.RowFilter = String.Format("Selisih <> 0")
            End If
        Else
            CType(DGVGrid.DataSource, DataTable).DefaultView.RowFilter = If(txtSearch.TextLength > 1, String.Format("Nama like '%{0}%'", EscapeLikeValue(txtSearch.Text)), "Nama like '%%'")
        End If
    End Sub

    Private Sub txtJumlah_TextChanged(sender As Object, e As EventArgs) Handles txtJumlah.TextChanged

        ' "" and "0" are left alone, because the format "#,#" would turn zero into an empty box.
        ' Writing back the formatted text fires TextChanged again, but that pass produces the same
        ' text, so the loop stops. The format has no decimals, so 1234.56 becomes "1,235". The
        ' caret is then moved to the end.
        If txtJumlah.Text = "" Or txtJumlah.Text = "0" Then
            Return

        End If

        Dim Value = Convert.ToDouble(Decimal.Parse(txtJumlah.Text, System.Globalization.NumberStyles.Currency))
        txtJumlah.Text = Value.ToString("#,#")
        txtJumlah.SelectionStart = txtJumlah.Text.Length
    End Sub

    ''' <summary>
    ''' Same regrouping as txtJumlah_TextChanged, applied to txtPertanggungan.
    ''' </summary>
    Private Sub txtPertanggungan_TextChanged(sender As Object, e As EventArgs) Handles txtPertanggungan.TextChanged
        If txtPertanggungan.Text = "" Or txtPertanggungan.Text = "0" Then
            Return

        End If

        Dim Value = Convert.ToDouble(Decimal.Parse(txtPertanggungan.Text, System.Globalization.NumberStyles.Currency))
        txtPertanggungan.Text = Value.ToString("#,#")
        txtPertanggungan.SelectionStart = txtPertanggungan.Text.Length
    End Sub

    ''' <summary>
    ''' Same regrouping as txtJumlah_TextChanged, applied to txtSelisih.
    ''' </summary>
    Private Sub txtSelisih_TextChanged(sender As Object, e As EventArgs) Handles txtSelisih.TextChanged
        If txtSelisih.Text = "" Or txtSelisih.Text = "0" Then
            Return

        End If

        Dim Value = Convert.ToDouble(Decimal.Parse(txtSelisih.Text, System.Globalization.NumberStyles.Currency))
        txtSelisih.Text = Value.ToString("#,#")
        txtSelisih.SelectionStart = txtSelisih.Text.Length
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If (DGVGrid.RowCount > 0) Then
            Try

                Dim path As String

                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    path = .FileName
                End With

                ' If the dialog is cancelled, FileName stays "", and Exit Try skips the export.
                If path = "" Then
                    Exit Try
                End If

                Me.Cursor = Cursors.WaitCursor


                If ExportToExcell(path, DGVGrid.DataSource) Then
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

        ' Sets the cursor back here as well, because the Catch block does not restore it after a
        ' failed export.
        Me.Cursor = Cursors.Default
    End Sub

End Class
