' Lets the user pick an outlet from a search dialog and choose a date, then runs spProsesDataSales
' for them and shows the returned rows in a grid. The outlet button fills three outlet text boxes,
' the print button checks that an outlet is set and calls LoadGrid, and LoadGrid binds the table
' from GetListGrid and styles the grid. The clear button empties the boxes, so a new pick is
' needed.
Imports System.Data.SqlClient
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmProsesDataSales

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dtSales.Value = DateTime.Now

    End Sub

    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim strQ As String = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"
            ' A new search dialog opens only when no SearchBox is already open; otherwise the
            ' click does nothing.
            If Application.OpenForms().OfType(Of SearchBox).Any Then
            Else
                With New SearchBox
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strQ)
                    .ShowDialog()
                    ' The text boxes change only when a row was picked, so cancelling keeps the
                    ' previous outlet.
                    If .bolPick Then
                        txtIDOut.Text = .strValue1
                        txtNamaOut.Text = .strValue2
                        txtKetOut.Text = .strValue3

                    End If
                    .Dispose()
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK,
MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadGrid()
        Try

            ' Validasi

            If (txtIDOut.Text = "") Then
                MessageBox.Show("Outlet harus dipilih!", "Failed Save",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Columns 0 and 1 are sized after binding, so a result with fewer than two columns
            ' throws, and the Catch reports it.
            DGVGrid.DataSource = GetListGrid()
            DGVGrid.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            DGVGrid.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            DGVGrid.GridColor = Color.SkyBlue
            DGVGrid.DefaultCellStyle.ForeColor = Color.Black
            DGVGrid.DefaultCellStyle.BackColor = Color.LightBlue
            DGVGrid.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCyan
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error",
MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetListGrid() As DataTable
        Dim dt As New DataTable
        Dim conString As String = gObjDbConString

        Using dbCon As New SqlConnection(conString)

            Using komutsql = New SqlCommand("exec spProsesDataSales @Outlet, @Tanggal", dbCon)
                komutsql.Parameters.AddWithValue("@Outlet", txtIDOut.Text)
                ' The value is sent as invariant-culture text, so its format does not depend on
                ' the machine's regional settings.
                komutsql.Parameters.AddWithValue("@Tanggal", dtSales.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
                dbCon.Open()

                Dim Reader As SqlDataReader = komutsql.ExecuteReader
                dt.Load(Reader)
            End Using
        End Using
        Return dt
    End Function

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' LoadGrid repeats this check, so an empty outlet stays blocked even if one of the two
        ' checks is removed.
        If (txtIDOut.Text = "") Then
            MessageBox.Show("Outlet harus dipilih!", "Failed Save",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
            Exit Sub
        End If

        LoadGrid()

    End Sub

    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        txtIDOut.Text = ""
        txtNamaOut.Text = ""
        txtKetOut.Text = ""
    End Sub
End Class
