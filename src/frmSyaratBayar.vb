Imports System.Data.SqlClient
''' <summary>
''' Master Syarat Bayar: the terms of payment (Master_Bayar) that the supplier screen picks, each a
''' name and a number of days. The grid lists them, the left panel shows one in New, Show or Edit
''' mode; spSyaratBayarIU numbers a new term.
''' </summary>
Public Class frmSyaratBayar

    Dim strTypeEksekusi As String

    ''' <summary>
    ''' The grid is filled first, then the panel is put in insert mode, and the access switch runs
    ''' last so that it can undo what KosongkanData turned on.
    ''' </summary>
    Private Sub frmSyaratBayar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadGrid()
        KosongkanData()
        ' Only digits reach txtHari by typing, so Convert.ToInt32 in SaveData normally gets a
        ' clean number. A digit string beyond the Int32 range still throws there, and
        ' btnSave_Click shows that as a message.
        AssignValidation(txtHari, ValidationType.Only_Numbers)

        ' READ hides every editing button. NEW hides Edit. EDIT hides New and disables Save, which
        ' KosongkanData had just enabled. Any other access value leaves all buttons as they are.
        Select Case GetAksesUser(gStrLoginID, "frmSyaratBayar")
            Case "READ"
                btnNew.Visible = False
                btnEdit.Visible = False
                btnSave.Visible = False
            Case "NEW"
                btnEdit.Visible = False
            Case "EDIT"
                btnNew.Visible = False
                btnSave.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Show mode, entered after ClickGridHeader has filled the fields: nothing can be typed, and
    ''' only Edit leads further. txtKode is not touched here.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"
        txtNama.Enabled = False
        txtHari.Enabled = False
        chkStatus.Enabled = False
        btnEdit.Enabled = True
        btnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Reached only through btnEdit, which is enabled only in show mode. So txtKode then holds a
    ''' grid code that SaveData can convert to an integer.
    ''' </summary>
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"
        txtNama.Enabled = True
        txtHari.Enabled = True
        chkStatus.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub

    ''' <summary>Insert mode: the code shows "NEW" until the procedure numbers the term.</summary>
    Private Sub KosongkanData()
        ' The status box is checked and locked, so a new term is always saved with status "Y".
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"
        txtKode.Text = "NEW"
        txtNama.Text = ""
        txtNama.Enabled = True
        txtHari.Text = ""
        txtHari.Enabled = True
        chkStatus.Checked = True
        chkStatus.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub

    ''' <summary>
    ''' The full view is loaded each time. When search text is present, the table is narrowed
    ''' through GetGridFilter, with the Nama_Bayar column's header text as the field name. Single
    ''' quotes are doubled, so a search for O'NE gives "... Like '%O''NE%' ".
    ''' </summary>
    Private Sub LoadGrid()
        Try
            DGVGrid.DataSource = GetListGrid()

            If txtSearch.TextLength > 0 Then
                Dim strFilter As String = String.Format(DGVGrid.Columns("Nama_Bayar").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kode")
            End If

            SetupGrid(DGVGrid, "H")
            ' Counts the rows after any filter, so the label matches what is shown.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses its own connection, opened and disposed here. It is separate from the shared
    ''' gObjDbConnection that SaveData uses.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(gObjDbConString)
            Using cmd As New SqlCommand("select * from vwSyaratBayar", con)
                con.Open()
                dt.Load(cmd.ExecuteReader())
            End Using
        End Using
        Return dt
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Blocks a new record when New is hidden. For an EDIT user, Load disables Save, but
        ' btnFilter calls KosongkanData, which enables it again in insert mode; this line is what
        ' then stops the insert, without any message.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        ' Both the name and the days are required; the code may be empty because the procedure
        ' assigns it.
        If txtNama.Text = "" Or txtHari.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNama.Focus()
            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Cursor = Cursors.WaitCursor
                SaveData()

                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

                ' After any save the list is reloaded and the panel goes back to insert mode, so
                ' an edited term is no longer shown.
                LoadGrid()
                KosongkanData()
            End If
        Catch ex As Exception
            ' Errors rethrown by SaveData end here, after SaveData has rolled back and closed the
            ' connection.
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Works on the shared global connection, command and transaction. ConnectionStandard has to
    ''' leave gObjDbConnection open, because BeginTransaction is called on it straight away.
    ''' </summary>
    Private Sub SaveData()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction
            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spSyaratBayarIU"

                With .Parameters
                    ' gObjDbCommand is shared, so parameters from an earlier use are cleared
                    ' before these are added.
                    .Clear()
                    ' "NEW" goes as 0: the procedure gives a new term the next code.
                    .Add("@Kd_bayar", SqlDbType.Int).Value = If(strTypeEksekusi = "INSERT", 0, Convert.ToInt32(txtKode.Text))
                    .Add("@Nama_Bayar", SqlDbType.VarChar, 30).Value = txtNama.Text
                    .Add("@Jml_Hari", SqlDbType.Int).Value = Convert.ToInt32(txtHari.Text)
                    .Add("@Status", SqlDbType.VarChar, 1).Value = If(chkStatus.Checked, "Y", "N")
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With
                .ExecuteNonQuery()
            End With

            gObjDbTransaction.Commit()
        Catch ex As Exception
            ' Rolls back, then rethrows so that btnSave_Click shows the error. The Finally block
            ' closes the connection on both paths.
            ConnectionRollback()
            Throw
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

    ''' <summary>Columns by position of vwSyaratBayar: 0 code, 1 name, 2 days, 3 status text.</summary>
    Private Sub ClickGridHeader()
        ' CurrentRow is Nothing when the grid is empty.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Dim i As Integer = DGVGrid.CurrentRow.Index
            txtKode.Text = DGVGrid.Item(0, i).Value
            txtNama.Text = DGVGrid.Item(1, i).Value
            txtHari.Text = DGVGrid.Item(2, i).Value
            ' Any status text other than "Aktif" unchecks the box.
            chkStatus.Checked = (DGVGrid.Item(3, i).Value = "Aktif")
            MunculkanData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNama.KeyPress
        ' Only typed characters are upper-cased; pasted text keeps its case.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Enter runs the filter; Handled stops the key from reaching the box.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' Aquamarine while there is search text, pink when it is empty.
        txtSearch.BackColor = If(txtSearch.Text.Length > 0, Color.Aquamarine, Color.Pink)
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' The panel is reset to insert mode before the list is filtered, so no stale row stays on
        ' show.
        KosongkanData()
        LoadGrid()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' An empty grid, including one emptied by the filter, is not exported.
        If DGVGrid.RowCount = 0 Then
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With SaveFileDialog1
            .FileName = ""
            .Filter = "Excel|*.xlsx"
            .ShowDialog()
            ' An empty name is a cancelled dialog.
            If .FileName = "" Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' Exports the grid's current DataSource, which is the filtered table while a search is
            ' active.
            If ExportToExcell(.FileName, DGVGrid.DataSource) Then
                MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            Cursor = Cursors.Default
        End With
    End Sub

End Class
