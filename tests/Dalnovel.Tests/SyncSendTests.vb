Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Compression

''' <summary>
''' Send Data as the main menu opens it, one test per type of file: the data the screen lists, the
''' zip it leaves under SendData with its .udo files, and what spInsertProsesData marks. The tests
''' use their own outlets T5A/T5B and item TSS01, removed again afterwards with the SendData folder
''' and the export log rows they made.
''' </summary>
Public Class SyncSendTests
    Implements IDisposable

    ''' <summary>
    ''' Send Data writes its output under SendData next to the program, and each zip's path in Unzip
    ''' is built from this folder.
    ''' </summary>
    Private ReadOnly mSendData As String = Path.Combine(Application.StartupPath, "SendData")
    ''' <summary>
    ''' Holds the highest Proses_Data ID that existed before the test, so Dispose removes only the
    ''' export log rows written after it.
    ''' </summary>
    Private ReadOnly mLastLog As Integer

    Public Sub New()
        LoadModulStart()
        ' Opening the folder after the export goes through xdg-open, which here may run no viewer.
        Environment.SetEnvironmentVariable("BROWSER", "true")
        ' The ID must be read before Dispose runs, because Dispose deletes log rows above it.
        mLastLog = Sql("select coalesce(max(ID), 0) from Proses_Data").Rows(0)(0)
        ' Runs cleanup first, so the outlet and item inserts below never meet rows of the same
        ' codes left from an earlier run.
        Dispose()
        Sql("insert into Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan, UpdateTime) values ('T5A', 'UJIA', 'Outlet Uji A', now()), ('T5B', 'UJIB', 'Outlet Uji B', now())")
        Sql("insert into Master_Barang (Kd_Barang, Nama_Barang, Satuan1, Satuan3, Pembagi, UpdateTime) values ('TSS01', 'Uji Gula', 'KG', 'GR', 1000, now())")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting the login ID here also sets it before each test, since the constructor calls
        ' Dispose; the DATA UPDATE test expects 888 in the log row.
        gStrLoginID = "888"
        If Directory.Exists(mSendData) Then Directory.Delete(mSendData, True)
        Sql("delete from Proses_Data where ID > @p0", mLastLog)
        ' Stock and adjustment rows for the test outlets are deleted before the item and outlet
        ' rows they name.
        For Each table In {"Adjustment_Stok", "Stok_Barang"}
            Sql("delete from " & table & " where Kd_Outlet in ('T5A', 'T5B')")
        Next
        Sql("delete from Master_Barang where Kd_Barang = 'TSS01'")
        Sql("delete from Master_Outlet where Kd_Outlet in ('T5A', 'T5B')")
    End Sub

    ''' <summary>
    ''' The quantity is in GR, and the KG amount passed beside it is that quantity divided by the
    ''' item's Pembagi of 1000, so 250 GR also passes 0.25 KG.
    ''' </summary>
    Private Shared Sub Adjust(ByVal outlet As String, ByVal qty3 As Decimal, ByVal tipe As String)
        Sql("exec spAdjustment_StokIU @p0, '', @p1, 'TSS01', 'Uji Gula', @p2, 'KG', @p3, 'GR', @p4, 'uji', '888'",
            outlet, Date.Now, qty3 / 1000, qty3, tipe)
    End Sub

    ''' <summary>Opens Send Data from the menu, picks the type (and the outlet, if given), and clicks Get Data then Create File.</summary>
    Private Function Send(ByVal menu As frmMainMenu, ByVal type As String, ByVal outlet As String, ByRef f As frmSendData) As List(Of String)
        ' The form is kept in a local because a VB lambda cannot use the ByRef parameter f; it is
        ' copied to f after Drive returns.
        Dim form As frmSendData = Nothing
        Dim msgs = Drive(Sub()
                             menu.SendDataToolStripMenuItem.PerformClick()
                             ' Single also checks that reopening Send Data from the same menu, as
                             ' one test does several times, leaves just one child form.
                             form = menu.MdiChildren.OfType(Of frmSendData).Single()
                             form.cboType.SelectedItem = type
                             ' The Outlet Asal button opens a search box, which the Pick action
                             ' passed to Drive answers with the outlet code; with no outlet, no
                             ' dialog handler is given.
                             If outlet IsNot Nothing Then form.btnOutletAsal.PerformClick()
                             form.btnSearch.PerformClick()
                             form.btnCreate.PerformClick()
                         End Sub, If(outlet Is Nothing, Nothing, Pick(outlet)))
        f = form
        Return msgs
    End Function

    ''' <summary>The lines of each file of the zip, by file name.</summary>
    Private Function Unzip(ByVal type As String, ByVal name As String) As Dictionary(Of String, String())
        Dim files As New Dictionary(Of String, String())
        ' The zip is SendData\type\name plus today as ddMMyy, while the .udo entries inside it
        ' carry the date as yyMMdd.
        Using zip = ZipFile.OpenRead(Path.Combine(mSendData, type, name & Date.Now.ToString("ddMMyy") & ".zip"))
            For Each entry In zip.Entries
                Using reader As New StreamReader(entry.Open())
                    ' CRLF is listed before LF so that Windows line ends split whole, and dropping
                    ' empty entries discards the blank piece after a final line end.
                    files(entry.Name) = reader.ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                End Using
            Next
        End Using
        ' Checks that the folder of the same name, without .zip, is gone and only the zip is left.
        Assert.False(Directory.Exists(Path.Combine(mSendData, type, name & Date.Now.ToString("ddMMyy"))))
        Return files
    End Function

    <Fact>
    Public Sub AdjustmentNeedsOutletSendsTheOutletsUnsentOnesOnceAndMarksThem()
        Adjust("T5A", 250, "TAMBAH")
        Adjust("T5A", 100, "KURANG")
        Adjust("T5B", 50, "TAMBAH")
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmSendData = Nothing
            Assert.Equal({"Outlet Asal belum dipilih!"}, Drive(Sub()
                                                                   menu.SendDataToolStripMenuItem.PerformClick()
                                                                   ' Searching before an outlet is picked only raises
                                                                   ' the warning, so Drive needs no dialog handler
                                                                   ' here.
                                                                   menu.MdiChildren.OfType(Of frmSendData).Single().btnSearch.PerformClick()
                                                               End Sub))
            Assert.Equal({"File berhasil dibuat!"}, Send(menu, "ADJUSTMENT", "T5A", f))
            ' Only the two T5A adjustments are listed; the T5B one is not.
            Assert.Equal(2, f.DGVGrid.Rows.Count)
            Dim tas = Unzip("ADJUSTMENT", "T5A_ADJ_FHO_")("TAS" & Date.Now.ToString("yyMMdd") & ".udo")
            ' Each line keeps fields 1 to 3 and field 5 of its % parts, dropping field 0 and the
            ' date in field 4, so "x%T5A%TSS01%250.0000%date%TAMBAH" becomes
            ' "T5A%TSS01%250.0000%TAMBAH".
            Assert.Equal({"T5A%TSS01%250.0000%TAMBAH", "T5A%TSS01%100.0000%KURANG"}, tas.Select(Function(l) String.Join("%", l.Split("%"c).Skip(1).Take(3).Concat(l.Split("%"c).Skip(5).Take(1)))))
            Assert.Matches("^\d\d/\d\d/\d{4} \d\d:\d\d:\d\d$", tas(0).Split("%"c)(4))
            ' Kirim turns to Y only for the outlet that was sent; the T5B row stays N.
            Assert.Equal({"T5A Y", "T5A Y", "T5B N"}, Sql("select Kd_Outlet, Kirim from Adjustment_Stok where Kd_Outlet in ('T5A', 'T5B') order by No_Adjust").
                         Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & r(1))))

            ' Sent ones are not listed again; a new one the same day meets the zip already made.
            Assert.Empty(Send(menu, "ADJUSTMENT", "T5A", f))
            Assert.False(f.btnCreate.Enabled)
            ' The new adjustment is unsent, but today's zip for T5A already exists, so Create
            ' refuses and the row stays N.
            Adjust("T5A", 10, "TAMBAH")
            Assert.Equal({"File sudah pernah dibuat, silahkan dicek kembali!"}, Send(menu, "ADJUSTMENT", "T5A", f))
            Assert.Equal(1, Sql("select count(*) from Adjustment_Stok where Kd_Outlet = 'T5A' and Kirim = 'N'").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub StokSyncSendsTheOutletsStockPerItem()
        Adjust("T5A", 250, "TAMBAH")
        Adjust("T5A", 100, "KURANG")
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmSendData = Nothing
            Assert.Equal({"File berhasil dibuat!"}, Send(menu, "STOK SYNC", "T5A", f))
            ' The stock is 250 - 100 = 150 GR, and 150 / 1000 gives 0.1500 KG.
            Assert.Equal({"T5A%TSS01%Uji Gula%150.0000%GR%0.1500%KG"}, Unzip("STOK SYNC", "T5AFHO_")("SAO" & Date.Now.ToString("yyMMdd") & ".udo"))
        End Using
    End Sub

    <Fact>
    Public Sub MasterDataSendsEveryMasterFileForAllOutlets()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmSendData = Nothing
            Assert.Equal({"File berhasil dibuat!"}, Send(menu, "MASTER DATA", Nothing, f))
            ' With no outlet to pick, the origin fields show the HO entry.
            Assert.Equal("001 HO", f.txtIDAsal.Text & " " & f.txtNamaAsal.Text)
            Assert.Equal("TMO Master_Outlet", f.DGVGrid(1, 0).Value & " " & f.DGVGrid(2, 0).Value)
            Dim files = Unzip("MASTER DATA", "FHO_")
            Dim day As String = Date.Now.ToString("yyMMdd")
            Assert.Contains("T5B%UJIB%Outlet Uji B%%R%Y", files("TMO" & day & ".udo"))
            Assert.Contains("TSS01%Uji Gula%%KG%GR%1000.0000%Y", files("TBG" & day & ".udo"))
            ' POD is not among the files this type writes.
            Assert.DoesNotContain("POD" & day & ".udo", files.Keys)
        End Using
    End Sub

    <Fact>
    Public Sub DataUpdateSendsOnlyWhatChangedSinceTheLastOne()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmSendData = Nothing
            Assert.Equal({"File berhasil dibuat!"}, Send(menu, "DATA UPDATE", Nothing, f))
            Dim files = Unzip("DATA UPDATE", "FHO_")
            ' The outlet inserted by the constructor has a fresh UpdateTime, so the update
            ' includes it.
            Assert.Contains("T5A%UJIA%Outlet Uji A%%R%Y", files("TMO" & Date.Now.ToString("yyMMdd") & ".udo"))
            ' Creating the file writes one log row, typed UPDATE, under the global login ID.
            Assert.Equal("UPDATE 888", Sql("select concat(Tipe, ' ', LoginID) from Proses_Data where ID > @p0", mLastLog).Rows(0)(0))

            ' Removing the folder keeps the existing zip from blocking the second send, so only
            ' the nothing-changed rule is tested.
            Directory.Delete(mSendData, True)
            Assert.Empty(Send(menu, "DATA UPDATE", Nothing, f))
            ' The grid still lists 11 rows, yet Create stays disabled and no message comes, since
            ' nothing changed after the log row just written.
            Assert.Equal(11, f.DGVGrid.Rows.Count)
            Assert.False(f.btnCreate.Enabled)
        End Using
    End Sub
End Class
