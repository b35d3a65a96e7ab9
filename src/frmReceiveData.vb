' Imports zipped outlet data into the database through a chain of steps. btnFolder_Click copies
' the picked folder under the ReceiveData working directory. It checks each zip's three-character
' outlet prefix against master_outlet and extracts each zip into its own subfolder. It then
' triggers validation, which lists every .tho file as a row of DGVGrid with its table name and
' line count. btnProses_Click walks those rows and hands each file to a Save_ method that splits
' every line on '%' and calls one stored procedure per record, tallying results in the form-level
' counters intsuccess, intfailed and intExist. All database work shares the global connection,
' command and transaction objects that ConnectionStandard prepares.
Imports System.IO
Imports System.IO.Compression
Imports System.Data.SqlClient


Public Class frmReceiveData
    ''' <summary>
    ''' Working root for one import run. CopyFolder deletes and recreates it, BuildDataOutlet
    ''' extracts zips into subfolders of it, ValidasiFile enumerates those subfolders, and
    ''' btnProses_Click deletes the whole tree once every grid row has been processed.
    ''' </summary>
    Dim pathinduk As String = Application.StartupPath & "\ReceiveData"
    ''' <summary>
    ''' Holds the startup path only until ValidasiFile reassigns it to each outlet subfolder in
    ''' turn. After validation it keeps the last subfolder visited.
    ''' </summary>
    Dim pathOutlet As String = Application.StartupPath
    Dim strNameFile As String = "\ERROR"
    Dim strNameFolder As String = "\ERROR"
    ''' <summary>
    ''' Per-file result counters shared by every Save_ method. btnProses_Click zeroes them before
    ''' each grid row and then writes them into that row's result cell, so each row reports only its
    ''' own file.
    ''' </summary>
    Dim intsuccess As Integer = 0
    Dim intfailed As Integer = 0
    Dim intExist As Integer = 0

    ''' <summary>
    ''' Second command object used by Save_TransactionDetail so the SalesTran inserts can run on the
    ''' same connection and transaction as the detail insert without disturbing the parameters of
    ''' gObjDbCommand.
    ''' </summary>
    Dim cmdSalesTran As New SqlCommand
    Dim cmdInvDetail As New SqlCommand
    ''' <summary>
    ''' Used by Save_TransactionJurnal for its second stored procedure, again sharing the connection
    ''' and transaction of gObjDbCommand.
    ''' </summary>
    Dim cmdHPP As New SqlCommand
    ''' <summary>
    ''' Replaced with a fresh instance every time NyalainProgressBOX runs. StopMe is always called
    ''' on whatever instance the field holds at that moment.
    ''' </summary>
    Dim objProgressBox As New ProgressBox

    ''' <summary>
    ''' Filled from the seven columns returned by spINS_Detail_Total in GetTotalNewData and summed
    ''' in btnStok_Click. If a later query returns no rows, they keep their previous values.
    ''' </summary>
    Dim intTotalSales As Integer = 0
    Dim intTotalTerimaROG As Integer = 0
    Dim intTotalROGPetty As Integer = 0
    Dim intTotalTransIn As Integer = 0
    Dim intTotalTransOut As Integer = 0
    Dim intTotalProd As Integer = 0
    Dim intTotalWaste As Integer = 0


    ''' <summary>
    ''' Runs on a separate thread started by btnProses_Click and btnJurnal_Click. It swaps in a new
    ''' progress box and shows it, while the UI thread carries on with the import and later calls
    ''' ProgressText and StopMe on the same field.
    ''' </summary>
    Private Sub NyalainProgressBOX()
        objProgressBox = New ProgressBox
        objProgressBox.ShowMe()
    End Sub

    ''' <summary>
    ''' Resets the form through Clear_All, then shows the folder button according to the user's
    ''' access level. READ hides it; NEW, EDIT, FULL and CUSTOM show it; any other value leaves the
    ''' designer's setting untouched.
    ''' </summary>
    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.GroupBox3.ForeColor = Color.White
        ' Turned off so that the runtime does not raise its cross-thread check when controls are
        ' touched from the extra thread that NyalainProgressBOX runs on.
        CheckForIllegalCrossThreadCalls = False
        LB.Items.Insert(0, Now.ToString() & " -----> Aplikasi: START")
        Call Clear_All()

        ' The access level is looked up by login ID and by this form's name as a string. Renaming
        ' the form without changing this literal changes which access record is read.
        Dim Akses As String = GetAksesUser(gStrLoginID, "frmReceiveData")
        Select Case Akses
            Case "READ"
                btnFolder.Visible = False

            Case "NEW"
                btnFolder.Visible = True

            Case "EDIT"
                btnFolder.Visible = True

            Case "FULL"
                btnFolder.Visible = True

            Case "CUSTOM"
                btnFolder.Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Entry point of the import chain: pick a folder, CopyFolder, BuildDataOutlet, then validation
    ''' through btnValidasi. Each failing step disables validation and stops the chain, so
    ''' processing can never be enabled from a half-built working folder.
    ''' </summary>
    Private Sub btnFolder_Click(sender As Object, e As EventArgs) Handles btnFolder.Click
        Try
            With FolderBrowserDialog1
                ' Cancelling the dialog leaves the grid, text box and buttons exactly as they
                ' were. The Finally block still restores the cursor on this early exit.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    ' Validation is re-armed and processing blocked on every new pick. Only a
                    ' successful ValidasiFile run enables btnProses again.
                    btnValidasi.Enabled = True
                    btnProses.Enabled = False

                    txtFile.ReadOnly = True
                    txtFile.Text = .SelectedPath
                    ' Earlier grid rows are dropped because they point into the working folder
                    ' that CopyFolder is about to delete.
                    DGVGrid.Rows.Clear()
                    LB.Items.Insert(0, Now.ToString() & " -----> Pick Folder: " & txtFile.Text)
                Else
                    Exit Sub
                End If
            End With

            LB.Items.Insert(0, Now.ToString() & " -----> Inisiasi Folder: START")
            ' CopyFolder must run first, since BuildDataOutlet reads the zip files from pathinduk,
            ' which only holds the new folder's contents after the copy.
            If Not CopyFolder() Then
                btnValidasi.Enabled = False
                LB.Items.Insert(0, Now.ToString() & " -----> Inisiasi Folder: FAILED")
                Exit Sub
            End If

            ' BuildDataOutlet deletes pathinduk itself on most of its own failures. Here only the
            ' button state and log need updating.
            If Not BuildDataOutlet() Then
                btnValidasi.Enabled = False
                LB.Items.Insert(0, Now.ToString() & " -----> Inisiasi Folder: FAILED")
                Exit Sub
            Else
                LB.Items.Insert(0, Now.ToString() & " -----> Inisiasi Folder: FINISH")
                ' Raises btnValidasi's Click event so the grid fills straight after extraction
                ' without a second click by the user.
                btnValidasi.PerformClick()
            End If

        Catch ex As Exception
            ' Any unexpected exception in the chain (for example from the directory listing in
            ' BuildDataOutlet, which sits outside its Try) lands here. It only blocks validation
            ' and shows nothing to the user.
            btnValidasi.Enabled = False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs ValidasiFile and switches the buttons on its result string. Only the exact text
    ''' "Success" enables processing and disables a repeat validation; anything else keeps
    ''' validation available and processing blocked.
    ''' </summary>
    Private Sub btnValidasi_Click(sender As Object, e As EventArgs) Handles btnValidasi.Click
        Dim Hasil As String
        LB.Items.Insert(0, Now.ToString() & " -----> Validasi: START")
        ' ValidasiFile only appends rows, so clearing first keeps a repeated validation from
        ' listing every file twice.
        DGVGrid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor

        Hasil = ValidasiFile()
        If Hasil = "Success" Then
            btnValidasi.Enabled = False
            btnProses.Enabled = True

        Else
            btnValidasi.Enabled = True
            btnProses.Enabled = False
        End If

        LB.Items.Insert(0, Now.ToString() & " -----> Validasi: FINISH")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Imports every grid row in order. Each row records its zip name, dispatches on the table name
    ''' in column 5 to the matching Save_ method, and writes that file's counts and elapsed time
    ''' back into columns 8 and 9. The working folder is removed only after the last row.
    ''' </summary>
    Private Sub btnProses_Click(sender As Object, e As EventArgs) Handles btnProses.Click

        Dim strNamaFile As String = ""
        Dim strKd_Outlet As String = ""
        Dim strNama_Outlet As String = ""

        Try

            ' Nothing is written to the database unless the user answers Yes. Answering No still
            ' reaches the Finally block and logs FINISH.
            If MessageBox.Show("Data sudah siap untuk diupload." & vbCrLf & _
                   "Yakin akan memproses data ke HO...?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim timeAwal As Date
                Dim timeAkhir As Date
                Dim strHasilDurasi As String
                Dim strPathFileTho As String = ""
                Dim RowCount As Integer = 0

                ' Captured once for the progress text. The grid is not changed inside the loop, so
                ' it equals the loop bound.
                RowCount = DGVGrid.Rows.Count

                ' The progress box is shown from its own thread while this method keeps the UI
                ' thread busy with the import loop.
                Dim t As New System.Threading.Thread(AddressOf NyalainProgressBOX)
                t.Start()

                Me.Cursor = Cursors.WaitCursor
                LB.Items.Insert(0, Now.ToString() & " -----> Proses Data : START")
                LB.Items.Insert(0, " -----> Progress...")

                ' Column layout comes from ValidasiFile's Rows.Add: 0 running number, 1 outlet
                ' code, 2 outlet name, 3 outlet folder, 4 file name, 5 table name, 6 line count, 7
                ' type, 8 result. Column 9 receives the duration, so the grid must define at least
                ' ten columns.
                For i As Integer = 0 To DGVGrid.Rows.Count - 1
                    ' Column 1 already holds the three-character code taken from the folder name.
                    ' Every Save_ method passes it on as @Kd_Outlet, whose declared size is three.
                    strKd_Outlet = DGVGrid.Rows(i).Cells(1).Value.Substring(0, 3)
                    strNama_Outlet = DGVGrid.Rows(i).Cells(2).Value
                    ' Rebuilds the file's full path from the working root, the outlet folder name
                    ' and the file name. For example, folder "A01x" and file "TTHx.tho" give
                    ' pathinduk\A01x\TTHx.tho.
                    strPathFileTho = pathinduk & "\" & DGVGrid.Rows(i).Cells(3).Value & "\" & DGVGrid.Rows(i).Cells(4).Value
                    strNamaFile = DGVGrid.Rows(i).Cells(5).Value

                    ' Reset per row because the Save_ methods only ever add to these fields.
                    intsuccess = 0
                    intfailed = 0
                    intExist = 0

                    ' The outlet folder name plus ".zip" restores the original archive name. An
                    ' outlet with several .tho files therefore has the same zip name sent once per
                    ' file. Any exception rethrown by InsertFileName ends the whole loop through
                    ' the outer Catch.
                    InsertFileName(DGVGrid.Rows(i).Cells(3).Value & ".zip")


                    ' Format with "#,###" groups thousands, so row 1234 of 2000 reads "Proses Data
                    ' ke 1,234 dari 2,000" in a culture that uses commas.
                    Dim strProgress As String = "Proses Data ke " & Format(i + 1, "#,###") & " dari " & Format(RowCount, "#,###")
                    objProgressBox.ProgressText(strProgress & vbCrLf & strNama_Outlet & " - " & strNamaFile)

                    timeAwal = DateTime.Now

                    ' These strings must match GetTable's return values character for character. A
                    ' row whose prefix was unknown carries "Not Found" and falls through to Case
                    ' Else.
                    Select Case strNamaFile
                        Case "Transaction Header"
                            Save_TransactionHeader(strPathFileTho, strKd_Outlet)

                        Case "Transaction Detail"
                            Save_TransactionDetail(strPathFileTho, strKd_Outlet)

                        Case "Periods"
                            Save_Periods(strPathFileTho, strKd_Outlet)

                        Case "Cashier History"
                            Save_CashierHistory(strPathFileTho, strKd_Outlet)

                        Case "Cashier Periods"
                            Save_CashierPeriods(strPathFileTho, strKd_Outlet)

                        Case "Cashier Modal"
                            Save_CashierModal(strPathFileTho, strKd_Outlet)

                        Case "Cashier Pickup"
                            Save_CashierPickUp(strPathFileTho, strKd_Outlet)

                        Case "Transaction Void"
                            Save_TransactionVoid(strPathFileTho, strKd_Outlet)

                        Case "Deposits"
                            Save_Deposits(strPathFileTho, strKd_Outlet)


                        Case "TransferIn Header"
                            Save_TransferInHeader(strPathFileTho, strKd_Outlet)

                        Case "TransferIn Detail"
                            Save_TransferInDetail(strPathFileTho, strKd_Outlet)

                        Case "TransferOut Header"
                            Save_TransferOutHeader(strPathFileTho, strKd_Outlet)

                        Case "TransferOut Detail"
                            Save_TransferOutDetail(strPathFileTho, strKd_Outlet)

                        Case "TerimaROG Header"
                            Save_TerimaROGHeader(strPathFileTho, strKd_Outlet)

                        Case "TerimaROG Detail"
                            Save_TerimaROGDetail(strPathFileTho, strKd_Outlet)

                        Case "TransROGPetty Header"
                            Save_TransROGPettyHeader(strPathFileTho, strKd_Outlet)

                        Case "TransROGPetty Detail"
                            Save_TransROGPettyDetail(strPathFileTho, strKd_Outlet)

                        Case "Production Header"
                            Save_ProductionHeader(strPathFileTho, strKd_Outlet)

                        Case "Production Detail"
                            Save_ProductionDetail(strPathFileTho, strKd_Outlet)

                        Case "Waste Header"
                            Save_WasteHeader(strPathFileTho, strKd_Outlet)

                        Case "Waste Detail"
                            Save_WasteDetail(strPathFileTho, strKd_Outlet)
                        Case Else
                            ' An unrecognised file is not imported. Its whole line count from
                            ' column 6 is reported as failed, so a 40-line file shows Failed = 40
                            ' with no database call.
                            intfailed = DGVGrid.Rows(i).Cells(6).Value
                    End Select

                    timeAkhir = DateTime.Now

                    ' Keeps the first 12 characters of the TimeSpan text. For example,
                    ' "00:00:03.1234567" becomes "00:00:03.123", which is hours, minutes, seconds
                    ' and milliseconds.
                    strHasilDurasi = Microsoft.VisualBasic.Left((timeAkhir - timeAwal).ToString(), 12)

                    ' Existed counts records the stored procedure rejected with SQL error 50005 or
                    ' 2627, as classified in each Save_ method. Failed counts every other error,
                    ' including parse and index errors in the line.
                    DGVGrid.Rows(i).Cells(8).Value = "Success = " & intsuccess & " , Failed = " & intfailed & " , Existed = " & intExist & ""
                    DGVGrid.Rows(i).Cells(9).Value = strHasilDurasi

                Next

                ' The progress box is stopped before the message so the message is not hidden
                ' behind it.
                objProgressBox.StopMe(gParentForm)
                MessageBox.Show("Data selesai diproses", "Finished", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnValidasi.Enabled = False
                btnProses.Enabled = False
                ' Removing the working folder means a rerun needs the source folder to be picked
                ' again. The folder is kept if an exception ends the loop early.
                Directory.Delete(pathinduk, True)

            End If

        Catch sqlException As SqlException

            ' Only SqlExceptions that escape a Save_ method or InsertFileName reach here, such as
            ' a failed connection. Per-record SQL errors are counted inside the Save_ methods
            ' instead. Rows processed before this point stay in the database.
            objProgressBox.StopMe(gParentForm)
            MessageBox.Show(sqlException.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Catch exception As Exception

            ' Covers failures such as an unreadable file or an empty grid cell. The log names the
            ' outlet and table of the row that stopped the loop.
            objProgressBox.StopMe(gParentForm)
            LB.Items.Insert(0, " -----> Error in Row " & strNama_Outlet & " - " & strNamaFile)

            MessageBox.Show(exception.Message, "Failed Save", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            ' Runs on every path, including the No answer, so START and FINISH entries always pair
            ' up in the log.
            LB.Items.Insert(0, Now.ToString() & " -----> Proses Data : FINISH")

            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Reports outstanding data from spINS_Detail_Total. The emptiness check sums all seven totals,
    ''' but the message lists only the Sales, TerimaROG and PettyCash figures.
    ''' </summary>
    Private Sub btnStok_Click(sender As Object, e As EventArgs) Handles btnStok.Click
        Dim Total As Integer = 0

        Call GetTotalNewData()

        Total = intTotalSales + intTotalTerimaROG + intTotalROGPetty + intTotalTransIn + intTotalTransOut + intTotalProd + intTotalWaste

        ' Zero covers both a real empty result and GetTotalNewData's fallback after a query error,
        ' so the two cannot be told apart here.
        If Not Total > 0 Then
            MessageBox.Show("Tidak ada data baru...", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            MessageBox.Show("Data Outstanding saat ini :" & vbCrLf & _
                            " " & vbCrLf & _
                            "Sales = " & intTotalSales & vbCrLf & _
                            "TerimaROG = " & intTotalTerimaROG & vbCrLf & _
                            "PettyCash = " & intTotalROGPetty, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Reruns spINS_Jurnal_ALL for the date picked in dtJurnal inside one transaction, so the
    ''' procedure's work is either committed as a whole or handed to ConnectionRollback.
    ''' </summary>
    Private Sub btnJurnal_Click(sender As Object, e As EventArgs) Handles btnJurnal.Click
        If MessageBox.Show("Yakin akan Re-Calculate Jurnal pada tanggal " & dtJurnal.Value.ToString("dd MMM yyyy") & "..?", "Konfirmasi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor

            LB.Items.Insert(0, Now.ToString() & " -----> Re-Calculate Jurnal tanggal " & dtJurnal.Value.ToString("dd MMM yyyy") & " : START")


            Try
                ' BeginTransaction on the next line needs gObjDbConnection to be open, so this
                ' call must leave it open.
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Dim t As New System.Threading.Thread(AddressOf NyalainProgressBOX)
                t.Start()

                With gObjDbCommand
                    .Connection = gObjDbConnection
                    .Transaction = gObjDbTransaction
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "spINS_Jurnal_ALL"
                    ' The timeout is in seconds and is set on the shared gObjDbCommand. It stays
                    ' in effect for every later command that reuses that object.
                    .CommandTimeout = 12000

                    With .Parameters
                        .Clear()
                        .Add("@Date", SqlDbType.DateTime).Value = dtJurnal.Value
                        ' gStrLoginID is assigned to a SmallInt parameter, so it must hold a
                        ' numeric value in the SmallInt range when the command executes.
                        .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = gStrLoginID
                    End With

                    .ExecuteNonQuery()
                End With

                gObjDbTransaction.Commit()

                LB.Items.Insert(0, " -----> Re-Calculate Jurnal: SUCCESS")

            Catch sqlException As SqlException

                ' Errors 50005 and 2627 are logged as EXISTS. Any other SQL error is logged with
                ' its full text. Both paths end in ConnectionRollback.
                If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                    LB.Items.Insert(0, " -----> Re-Calculate Jurnal: EXISTS")
                Else
                    LB.Items.Insert(0, " -----> Re-Calculate Jurnal: FAILED with error=(" & sqlException.ToString & ")")
                End If

                ConnectionRollback()

            Catch exception As Exception
                ConnectionRollback()
                LB.Items.Insert(0, " -----> Re-Calculate Jurnal: FAILED")

            Finally
                ' Closes the shared connection on success and failure alike, after commit or
                ' rollback has run.
                gObjDbConnection.Close()
                Me.Cursor = Cursors.Default
            End Try

            ' Placed after the Try, so the progress box is stopped and the finish message shown
            ' whether the recalculation succeeded or not.
            objProgressBox.StopMe(gParentForm)
            LB.Items.Insert(0, Now.ToString() & " -----> Re-Calculate Jurnal tanggal " & dtJurnal.Value.ToString("dd MMM yyyy") & " : FINISH")
            MessageBox.Show("Re-Calculate Jurnal selesai diproses", "Finished", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


#Region "Query"

    ''' <summary>
    ''' Returns the form to its start state: no folder, today's journal date, an empty grid,
    ''' validation enabled and processing disabled.
    ''' </summary>
    Private Sub Clear_All()
        txtFile.Text = ""
        dtJurnal.Value = Date.Now
        DGVGrid.Rows.Clear()
        btnValidasi.Enabled = True
        btnProses.Enabled = False
        ' The grid is filled by Rows.Add, not by binding. Clearing DataSource keeps a stray
        ' binding from blocking manual row handling.
        DGVGrid.DataSource = Nothing
        DGVGrid.Refresh()
        LB.Items.Insert(0, Now.ToString() & " -----> << Clear Data >>")

    End Sub

    ''' <summary>
    ''' Returns Nama_Outlet for a three-character outlet code, or an empty string when no row
    ''' matches or any error occurs. Callers treat the empty string as an unknown outlet.
    ''' </summary>
    Private Function GetNamaOutlet(ByVal strKode As String) As String
        Dim bolHasil As String

        Try
            Dim strConString As String = gObjDbConString
            bolHasil = ""
            Using _Connection As New SqlClient.SqlConnection(strConString)
                ' The query also selects Keterangan, but only column 0 is read below.
                Using _Command As New SqlClient.SqlCommand("select Nama_Outlet,Keterangan from master_outlet with(nolock) where Kd_Outlet = @Kd_Outlet", _Connection)
                    _Command.Parameters.AddWithValue("@Kd_Outlet", strKode)
                    _Connection.Open()
                    Dim reader As SqlClient.SqlDataReader = _Command.ExecuteReader()
                    ' If several rows share the code, the loop overwrites the value and the last
                    ' row read wins.
                    While reader.Read
                        bolHasil = reader(0).ToString()
                    End While
                End Using
            End Using

        Catch ex As Exception
            bolHasil = ""
        End Try

        Return bolHasil
    End Function
#End Region


#Region "Proses"
    ''' <summary>
    ''' Rebuilds pathinduk from scratch and copies the picked folder's contents into it. It returns
    ''' False and shows a message on any IO error, so the caller stops the chain.
    ''' </summary>
    Private Function CopyFolder() As Boolean
        Dim strFolder As String = txtFile.Text
        Dim strToPath As String = pathinduk
        Dim bolHasil As Boolean

        Try
            ' Deleting any leftover tree first keeps files from an earlier run from being
            ' extracted and imported again.
            If Directory.Exists(pathinduk) Then
                Directory.Delete(pathinduk, True)
                Directory.CreateDirectory(pathinduk)
            Else
                Directory.CreateDirectory(pathinduk)
            End If

            ' Copies the contents of the source folder, not the folder itself, straight into
            ' pathinduk, so the zip files sit at the top level where BuildDataOutlet lists them.
            ' The True argument overwrites same-named files.
            My.Computer.FileSystem.CopyDirectory(strFolder, strToPath, True)
            bolHasil = True

            LB.Items.Insert(0, " -----> Copy Folder: SUCCESS")

        Catch ex As Exception
            bolHasil = False
            MessageBox.Show("Folder gagal di inisiasi", "Failed Outlet", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LB.Items.Insert(0, " -----> Copy Folder: FAILED")
            LB.Items.Insert(0, " -----> Error Message: " & ex.Message)

        End Try

        Return bolHasil
    End Function
    ''' <summary>
    ''' Checks and extracts every top-level file of pathinduk. Each must end in ".zip" and start
    ''' with a known outlet code. Each is extracted into a same-named subfolder and then deleted.
    ''' The first bad file aborts the loop, deletes the working folder and returns False.
    ''' </summary>
    Private Function BuildDataOutlet() As Boolean
        Dim di As New IO.DirectoryInfo(pathinduk)
        ' The listing is taken before the Try, so an IO error here propagates to btnFolder_Click's
        ' handler instead of this function's Catch.
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim fi As IO.FileInfo
        Dim strPath As String
        Dim strNewPath As String
        Dim bolHasil As Boolean

        Try
            If aryFi.Length > 0 Then
                For Each fi In aryFi
                    ' The comparison is case-sensitive, so a file ending in ".ZIP" is rejected as
                    ' an unknown format.
                    If fi.Extension <> ".zip" Then
                        MessageBox.Show("File format tidak diketahui, " & vbCrLf & _
                                        "Pastikan folder hanya berformat ZIP (.zip) !", "Failed Outlet", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        LB.Items.Insert(0, " -----> Build File: FAILED")
                        LB.Items.Insert(0, " -----> Error Message: File <" & fi.Name & "> Not ZIP extension...")
                        bolHasil = False
                        ' Removes the whole working tree, including folders already extracted from
                        ' earlier files in this loop. Exit Function returns the False just
                        ' assigned.
                        Directory.Delete(pathinduk, True)
                        Exit Function
                    Else
                        ' The first three characters of the file name are the outlet code. For
                        ' example, "A01x.zip" is checked as "A01". A name shorter than three
                        ' characters makes Substring throw, which the Catch turns into a failure
                        ' without deleting the folder.
                        If GetNamaOutlet(fi.Name.Substring(0, 3)) = "" Then
                            MessageBox.Show("Nama File ZIP tidak teridentifikasi Outletnya," & vbCrLf & _
                                            "Silahkan dicek kembali isi folder!", "Failed Outlet", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            LB.Items.Insert(0, " -----> Build File: FAILED")
                            LB.Items.Insert(0, " -----> Error Message: File <" & fi.Name & "> Failed Get Outlet...")
                            bolHasil = False
                            Directory.Delete(pathinduk, True)
                            Exit Function
                        Else
                            strPath = pathinduk & "\" & fi.Name
                            ' Strips ".zip" wherever it occurs in the name, so "A01x.zip" extracts
                            ' into pathinduk\A01x. That folder name later becomes column 3 of the
                            ' grid and the basis of InsertFileName's argument.
                            strNewPath = pathinduk & "\" & Replace(fi.Name, ".zip", "")
                            ' An existing target folder is emptied because ExtractToDirectory
                            ' throws when a file it would write already exists.
                            If Directory.Exists(strNewPath) Then
                                Directory.Delete(strNewPath, True)
                                Directory.CreateDirectory(strNewPath)
                            Else
                                Directory.CreateDirectory(strNewPath)
                            End If

                            ZipFile.ExtractToDirectory(strPath, strNewPath)
                            ' Deleting the archive leaves only outlet folders in pathinduk, which
                            ' is the layout ValidasiFile enumerates.
                            IO.File.Delete(strPath)
                        End If
                    End If
                Next
                ' Reached only after every file passed both checks and was extracted.
                bolHasil = True
                LB.Items.Insert(0, " -----> Build File: SUCCESS")
            Else
                MessageBox.Show("Data tidak ditemukan, " & vbCrLf & _
                                "Pastikan folder berisi data ZIP (.zip) !", "Failed Outlet", MessageBoxButtons.OK, MessageBoxIcon.Error)
                bolHasil = False
                LB.Items.Insert(0, " -----> Build File: FAILED")
                LB.Items.Insert(0, " -----> Error Message: Folder Empty...")
                Directory.Delete(pathinduk, True)
            End If

        Catch ex As Exception
            ' Unlike the explicit checks, an unexpected error here leaves the partly built working
            ' folder in place.
            bolHasil = False
            LB.Items.Insert(0, " -----> Build File: FAILED")
            LB.Items.Insert(0, " -----> Error Message: " & ex.Message)

        End Try

        Return bolHasil

    End Function
    ''' <summary>
    ''' Lists each outlet subfolder's .tho files in the grid and returns "Success" only if at least
    ''' one .tho file exists and header files equal detail files in number. Any exception yields
    ''' "Failed" with the rows added so far left in the grid.
    ''' </summary>
    Private Function ValidasiFile() As String
        Dim diFolder As New IO.DirectoryInfo(pathinduk)
        Dim diOutlet As IO.DirectoryInfo
        Dim aryOutlet As IO.DirectoryInfo()
        Dim aryFi As IO.FileInfo()
        Dim fi As IO.FileInfo
        Dim i As Integer = 0
        Dim intJumlahData As Integer = 0

        Dim kodestore As String
        Dim namastore As String
        Dim strTipe As String = ""
        Dim strTable As String = ""
        Dim Hasil As String
        Dim intHeader As Integer = 0
        Dim intDetail As Integer = 0

        Try
            aryOutlet = diFolder.GetDirectories()
            For Each diOutlet In aryOutlet
                ' The outlet code is re-derived from the folder name, which BuildDataOutlet built
                ' from the zip name. Its name lookup was already checked there.
                kodestore = diOutlet.Name.Substring(0, 3)
                namastore = GetNamaOutlet(kodestore)
                pathOutlet = pathinduk & "\" & diOutlet.Name
                ' diFolder is reused for the outlet folder. The outer loop is unaffected because
                ' aryOutlet was captured before the loop started.
                diFolder = New IO.DirectoryInfo(pathOutlet)
                aryFi = diFolder.GetFiles()


                ' Files are taken in reverse of the order GetFiles returned, and the grid order
                ' set here is the order btnProses_Click imports them.
                For Each fi In aryFi.Reverse
                    ' Only the exact lower-case extension ".tho" is listed. Other files are
                    ' skipped, though the line counter below is still reset for them.
                    If System.IO.Path.GetExtension(fi.Name).ToString = ".tho" Then
                        i = i + 1  'Jumlah file otomatis
                        ' Each line is one record that a Save_ method will send to the database.
                        ' The count shown in column 6 is also the failed count for files no Save_
                        ' method handles.
                        intJumlahData = intJumlahData + System.IO.File.ReadAllLines(pathOutlet & "\" & fi.Name.ToString).Length 'Banyak Data

                        ' The file's first three characters select the table. For example, a file
                        ' starting "TTH" becomes "Transaction Header" and one starting "TID"
                        ' becomes "TransferIn Detail". An unknown prefix yields "Not Found".
                        strTable = fi.Name.ToString.Substring(0, 3)
                        strTable = GetTable(strTable)

                        ' Like with surrounding asterisks tests whether the table name contains
                        ' the word. "Header" and "Detail" files feed the pairing check; every
                        ' other name, including "Not Found", is typed ALONE and not counted.
                        If strTable Like "*Header*" Then
                            intHeader = intHeader + 1
                            strTipe = "HEADER"
                        ElseIf strTable Like "*Detail*" Then
                            intDetail = intDetail + 1
                            strTipe = "DETAIL"
                        Else
                            strTipe = "ALONE"
                        End If

                        ' The nine values fill columns 0 to 8 in the order btnProses_Click reads
                        ' them. Column 8 starts empty and later receives the import result.
                        DGVGrid.Rows.Add(i, kodestore, namastore, diOutlet.Name, fi.Name.ToString, strTable, intJumlahData, strTipe, "")
                    End If

                    ' Reset after every file so each row's count is that file's own line count,
                    ' not a running total.
                    intJumlahData = 0 'Banyak data di reset
                Next
            Next

            LB.Items.Insert(0, " -----> Jumlah File '.tho' : " & i & " File")
            If i > 0 Then 'Jika jumlah file lebih dari 0
                ' The pairing is checked on totals across all outlets. Three header and three
                ' detail files pass; three and two fail. Outlet A with only a header file and
                ' outlet B with only a detail file also pass, since each side totals one.
                If intHeader = intDetail Then
                    Hasil = "Success"
                    LB.Items.Insert(0, " -----> Check File: SUCCESS , File siap untuk diproses")
                Else
                    Hasil = "Failed"
                    LB.Items.Insert(0, " -----> Check File: FAILED , File Header & Detail tidak lengkap")
                End If
            Else
                Hasil = "Failed"
                LB.Items.Insert(0, " -----> Check File: FAILED , File dengan format '.tho' tidak ditemukan")

            End If

        Catch ex As Exception
            ' Any read or lookup error makes the result "Failed", so processing stays disabled.
            Hasil = "Failed"
            LB.Items.Insert(0, " -----> Check File: FAILED")
            LB.Items.Insert(0, " -----> Error Message: " & ex.Message)

        End Try

        Return Hasil

    End Function
    ''' <summary>
    ''' Maps a .tho file's three-character prefix to the table name that btnProses_Click dispatches
    ''' on. Adding a file type needs a case here, a matching case there and a Save_ method; "Not
    ''' Found" marks anything unlisted.
    ''' </summary>
    Private Function GetTable(ByVal parFile As String) As String
        Select Case parFile
            Case "TTH"
                Return "Transaction Header"
            Case "TTD"
                Return "Transaction Detail"
            Case "TP2"
                Return "Periods"
            Case "TCH"
                Return "Cashier History"
            Case "TCP"
                Return "Cashier Periods"
            Case "TCM"
                Return "Cashier Modal"
            Case "TCU"
                Return "Cashier Pickup"
            Case "TTV"
                Return "Transaction Void"
            Case "TD2"
                Return "Deposits"
            Case "TIH"
                Return "TransferIn Header"
            Case "TID"
                Return "TransferIn Detail"
            Case "TOH"
                Return "TransferOut Header"
            Case "TOD"
                Return "TransferOut Detail"
            Case "TRH"
                Return "TerimaROG Header"
            Case "TRD"
                Return "TerimaROG Detail"
            Case "TYH"
                Return "TransROGPetty Header"
            Case "TYD"
                Return "TransROGPetty Detail"
            Case "TPH"
                Return "Production Header"
            Case "TPD"
                Return "Production Detail"
            Case "TWH"
                Return "Waste Header"
            Case "TWD"
                Return "Waste Detail"
            Case Else
                Return "Not Found"
        End Select
    End Function
    ''' <summary>
    ''' Parses a record's date text as month, day, year and 24-hour time, first with slashes and
    ''' then with dashes. If both fail, the second FormatException reaches the caller, where the
    ''' per-record Catch counts the line as failed.
    ''' </summary>
    Private Function FormatDate(ByVal parStringDate As String) As Date

        Try
            ' Leading and trailing spaces are trimmed before parsing. The invariant culture keeps
            ' the separators literal whatever the machine's locale is.
            Return DateTime.ParseExact(Trim(parStringDate), "MM/dd/yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)

        Catch ex As Exception
            Return DateTime.ParseExact(Trim(parStringDate), "MM-dd-yyyy HH:mm:ss", System.Globalization.DateTimeFormatInfo.InvariantInfo)

        End Try

    End Function

    ''' <summary>
    ''' Runs spINS_Detail_Total and copies its seven columns into the form's total fields. With
    ''' several rows the last row wins. Any error resets all seven to zero.
    ''' </summary>
    Private Sub GetTotalNewData()
        Try
            Dim strConString As String = gObjDbConString

            Using _Connection As New SqlClient.SqlConnection(strConString)
                Using _Command As New SqlClient.SqlCommand("exec spINS_Detail_Total", _Connection)

                    _Connection.Open()
                    Dim reader As SqlClient.SqlDataReader = _Command.ExecuteReader()

                    While reader.Read
                        ' Each column is converted implicitly to Integer, so a NULL or non-numeric
                        ' column throws and lands in the Catch that zeroes every total.
                        intTotalSales = reader(0)
                        intTotalTerimaROG = reader(1)
                        intTotalROGPetty = reader(2)
                        intTotalTransIn = reader(3)
                        intTotalTransOut = reader(4)
                        intTotalProd = reader(5)
                        intTotalWaste = reader(6)
                    End While

                End Using

            End Using

        Catch ex As Exception

            intTotalSales = 0
            intTotalTerimaROG = 0
            intTotalROGPetty = 0
            intTotalTransIn = 0
            intTotalTransOut = 0
            intTotalProd = 0
            intTotalWaste = 0

        End Try

    End Sub


    ''' <summary>
    ''' Sends the zip name of the row being processed to spFileReceiveInsert on the shared
    ''' connection. Unlike the per-record handlers, any error is rethrown, so a failure here stops
    ''' btnProses_Click's whole loop.
    ''' </summary>
    Private Sub InsertFileName(ByVal strFileName As String)
        Try
            ' Opens the shared connection for this single call. The Finally closes it again before
            ' the Save_ method opens its own.
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            With gObjDbCommand
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spFileReceiveInsert"

                With .Parameters
                    .Clear()
                    .Add("@Nama_File", SqlDbType.VarChar, 100).Value = strFileName

                End With

                .ExecuteNonQuery()

            End With


        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        Finally
            gObjDbConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Imports cashier history lines over one connection opened for the whole file, with no
    ''' transaction, so each record is written as soon as its procedure runs. Each record has its
    ''' own Try, so one bad line only raises a counter and the rest of the file continues.
    ''' </summary>
    Private Sub Save_CashierHistory(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            ' The whole file is read at once. An empty file gives zero iterations and leaves every
            ' counter at zero.
            strRecord = System.IO.File.ReadAllLines(strPath)

            'Determine connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            For intLoop = 0 To strRecord.Length - 1
                ' A line that splits into fewer fields than the parameters below read raises an
                ' index error, which the per-record Catch counts as failed.
                strFields = strRecord(intLoop).Split("%"c)

                ' Update using stored procedure.
                Try
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Cashier_History"

                        With .Parameters
                            .Clear()
                            ' String fields are assigned to typed parameters and converted only
                            ' when the command executes. A non-numeric or out-of-range value such
                            ' as "abc" for the BigInt fails there and is counted as failed, not
                            ' existed.
                            .Add("@Cashier_History_ID", SqlDbType.BigInt).Value = strFields(0)
                            .Add("@Cashier_ID", SqlDbType.SmallInt).Value = strFields(1)
                            .Add("@Period_ID", SqlDbType.BigInt).Value = strFields(2)
                            .Add("@Cashier_Terminal_ID", SqlDbType.VarChar, 3).Value = Trim(strFields(3))
                            .Add("@Cashier_Qty", SqlDbType.Int).Value = strFields(4)
                            .Add("@Cashier_Total", SqlDbType.Decimal).Value = strFields(5)

                            ' The outlet code comes from the grid row, not from the file, so every
                            ' record in the file is stamped with the folder's outlet.
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                Catch sqlException As SqlException
                    ' SQL errors 50005 and 2627 are tallied as already existing. Every other SQL
                    ' error is tallied as failed, and neither stops the loop.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                Catch exception As Exception
                    intfailed += 1
                End Try
            Next

        Catch sqlException As SqlException
            ' Only errors from reading the file or opening the connection reach these rethrows.
            ' btnProses_Click then stops its loop, while the Finally still closes the connection.
            Throw sqlException
        Catch exception As Exception
            Throw exception
        Finally
            gObjDbConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Imports cashier period lines with the same single-connection, no-transaction pattern as
    ''' Save_CashierHistory. A line needs at least six '%'-separated fields.
    ''' </summary>
    Private Sub Save_CashierPeriods(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try
            strRecord = System.IO.File.ReadAllLines(strPath)
            'Determine connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)


            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)
                ' Update using stored procedure.
                Try
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Cashier_Periods"

                        With .Parameters
                            .Clear()
                            .Add("@Cashier_Period_ID", SqlDbType.BigInt).Value = strFields(0)
                            .Add("@Cashier_ID", SqlDbType.SmallInt).Value = strFields(1)
                            .Add("@Cashier_History_ID", SqlDbType.BigInt).Value = strFields(2)
                            .Add("@Cashier_Terminal_ID", SqlDbType.VarChar, 3).Value = Trim(strFields(3))
                            ' Fields 4 and 5 must hold dates in one of the two layouts FormatDate
                            ' accepts. Otherwise the record is counted as failed.
                            .Add("@Cashier_Period_Open_DT", SqlDbType.DateTime).Value = FormatDate(strFields(4))
                            .Add("@Cashier_Period_Close_DT", SqlDbType.DateTime).Value = FormatDate(strFields(5))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                Catch sqlException As SqlException
                    ' The same existed/failed split applies: error 50005 or 2627 means existed,
                    ' anything else means failed.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                Catch exception As Exception
                    intfailed += 1
                End Try
            Next
        Catch sqlException As SqlException
            Throw sqlException
        Catch exception As Exception
            Throw exception
        Finally
            gObjDbConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Imports cashier modal lines over one connection without a transaction. A line needs at least
    ''' six fields, with the date in field 2 and the amount in field 3.
    ''' </summary>
    Private Sub Save_CashierModal(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)
            'Determine connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)


            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)
                ' Update using stored procedure.
                Try
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Cashier_Modal"

                        With .Parameters
                            .Clear()
                            .Add("@Modal_ID", SqlDbType.BigInt).Value = strFields(0)
                            .Add("@Period_ID", SqlDbType.BigInt).Value = strFields(1)
                            .Add("@Modal_DateTime", SqlDbType.DateTime).Value = FormatDate(strFields(2))
                            ' The amount is converted to Decimal at execution using the current
                            ' culture, so the file's decimal separator must match the machine's
                            ' settings.
                            .Add("@Modal_Amount", SqlDbType.Decimal).Value = strFields(3)
                            .Add("@Modal_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(4))
                            .Add("@Cashier_ID", SqlDbType.SmallInt).Value = strFields(5)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                Catch sqlException As SqlException
                    ' Classification matches the other handlers, so a re-sent modal file reports
                    ' its lines as Existed, not Failed.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                Catch exception As Exception
                    intfailed += 1
                End Try
            Next
        Catch sqlException As SqlException
            Throw sqlException
        Catch exception As Exception
            Throw exception
        Finally
            gObjDbConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Imports cashier pickup lines exactly like Save_CashierModal, with the same field order: ID,
    ''' period, date, amount, terminal, cashier.
    ''' </summary>
    Private Sub Save_CashierPickUp(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)


            'Determine connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)


            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)
                ' Update using stored procedure.
                Try
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Cashier_PickUp"

                        With .Parameters
                            .Clear()
                            .Add("@PickUp_ID", SqlDbType.BigInt).Value = strFields(0)
                            .Add("@Period_ID", SqlDbType.BigInt).Value = strFields(1)
                            ' Field 2 goes through FormatDate, so a badly formatted pickup date
                            ' counts the line as failed without touching the database.
                            .Add("@PickUp_DateTime", SqlDbType.DateTime).Value = FormatDate(strFields(2))
                            .Add("@PickUp_Amount", SqlDbType.Decimal).Value = strFields(3)
                            .Add("@PickUp_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(4))
                            .Add("@Cashier_ID", SqlDbType.SmallInt).Value = strFields(5)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                Catch sqlException As SqlException
                    ' Existed versus failed is decided by the same two SQL error numbers used
                    ' throughout this form.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                Catch exception As Exception
                    intfailed += 1
                End Try
            Next
        Catch sqlException As SqlException
            Throw sqlException
        Catch exception As Exception
            Throw exception
        Finally
            gObjDbConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Imports deposit lines with a connection and a transaction per record. Each line is opened,
    ''' executed, committed or rolled back, and closed on its own, so one failed record never undoes
    ''' another.
    ''' </summary>
    Private Sub Save_Deposits(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try
            strRecord = System.IO.File.ReadAllLines(strPath)

            ' Unlike the single-connection handlers, the connection is opened inside the loop,
            ' once per line.
            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Deposits"

                        With .Parameters
                            .Clear()
                            ' A deposit line needs at least twelve fields. Text fields are trimmed
                            ' before being sent, while numeric fields are passed as raw strings
                            ' for conversion at execution.
                            .Add("@Kd_Deposit", SqlDbType.VarChar, 21).Value = Trim(strFields(0))
                            .Add("@Nama_Deposit", SqlDbType.VarChar, 20).Value = Trim(strFields(1))
                            .Add("@Nominal_Deposit", SqlDbType.Decimal).Value = strFields(2)
                            .Add("@Ket_Deposit", SqlDbType.VarChar, 200).Value = Trim(strFields(3))
                            .Add("@Period_ID", SqlDbType.BigInt).Value = Trim(strFields(4))
                            .Add("@Deposit_DT", SqlDbType.DateTime).Value = FormatDate(strFields(5))
                            .Add("@Deposit_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(6))
                            .Add("@ActiveYN", SqlDbType.VarChar, 1).Value = Trim(strFields(7))
                            .Add("@Deposit_Status", SqlDbType.SmallInt).Value = strFields(8)
                            .Add("@Update_DT", SqlDbType.DateTime).Value = FormatDate(strFields(9))
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = Trim(strFields(10))
                            .Add("@ID_Update", SqlDbType.SmallInt).Value = strFields(11)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()
                    End With
                    ' The success counter is raised before Commit, so it reflects that the
                    ' procedure ran without error in this transaction.
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ' On a SQL error the record's transaction is handed to ConnectionRollback
                    ' instead of being committed.
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    ' Closing here means the next line starts from a closed connection, which
                    ' ConnectionStandard reopens at the top of the loop.
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            ' Only a file read failure reaches this outer handler, because every database error is
            ' caught per record.
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try


    End Sub

    ''' <summary>
    ''' Imports period lines over one connection for the whole file, with no transaction. A line
    ''' needs at least five fields, including two dates that go through FormatDate.
    ''' </summary>
    Private Sub Save_Periods(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)


            'Determine connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)


            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)
                ' Update using stored procedure.
                Try
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Periods"

                        With .Parameters
                            .Clear()
                            .Add("@Period_ID", SqlDbType.BigInt).Value = strFields(0)
                            .Add("@Period_Create_Daily", SqlDbType.DateTime).Value = FormatDate(strFields(1))
                            .Add("@Period_Close_Daily", SqlDbType.DateTime).Value = FormatDate(strFields(2))
                            ' The state is a SmallInt, so the text must be a whole number between
                            ' -32768 and 32767 or the record counts as failed.
                            .Add("@Period_State", SqlDbType.SmallInt).Value = strFields(3)
                            .Add("@Period_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(4))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                Catch sqlException As SqlException
                    ' The same rule applies: error 50005 or 2627 is counted as existed, anything
                    ' else as failed.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                Catch exception As Exception
                    intfailed += 1
                End Try
            Next
        Catch sqlException As SqlException
            Throw sqlException
        Catch exception As Exception
            Throw exception
        Finally
            gObjDbConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Imports production header lines with one connection and one transaction per record, the same
    ''' pattern as Save_Deposits. A line needs at least nine fields.
    ''' </summary>
    Private Sub Save_ProductionHeader(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer
        Try
            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Production_Header"

                        With .Parameters
                            .Clear()
                            ' Trimmed text is still bounded by the declared sizes. For example,
                            ' @Produksi_Num is declared as 17 characters and @Kd_Barang as 7.
                            .Add("@Produksi_Num", SqlDbType.VarChar, 17).Value = Trim(strFields(0))
                            .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = Trim(strFields(1))
                            .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = Trim(strFields(2))
                            .Add("@Qty", SqlDbType.Decimal).Value = strFields(3)
                            .Add("@Satuan", SqlDbType.VarChar, 10).Value = Trim(strFields(4))
                            .Add("@Keterangan", SqlDbType.VarChar, 50).Value = Trim(strFields(5))
                            ' Fields 6 and 7 are both dates. Either one failing FormatDate rolls
                            ' back and fails the line.
                            .Add("@Produksi_Date", SqlDbType.DateTime).Value = FormatDate(strFields(6))
                            .Add("@UpdateTime", SqlDbType.DateTime).Value = FormatDate(strFields(7))
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = strFields(8)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()
                    End With

                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' A duplicate header counts as Existed, which lets the same file be re-sent
                    ' without inflating the Failed count.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()
                Finally
                    gObjDbConnection.Close()
                End Try
            Next
        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try


    End Sub

    ''' <summary>
    ''' Imports production detail lines per record in their own transaction. Lines are keyed by the
    ''' production number in field 0 and the sequence number in field 1, and need at least six
    ''' fields.
    ''' </summary>
    Private Sub Save_ProductionDetail(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Production_Detail"

                        With .Parameters
                            .Clear()
                            .Add("@Produksi_Num", SqlDbType.VarChar, 17).Value = Trim(strFields(0))
                            ' The sequence number is a SmallInt, so values beyond 32767 fail the
                            ' line.
                            .Add("@No_Urut", SqlDbType.SmallInt).Value = strFields(1)
                            .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = Trim(strFields(2))
                            .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = Trim(strFields(3))
                            .Add("@Qty", SqlDbType.Decimal).Value = strFields(4)
                            .Add("@Satuan", SqlDbType.VarChar, 10).Value = Trim(strFields(5))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' Classification and rollback match the header handler, so each detail line
                    ' succeeds or fails on its own.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try


    End Sub

    ''' <summary>
    ''' Imports received-goods header lines, one transaction per record. A line needs at least six
    ''' fields, with two dates in fields 3 and 4.
    ''' </summary>
    Private Sub Save_TerimaROGHeader(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try
            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_TerimaROG_Header"

                        With .Parameters
                            .Clear()
                            .Add("@TerimaROG_Num", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@PO_Num", SqlDbType.VarChar, 15).Value = Trim(strFields(1))
                            .Add("@Keterangan", SqlDbType.VarChar, 50).Value = Trim(strFields(2))
                            ' FormatDate throws for an unparseable date, which reaches the general
                            ' Catch, rolls back and counts the line as failed.
                            .Add("@TerimaROG_Date", SqlDbType.DateTime).Value = FormatDate(strFields(3))
                            .Add("@UpdateTime", SqlDbType.DateTime).Value = FormatDate(strFields(4))
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = strFields(5)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' The counting rule is the same as in every other handler of this form.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try


    End Sub

    ''' <summary>
    ''' Imports received-goods detail lines, one transaction per record. A line needs at least eight
    ''' fields: two quantity and unit pairs, in fields 4 and 5 and in fields 6 and 7.
    ''' </summary>
    Private Sub Save_TerimaROGDetail(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_TerimaROG_Detail"

                        With .Parameters
                            .Clear()
                            .Add("@TerimaROG_Num", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@No_Urut", SqlDbType.SmallInt).Value = strFields(1)
                            .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = Trim(strFields(2))
                            .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = Trim(strFields(3))
                            ' Both quantities are Decimal parameters converted at execution, so
                            ' they must be numeric in the current culture.
                            .Add("@Qty1", SqlDbType.Decimal).Value = strFields(4)
                            .Add("@Satuan1", SqlDbType.VarChar, 10).Value = Trim(strFields(5))
                            .Add("@Qty3", SqlDbType.Decimal).Value = strFields(6)
                            .Add("@Satuan3", SqlDbType.VarChar, 10).Value = Trim(strFields(7))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID
                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' A rejected duplicate rolls back only this line's transaction.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try


    End Sub

    ''' <summary>
    ''' Imports void lines over one connection opened for the whole file, with no transaction. A
    ''' line needs at least four fields: the transaction code, void date, terminal and employee ID.
    ''' </summary>
    Private Sub Save_TransactionVoid(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            'Determine connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)
                ' Update using stored procedure.
                Try
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Transaction_Void"

                        With .Parameters
                            .Clear()
                            .Add("@Trans_Code", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@Void_DT", SqlDbType.DateTime).Value = FormatDate(strFields(1))
                            .Add("@Void_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(2))
                            ' Trim is applied before the SmallInt conversion, so padded numbers
                            ' such as " 12 " still convert.
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = Trim(strFields(3))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                Catch sqlException As SqlException
                    ' Existed or failed follows the shared error-number rule.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                Catch exception As Exception
                    intfailed += 1
                End Try
            Next
        Catch sqlException As SqlException
            Throw sqlException
        Catch exception As Exception
            Throw exception
        Finally
            gObjDbConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Imports sales header lines, one connection and transaction per record. A line needs at least
    ''' sixteen fields. The discount in field 5 is sent as text of at most six characters, while its
    ''' amount in field 6 is numeric.
    ''' </summary>
    Private Sub Save_TransactionHeader(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Transaction_Header"

                        With .Parameters
                            .Clear()
                            ' The transaction code in field 0 is the key that the detail lines of
                            ' Save_TransactionDetail repeat in their own field 0.
                            .Add("@Trans_Code", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@Period_ID", SqlDbType.BigInt).Value = strFields(1)
                            .Add("@Trans_Mode", SqlDbType.SmallInt).Value = strFields(2)
                            .Add("@Trans_DT", SqlDbType.DateTime).Value = FormatDate(strFields(3))
                            .Add("@Trans_SubTotal", SqlDbType.Decimal).Value = strFields(4)
                            .Add("@Trans_Disc", SqlDbType.VarChar, 6).Value = Trim(strFields(5))
                            .Add("@Trans_Nilai_Disc", SqlDbType.Decimal).Value = strFields(6)
                            .Add("@Trans_TAX", SqlDbType.Decimal).Value = strFields(7)
                            .Add("@Trans_Total", SqlDbType.Decimal).Value = strFields(8)
                            .Add("@Trans_Payment", SqlDbType.Decimal).Value = strFields(9)
                            .Add("@Payment_Code", SqlDbType.SmallInt).Value = strFields(10)
                            .Add("@DepositYN", SqlDbType.VarChar, 1).Value = Trim(strFields(11))
                            .Add("@Kd_Deposit", SqlDbType.VarChar, 21).Value = Trim(strFields(12))
                            .Add("@ActiveYN", SqlDbType.VarChar, 1).Value = Trim(strFields(13))
                            .Add("@Trans_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(14))
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = strFields(15)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' A re-sent header is counted as Existed and its transaction rolled back.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try

    End Sub

    ''' <summary>
    ''' Imports sales detail lines. Within one transaction per line, it writes the detail row, one
    ''' SalesTran row for the main menu item and one more for each non-empty package slot. One
    ''' success is counted per line, and any error in any of these calls rolls all of them back.
    ''' </summary>
    Private Sub Save_TransactionDetail(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try
            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                ' A detail line must split into at least 38 fields, 0 to 37. With fewer, the
                ' package parameters below throw an index error and the line fails.
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Transaction_Detail"

                        With .Parameters
                            .Clear()
                            .Add("@Trans_Code", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@Trans_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(1))
                            .Add("@No_Urut", SqlDbType.SmallInt).Value = strFields(2)
                            .Add("@Kd_Menu", SqlDbType.VarChar, 4).Value = Trim(strFields(3))
                            .Add("@Price", SqlDbType.Decimal).Value = strFields(4)
                            .Add("@Item_Qty", SqlDbType.Int).Value = strFields(5)
                            .Add("@Disc", SqlDbType.SmallInt).Value = strFields(6)
                            .Add("@Nilai_Disc", SqlDbType.Decimal).Value = strFields(7)
                            ' Fields 8 to 37 fill the thirty Menu_List parameters in order, each
                            ' trimmed and limited to four characters.
                            .Add("@Menu_List1", SqlDbType.VarChar, 4).Value = Trim(strFields(8))
                            .Add("@Menu_List2", SqlDbType.VarChar, 4).Value = Trim(strFields(9))
                            .Add("@Menu_List3", SqlDbType.VarChar, 4).Value = Trim(strFields(10))
                            .Add("@Menu_List4", SqlDbType.VarChar, 4).Value = Trim(strFields(11))
                            .Add("@Menu_List5", SqlDbType.VarChar, 4).Value = Trim(strFields(12))
                            .Add("@Menu_List6", SqlDbType.VarChar, 4).Value = Trim(strFields(13))
                            .Add("@Menu_List7", SqlDbType.VarChar, 4).Value = Trim(strFields(14))
                            .Add("@Menu_List8", SqlDbType.VarChar, 4).Value = Trim(strFields(15))
                            .Add("@Menu_List9", SqlDbType.VarChar, 4).Value = Trim(strFields(16))
                            .Add("@Menu_List10", SqlDbType.VarChar, 4).Value = Trim(strFields(17))
                            .Add("@Menu_List11", SqlDbType.VarChar, 4).Value = Trim(strFields(18))
                            .Add("@Menu_List12", SqlDbType.VarChar, 4).Value = Trim(strFields(19))
                            .Add("@Menu_List13", SqlDbType.VarChar, 4).Value = Trim(strFields(20))
                            .Add("@Menu_List14", SqlDbType.VarChar, 4).Value = Trim(strFields(21))
                            .Add("@Menu_List15", SqlDbType.VarChar, 4).Value = Trim(strFields(22))
                            .Add("@Menu_List16", SqlDbType.VarChar, 4).Value = Trim(strFields(23))
                            .Add("@Menu_List17", SqlDbType.VarChar, 4).Value = Trim(strFields(24))
                            .Add("@Menu_List18", SqlDbType.VarChar, 4).Value = Trim(strFields(25))
                            .Add("@Menu_List19", SqlDbType.VarChar, 4).Value = Trim(strFields(26))
                            .Add("@Menu_List20", SqlDbType.VarChar, 4).Value = Trim(strFields(27))
                            .Add("@Menu_List21", SqlDbType.VarChar, 4).Value = Trim(strFields(28))
                            .Add("@Menu_List22", SqlDbType.VarChar, 4).Value = Trim(strFields(29))
                            .Add("@Menu_List23", SqlDbType.VarChar, 4).Value = Trim(strFields(30))
                            .Add("@Menu_List24", SqlDbType.VarChar, 4).Value = Trim(strFields(31))
                            .Add("@Menu_List25", SqlDbType.VarChar, 4).Value = Trim(strFields(32))
                            .Add("@Menu_List26", SqlDbType.VarChar, 4).Value = Trim(strFields(33))
                            .Add("@Menu_List27", SqlDbType.VarChar, 4).Value = Trim(strFields(34))
                            .Add("@Menu_List28", SqlDbType.VarChar, 4).Value = Trim(strFields(35))
                            .Add("@Menu_List29", SqlDbType.VarChar, 4).Value = Trim(strFields(36))
                            .Add("@Menu_List30", SqlDbType.VarChar, 4).Value = Trim(strFields(37))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()
                    End With


                    'Sales Tran

                    With cmdSalesTran
                        ' cmdSalesTran runs on the same connection and transaction as the detail
                        ' insert, so a SalesTran failure also undoes the detail row.
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_SalesTran"

                        With .Parameters
                            .Clear()
                            .Add("@Trans_Code", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@Trans_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(1))
                            ' The main item uses the menu code in field 3 and the quantity in
                            ' field 5.
                            .Add("@Kd_Menu", SqlDbType.VarChar, 4).Value = Trim(strFields(3))
                            .Add("@Item_Qty", SqlDbType.Int).Value = strFields(5)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With

                    ' Walks the same fields 8 to 37 sent as Menu_List values and records each
                    ' filled slot as its own SalesTran row with the line's quantity. For example,
                    ' a line with codes in fields 8 and 9 produces three SalesTran calls in total.
                    Dim a As Integer
                    'Menu Paket
                    For a = 8 To 37   'Current Structure (XML) with maximum 30 Paket
                        ' Blank or space-only slots are skipped, so an unfilled package slot
                        ' creates no SalesTran row.
                        If Not Trim(strFields(a)) & "" = "" Then
                            With cmdSalesTran
                                .Connection = gObjDbConnection
                                .Transaction = gObjDbTransaction
                                .CommandType = CommandType.StoredProcedure
                                .CommandText = "spINS_SalesTran"

                                With .Parameters
                                    .Clear()
                                    .Add("@Trans_Code", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                                    .Add("@Trans_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(1))
                                    .Add("@Kd_Menu", SqlDbType.VarChar, 4).Value = Trim(strFields(a))
                                    ' The package rows send the same field 5 quantity as the main
                                    ' item, declared here as Decimal, not Int.
                                    .Add("@Item_Qty", SqlDbType.Decimal).Value = strFields(5)
                                    .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                                End With

                                .ExecuteNonQuery()

                            End With

                        End If
                    Next

                    ' Reached only after the detail insert and every SalesTran call succeeded, so
                    ' one line equals one success however many rows it wrote.
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' Any SQL error, from the detail insert or from any SalesTran call, is
                    ' classified and the whole line is rolled back.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception

                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception

            Throw exception
        Finally
            ' The outer Finally closes the connection again after the loop or after a rethrown
            ' read error. The inner Finally has already closed it after each line.
            gObjDbConnection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Per record, runs spINS_Transaction_BebanSelisih and then spINS_Transaction_HPP in one
    ''' transaction. Both are keyed by the transaction code in field 0 and the terminal in field 14,
    ''' which is the header file's layout. No counters are changed, and a failure only rolls that
    ''' line back.
    ''' </summary>
    Private Sub Save_TransactionJurnal(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Transaction_BebanSelisih"

                        With .Parameters
                            .Clear()
                            .Add("@Trans_Code", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            ' Field 14 is read, so a line needs at least fifteen fields. A shorter
                            ' line throws, and the line is rolled back.
                            .Add("@Trans_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(14))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With

                    'Beban Selisih COGS
                    With cmdHPP
                        ' cmdHPP shares the connection and transaction with the first procedure,
                        ' so both commit or roll back together.
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Transaction_HPP"

                        With .Parameters
                            .Clear()
                            .Add("@Trans_Code", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@Trans_TerminalID", SqlDbType.VarChar, 3).Value = Trim(strFields(14))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With

                    gObjDbTransaction.Commit()

                Catch exception As Exception

                    ' Every exception, SQL or otherwise, lands here, so the outer SqlException
                    ' handler only sees errors from reading the file or opening the connection.
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception

            Throw exception

        End Try

    End Sub


    ''' <summary>
    ''' Imports transfer-in header lines over one connection for the whole file, without a
    ''' transaction. A line needs at least seven fields, with dates in fields 4 and 5.
    ''' </summary>
    Private Sub Save_TransferInHeader(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try
            strRecord = System.IO.File.ReadAllLines(strPath)
            'Determine connection
            ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)


            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)
                ' Update using stored procedure.
                Try
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_TransferIn_Header"

                        With .Parameters
                            .Clear()
                            .Add("@TransferIn_Num", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            ' The origin location is limited to three characters, the same size as
                            ' the outlet code.
                            .Add("@Lokasi_Asal", SqlDbType.VarChar, 3).Value = Trim(strFields(1))
                            .Add("@No_SJ", SqlDbType.VarChar, 17).Value = Trim(strFields(2))
                            .Add("@Keterangan", SqlDbType.VarChar, 50).Value = Trim(strFields(3))
                            .Add("@TransferIn_Date", SqlDbType.DateTime).Value = FormatDate(strFields(4))
                            .Add("@UpdateTime", SqlDbType.DateTime).Value = FormatDate(strFields(5))
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = strFields(6)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID
                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1

                Catch sqlException As SqlException
                    ' Existed or failed follows the shared rule, and the loop carries on to the
                    ' next line.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If

                Catch exception As Exception
                    intfailed += 1

                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        Finally
            gObjDbConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Imports transfer-in detail lines, one transaction per record. A line needs at least eight
    ''' fields, laid out like the received-goods detail lines.
    ''' </summary>
    Private Sub Save_TransferInDetail(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_TransferIn_Detail"

                        With .Parameters
                            .Clear()
                            .Add("@TransferIn_Num", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@No_Urut", SqlDbType.SmallInt).Value = strFields(1)
                            .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = Trim(strFields(2))
                            .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = Trim(strFields(3))
                            ' Quantities in fields 4 and 6 are Decimal, paired with units in
                            ' fields 5 and 7.
                            .Add("@Qty1", SqlDbType.Decimal).Value = strFields(4)
                            .Add("@Satuan1", SqlDbType.VarChar, 10).Value = Trim(strFields(5))
                            .Add("@Qty3", SqlDbType.Decimal).Value = strFields(6)
                            .Add("@Satuan3", SqlDbType.VarChar, 10).Value = Trim(strFields(7))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' A failure rolls back only this line's transaction and raises one counter.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try
    End Sub

    ''' <summary>
    ''' Imports transfer-out header lines, one transaction per record. A line needs at least seven
    ''' fields, with the destination in field 1 and dates in fields 4 and 5.
    ''' </summary>
    Private Sub Save_TransferOutHeader(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_TransferOut_Header"

                        With .Parameters
                            .Clear()
                            ' The transfer-out number allows 17 characters, one more than the
                            ' transfer-in number.
                            .Add("@TransferOut_Num", SqlDbType.VarChar, 17).Value = Trim(strFields(0))
                            .Add("@Lokasi_Tujuan", SqlDbType.VarChar, 3).Value = Trim(strFields(1))
                            .Add("@No_SR", SqlDbType.VarChar, 20).Value = Trim(strFields(2))
                            .Add("@Keterangan", SqlDbType.VarChar, 50).Value = Trim(strFields(3))
                            .Add("@TransferOut_Date", SqlDbType.DateTime).Value = FormatDate(strFields(4))
                            .Add("@UpdateTime", SqlDbType.DateTime).Value = FormatDate(strFields(5))
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = strFields(6)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' The counting and rollback rule matches the other per-record transaction
                    ' handlers.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try

    End Sub

    ''' <summary>
    ''' Imports transfer-out detail lines, one transaction per record, keyed by the transfer-out
    ''' number and sequence number. A line needs at least eight fields.
    ''' </summary>
    Private Sub Save_TransferOutDetail(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_TransferOut_Detail"

                        With .Parameters
                            .Clear()
                            .Add("@TransferOut_Num", SqlDbType.VarChar, 17).Value = Trim(strFields(0))
                            .Add("@No_Urut", SqlDbType.SmallInt).Value = strFields(1)
                            .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = Trim(strFields(2))
                            .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = Trim(strFields(3))
                            ' Both quantities must convert to Decimal at execution, or the line is
                            ' rolled back and counted as failed.
                            .Add("@Qty1", SqlDbType.Decimal).Value = strFields(4)
                            .Add("@Satuan1", SqlDbType.VarChar, 10).Value = Trim(strFields(5))
                            .Add("@Qty3", SqlDbType.Decimal).Value = strFields(6)
                            .Add("@Satuan3", SqlDbType.VarChar, 10).Value = Trim(strFields(7))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()
                Catch sqlException As SqlException
                    ' Classification is the same as elsewhere: error 50005 or 2627 means existed.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException
        Catch exception As Exception
            Throw exception
        End Try


    End Sub

    ''' <summary>
    ''' Imports petty purchase header lines, one transaction per record. A line needs at least seven
    ''' fields, with the total in field 3 and dates in fields 4 and 5.
    ''' </summary>
    Private Sub Save_TransROGPettyHeader(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_TransROGPetty_Header"

                        With .Parameters
                            .Clear()
                            .Add("@TransROG_Num", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@No_Invoice", SqlDbType.VarChar, 20).Value = Trim(strFields(1))
                            .Add("@Keterangan", SqlDbType.VarChar, 50).Value = Trim(strFields(2))
                            ' The total is converted to Decimal at execution in the current
                            ' culture.
                            .Add("@Total", SqlDbType.Decimal).Value = strFields(3)
                            .Add("@TransROG_Date", SqlDbType.DateTime).Value = FormatDate(strFields(4))
                            .Add("@UpdateTime", SqlDbType.DateTime).Value = FormatDate(strFields(5))
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = strFields(6)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' A duplicate rolls back and counts as Existed; any other SQL error counts as
                    ' Failed.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1

                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally

                    gObjDbConnection.Close()
                End Try

            Next

        Catch sqlException As SqlException

            Throw sqlException

        Catch exception As Exception

            Throw exception

        End Try

    End Sub

    ''' <summary>
    ''' Imports petty purchase detail lines, one transaction per record. A line needs at least ten
    ''' fields: the same eight as other detail files plus a price in field 8 and a total in field 9.
    ''' </summary>
    Private Sub Save_TransROGPettyDetail(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)

            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_TransROGPetty_Detail"

                        With .Parameters
                            .Clear()
                            .Add("@TransROG_Num", SqlDbType.VarChar, 16).Value = Trim(strFields(0))
                            .Add("@No_Urut", SqlDbType.SmallInt).Value = strFields(1)
                            .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = Trim(strFields(2))
                            .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = Trim(strFields(3))
                            .Add("@Qty1", SqlDbType.Decimal).Value = strFields(4)
                            .Add("@Satuan1", SqlDbType.VarChar, 10).Value = Trim(strFields(5))
                            .Add("@Qty3", SqlDbType.Decimal).Value = strFields(6)
                            .Add("@Satuan3", SqlDbType.VarChar, 10).Value = Trim(strFields(7))
                            ' Price and total are sent as given. Nothing here checks that the
                            ' total matches quantity times price.
                            .Add("@Harga", SqlDbType.Decimal).Value = strFields(8)
                            .Add("@Total", SqlDbType.Decimal).Value = strFields(9)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()
                Catch sqlException As SqlException
                    ' Each line's outcome is counted on its own.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next
        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try


    End Sub


    ''' <summary>
    ''' Imports waste header lines, one transaction per record. A line needs at least five fields,
    ''' with dates in fields 2 and 3.
    ''' </summary>
    Private Sub Save_WasteHeader(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)


            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)

                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Waste_Header"

                        With .Parameters
                            .Clear()
                            .Add("@Waste_Num", SqlDbType.VarChar, 17).Value = Trim(strFields(0))
                            .Add("@Keterangan", SqlDbType.VarChar, 50).Value = Trim(strFields(1))
                            ' A bad date in either field fails and rolls back the line.
                            .Add("@Waste_Date", SqlDbType.DateTime).Value = FormatDate(strFields(2))
                            .Add("@UpdateTime", SqlDbType.DateTime).Value = FormatDate(strFields(3))
                            .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = strFields(4)
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID
                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1
                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' Existed and failed are split by the same error numbers.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()
                End Try
            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try


    End Sub

    ''' <summary>
    ''' Imports waste detail lines, one transaction per record. A line needs at least eight fields,
    ''' laid out like the other stock detail files.
    ''' </summary>
    Private Sub Save_WasteDetail(ByVal strPath As String, ByVal strOutletID As String)
        Dim strRecord() As String
        Dim strFields() As String
        Dim intLoop As Integer

        Try

            strRecord = System.IO.File.ReadAllLines(strPath)


            For intLoop = 0 To strRecord.Length - 1
                strFields = strRecord(intLoop).Split("%"c)


                'Determine connection
                ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

                'Begin new tx so we can COMMIT of ROLLBACK later
                gObjDbTransaction = gObjDbConnection.BeginTransaction()

                Try

                    ' Insert using stored procedure.
                    With gObjDbCommand
                        .Connection = gObjDbConnection
                        .Transaction = gObjDbTransaction
                        .CommandType = CommandType.StoredProcedure
                        .CommandText = "spINS_Waste_Detail"

                        With .Parameters
                            .Clear()
                            .Add("@Waste_Num", SqlDbType.VarChar, 17).Value = Trim(strFields(0))
                            .Add("@No_Urut", SqlDbType.SmallInt).Value = strFields(1)
                            .Add("@Kd_Barang", SqlDbType.VarChar, 7).Value = Trim(strFields(2))
                            .Add("@Nama_Barang", SqlDbType.VarChar, 50).Value = Trim(strFields(3))
                            ' The quantity and unit pairs are in fields 4 and 5 and in fields 6
                            ' and 7.
                            .Add("@Qty1", SqlDbType.Decimal).Value = strFields(4)
                            .Add("@Satuan1", SqlDbType.VarChar, 10).Value = Trim(strFields(5))
                            .Add("@Qty3", SqlDbType.Decimal).Value = strFields(6)
                            .Add("@Satuan3", SqlDbType.VarChar, 10).Value = Trim(strFields(7))
                            .Add("@Kd_Outlet", SqlDbType.VarChar, 3).Value = strOutletID

                        End With

                        .ExecuteNonQuery()

                    End With
                    intsuccess += 1

                    gObjDbTransaction.Commit()

                Catch sqlException As SqlException
                    ' A rejected line is rolled back without affecting the lines before it.
                    If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                        intExist += 1
                    Else
                        intfailed += 1
                    End If
                    ConnectionRollback()

                Catch exception As Exception
                    intfailed += 1
                    ConnectionRollback()

                Finally
                    gObjDbConnection.Close()

                End Try


            Next

        Catch sqlException As SqlException
            Throw sqlException

        Catch exception As Exception
            Throw exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs spINS_Detail_SalesTran for the logged-in user on the shared command with a long
    ''' timeout. It logs the outcome and returns True only when the procedure completes.
    ''' </summary>
    Private Function Save_Detail_SalesTran() As Boolean
        ' Called outside the Try, so a failure to connect propagates to the caller instead of
        ' returning False.
        ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

        Try

            With gObjDbCommand
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spINS_Detail_SalesTran"
                ' The 12000-second timeout stays on the shared command for later users of it.
                gObjDbCommand.CommandTimeout = 12000

                With .Parameters
                    .Clear()
                    .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = gStrLoginID
                End With

                .ExecuteNonQuery()

            End With

            LB.Items.Insert(0, " -----> Detail Sales Transaction : SUCCESS")
            Return True

        Catch sqlException As SqlException
            ' Both branches log the full exception and return False, so the error number does not
            ' change the outcome here.
            If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                LB.Items.Insert(0, " -----> Detail Sales Transaction : FAILED (" & sqlException.ToString & ")")
                Return False
            Else
                LB.Items.Insert(0, " -----> Detail Sales Transaction : FAILED (" & sqlException.ToString & ")")
                Return False
            End If

        Catch exception As Exception
            LB.Items.Insert(0, " -----> Detail Sales Transaction : FAILED (" & exception.ToString & ")")
            Return False

        Finally
            gObjDbConnection.Close()
            ' The Finally also resets the cursor, so a caller that set the wait cursor gets it
            ' cleared here.
            Me.Cursor = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Same flow as Save_Detail_SalesTran, running spINS_Detail_TerimaROG for the logged-in user
    ''' and returning True only on completion.
    ''' </summary>
    Private Function Save_Detail_TerimaROG() As Boolean
        ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

        Try
            With gObjDbCommand
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spINS_Detail_TerimaROG"
                gObjDbCommand.CommandTimeout = 12000

                With .Parameters
                    .Clear()
                    .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = gStrLoginID
                End With

                .ExecuteNonQuery()

            End With

            LB.Items.Insert(0, " -----> Detail Terima ROG : SUCCESS")
            Return True

        Catch sqlException As SqlException
            ' Whatever the error number, the result is False with the exception text in the log.
            If sqlException.Number = 50005 Or sqlException.Number = 2627 Then
                LB.Items.Insert(0, " -----> Detail Terima ROG : FAILED (" & sqlException.ToString & ")")
                Return False
            Else
                LB.Items.Insert(0, " -----> Detail Terima ROG : FAILED (" & sqlException.ToString & ")")
                Return False
            End If
        Catch exception As Exception
            LB.Items.Insert(0, " -----> Detail Terima ROG : FAILED (" & exception.ToString & ")")
            Return False

        Finally
            gObjDbConnection.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Same flow again for spINS_Detail_TransROGPetty, logging the outcome and returning True only
    ''' when the procedure finishes without error.
    ''' </summary>
    Private Function Save_Detail_TransROGPetty() As Boolean
        ConnectionStandard(gStrDBServerName, gStrDBName, gStrDBUserID, gStrDBUserPwd)

        Try
            With gObjDbCommand
                .Connection = gObjDbConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "spINS_Detail_TransROGPetty"
                gObjDbCommand.CommandTimeout = 12000

                With .Parameters
                    .Clear()
                    .Add("@ID_Karyawan", SqlDbType.SmallInt).Value = gStrLoginID
                End With

                .ExecuteNonQuery()

            End With

            LB.Items.Insert(0, " -----> Detail TransROGPetty : SUCCESS")
            Return True

        Catch sqlException As SqlException

            ' Both SQL branches log the same message and return False.
            If sqlException.Number = 50005 Or sqlException.Number = 2627 Then

                LB.Items.Insert(0, " -----> Detail TransROGPetty : FAILED (" & sqlException.ToString & ")")

                Return False
            Else
                LB.Items.Insert(0, " -----> Detail TransROGPetty : FAILED (" & sqlException.ToString & ")")
                Return False
            End If
        Catch exception As Exception
            LB.Items.Insert(0, " -----> Detail TransROGPetty : FAILED (" & exception.ToString & ")")
            Return False

        Finally
            gObjDbConnection.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Function

#End Region

End Class
