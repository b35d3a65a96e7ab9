' Maintains point-of-sale payment types on a Windows Forms screen. A grid lists rows from
' vwTipePembayaranPOS, and clicking or arrowing onto a row copies it into the input fields in a
' read-only show mode. The field strTypeEksekusi holds the current mode: "INSERT", "UPDATE" or
' "SHOW DATA". It is set by KosongkanData, EditData and MunculkanData, and it is passed as
' @TipeTask to spTipePembayaranPOSIU. After a save, the grid reloads and the form returns to new
' mode. The user's access level decides which buttons appear.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class frmTipePembayaranPOS

    ''' <summary>
    ''' The current mode. Save is disabled in "SHOW DATA", and any other value reaches the stored
    ''' procedure unchanged.
    ''' </summary>
    Dim strTypeEksekusi As String

    Private Sub frmTipePembayaranPOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' KosongkanData enables Save before the access switch runs, so the "EDIT" case below can
        ' still turn Save back off.
        LoadGrid()
        KosongkanData()
        Control.CheckForIllegalCrossThreadCalls = False

        ' The access string picks which buttons are visible. Any value not listed leaves the
        ' designer defaults in place.
        Dim strAkses As String = GetAksesUser(gStrLoginID, "frmTipePembayaranPOS")


        Select Case strAkses
            Case "READ"
                btnNew.Visible = False
                btnEdit.Visible = False
                btnSave.Visible = False
            Case "NEW"
                btnNew.Visible = True
                btnEdit.Visible = False
                btnSave.Visible = True
            Case "EDIT"
                btnNew.Visible = False
                btnEdit.Visible = True
                btnSave.Visible = True
                ' EDIT-only users start in new mode, so Save stays off until EditData turns it on.
                btnSave.Enabled = False
            Case "FULL"
                btnNew.Visible = True
                btnEdit.Visible = True
                btnSave.Visible = True
            Case "CUSTOM"
                btnNew.Visible = True
                btnEdit.Visible = True
                btnSave.Visible = True
            Case Else
        End Select

    End Sub


    ''' <summary>
    ''' Shows the clicked row read-only. Edit becomes available and Save is disabled until Edit is
    ''' pressed.
    ''' </summary>
    Private Sub MunculkanData()
        strTypeEksekusi = "SHOW DATA"

        lblMode.Text = "Mode : SHOW DATA"
        txtKode.Enabled = False
        txtNama.Enabled = False
        chkStatus.Enabled = False

        btnEdit.Enabled = True
        btnSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Enables only the status checkbox; code and name stay disabled as MunculkanData left them, so
    ''' an update from this screen changes status alone.
    ''' </summary>
    Private Sub EditData()
        strTypeEksekusi = "UPDATE"
        lblMode.Text = "Mode : EDIT DATA"
        chkStatus.Enabled = True
        btnSave.Enabled = True
        btnEdit.Enabled = False

    End Sub

    ''' <summary>
    ''' Resets the form to insert mode. The code shows the placeholder "NEW", and the status is
    ''' forced on and locked, so every new record starts with status "Y".
    ''' </summary>
    Private Sub KosongkanData()
        strTypeEksekusi = "INSERT"

        lblMode.Text = "Mode : NEW DATA"
        txtKode.Text = "NEW"
        txtNama.Text = ""
        txtNama.Enabled = True
        chkStatus.Checked = True
        chkStatus.Enabled = False

        btnSave.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False

    End Sub

    Private Sub LoadGrid()
        Dim strFilter As String = ""

        Try
            DGVGrid.DataSource = GetListGrid()

            ' The filter is applied to the freshly loaded table. Single quotes are doubled so the
            ' LIKE literal stays intact; for example, O'NEIL becomes O''NEIL.
            If txtSearch.TextLength > 0 Then
                strFilter = String.Format(DGVGrid.Columns("Payment_Name").HeaderText + " Like '%{0}%' ", txtSearch.Text.Replace("'", "''"))
                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kode")
            End If


            SetupGrid(DGVGrid, "H")
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens its own connection for each call and loads the whole view into a new DataTable. The
    ''' Using blocks close the command and connection even if the read fails.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim dt As New DataTable
        Dim connectionString = gObjDbConString

        Using con As New SqlConnection(connectionString)

            Using cmd As New SqlCommand("select * from vwTipePembayaranPOS", con)

                con.Open()
                Dim RDR As SqlDataReader
                RDR = cmd.ExecuteReader()
                dt.Load(RDR)
            End Using
        End Using
        Return dt
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Blocks inserts for users without New rights. An EDIT-only user returns to insert mode
        ' after Filter, because KosongkanData re-enables Save, and this check stops that save
        ' silently.
        If strTypeEksekusi = "INSERT" AndAlso Not btnNew.Visible Then Exit Sub

        ' In insert mode txtKode holds "NEW", so this check passes; SaveData replaces it with "0"
        ' before conversion.
        If txtKode.Text = "" Or txtNama.Text = "" Then
            MessageBox.Show("Data Belum Lengkap!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtKode.Focus()
            Exit Sub
        End If


        Try


            If MessageBox.Show("Yakin Data akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then


                Cursor = Cursors.WaitCursor
                ' SaveData rethrows its errors, and the handlers below report them. The mode is
                ' read before KosongkanData resets it to "INSERT", so the message matches the save
                ' that just ran.
                SaveData()

                If strTypeEksekusi = "INSERT" Then
                    MessageBox.Show("Data Berhasil Ditambahkan", "Data Added", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show("Data Berhasil Diubah", "Data Updated", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

                LoadGrid()
                KosongkanData()

            End If


        Catch ex As SqlException
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Maps the checkbox to "Y"/"N" and runs the stored procedure inside a transaction on the
    ''' shared global connection and command. On any error it calls ConnectionRollback and rethrows.
    ''' It closes the shared connection in every case.
    ''' </summary>
    Private Sub SaveData()
        Try
            Dim strChkStatus As String

            If chkStatus.Checked Then
                strChkStatus = "Y"
            Else
                strChkStatus = "N"
            End If


            If strTypeEksekusi = "INSERT" Then
                ' "NEW" cannot be converted to an integer, so inserts send code 0 together with
                ' TipeTask "INSERT".
                txtKode.Text = "0"
            End If


            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)
            gObjDbTransaction = gObjDbConnection.BeginTransaction
            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spTipePembayaranPOSIU"

                With .Parameters
                    .Clear()
                    .Add("@Payment_Code", SqlDbType.Int).Value = Convert.ToInt32(txtKode.Text)
                    .Add("@Payment_Name", SqlDbType.VarChar, 15).Value = txtNama.Text
                    .Add("@Status", SqlDbType.VarChar, 1).Value = strChkStatus
                    ' The login ID is sent as an integer, so it must hold a numeric value or the
                    ' parameter conversion fails.
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID
                    .Add("@TipeTask", SqlDbType.VarChar, 10).Value = strTypeEksekusi
                End With
                .ExecuteNonQuery()
            End With

            gObjDbTransaction.Commit()
        Catch ex1 As SqlException
            ConnectionRollback()
            Throw ex1
        Catch ex2 As Exception
            ConnectionRollback()
            Throw ex2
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
    ''' Reads columns by position: 0 is the code, 1 the name and 2 the status text. Only the exact
    ''' text "Aktif" checks the box. Both CellClick and KeyUp call this, so moving with the arrow
    ''' keys also loads the row.
    ''' </summary>
    Private Sub ClickGridHeader()
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub

        Try
            Dim i As Integer = DGVGrid.CurrentRow.Index

            txtKode.Text = DGVGrid.Item(0, i).Value
            txtNama.Text = (DGVGrid.Item(1, i).Value)

            Dim strValCek As String = DGVGrid.Item(2, i).Value

            If strValCek = "Aktif" Then
                chkStatus.Checked = True
            Else
                chkStatus.Checked = False
            End If

            MunculkanData()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub txtNama_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNama.KeyPress
        ' Uppercases each typed character. KeyPress does not fire for pasted text, so pasted text
        ' is not changed.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)

        ' Enter runs the filter; marking the key handled keeps it from reaching the textbox.
        If (Asc(e.KeyChar) = Keys.Enter) Then
            e.Handled = True
            btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Turns the box aquamarine when it has search text and pink when it is empty.
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If
    End Sub


    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        ' Returns to new mode before reloading, so a row selected before filtering is not left on
        ' screen in show or edit mode.
        KosongkanData()
        LoadGrid()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        ' Exports whatever the grid is bound to: the full table, or the filtered result from
        ' LoadGrid.
        If DGVGrid.RowCount > 0 Then
            Try


                Dim strFilename As String
                With SaveFileDialog1
                    .FileName = ""
                    .Filter = "Excel|*.xlsx"
                    .ShowDialog()
                    strFilename = .FileName
                End With


                ' FileName was cleared before the dialog, so an empty name means the user
                ' cancelled. Exit Try jumps past End Try to the cursor reset below.
                If strFilename = "" Then
                    Exit Try
                End If
                Cursor = Cursors.WaitCursor


                If ExportToExcell(strFilename, DGVGrid.DataSource) Then
                    MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If


                Cursor = Cursors.Default
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Restores the cursor on every path, including after an exception or a cancelled dialog.
        Cursor = Cursors.Default
    End Sub

End Class
