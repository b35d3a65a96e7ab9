' Shows, for each process code, up to two debit and two credit account mappings, and lets the user
' change and save them. LoadGrid fills the grid from the view vwCOA_Proses, narrowed by the search
' text when there is any. Clicking a row or moving to it with the keyboard copies the row into the
' header fields through ClickGridHeader and puts the form in show mode. Edit turns on the account
' pick and clear buttons, and Save writes the header through a stored procedure. Save runs inside
' a transaction on the global connection and command objects, then reloads the grid and returns to
' show mode.
Imports System.Data.SqlClient

Public Class frmMapCOAProses
    ''' <summary>
    ''' Set to "SHOW" by ShowData.
    ''' </summary>
    Private strTypeEksekusi As String
    Private strAplikasi As String
    Private ComboBarangDS As New DataSet
    Private bolChangeDetail As Boolean = False

    ''' <summary>
    ''' Edit, Save and New stay disabled until a row is selected, so nothing can be edited before
    ''' the header holds data.
    ''' </summary>
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.btnNewMapping.Enabled = False
        Me.btnEditMapping.Enabled = False
        Me.btnSaveMapping.Enabled = False
        Me.lblMode.Text = "Mode : SHOW ALL"

        LoadGrid()

        ' Turns off the shared, process-wide runtime check that throws when a control is used from
        ' a thread other than the one that created it.
        Control.CheckForIllegalCrossThreadCalls = False

    End Sub

    ''' <summary>
    ''' Empties the process and all four account ID and name boxes; button states are left as they
    ''' are.
    ''' </summary>
    Private Sub ClearHeader()
        txtIDProses.Text = ""
        txtNmProses.Text = ""
        txtID_Debet1.Text = ""
        txtID_Debet2.Text = ""
        txtID_Kredit1.Text = ""
        txtID_Kredit2.Text = ""

        txtNm_Debet1.Text = ""
        txtNm_Debet2.Text = ""
        txtNm_Kredit1.Text = ""
        txtNm_Kredit2.Text = ""

    End Sub

    ''' <summary>
    ''' Locks all four account slots at once: both the search buttons and the clear buttons.
    ''' </summary>
    Private Sub DisableHeader()

        Me.btnAccDebet1.Enabled = False
        Me.btnAccDebet2.Enabled = False
        Me.btnAccKredit1.Enabled = False
        Me.btnAccKredit2.Enabled = False

        Me.btnClearAccDbt1.Enabled = False
        Me.btnClearAccDbt2.Enabled = False
        Me.btnClearAccKrd1.Enabled = False
        Me.btnClearAccKrd2.Enabled = False

    End Sub

    Private Sub EnableHeader()
        Me.btnAccDebet1.Enabled = True
        Me.btnAccDebet2.Enabled = True
        Me.btnAccKredit1.Enabled = True
        Me.btnAccKredit2.Enabled = True

        Me.btnClearAccDbt1.Enabled = True
        Me.btnClearAccDbt2.Enabled = True
        Me.btnClearAccKrd1.Enabled = True
        Me.btnClearAccKrd2.Enabled = True

    End Sub

    ''' <summary>
    ''' Read-only mode, used after a row is selected and after a save. Only Edit is available, and
    ''' the Save colour follows from the EnabledChanged handler.
    ''' </summary>
    Private Sub ShowData()

        strTypeEksekusi = "SHOW"
        Me.lblMode.Text = "Mode : SHOW"
        DisableHeader()

        btnEditMapping.Enabled = True
        btnSaveMapping.Enabled = False

    End Sub

    ''' <summary>
    ''' Enables every slot, then locks again any slot whose ID holds "MAPPING BRG", "MAPPINGMENU" or
    ''' "BY PICK". For example, if Kredit1 is "BY PICK", its pick and clear buttons stay off, so
    ''' that marker can be neither replaced nor cleared here, while the other three slots stay
    ''' editable.
    ''' </summary>
    Private Sub EditData()
        EnableHeader()

        If txtID_Debet1.Text = "MAPPING BRG" Or txtID_Debet1.Text = "MAPPINGMENU" Or txtID_Debet1.Text = "BY PICK" Then
            btnAccDebet1.Enabled = False
            btnClearAccDbt1.Enabled = False
        Else
            btnAccDebet1.Enabled = True
            btnClearAccDbt1.Enabled = True
        End If

        If txtID_Debet2.Text = "MAPPING BRG" Or txtID_Debet2.Text = "MAPPINGMENU" Or txtID_Debet2.Text = "BY PICK" Then
            btnAccDebet2.Enabled = False
            btnClearAccDbt2.Enabled = False
        Else
            btnAccDebet2.Enabled = True
            btnClearAccDbt2.Enabled = True
        End If

        If txtID_Kredit1.Text = "MAPPING BRG" Or txtID_Kredit1.Text = "MAPPINGMENU" Or txtID_Kredit1.Text = "BY PICK" Then
            btnAccKredit1.Enabled = False
            btnClearAccKrd1.Enabled = False
        Else
            btnAccKredit1.Enabled = True
            btnClearAccKrd1.Enabled = True
        End If

        If txtID_Kredit2.Text = "MAPPING BRG" Or txtID_Kredit2.Text = "MAPPINGMENU" Or txtID_Kredit2.Text = "BY PICK" Then
            btnAccKredit2.Enabled = False
            btnClearAccKrd2.Enabled = False
        Else
            btnAccKredit2.Enabled = True
            btnClearAccKrd2.Enabled = True
        End If

        ' Swaps the buttons so the user must save, or pick another row, to leave edit mode.
        btnEditMapping.Enabled = False
        btnSaveMapping.Enabled = True
    End Sub

    ''' <summary>
    ''' Always reloads the whole view first, then, when search text exists, replaces the data source
    ''' with a filtered copy from GetGridFilter keyed on "Kode". The filter names columns by their
    ''' header text, so renaming a grid header changes which column the filter reads.
    ''' </summary>
    Private Sub LoadGrid()
        Dim strFilter As String = ""

        Try

            DGVGrid.DataSource = GetListGrid()

            If txtSearch.TextLength > 0 Then

                ' Apostrophes are doubled so the text stays inside the quoted Like pattern; a
                ' search for O'NEIL becomes Like '%O''NEIL%'.
                strFilter = String.Format(DGVGrid.Columns("Kode").HeaderText & " Like '%{0}%' " & vbCrLf & _
                            " Or " & DGVGrid.Columns("Proses").HeaderText & " Like '%{0}%' " _
                            , txtSearch.Text.Replace("'", "''"))

                DGVGrid.DataSource = GetGridFilter(DGVGrid, strFilter, "Kode")

            End If

            GroupBox2.ForeColor = Color.White
            SetupGrid(DGVGrid, "H")
            ' Counts the rows after filtering, so the label shows what is visible rather than the
            ' size of the view.
            lblRow.Text = "( " & DGVGrid.RowCount & " row(s) affected )"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens its own connection from gObjDbConString instead of the shared global one. It reads
    ''' every row of vwCOA_Proses into a new DataTable, and the Using blocks dispose the command and
    ''' connection. An empty view yields an empty table, not Nothing.
    ''' </summary>
    Private Function GetListGrid() As DataTable
        Dim dtList As New DataTable

        Dim strConn As String = gObjDbConString
        Using connection As New SqlConnection(strConn)

            Using command As New SqlCommand("select * from vwCOA_Proses ", connection)
                connection.Open()

                Dim reader As SqlDataReader = command.ExecuteReader()
                dtList.Load(reader)

            End Using
        End Using

        Return dtList

    End Function

    Private Sub DGVGrid_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVGrid.CellClick
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Key release covers arrow and page keys moving the current row, so the header tracks the
    ''' keyboard as well as the mouse.
    ''' </summary>
    Private Sub DGVGrid_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGVGrid.KeyUp
        ClickGridHeader()
    End Sub

    ''' <summary>
    ''' Copies the current row into the header by column position: 0 is the code, 1 is the process
    ''' name, then ID and name pairs for Debet1, Debet2, Kredit1 and Kredit2. The view's column
    ''' order must therefore stay in that sequence.
    ''' </summary>
    Private Sub ClickGridHeader()

        ' An empty or freshly rebound grid has no current row; leaving here avoids reading a
        ' missing row.
        If DGVGrid.CurrentRow Is Nothing Then Exit Sub

        Try
            Cursor = Cursors.WaitCursor

            Dim int_Baris As Integer = DGVGrid.CurrentRow.Index

            ' Concatenating with "" makes Nothing or DBNull cells become empty text instead of
            ' failing the assignment.
            txtIDProses.Text = "" & DGVGrid.Item(0, int_Baris).Value
            txtNmProses.Text = "" & DGVGrid.Item(1, int_Baris).Value
            txtID_Debet1.Text = "" & DGVGrid.Item(2, int_Baris).Value
            txtNm_Debet1.Text = "" & DGVGrid.Item(3, int_Baris).Value
            txtID_Debet2.Text = "" & DGVGrid.Item(4, int_Baris).Value
            txtNm_Debet2.Text = "" & DGVGrid.Item(5, int_Baris).Value

            txtID_Kredit1.Text = "" & DGVGrid.Item(6, int_Baris).Value
            txtNm_Kredit1.Text = "" & DGVGrid.Item(7, int_Baris).Value
            txtID_Kredit2.Text = "" & DGVGrid.Item(8, int_Baris).Value
            txtNm_Kredit2.Text = "" & DGVGrid.Item(9, int_Baris).Value

            ShowData()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        ' The cursor reset also runs on this early exit so that the wait cursor can never be left
        ' on.
        If DGVGrid.RowCount <= 0 Then
            MessageBox.Show("Data tidak ada yg bisa diexport", "Data kosong...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor = Cursors.Default
            Exit Sub
        End If

        Try
            With SaveFileDialog1
                ' FileName is reset before the dialog opens, so after a cancel it is empty and the
                ' empty branch below exports nothing.
                .FileName = ""
                .Filter = "Excel|*.xlsx"
                .ShowDialog()
            End With

            Dim stFileName As String = SaveFileDialog1.FileName

            If stFileName = "" Then

            Else
                Cursor = Cursors.WaitCursor
                ' Exports the grid's current data source, so a filtered grid exports only the
                ' filtered rows.
                If ExportToExcell(stFileName, DGVGrid.DataSource) Then
                    MessageBox.Show(Me, "Export To Excel selesai", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(Me, "Export To Excel Gagal", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                Cursor = Cursors.Default
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' SaveData rethrows any failure, so on error the success message, reload and return to show
    ''' mode are skipped and only the error box appears.
    ''' </summary>
    Private Sub btnSaveMapping_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveMapping.Click
        Try

            If MessageBox.Show("Yakin Mapping COA akan disimpan...?", "Konfirmasi", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question) = _
                    Windows.Forms.DialogResult.Yes Then

                Cursor = Cursors.WaitCursor

                SaveData()

                MessageBox.Show("Mapping COA Berhasil Disimpan", "Data Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Reloads so the grid shows what the procedure stored, keeping the current search
                ' filter.
                LoadGrid()

                ShowData()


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
    ''' Calls spMappingCOA_ProsesIU once inside a single transaction, passing the code, process
    ''' name, four account IDs and login ID from the header. It commits on success; on any exception
    ''' it rolls back and rethrows to the caller.
    ''' </summary>
    Private Sub SaveData()
        Try
            strAplikasi = "frmMapCOAProses"

            ' Cleared before connecting so that, if ConnectionStandard fails, ConnectionRollback
            ' sees Nothing rather than a transaction left from an earlier call.
            gObjDbTransaction = Nothing

            Call ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            gObjDbTransaction = gObjDbConnection.BeginTransaction

            With gObjDbCommand
                .Connection = gObjDbConnection
                .Transaction = gObjDbTransaction
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spMappingCOA_ProsesIU"

                With .Parameters
                    ' gObjDbCommand is shared, so parameters left from any earlier use are removed
                    ' before this call's set is added.
                    .Clear()
                    .Add("@Kode", SqlDbType.VarChar, 10).Value = Me.txtIDProses.Text
                    .Add("@Proses", SqlDbType.VarChar, 20).Value = Me.txtNmProses.Text
                    ' Cleared slots send empty text, and marker values such as "BY PICK" are sent
                    ' as they are.
                    .Add("@Acc_Debet1", SqlDbType.VarChar, 11).Value = Me.txtID_Debet1.Text
                    .Add("@Acc_Debet2", SqlDbType.VarChar, 11).Value = Me.txtID_Debet2.Text
                    .Add("@Acc_Kredit1", SqlDbType.VarChar, 11).Value = Me.txtID_Kredit1.Text
                    .Add("@Acc_Kredit2", SqlDbType.VarChar, 11).Value = Me.txtID_Kredit2.Text
                    ' The login value goes into an Int parameter, so it must hold digits or the
                    ' call fails when it runs.
                    .Add("@LoginID", SqlDbType.Int).Value = gStrLoginID

                End With

                .ExecuteNonQuery()

            End With

            gObjDbTransaction.Commit()

            bolChangeDetail = False

        Catch ex As SqlException
            ConnectionRollback()
            Throw ex

        Catch ex As Exception
            ConnectionRollback()
            Throw ex

        Finally
            ' Runs on success and after rollback alike, so the shared connection is never left
            ' open by this method.
            gObjDbConnection.Close()

        End Try

    End Sub

    Private Sub btnEditMapping_Click(sender As System.Object, e As System.EventArgs) Handles btnEditMapping.Click
        EditData()
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Upper-cases every typed character. Enter arrives as character 13, which equals
        ' Keys.Enter, so it is consumed and runs the filter instead of being added to the text.
        e.KeyChar = Char.ToUpper(e.KeyChar)
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            Me.btnFilter.PerformClick()
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Background colour shows whether a search term is active: aquamarine for some text, pink for
    ''' none.
    ''' </summary>
    Private Sub txtSearch_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.Text.Length > 0 Then
            txtSearch.BackColor = Color.Aquamarine
        Else
            txtSearch.BackColor = Color.Pink
        End If

    End Sub

    ''' <summary>
    ''' The header is cleared because the grid will be rebound and the old selection may no longer
    ''' be shown. PerformClick raises Click only when the button is enabled, and Form_Load disables
    ''' btnNewMapping.
    ''' </summary>
    Private Sub btnFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnFilter.Click
        ClearHeader()
        btnNewMapping.PerformClick()

        LoadGrid()
    End Sub

    ''' <summary>
    ''' Colour signals whether a save is pending: green while Save is enabled, red otherwise.
    ''' </summary>
    Private Sub btnSaveMapping_EnabledChanged(sender As System.Object, e As System.EventArgs) Handles btnSaveMapping.EnabledChanged
        If btnSaveMapping.Enabled = True Then
            btnSaveMapping.BackColor = Color.Green
        Else
            btnSaveMapping.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Opens a modal SearchBox listing up to 50000 accounts with Type_Acc 'D', shown as No, Name
    ''' and Desc. If a SearchBox is already open, nothing happens. Only a confirmed pick (bolPick)
    ''' copies strValue1 and strValue2 into the Debet1 ID and name.
    ''' </summary>
    Private Sub btnAccDebet1_Click(sender As System.Object, e As System.EventArgs) Handles btnAccDebet1.Click

        Try
            Cursor = Cursors.WaitCursor
            Dim strQuerySearch As String = "select top 50000 Kd_Acc as 'No', Nama_Acc as 'Name', '' as 'Desc'" & _
                                           "from vwCOADetail " & vbCrLf & _
                                           "where Type_Acc = 'D' "

            Dim blnIsOpen As Boolean = Application.OpenForms().OfType(Of SearchBox).Any

            If blnIsOpen Then
            Else
                Dim f As New SearchBox
                With f
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strQuerySearch)

                    .ShowDialog()
                End With

                If f.bolPick Then
                    txtID_Debet1.Text = f.strValue1
                    txtNm_Debet1.Text = f.strValue2

                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here after its values have been read.
                f.Dispose()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same search and pick flow as Debet1, writing to the Debet2 fields.
    ''' </summary>
    Private Sub btnAccDebet2_Click(sender As System.Object, e As System.EventArgs) Handles btnAccDebet2.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strQuerySearch As String = "select top 50000 Kd_Acc as 'No', Nama_Acc as 'Name', '' as 'Desc'" & _
                                           "from vwCOADetail " & vbCrLf & _
                                           "where Type_Acc = 'D'"

            Dim blnIsOpen As Boolean = Application.OpenForms().OfType(Of SearchBox).Any

            If blnIsOpen Then
            Else
                Dim f As New SearchBox
                With f
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strQuerySearch)

                    .ShowDialog()
                End With

                If f.bolPick Then
                    txtID_Debet2.Text = f.strValue1
                    txtNm_Debet2.Text = f.strValue2

                End If
                f.Dispose()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same query and flow as the debit pickers; a confirmed pick fills the Kredit1 ID and name.
    ''' </summary>
    Private Sub btnAccKredit1_Click(sender As System.Object, e As System.EventArgs) Handles btnAccKredit1.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strQuerySearch As String = "select top 50000 Kd_Acc as 'No', Nama_Acc as 'Name', '' as 'Desc'" & _
                                            "from vwCOADetail " & vbCrLf & _
                                            "where Type_Acc = 'D' "

            Dim blnIsOpen As Boolean = Application.OpenForms().OfType(Of SearchBox).Any

            If blnIsOpen Then
            Else
                Dim f As New SearchBox
                With f
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strQuerySearch)

                    .ShowDialog()
                End With

                If f.bolPick Then
                    txtID_Kredit1.Text = f.strValue1
                    txtNm_Kredit1.Text = f.strValue2

                End If
                f.Dispose()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same query and flow again; a confirmed pick fills the Kredit2 ID and name.
    ''' </summary>
    Private Sub btnAccKredit2_Click(sender As System.Object, e As System.EventArgs) Handles btnAccKredit2.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strQuerySearch As String = "select top 50000 Kd_Acc as 'No', Nama_Acc as 'Name', '' as 'Desc'" & _
                                            "from vwCOADetail " & vbCrLf & _
                                            "where Type_Acc = 'D' "

            Dim blnIsOpen As Boolean = Application.OpenForms().OfType(Of SearchBox).Any

            If blnIsOpen Then
            Else
                Dim f As New SearchBox
                With f
                    .Text = "Search Account"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strQuerySearch)

                    .ShowDialog()
                End With

                If f.bolPick Then
                    txtID_Kredit2.Text = f.strValue1
                    txtNm_Kredit2.Text = f.strValue2

                End If
                f.Dispose()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Empties both the ID and name of the slot, so the next save sends an empty account for it.
    ''' Each of the other clear buttons does the same for its own slot.
    ''' </summary>
    Private Sub btnClearAccDbt1_Click(sender As System.Object, e As System.EventArgs) Handles btnClearAccDbt1.Click
        txtID_Debet1.Text = ""
        txtNm_Debet1.Text = ""
    End Sub

    Private Sub btnClearAccDbt2_Click(sender As System.Object, e As System.EventArgs) Handles btnClearAccDbt2.Click
        txtID_Debet2.Text = ""
        txtNm_Debet2.Text = ""
    End Sub

    Private Sub btnClearAccKrd1_Click(sender As System.Object, e As System.EventArgs) Handles btnClearAccKrd1.Click
        txtID_Kredit1.Text = ""
        txtNm_Kredit1.Text = ""
    End Sub

    Private Sub btnClearAccKrd2_Click(sender As System.Object, e As System.EventArgs) Handles btnClearAccKrd2.Click
        txtID_Kredit2.Text = ""
        txtNm_Kredit2.Text = ""
    End Sub

End Class
