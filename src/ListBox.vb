' A lookup form that runs a SQL query supplied by the caller, shows the result in a grid, and
' hands the chosen row back through public fields. The caller fills the grid with BuildGrid, shows
' the form, and reads the fields after it closes. Picking a row by button or double-click copies
' each of the first seven columns into a field chosen by the column's position and the value's
' runtime type, then sets bolPick. Cancelling, or an error raised before the copy ends, closes the
' form with bolPick left as it was, so callers should test bolPick before reading any value.
Option Strict On

Public Class ListBox
    ''' <summary>
    ''' Each numbered field set covers one column position: strValue1, intValue1, dtValue1 and
    ''' decValue1 all belong to column 0, and only the one matching the cell's type is written on a
    ''' pick.
    ''' </summary>
    Public strValue1 As String = ""
    Public strValue2 As String = ""
    Public strValue3 As String = ""
    Public strValue4 As String = ""
    Public strValue5 As String = ""
    Public strValue6 As String = ""
    Public strValue7 As String = ""
    ''' <summary>
    ''' Unpicked date fields default to the moment the form was constructed, not to an empty date.
    ''' </summary>
    Public dtValue1 As Date = DateTime.Now
    Public dtValue2 As Date = DateTime.Now
    Public dtValue3 As Date = DateTime.Now
    Public dtValue4 As Date = DateTime.Now
    Public dtValue5 As Date = DateTime.Now
    Public dtValue6 As Date = DateTime.Now
    Public dtValue7 As Date = DateTime.Now
    Public intValue1 As Integer = 0
    Public intValue2 As Integer = 0
    Public intValue3 As Integer = 0
    Public intValue4 As Integer = 0
    Public intValue5 As Integer = 0
    Public intValue6 As Integer = 0
    Public intValue7 As Integer = 0
    Public decValue1 As Decimal = 0
    Public decValue2 As Decimal = 0
    Public decValue3 As Decimal = 0
    Public decValue4 As Decimal = 0
    Public decValue5 As Decimal = 0
    Public decValue6 As Decimal = 0
    Public decValue7 As Decimal = 0
    ''' <summary>
    ''' Set to True only after every column of the picked row has been copied.
    ''' </summary>
    Public bolPick As Boolean = False

    Private Sub ListBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Replacing KeyChar makes any text typed into the box appear in upper case.
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>
    ''' The query must return at least two columns, because column 1 is sized to fit its cells and
    ''' indexing it on a narrower result throws.
    ''' </summary>
    Public Sub BuildGrid(strQuery As String)
        DGVGrid.DataSource = LoadData(strQuery)
        DGVGrid.GridColor = Color.SkyBlue
        DGVGrid.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DGVGrid.DefaultCellStyle.ForeColor = Color.Black
        DGVGrid.DefaultCellStyle.BackColor = Color.LightBlue
        DGVGrid.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
    End Sub

    ''' <summary>
    ''' The whole result is read into memory through the reader, and the Using blocks dispose the
    ''' command and connection even when opening or reading throws.
    ''' </summary>
    Public Function LoadData(strQueryData As String) As DataTable
        Dim dt As DataTable = New DataTable()
        Dim strConnstring = mdlStart.gObjDbConString

        Using con As SqlClient.SqlConnection = New SqlClient.SqlConnection(strConnstring)
            Using cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(strQueryData, con)
                con.Open()
                Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                dt.Load(rdr)
            End Using
        End Using

        Return dt
    End Function

    Private Sub DGVGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGVGrid.DoubleClick
        ' Routing the double-click through the button keeps a single copy path for both ways of
        ' picking.
        btnPick.PerformClick()
    End Sub

    Private Sub btnPick_Click(sender As Object, e As EventArgs) Handles btnPick.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Count is the index of the column being visited, so a Case number is a zero-based
            ' column position.
            Dim Count As Integer = 0
            ' With no current row this throws, the catch shows the message, and the form still
            ' closes without setting bolPick.
            Dim row As Integer = DGVGrid.CurrentRow.Index
            For Each Column In DGVGrid.Columns
                ' Only Cases 0 to 6 exist, so columns past the seventh are skipped while Count
                ' keeps rising. For a row of String "A01", Int32 5 and Decimal 2.50, strValue1,
                ' intValue2 and decValue3 are set, and all other fields keep their defaults.
                Select Case Count
                    Case 0
                        ' A cell holding DBNull, or a type other than String, Int32, Date or
                        ' Decimal (such as Long or Double), matches no branch and leaves every
                        ' field for that position unchanged.
                        If TypeOf DGVGrid(Count, row).Value Is String Then
                            strValue1 = CStr(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Integer Then
                            intValue1 = CInt(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Date Then
                            dtValue1 = CDate(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Decimal Then
                            decValue1 = CDec(DGVGrid(Count, row).Value)
                        End If
                    Case 1
                        If TypeOf DGVGrid(Count, row).Value Is String Then
                            strValue2 = CStr(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Integer Then
                            intValue2 = CInt(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Date Then
                            dtValue2 = CDate(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Decimal Then
                            decValue2 = CDec(DGVGrid(Count, row).Value)
                        End If
                    Case 2
                        If TypeOf DGVGrid(Count, row).Value Is String Then
                            strValue3 = CStr(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Integer Then
                            intValue3 = CInt(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Date Then
                            dtValue3 = CDate(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Decimal Then
                            decValue3 = CDec(DGVGrid(Count, row).Value)
                        End If
                    Case 3
                        If TypeOf DGVGrid(Count, row).Value Is String Then
                            strValue4 = CStr(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Integer Then
                            intValue4 = CInt(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Date Then
                            dtValue4 = CDate(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Decimal Then
                            decValue4 = CDec(DGVGrid(Count, row).Value)
                        End If
                    Case 4
                        If TypeOf DGVGrid(Count, row).Value Is String Then
                            strValue5 = CStr(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Integer Then
                            intValue5 = CInt(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Date Then
                            dtValue5 = CDate(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Decimal Then
                            decValue5 = CDec(DGVGrid(Count, row).Value)
                        End If
                    Case 5
                        If TypeOf DGVGrid(Count, row).Value Is String Then
                            strValue6 = CStr(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Integer Then
                            intValue6 = CInt(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Date Then
                            dtValue6 = CDate(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Decimal Then
                            decValue6 = CDec(DGVGrid(Count, row).Value)
                        End If
                    Case 6
                        If TypeOf DGVGrid(Count, row).Value Is String Then
                            strValue7 = CStr(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Integer Then
                            intValue7 = CInt(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Date Then
                            dtValue7 = CDate(DGVGrid(Count, row).Value)
                        ElseIf TypeOf DGVGrid(Count, row).Value Is Decimal Then
                            decValue7 = CDec(DGVGrid(Count, row).Value)
                        End If
                End Select
                Count += 1
            Next
            bolPick = True
        Catch ex As Exception
            ' The title shown is a fixed Indonesian caption for the error dialog.
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
            ' Sitting in Finally, the close runs whether the pick succeeded or failed.
            Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing without touching any field leaves bolPick at its prior value, which is False on
        ' a fresh form.
        Close()
    End Sub
End Class
