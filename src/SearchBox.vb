' A modal lookup dialog for picking one row from the results of a SQL query. Cari opens the
' dialog, loads the query results into the grid, waits for it to close, and hands the form back.
' While it is open, typing in txtSearch narrows the grid's rows. Enter, a double-click on the
' grid, or btnPick copies the current row into the public value fields and sets bolPick. The
' caller reads those fields after Cari returns.
Imports System.Data.SqlClient
Public Class SearchBox

    ''' <summary>
    ''' Slot n receives grid column n-1, so only the first nine columns are kept. Within a slot,
    ''' only the field whose type matches the cell is set; the other three keep their start values.
    ''' </summary>
    Public strValue1 As String = "", strValue2 As String = "", strValue3 As String = "", strValue4 As String = "", strValue5 As String = "", _
            strValue6 As String = "", strValue7 As String = "", strValue8 As String = "", strValue9 As String = ""
    ''' <summary>
    ''' Each Date field starts at the moment the form is constructed, not at pick time. An unset
    ''' dtValue is therefore indistinguishable from a real date, so check bolPick and the column's
    ''' type before trusting it.
    ''' </summary>
    Public dtValue1 As Date = Date.Now, dtValue2 As Date = Date.Now, dtValue3 As Date = Date.Now, dtValue4 As Date = Date.Now, dtValue5 As Date = Date.Now, _
        dtValue6 As Date = Date.Now, dtValue7 As Date = Date.Now, dtValue8 As Date = Date.Now, dtValue9 As Date = Date.Now
    Public intValue1 As Integer = 0, intValue2 As Integer = 0, intValue3 As Integer = 0, intValue4 As Integer = 0, intValue5 As Integer = 0, _
        intValue6 As Integer = 0, intValue7 As Integer = 0, intValue8 As Integer = 0, intValue9 As Integer = 0
    Public decValue1 As Decimal = 0, decValue2 As Decimal = 0, decValue3 As Decimal = 0, decValue4 As Decimal = 0, decValue5 As Decimal = 0, _
        decValue6 As Decimal = 0, decValue7 As Decimal = 0, decValue8 As Decimal = 0, decValue9 As Decimal = 0
    ''' <summary>
    ''' This is True only when btnPick's copy loop finished. Cancel, closing the window, or an error
    ''' during the pick leave it False, which is how the caller tells a pick from an abort.
    ''' </summary>
    Public bolPick As Boolean = False

    Private Sub SearchBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This centres the text typed into the search box.
        txtSearch.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Typed letters are turned to upper case before they reach the box. The row filter's like
        ' match is case-insensitive by default, so this only changes what is shown.
        e.KeyChar = Char.ToUpper(e.KeyChar)
        ' Asc of Enter is 13, the same value as Keys.Enter. Marking the key handled stops it being
        ' inserted into the box, and the current row is picked instead.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            btnPick.PerformClick()
        Else : e.Handled = False
        End If
    End Sub

    Private Sub txtSearch_KeyUp(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyUp
        If txtSearch.TextLength > 1 Then
            ' Filtering starts at two characters. Single quotes are doubled so the text stays
            ' inside the quoted literal of the DataView expression. It matches the first three
            ' columns (No, Name and Desc of most lookups), each read as text: the payment-term
            ' lookup of frmSupplier names them otherwise and holds numbers.
            Dim dt As DataTable = TryCast(DGVGrid.DataSource, DataTable)
            ' For example, typing ab'c on a three-column grid gives three terms of the form
            ' Convert([col], 'System.String') like '%AB''C%' joined by OR. Columns past the third
            ' are never searched.
            dt.DefaultView.RowFilter = String.Join(" OR ", dt.Columns.Cast(Of DataColumn).Take(3).Select(
                Function(c) String.Format("Convert([{0}], 'System.String') like '%{1}%'", c.ColumnName, txtSearch.Text.Replace("'", "''"))))
        Else
            ' Zero or one character: no filter.
            TryCast(DGVGrid.DataSource, DataTable).DefaultView.RowFilter = ""
        End If
    End Sub

    ''' <summary>
    ''' Shows a SearchBox titled strJudul over strSQL (values bound to @p0, @p1, ...) and returns it
    ''' once closed and disposed, with its picked values; Nothing when one is already open or the
    ''' query fails (the error is shown).
    ''' </summary>
    Public Shared Function Cari(ByVal strJudul As String, ByVal strSQL As String, ByVal ParamArray values() As Object) As SearchBox
        ' Only one lookup may be open at a time. A second call while one is showing returns
        ' Nothing without running the query.
        If Application.OpenForms.OfType(Of SearchBox)().Any() Then Return Nothing
        Try
            ' Cursor.Current is application-wide and covers the query run inside BuildGrid. The
            ' Finally block restores it whether the query succeeds or fails.
            Cursor.Current = Cursors.WaitCursor
            Dim myForm As New SearchBox
            With myForm
                .Text = strJudul
                .ShowIcon = True
                .Refresh()
                ' The query runs before the dialog is shown. A database error here jumps to the
                ' Catch, so no dialog appears and the caller gets Nothing.
                .BuildGrid(strSQL, values)
                ' ShowDialog blocks until btnPick, btnCancel or the window's close button ends the
                ' dialog. Only after that does the form get disposed.
                .ShowDialog()
                .Dispose()
            End With
            ' The form is returned after Dispose. Its public fields are plain members and remain
            ' readable, but its controls should not be used.
            Return myForm
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return Nothing
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

    Sub BuildGrid(ByVal strQuery As String, ByVal ParamArray values() As Object)
        ' The grid gets the whole result table, which the KeyUp filter later reaches through
        ' DataSource. The result must have at least two columns, because Columns(1) is accessed on
        ' the next line.
        DGVGrid.DataSource = LoadData(strQuery, values)
        DGVGrid.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DGVGrid.GridColor = Color.SkyBlue
        DGVGrid.DefaultCellStyle.ForeColor = Color.Black
        DGVGrid.DefaultCellStyle.BackColor = Color.LightBlue
        DGVGrid.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' Runs the query text exactly as given, with values bound to @p0, @p1, ..., and loads every row
    ''' into memory before the connection is disposed. Connection and query errors are not caught here.
    ''' </summary>
    Function LoadData(strQueryData As String, ByVal ParamArray values() As Object) As DataTable
        Dim GetData As New DataTable

        ' The connection string comes from mdlStart.gObjDbConString and is read fresh on each
        ' call.
        Dim strConnection As String = mdlStart.gObjDbConString

        Using SQLConnection As New SqlClient.SqlConnection(strConnection)
            Using SQLCommand As New SqlClient.SqlCommand(strQueryData, SQLConnection)
                ' Parameters are named by position, so the i-th extra argument becomes @p{i}. For
                ' example, Cari("Supplier", "SELECT ... WHERE Kode = @p0", "S01") binds @p0 to
                ' "S01". AddWithValue infers each parameter's SQL type from the runtime type of
                ' the value.
                For i As Integer = 0 To values.Length - 1
                    SQLCommand.Parameters.AddWithValue("@p" & i, values(i))
                Next
                SQLConnection.Open()
                Dim GetReader As SqlClient.SqlDataReader = SQLCommand.ExecuteReader()
                ' Load reads every row before the Using blocks close the connection. The returned
                ' table is therefore fully in memory and no longer tied to the database.
                GetData.Load(GetReader)
            End Using
        End Using
        Return GetData

    End Function

    Private Sub DGVGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGVGrid.DoubleClick
        btnPick.PerformClick()
    End Sub

    Private Sub btnPick_Click(sender As Object, e As EventArgs) Handles btnPick.Click
        Try
            Cursor = Cursors.WaitCursor
            ' intCols counts the columns visited, so it matches each column's index because
            ' Columns is enumerated in index order.
            Dim intCols As Integer = 0, intRow As Integer

            ' If the grid has no current row, for example after a filter leaves it empty, this
            ' throws. The Catch shows the message, bolPick stays False, and the Finally still
            ' closes the form.
            intRow = DGVGrid.CurrentRow.Index
            ' Each cell's runtime type picks which field receives it. For a row (String "A01",
            ' String "Bolt", Decimal 12.5), this sets strValue1 = "A01", strValue2 = "Bolt" and
            ' decValue3 = 12.5. DBNull or types such as Long and Double match no branch and leave
            ' that slot unchanged.
            For Each col As Object In DGVGrid.Columns
                Select Case intCols
                    Case 0
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue1 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue1 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue1 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue1 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                    Case 1
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue2 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue2 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue2 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue2 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                    Case 2
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue3 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue3 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue3 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue3 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                    Case 3
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue4 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue4 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue4 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue4 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                    Case 4
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue5 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue5 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue5 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue5 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                    Case 5
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue6 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue6 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue6 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue6 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                    Case 6
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue7 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue7 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue7 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue7 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                    Case 7
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue8 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue8 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue8 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue8 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                    Case 8
                        If TypeOf DGVGrid(intCols, intRow).Value Is String Then
                            strValue9 = CType(DGVGrid(intCols, intRow).Value, String)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Integer Then
                            intValue9 = CType(DGVGrid(intCols, intRow).Value, Integer)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Date Then
                            dtValue9 = CType(DGVGrid(intCols, intRow).Value, Date)
                        ElseIf TypeOf DGVGrid(intCols, intRow).Value Is Decimal Then
                            decValue9 = CType(DGVGrid(intCols, intRow).Value, Decimal)
                        End If
                End Select
                ' Columns from index 9 onward still advance the counter but match no Case, so they
                ' are skipped.
                intCols += 1
            Next
            ' This is reached only after every column has been copied without error.
            bolPick = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
            ' The form closes in Finally, so both a successful pick and an error end the dialog
            ' and let Cari's ShowDialog return.
            Me.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' This closes the dialog without copying anything, so bolPick stays False.
        Me.Close()
    End Sub

End Class
