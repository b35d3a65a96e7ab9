' Lets the user pick a date range and an outlet, then runs the spRptRugiLaba stored procedure and
' shows the rows in the report viewer CRV. The outlet comes from a modal SearchBox lookup whose
' picked values fill three text boxes, and a clear button empties them. Printing checks the range
' and starts NyalainProgressBOX on its own thread. It then fills a DataTable over the shared
' gObjDbConnection, binds it with the login name and formatted dates to rptRugiLaba, and swaps
' that report into CRV.
Imports System.Data.SqlClient
Imports System.Globalization
Imports Dalnovel.mdlStart
Imports Dalnovel.mdlFungsi
Imports Dalnovel.mdlExcell
Imports System.Threading
Imports System.Threading.Thread


Public Class frmRugiLaba
    Private Sub frmRugiLaba_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default range runs from one month before now up to now.
        Me.dtFrom.Value = DateAdd("m", -1, Date.Now)
        Me.dtTo.Value = Date.Now()

        SetupReport(Me.CRV)
        ' This shared setting applies to the whole application, so controls touched from other
        ' threads, such as the one started in btnPrint_Click, raise no cross-thread exception.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub
    Private Sub dtFrom_ValueChanged(sender As Object, e As EventArgs) Handles dtFrom.ValueChanged
        ' Moving the start date pulls the end date to the same day, so this change never leaves
        ' the range inverted.
        Me.dtTo.Value = dtFrom.Value
    End Sub


    Private Sub btnOut_Click(sender As Object, e As EventArgs) Handles btnOut.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim strSQL As String
            strSQL = " select Kode as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from vwoutlet"

            Dim openedForm = Application.OpenForms.OfType(Of SearchBox)()

            ' If a SearchBox is already open, the click does nothing, so only one lookup dialog
            ' exists at a time.
            If openedForm.Any Then
            Else
                Dim frx As New SearchBox
                With frx
                    .Text = "Search Outlet"
                    .ShowIcon = True
                    .Refresh()
                    .BuildGrid(strSQL)
                    .ShowDialog()
                End With
                If frx.bolPick = True Then
                    Me.txtIDOut.Text = frx.strValue1
                    Me.txtNamaOut.Text = frx.strValue2
                    Me.txtKetOut.Text = frx.strValue3
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' here.
                frx.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim cmd As New SqlCommand
        Dim dt As New DataTable
        Dim str As String
        Dim strCaption As String


        strCaption = "Laporan Rugi Laba"
        str = "spRptRugiLaba"

        Dim d1 As String = dtFrom.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        Dim d2 As String = dtTo.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        ' Zero-padded year-month-day strings compare character by character in calendar order, so
        ' this string test works as a date test.
        If d1 > d2 Then
            MessageBox.Show("Tgl awal harus sama atau lebih lama!", "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Try
            btnPrint.Enabled = False
            Dim ThreadRef As New Thread(AddressOf NyalainProgressBOX)
            ThreadRef.Start()

            Me.Cursor = Cursors.WaitCursor
            With cmd
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = str
                ' The timeout is in seconds, so this allows eight minutes.
                .CommandTimeout = 480
                With .Parameters
                    .Clear()
                    ' The outlet name, not its ID, is sent, and an empty box sends an empty
                    ' string.
                    .Add("@Outlet", SqlDbType.VarChar, 10).Value = Me.txtNamaOut.Text
                    .Add("@DateFrom", SqlDbType.DateTime).Value = d1
                    .Add("@DateTo", SqlDbType.DateTime).Value = d2
                End With
            End With
            Dim sqlDa As New SqlDataAdapter(cmd)
            sqlDa.Fill(dt)


            Dim RepDok As New rptRugiLaba
            With RepDok
                .SetDataSource(dt)
                .SetParameterValue("@PrintedBy", gStrLoginName)
                .SetParameterValue("@TglAwal", dtFrom.Value.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture))
                .SetParameterValue("@TglAkhir", dtTo.Value.ToString("dd-MMM-yyyy", CultureInfo.InvariantCulture))
            End With
            GantiReport(CRV, RepDok)
            CRV.Refresh()
            Me.Cursor = Cursors.Default

            ' The progress box is stopped before the success message and again in Finally, so the
            ' error path also stops it.
            mObjProgbar.StopMe(gParentForm)
            MessageBox.Show("Data berhasil dimuat...", "Success Load", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Error " & strCaption, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            mObjProgbar.StopMe(gParentForm)
            ' The button is re-enabled on both success and failure so another print can run.
            btnPrint.Enabled = True
        End Try
    End Sub


    Private Sub btnClearOut_Click(sender As Object, e As EventArgs) Handles btnClearOut.Click
        Me.txtIDOut.Text = ""
        Me.txtNamaOut.Text = ""
        Me.txtKetOut.Text = ""
    End Sub
End Class
