' Exports data for one outlet, or for all outlets, from SQL Server stored procedures into
' percent-delimited .udo text files, then zips each dated export folder under the application's
' SendData directory. The type chosen in cboType drives every step. Search fills the grid through
' GetListGrid, and HitungTotalData turns the Create button on when column 3 sums above zero.
' Create then calls BuildFolder, which sets the shared path fields, runs the matching Write_
' method, zips the folder and deletes it. The master-data writers show mObjProgbar, which is
' created on a second thread, so cross-thread checks are turned off at load.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.IO.Compression
Imports System.Threading

Public Class frmSendData

    ''' <summary>
    ''' Root of every export; each type gets its own subfolder beneath it.
    ''' </summary>
    Private pathinduk As String = Application.StartupPath & "\SendData"
    ''' <summary>
    ''' These three paths keep their initial value until BuildFolder reaches a matching type case,
    ''' and later runs reuse whatever that call last set. pathtype is also read by the writers' log
    ''' lines and by the Explorer launch in btnCreate_Click.
    ''' </summary>
    Private pathtype As String = "\ERROR"
    Private pathsave As String = "\ERROR"
    Private namafoldersave As String = "\ERROR"

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        GroupBox3.ForeColor = Color.White

        ' Turns off the WinForms check that throws when a control is touched from a thread other
        ' than its owner; NyalainProgressBOX runs on a separate thread started by Write_MasterData
        ' and Write_DataUpdate.
        CheckForIllegalCrossThreadCalls = False

        LB.Items.Insert(0, "" & Now.ToString & " -----> Aplikasi: START")

        dtTgl.Value = DateTime.Now

        ' Only READ access hides Search; an access value matching no case leaves btnSearch as the
        ' designer set it.
        Select Case GetAksesUser(gStrLoginID, "frmSendData")
            Case "READ" : btnSearch.Visible = False
            Case "NEW" : btnSearch.Visible = True
            Case "EDIT" : btnSearch.Visible = True
            Case "FULL" : btnSearch.Visible = True
            Case "CUSTOM" : btnSearch.Visible = True
        End Select

        ' Create stays off until HitungTotalData finds a positive total after a search.
        btnCreate.Enabled = False

    End Sub

    Private Sub LoadGrid()

        Try
            Cursor = Cursors.WaitCursor

            ' The column setup runs after the new data source is bound; any query error lands in
            ' the Catch below and is shown instead of being raised.
            DGVGrid.DataSource = GetListGrid()
            SetupGrid(DGVGrid, "H")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Pesan Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Function GetListGrid() As DataTable
        GetListGrid = New DataTable
        Dim sqlconn As String = gObjDbConString
        Dim strSQL As String = ""

        If cboType.Text = "ADJUSTMENT" Then
            strSQL = "exec spGET_Adjustment_Stok @IDAsal"
        ElseIf cboType.Text = "STOK SYNC" Then
            strSQL = "exec spGET_StokSync @IDAsal"
        ElseIf cboType.Text = "MASTER DATA" Then
            strSQL = "exec spGET_Master_Total 'ALL'"
        ElseIf cboType.Text = "DATA UPDATE" Then
            strSQL = "exec spGET_Master_Total 'UPDATE'"
        End If

        Using objSqlConnection As New SqlConnection(sqlconn)
            Using objSqlCommand As New SqlCommand(strSQL, objSqlConnection)
                objSqlCommand.Parameters.AddWithValue("@IDAsal", txtIDAsal.Text)
                objSqlConnection.Open()
                Dim objSqlDataReader As SqlDataReader = objSqlCommand.ExecuteReader()
                GetListGrid.Load(objSqlDataReader)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Prepares the export folder and returns its full path, or the marker "ADA" when a zip of the
    ''' same name already exists. With type ADJUSTMENT, outlet 012 and ddMMyy giving 050324, the
    ''' path is SendData\ADJUSTMENT\012_ADJ_FHO_050324. STOK SYNC puts no underscore between the ID
    ''' and FHO (012FHO_050324). MASTER DATA and DATA UPDATE use only FHO_ plus the date.
    ''' </summary>
    Private Function BuildFolder() As String
        If Directory.Exists(pathinduk) Then
        Else
            Directory.CreateDirectory(pathinduk)
        End If

        Select Case cboType.Text
            Case "ADJUSTMENT"
                pathtype = pathinduk & "\" & "ADJUSTMENT"
                namafoldersave = txtIDAsal.Text & "_ADJ_FHO_" & dtTgl.Value.ToString("ddMMyy", CultureInfo.InvariantCulture)
                pathsave = pathtype & "\" & namafoldersave
            Case "STOK SYNC"
                pathtype = pathinduk & "\" & "STOK SYNC"
                namafoldersave = txtIDAsal.Text & "FHO_" & dtTgl.Value.ToString("ddMMyy", CultureInfo.InvariantCulture)
                pathsave = pathtype & "\" & namafoldersave
            Case "MASTER DATA"
                pathtype = pathinduk & "\" & "MASTER DATA"
                namafoldersave = "FHO_" & dtTgl.Value.ToString("ddMMyy", CultureInfo.InvariantCulture)
                pathsave = pathtype & "\" & namafoldersave
            Case "DATA UPDATE"
                pathtype = pathinduk & "\" & "DATA UPDATE"
                namafoldersave = "FHO_" & dtTgl.Value.ToString("ddMMyy", CultureInfo.InvariantCulture)
                pathsave = pathtype & "\" & namafoldersave
        End Select

        If Directory.Exists(pathtype) Then
        Else
            Directory.CreateDirectory(pathtype)
        End If

        ' Only the zip decides whether an export already exists. A plain folder of the same name
        ' left behind by a failed run passes this test, and CreateDirectory then reuses it without
        ' error.
        If File.Exists(pathsave & ".zip") Then
            BuildFolder = "ADA"
            LB.Items.Insert(0, " ---> File Exists at [" & pathtype & "]")
        Else
            Directory.CreateDirectory(pathsave)
            BuildFolder = pathsave
        End If
    End Function

    ''' <summary>
    ''' Writes every row returned by spGET_Adjustment_Stok into one file named TAS plus yyMMdd. The
    ''' query is run again here, so the file reflects the database now, not the rows shown in the
    ''' grid.
    ''' </summary>
    Private Sub Write_Adjustment(ByVal parfoldersavepath As String)
        Dim pathfile As Object
        pathfile = parfoldersavepath & "\" & "TAS" & dtTgl.Value.ToString("yyMMdd", CultureInfo.InvariantCulture) & ".udo"

        Try
            Dim objTable As New DataTable
            Dim SQLconn As String = gObjDbConString

            Using objSqlConnection As New SqlConnection(SQLconn)
                Using objCommand As New SqlCommand("exec spGET_Adjustment_Stok @IDAsal", objSqlConnection)
                    objCommand.Parameters.AddWithValue("@IDAsal", txtIDAsal.Text)
                    objSqlConnection.Open()
                    Dim objSqlDataReader As SqlDataReader = objCommand.ExecuteReader()
                    objTable.Load(objSqlDataReader)
                End Using
            End Using

            ' The file is created before the loop, so an empty result still leaves an empty file,
            ' unlike Write_MD_ALL, which skips empty tables.
            CreateFile(pathfile)

            Dim xStr As String = ""
            Dim tgl As DateTime = CDate("1900-01-01")
            ' Fields are joined with % and the last column gets none. Values X, 5 and 7 become
            ' X%5%7, and a null cell turns into an empty field, so X, null, 7 gives X%%7.
            ' WriteFile is called once per row with the joined text.
            For r As Integer = 0 To objTable.Rows.Count - 1
                For c As Integer = 0 To objTable.Columns.Count - 1
                    If c = objTable.Columns.Count - 1 Then
                        ' Date cells use MM/dd/yyyy HH:mm:ss at column index 4 and yyyyMMdd in any
                        ' other column. In this last-column branch the index-4 format applies only
                        ' when the result has exactly five columns.
                        If TypeOf (objTable.Rows(r)(c)) Is DateTime Then
                            tgl = CDate(objTable.Rows(r)(c))
                            If c = 4 Then
                                xStr &= tgl.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
                            Else
                                xStr &= tgl.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
                            End If
                        Else
                            xStr &= objTable.Rows(r)(c).ToString
                        End If
                    Else
                        If TypeOf (objTable.Rows(r)(c)) Is DateTime Then
                            tgl = CDate(objTable.Rows(r)(c))
                            If c = 4 Then
                                xStr &= tgl.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "%"
                            Else
                                xStr &= tgl.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & "%"
                            End If
                        Else
                            xStr &= objTable.Rows(r)(c).ToString & "%"
                        End If
                    End If
                Next
                WriteFile(pathfile, xStr)
                ' Cleared so the next row starts from an empty line.
                xStr = ""
            Next

            LB.Items.Insert(0, " ---> File Success Created ")
            LB.Items.Insert(0, " ---> File at [" & pathtype & "]")
        Catch ex As Exception
            LB.Items.Insert(0, " ---> File Failed Created ")
            MessageBox.Show(ex.ToString(), "Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Rethrows after its own message, so btnCreate_Click also logs FAILED, shows a second
            ' message, skips spInsertProsesData and leaves the folder unzipped.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as Write_Adjustment, with prefix SAO and spGET_StokSync. Here every DateTime
    ''' uses MM/dd/yyyy HH:mm:ss, whatever its column.
    ''' </summary>
    Private Sub Write_StokSync(ByVal parfoldersavepath As String)

        Dim pathfile As Object
        pathfile = parfoldersavepath & "\" & "SAO" & dtTgl.Value.ToString("yyMMdd", CultureInfo.InvariantCulture) & ".udo"

        Try

            Dim objTable As New DataTable
            Dim SQLconn As String = gObjDbConString

            Using objSqlConnection As New SqlConnection(SQLconn)
                Using objCommand As New SqlCommand("exec spGET_StokSync @IDAsal", objSqlConnection)
                    objCommand.Parameters.AddWithValue("@IDAsal", txtIDAsal.Text)
                    objSqlConnection.Open()
                    Dim objSqlDataReader As SqlDataReader = objCommand.ExecuteReader()
                    objTable.Load(objSqlDataReader)
                End Using
            End Using

            CreateFile(pathfile)

            Dim xStr As String = ""
            Dim tgl As DateTime = CDate("1900-01-01")
            For r As Integer = 0 To objTable.Rows.Count - 1
                For c As Integer = 0 To objTable.Columns.Count - 1
                    If c = objTable.Columns.Count - 1 Then
                        ' A DateTime in the last column still ends with %, while any other
                        ' last-column value ends with no separator.
                        If TypeOf (objTable.Rows(r)(c)) Is DateTime Then
                            tgl = CDate(objTable.Rows(r)(c))
                            xStr &= tgl.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "%"
                        Else
                            xStr &= objTable.Rows(r)(c).ToString
                        End If
                    Else
                        If TypeOf (objTable.Rows(r)(c)) Is DateTime Then
                            tgl = CDate(objTable.Rows(r)(c))
                            xStr &= tgl.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "%"
                        Else
                            xStr &= objTable.Rows(r)(c).ToString & "%"
                        End If
                    End If
                Next
                WriteFile(pathfile, xStr)
                xStr = ""
            Next

            LB.Items.Insert(0, " ---> File Success Created ")
            LB.Items.Insert(0, " ---> File at [" & pathtype & "]")
        Catch ex As Exception
            LB.Items.Insert(0, " ---> File Failed Created ")
            MessageBox.Show(ex.ToString(), "Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Exports ten master tables in a fixed order. Each table goes through Write_MD_ALL with its
    ''' own file prefix and procedure, while the progress box shows which step is running.
    ''' </summary>
    Private Sub Write_MasterData(ByVal parfoldersavepath As String)
        Dim thrMasterUI_Progbar As Thread

        thrMasterUI_Progbar = New Thread(AddressOf NyalainProgressBOX) 'Now pass the address of the method using AddressOf.
        thrMasterUI_Progbar.Start() 'Now start the execution of the thread.

        Try
            mObjProgbar.ProgressText("Proses Create File ke-1" & vbNewLine & "Write_MasterData --> Master_Outlet")
            ' Write_MD_ALL catches its own errors, so a failing table is logged and the next one
            ' still runs.
            Write_MD_ALL(parfoldersavepath, "Master_Outlet", "TMO", "spGET_Master_Outlet")

            mObjProgbar.ProgressText("Proses Create File ke-2" & vbNewLine & "Write_MasterData --> Master_Menu")
            Write_MD_ALL(parfoldersavepath, "Master_Menu", "TMM", "spGET_Master_Menu")

            mObjProgbar.ProgressText("Proses Create File ke-3" & vbNewLine & "Write_MasterData --> Payment_Type")
            Write_MD_ALL(parfoldersavepath, "Payment_Type", "TPT", "spGET_Payment_Type")

            mObjProgbar.ProgressText("Proses Create File ke-4" & vbNewLine & "Write_MasterData --> Category_Item")
            Write_MD_ALL(parfoldersavepath, "Category_Item", "TCI", "spGET_Category_Item")

            mObjProgbar.ProgressText("Proses Create File ke-5" & vbNewLine & "Write_MasterData --> Master_Supplier")
            Write_MD_ALL(parfoldersavepath, "Master_Supplier", "TMS", "spGET_Master_Supplier")

            mObjProgbar.ProgressText("Proses Create File ke-6" & vbNewLine & "Write_MasterData --> Master_Barang")
            Write_MD_ALL(parfoldersavepath, "Master_Barang", "TBG", "spGET_Master_Barang")

            mObjProgbar.ProgressText("Proses Create File ke-7" & vbNewLine & "Write_MasterData --> Master_Recipe")
            Write_MD_ALL(parfoldersavepath, "Master_Recipe", "TMR", "spGET_Master_Recipe")

            mObjProgbar.ProgressText("Proses Create File ke-8" & vbNewLine & "Write_MasterData --> Master_Recipe_Detail")
            Write_MD_ALL(parfoldersavepath, "Master_Recipe_Detail", "MRD", "spGET_Master_Recipe_Detail")

            mObjProgbar.ProgressText("Proses Create File ke-9" & vbNewLine & "Write_MasterData --> Master_Produksi")
            Write_MD_ALL(parfoldersavepath, "Master_Produksi", "TMP", "spGET_Master_Produksi")

            mObjProgbar.ProgressText("Proses Create File ke-10" & vbNewLine & "Write_MasterData --> Master_Produksi_Detail")
            Write_MD_ALL(parfoldersavepath, "Master_Produksi_Detail", "MPD", "spGET_Master_Produksi_Detail")

            LB.Items.Insert(0, " ---> File at [" & pathtype & "]")

        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Error di Write_MasterData", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Closes the progress box whether the exports succeeded or not.
            mObjProgbar.StopMe(gParentForm)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors Write_MasterData but calls the UPDATE variant through Write_MD_UPD and adds an
    ''' eleventh export, PO_Header_Detail. Errors are shown here and not rethrown.
    ''' </summary>
    Private Sub Write_DataUpdate(ByVal parfoldersavepath As String)
        Dim thrMasterUI_Progbar As Thread

        thrMasterUI_Progbar = New Thread(AddressOf NyalainProgressBOX) 'Now pass the address of the method using AddressOf.
        thrMasterUI_Progbar.Start() 'Now start the execution of the thread.

        Try
            mObjProgbar.ProgressText("Proses Create File ke-1" & vbNewLine & "Write_DataUpdate --> Master_Outlet")
            Write_MD_UPD(parfoldersavepath, "Master_Outlet", "TMO", "spGET_Master_Outlet")

            mObjProgbar.ProgressText("Proses Create File ke-2" & vbNewLine & "Write_DataUpdate --> Master_Menu")
            Write_MD_UPD(parfoldersavepath, "Master_Menu", "TMM", "spGET_Master_Menu")

            mObjProgbar.ProgressText("Proses Create File ke-3" & vbNewLine & "Write_DataUpdate --> Payment_Type")
            Write_MD_UPD(parfoldersavepath, "Payment_Type", "TPT", "spGET_Payment_Type")

            mObjProgbar.ProgressText("Proses Create File ke-4" & vbNewLine & "Write_DataUpdate --> Category_Item")
            Write_MD_UPD(parfoldersavepath, "Category_Item", "TCI", "spGET_Category_Item")

            mObjProgbar.ProgressText("Proses Create File ke-5" & vbNewLine & "Write_DataUpdate --> Master_Supplier")
            Write_MD_UPD(parfoldersavepath, "Master_Supplier", "TMS", "spGET_Master_Supplier")

            mObjProgbar.ProgressText("Proses Create File ke-6" & vbNewLine & "Write_DataUpdate --> Master_Barang")
            Write_MD_UPD(parfoldersavepath, "Master_Barang", "TBG", "spGET_Master_Barang")

            mObjProgbar.ProgressText("Proses Create File ke-7" & vbNewLine & "Write_DataUpdate --> Master_Recipe")
            Write_MD_UPD(parfoldersavepath, "Master_Recipe", "TMR", "spGET_Master_Recipe")

            mObjProgbar.ProgressText("Proses Create File ke-8" & vbNewLine & "Write_DataUpdate --> Master_Recipe_Detail")
            Write_MD_UPD(parfoldersavepath, "Master_Recipe_Detail", "MRD", "spGET_Master_Recipe_Detail")

            mObjProgbar.ProgressText("Proses Create File ke-9" & vbNewLine & "Write_DataUpdate --> Master_Produksi")
            Write_MD_UPD(parfoldersavepath, "Master_Produksi", "TMP", "spGET_Master_Produksi")

            mObjProgbar.ProgressText("Proses Create File ke-10" & vbNewLine & "Write_DataUpdate --> Master_Produksi_Detail")
            Write_MD_UPD(parfoldersavepath, "Master_Produksi_Detail", "MPD", "spGET_Master_Produksi_Detail")

            mObjProgbar.ProgressText("Proses Create File ke-11" & vbNewLine & "Write_DataUpdate --> PO_Header_Detail")
            Write_MD_UPD(parfoldersavepath, "PO_Header_Detail", "POD", "spGET_PO_Header_Detail")

            LB.Items.Insert(0, " ---> File at [" & pathtype & "]")

        Catch ex As Exception
            MessageBox.Show(ex.ToString(), "Error di Write_DataUpdate", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            mObjProgbar.StopMe(gParentForm)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the procedure call by concatenating parProcedure with the literal 'ALL'. The
    ''' procedure names come from the fixed calls in Write_MasterData. The file name is parInitial
    ''' followed by the yyMMdd date and .udo, for example TMO plus the date for Master_Outlet.
    ''' </summary>
    Private Sub Write_MD_ALL(ByVal parfoldersavepath As String, ByVal parNamaObject As String, ByVal parInitial As String, ByVal parProcedure As String)
        Dim pathfile As Object
        pathfile = parfoldersavepath & "\" & parInitial & dtTgl.Value.ToString("yyMMdd", CultureInfo.InvariantCulture) & ".udo"

        Try

            Dim objTable As New DataTable
            Dim SQLconn As String = gObjDbConString

            Using objSqlConnection As New SqlConnection(SQLconn)
                Using objCommand As New SqlCommand("exec " & parProcedure & " 'ALL'", objSqlConnection)
                    objSqlConnection.Open()
                    Dim objSqlDataReader As SqlDataReader = objCommand.ExecuteReader()
                    objTable.Load(objSqlDataReader)
                End Using
            End Using

            ' An empty result writes no file, so the zipped folder can hold fewer than ten files.
            If objTable.Rows.Count > 0 Then

                CreateFile(pathfile)

                Dim xStr As String = ""
                Dim tgl As DateTime = CDate("1900-01-01")
                For r As Integer = 0 To objTable.Rows.Count - 1
                    For c As Integer = 0 To objTable.Columns.Count - 1
                        ' The last column gets no trailing %. Every DateTime, in any column, is
                        ' written as MM/dd/yyyy HH:mm:ss.
                        If c = objTable.Columns.Count - 1 Then
                            If TypeOf (objTable.Rows(r)(c)) Is DateTime Then
                                tgl = CDate(objTable.Rows(r)(c))
                                xStr &= tgl.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
                            Else
                                xStr &= objTable.Rows(r)(c).ToString
                            End If
                        Else
                            If TypeOf (objTable.Rows(r)(c)) Is DateTime Then
                                tgl = CDate(objTable.Rows(r)(c))
                                xStr &= tgl.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "%"
                            Else
                                xStr &= objTable.Rows(r)(c).ToString & "%"
                            End If
                        End If
                    Next
                    WriteFile(pathfile, xStr)
                    xStr = ""
                Next
                LB.Items.Insert(0, " ---> File '" & parNamaObject & "' Success Created ")
            Else
                LB.Items.Insert(0, " ---> File '" & parNamaObject & "' Cannot Created, Data Not Exists ")
            End If
        Catch ex As Exception
            LB.Items.Insert(0, " ---> File '" & parNamaObject & "' Failed Created ")
            MessageBox.Show(ex.ToString(), "Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Identical to Write_MD_ALL except that it passes 'UPDATE' to the procedure, so the file
    ''' layout and the skipping of empty tables are the same.
    ''' </summary>
    Private Sub Write_MD_UPD(ByVal parfoldersavepath As String, ByVal parNamaObject As String, ByVal parInitial As String, ByVal parProcedure As String)
        Dim pathfile As Object
        pathfile = parfoldersavepath & "\" & parInitial & dtTgl.Value.ToString("yyMMdd", CultureInfo.InvariantCulture) & ".udo"

        Try
            Dim objTable As New DataTable
            Dim SQLconn As String = gObjDbConString

            Using objSqlConnection As New SqlConnection(SQLconn)
                Using objCommand As New SqlCommand("exec " & parProcedure & " 'UPDATE'", objSqlConnection)
                    objSqlConnection.Open()
                    Dim objSqlDataReader As SqlDataReader = objCommand.ExecuteReader()
                    objTable.Load(objSqlDataReader)
                End Using
            End Using

            ' No rows means no file for this table, and only a log line records that.
            If objTable.Rows.Count > 0 Then

                CreateFile(pathfile)

                Dim xStr As String = ""
                Dim tgl As DateTime = CDate("1900-01-01")
                For r As Integer = 0 To objTable.Rows.Count - 1
                    For c As Integer = 0 To objTable.Columns.Count - 1
                        If c = objTable.Columns.Count - 1 Then
                            If TypeOf (objTable.Rows(r)(c)) Is DateTime Then
                                tgl = CDate(objTable.Rows(r)(c))
                                xStr &= tgl.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
                            Else
                                xStr &= objTable.Rows(r)(c).ToString
                            End If
                        Else
                            If TypeOf (objTable.Rows(r)(c)) Is DateTime Then
                                tgl = CDate(objTable.Rows(r)(c))
                                xStr &= tgl.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "%"
                            Else
                                xStr &= objTable.Rows(r)(c).ToString & "%"
                            End If
                        End If
                    Next
                    WriteFile(pathfile, xStr)
                    xStr = ""
                Next
                LB.Items.Insert(0, " ---> File '" & parNamaObject & "' Success Created ")
            Else
                LB.Items.Insert(0, " ---> File '" & parNamaObject & "' Cannot Created, Data Not Exists ")
            End If
        Catch ex As Exception
            LB.Items.Insert(0, " ---> File '" & parNamaObject & "' Failed Created ")
            MessageBox.Show(ex.ToString(), "Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the thread started by the two master writers. It assigns the shared mObjProgbar
    ''' field that those writers call ProgressText and StopMe on.
    ''' </summary>
    Private Sub NyalainProgressBOX()
        mObjProgbar = New ProgressBox()
        mObjProgbar.ShowMe()
    End Sub

    ''' <summary>
    ''' Checks that an outlet and a type are filled in, logs the search, loads the grid and then
    ''' recomputes the total that controls the Create button.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If txtIDAsal.Text = "" Then
            MessageBox.Show("Outlet Asal belum dipilih!", "Failed Create File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf cboType.Text = "" Then
            MessageBox.Show("Type belum dipilih!", "Failed Create File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        LB.Items.Insert(0, "" & Now.ToString & " -----> Search Data: START")

        ' The master types log ALL OUTLET, since their queries ignore the chosen outlet.
        Select Case cboType.Text
            Case "ADJUSTMENT" : LB.Items.Insert(0, " ---> Outlet: " & txtIDAsal.Text & " - " & txtNamaAsal.Text)
            Case "STOK SYNC" : LB.Items.Insert(0, " ---> Outlet: " & txtIDAsal.Text & " - " & txtNamaAsal.Text)
            Case "MASTER DATA" : LB.Items.Insert(0, " ---> Outlet: ALL OUTLET")
            Case "DATA UPDATE" : LB.Items.Insert(0, " ---> Outlet: ALL OUTLET")
        End Select

        LB.Items.Insert(0, " ---> Type: " & cboType.Text)

        LoadGrid()

        ' The return value is not used here; the call is made for its effect on btnCreate.Enabled.
        HitungTotalData()
        LB.Items.Insert(0, " ---> " & DGVGrid.Rows.Count.ToString & " Row(s) ")
        LB.Items.Insert(0, "" & Now.ToString & " -----> Search Data: FINISH")
    End Sub

    ''' <summary>
    ''' Lets the user pick an active outlet from at most 50000 rows ordered by code. The first three
    ''' picked values fill the ID, name and description boxes.
    ''' </summary>
    Private Sub btnOutletAsal_Click(sender As Object, e As EventArgs) Handles btnOutletAsal.Click

        Try
            Cursor = Cursors.WaitCursor

            Dim StrSql As String = "select top 50000 Kd_Outlet as 'No', Nama_Outlet as 'Name', Keterangan as 'Desc' from Master_Outlet " & vbCrLf & _
            " where ActiveYN = 'Y' order by Kd_Outlet"

            ' Only one SearchBox may be open; returning here still runs Finally, so the cursor is
            ' reset.
            If Application.OpenForms().OfType(Of SearchBox).Any Then Exit Sub

            Dim frmCari As New SearchBox
            With frmCari
                .Text = "Search Outlet"
                .ShowIcon = True
                .Refresh()
                .BuildGrid(StrSql)
                .ShowDialog()
            End With

            ' A new outlet clears the grid, so a fresh search is needed before the rows match the
            ' outlet.
            If frmCari.bolPick Then
                txtIDAsal.Text = frmCari.strValue1
                txtNamaAsal.Text = frmCari.strValue2
                txtKetAsal.Text = frmCari.strValue3

                DGVGrid.DataSource = Nothing
                DGVGrid.Refresh()
            End If
            frmCari.Dispose()

        Catch ex As Exception
            DGVGrid.DataSource = Nothing
            DGVGrid.Refresh()

            MessageBox.Show(ex.Message, "Error Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: outlet, then total, then row count. HitungTotalData is recomputed
    ''' here, so a grid that was cleared after a search gives 0, disables Create and stops the
    ''' export.
    ''' </summary>
    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        If txtIDAsal.Text = "" Then
            MessageBox.Show("Outlet Asal belum dipilih!", "Failed Create File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If HitungTotalData() <= 0 Then
            MessageBox.Show("Tidak ada data baru!", "Failed Create File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If DGVGrid.Rows.Count <= 0 Then
            MessageBox.Show("Data Tidak Ada!", "Failed Create File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        LB.Items.Insert(0, "" & Now.ToString & " -----> Create File: START")

        Try
            Cursor = Cursors.WaitCursor

            ' BuildFolder also sets pathtype, which the Explorer launches below open.
            Dim pathfolder As String = BuildFolder()

            If pathfolder = "ADA" Then
                MessageBox.Show("File sudah pernah dibuat, silahkan dicek kembali!", "File Sudah Ada", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LB.Items.Insert(0, "" & Now.ToString & " -----> Create File: FAILED")
                ' Opens the existing type folder so the user can see the zip. Backslashes become
                ' the platform separator, and xdg-open is used on Unix.
                Process.Start(If(Environment.OSVersion.Platform = PlatformID.Unix, "xdg-open", "explorer.exe"), """" & pathtype.Replace("\"c, Path.DirectorySeparatorChar) & """")
            Else
                LB.Items.Insert(0, " ---> " & cboType.Text)
                Select Case cboType.Text
                    Case "ADJUSTMENT"
                        ' Write_Adjustment rethrows on error, so the process record below is
                        ' inserted only after the file was written.
                        Write_Adjustment(pathfolder)
                        ' Single quotes in the login and outlet ID are doubled before being placed
                        ' in the SQL text.
                        SQL_UpdateData_Query(gObjDbConnection, "EXEC spInsertProsesData 'ADJUST','" & Replace(gStrLoginID, "'", "''") & "','" & Replace(txtIDAsal.Text, "'", "''") & "'")
                    Case "STOK SYNC"
                        Write_StokSync(pathfolder)
                    Case "MASTER DATA"
                        Write_MasterData(pathfolder)
                    Case "DATA UPDATE"
                        Write_DataUpdate(pathfolder)
                        ' DATA UPDATE records only the login, with no outlet. Write_DataUpdate
                        ' does not rethrow, so this runs even when an export inside it failed.
                        SQL_UpdateData_Query(gObjDbConnection, "EXEC spInsertProsesData 'UPDATE','" & Replace(gStrLoginID, "'", "''") & "'")
                End Select

                MessageBox.Show("File berhasil dibuat!", "File Created", MessageBoxButtons.OK, MessageBoxIcon.Information)
                LB.Items.Insert(0, "" & Now.ToString & " -----> Create File: FINISH")
                ' With includeBaseDirectory False the .udo files sit at the root of the zip. The
                ' folder is deleted afterwards, so the next BuildFolder for the same name finds
                ' only the zip and returns ADA. If zipping throws, the folder is kept and the
                ' Catch logs FAILED even though the success message was already shown.
                ZipFile.CreateFromDirectory(pathfolder, pathfolder & ".zip", CompressionLevel.Optimal, False)
                Directory.Delete(pathfolder, True)
                Process.Start(If(Environment.OSVersion.Platform = PlatformID.Unix, "xdg-open", "explorer.exe"), """" & pathtype.Replace("\"c, Path.DirectorySeparatorChar) & """")
            End If

        Catch ex As Exception
            LB.Items.Insert(0, "" & Now.ToString & " -----> Create File: FAILED")
            MessageBox.Show(ex.ToString(), "Error ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Create is always turned off afterwards, so another export needs a new search.
            btnCreate.Enabled = False
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Handles both typing and selection. It clears the grid and then sets which inputs can be
    ''' changed: cyan labels mark editable inputs, red labels mark locked ones.
    ''' </summary>
    Private Sub cboType_TextChanged(sender As Object, e As EventArgs) Handles cboType.TextChanged, cboType.SelectedIndexChanged
        DGVGrid.DataSource = Nothing
        DGVGrid.Refresh()

        Select Case cboType.Text
            Case "ADJUSTMENT"
                dtTgl.Enabled = True
                lblTgl.BackColor = Color.Cyan
                btnOutletAsal.Enabled = True
                lblOutlet.BackColor = Color.Cyan
            Case "STOK SYNC"
                ' Setting the date here also raises dtTgl_ValueChanged, which clears the grid
                ' again.
                dtTgl.Value = Now
                dtTgl.Enabled = False
                lblTgl.BackColor = Color.Red
                btnOutletAsal.Enabled = True
                lblOutlet.BackColor = Color.Cyan
            Case "MASTER DATA"
                dtTgl.Value = Now
                dtTgl.Enabled = False
                lblTgl.BackColor = Color.Red
                btnOutletAsal.Enabled = False
                lblOutlet.BackColor = Color.Red
                ' Master types lock the outlet to code 001. MASTER DATA also forces today's date,
                ' while DATA UPDATE keeps the date editable.
                txtIDAsal.Text = "001"
                txtNamaAsal.Text = "HO"
                txtKetAsal.Text = "Head Office"
            Case "DATA UPDATE"
                dtTgl.Enabled = True
                lblTgl.BackColor = Color.Cyan
                btnOutletAsal.Enabled = False
                lblOutlet.BackColor = Color.Red
                txtIDAsal.Text = "001"
                txtNamaAsal.Text = "HO"
                txtKetAsal.Text = "Head Office"
            ' An unknown type leaves the outlet boxes holding whatever they had.
            Case Else
                dtTgl.Value = Now
                dtTgl.Enabled = False
                lblTgl.BackColor = Color.Red
                btnOutletAsal.Enabled = False
                lblOutlet.BackColor = Color.Red
        End Select
    End Sub

    ''' <summary>
    ''' Changing the date clears the results. It does not disable Create itself, but btnCreate_Click
    ''' recomputes the total and stops on an empty grid.
    ''' </summary>
    Private Sub dtTgl_ValueChanged(sender As Object, e As EventArgs) Handles dtTgl.ValueChanged
        DGVGrid.DataSource = Nothing
        DGVGrid.Refresh()
    End Sub

    ''' <summary>
    ''' Sums column index 3 of every grid row with CDec and turns Create on only for a positive
    ''' total. Values 2, 0 and 5 give 7, which enables it; -3 and 1 give -2, which disables it. An
    ''' empty grid gives 0. A database null in that column makes CDec throw.
    ''' </summary>
    Private Function HitungTotalData() As Decimal
        Dim tot As Decimal = 0
        For baris As Integer = 0 To DGVGrid.Rows.Count - 1 Step 1
            tot += CDec(DGVGrid(3, baris).Value)
        Next

        HitungTotalData = tot

        If tot > 0 Then
            btnCreate.Enabled = True
        Else
            btnCreate.Enabled = False
        End If
    End Function
End Class
