Imports System.Data.SqlClient
''' <summary>
''' Master Category Item: the menu categories (Category_Item) that List Menu, Menu Item and Send Data
''' read. The grid lists them, the left panel shows one in New, Show or Edit mode; spCategoryItemIU
''' numbers a new category.
''' </summary>
Public Class frmCategoryItem

    Dim strTypeEksekusi As String

    Private Sub frmCategoryItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadGrid()
        ' KosongkanData runs after the grid is filled, so the form opens in insert mode.
        KosongkanData()

        ' READ hides every change button, NEW hides Edit, and EDIT hides New and leaves Save
        ' disabled until Edit enables it. Any other right leaves all buttons as designed.
        Select Case GetAksesUser(gStrLoginID, "frmCategoryItem")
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

    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"
        lblMode.Text = "Mode : SHOW DATA"
        ' Show mode locks the name and status, and only Edit leads from here to a save.
        txtNama.Enabled = False
        chkStatus.Enabled = False
        btnEdit.Enabled = True
        btnSave.Enabled = False
    End Sub

    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"
        txtNama.Enabled = True
        chkStatus.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub

    ''' <summary>Insert mode: the code shows "NEW" until the procedure numbers the category.</summary>
    Private Sub KosongkanData()
        strTypeEksekusi = "INSERT"
        lblMode.Text = "Mode : NEW DATA"
        txtKode.Text = "NEW"
        txtNama.Text = ""
        txtNama.Enabled = True
        chkStatus.Checked = True
        ' A new category is always saved as active: the box is checked and locked, so @Status goes
        ' as "Y".
        chkStatus.Enabled = False
        btnSave.Enabled = True
        btnEdit.Enabled = False
    End Sub

    Private Sub LoadGrid()
        Try
            DGVGrid.DataSource = GetListGrid()

            If txtSearch.TextLength > 0 Then
                ' The filter names the column by its header text. Each quote in the search is
                ' doubled, so a text such as O'NEIL stays one string in the filter expression.
                Dim strFilter As String = String.Format(DGVGrid.Columns("Kategori").HeaderText & " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kode")
            End If

            SetupGrid(DGVGrid, "H")
            ' The count is of the rows left after the filter.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetListGrid() As DataTable
        Dim dt As New DataTable
        Using con As New SqlConnection(gObjDbConString)
            Using cmd As New SqlCommand("select * from vwCategoryItem", con)
                con.Open()
                dt.Load(cmd.ExecuteReader())
            End Using
        End Using
        Return dt
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A user who may not add (New hidden) cannot save in insert mode, which is the mode the
        ' form opens in and returns to.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        ' Only the name is required, since the code comes from the procedure.
        If txtNama.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNama.Focus()
            Exit Sub
        End If

        Try
            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Cursor = Cursors.WaitCursor
                SaveData()

                ' strTypeEksekusi still holds the saved mode here, because KosongkanData runs only
                ' after the message.
                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

                LoadGrid()
                ' After every save the panel goes back to insert mode.
                KosongkanData()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveData()
        Try
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction
            ' gObjDbCommand is shared, so its connection, transaction, type and text are set anew
            ' on each save.
            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spCategoryItemIU"

                With .Parameters
                    ' Clear drops the parameters left from the last use of the shared command;
                    ' without it the same names would be added twice.
                    .Clear()
                    ' "NEW" goes as 0: the procedure gives a new category the next code.
                    .Add("@Category_Item_Code", SqlDbType.Int).Value = If(strTypeEksekusi = "INSERT", 0, Convert.ToInt32(txtKode.Text))
                    .Add("@Category_Item_Name", SqlDbType.VarChar, 30).Value = txtNama.Text
                    .Add("@Status", SqlDbType.VarChar, 1).Value = If(chkStatus.Checked, "Y", "N")
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With
                .ExecuteNonQuery()
            End With

            gObjDbTransaction.Commit()
        Catch ex As Exception
            ' The error is rolled back and rethrown, so btnSave_Click shows it and skips the
            ' success message. Finally closes the connection in both cases.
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
        ' A click and a key press in the grid both load the current row, so moving with the arrow
        ' keys also fills the panel.
        ClickGridHeader()
    End Sub

    Private Sub DGVGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>Columns by position of vwCategoryItem: 0 code, 1 name, 2 status text.</summary>
    Private Sub ClickGridHeader()
        ' An empty grid has no current row.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub
        Try
            Dim i As Integer = DGVGrid.CurrentRow.Index
            txtKode.Text = DGVGrid.Item(0, i).Value
            txtNama.Text = DGVGrid.Item(1, i).Value
            ' Only the text "Aktif" checks the box, and any other status unchecks it.
            chkStatus.Checked = (DGVGrid.Item(2, i).Value = "Aktif")
            MunculkanData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNama.KeyPress
        ' Names are typed in upper case.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Enter runs the filter, and Handled keeps the key from reaching the box.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnFilter.PerformClick()
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        ' The box is aquamarine while it holds a search and pink when it is empty.
        txtSearch.BackColor = If(txtSearch.Text.Length > 0, Color.Aquamarine, Color.Pink)
    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Filtering also returns the panel to insert mode.
        KosongkanData()
        LoadGrid()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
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
            ' The grid's current DataSource is exported, so a filtered list exports only its own
            ' rows.
            If ExportToExcell(.FileName, DGVGrid.DataSource) Then
                MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            Cursor = Cursors.Default
        End With
    End Sub

End Class
