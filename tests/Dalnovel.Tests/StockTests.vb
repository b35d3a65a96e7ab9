Imports System.Data.SqlClient

''' <summary>
''' The stock screens as the main menu opens them: the two transfers, Adjustment Stock, Kartu Stok,
''' List Inventory, and the menu's refusal of a login without access. Each test starts from the
''' test's own outlet T9A and items TSK01 (a Perlengkapan, 12 PCS a BOX) and TSK02 (stock goods,
''' 1000 GR a KG) with their COA mapping, stocked at the head office '001' (the only source the
''' transfer screens offer besides '000'); all of it is removed again afterwards.
''' </summary>
Public Class StockTests
    Implements IDisposable

    Public Sub New()
        ' xUnit makes a new instance for each test, so the start module is loaded again before
        ' every test here.
        LoadModulStart()
        ' Reports print the login name, and the Kartu Stok and List Inventory tests expect
        ' "@PrintedBy = Administrator".
        gStrLoginName = "Administrator"
        ' Cleaning up first removes anything left by a run that stopped before its own Dispose, so
        ' the inserts below start from an empty state.
        Dispose()
        Sql("insert into Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan) values ('T9A', 'UJI', 'Outlet Uji')")
        ' Kd_Department is the mapping's Kd_Detail, and its part before the dash is the Kd_Dept of
        ' the mapping header. Pembagi converts unit 1 to unit 3, and HPP is the cost per unit 3: 2
        ' BOX of TSK01 is 24 PCS at 500, which gives 12000.
        Sql("insert into Master_Barang (Kd_Barang, Nama_Barang, Kd_Department, Satuan1, Satuan3, Pembagi, HPP) values " &
            "('TSK01', 'Uji Tisu', 'TSP-1', 'BOX', 'PCS', 12, 500), ('TSK02', 'Uji Gula', 'TST-1', 'KG', 'GR', 1000, 15)")
        ' Tipe_Trans splits the two items between the transfer screens: TSP is the Perlengkapan
        ' kind and TST the Transfer Out kind.
        Sql("insert into MappingCOA_BrgMenu (Jenis, Kd_Dept, Nama_Dept, Tipe_Trans) values " &
            "('BARANG', 'TSP', 'Uji Perlengkapan', 'PERLENGKAPAN'), ('BARANG', 'TST', 'Uji Bahan', 'TRANSFER OUT')")
        ' The journals the tests expect take their accounts from here. A Perlengkapan transfer
        ' debits Acc_HPP and credits Acc_Default, and a Transfer Out debits Acc_SJ and credits
        ' Acc_Default.
        Sql("insert into MappingCOA_BrgMenu_Detail (Jenis, Kd_Dept, Kd_Detail, Nama_Detail, Acc_Default, Acc_HPP, Acc_SJ) values " &
            "('BARANG', 'TSP', 'TSP-1', 'Tisu', '114.100.901', '611.100.901', '114.900.901'), " &
            "('BARANG', 'TST', 'TST-1', 'Gula', '114.200.901', '511.100.901', '114.800.901')")
        ' That is 60 PCS, which is 5 BOX of TSK01, and 5000 GR, which is 5 KG of TSK02, both dated
        ' three days back at the head office.
        AddStock("001", "TSK01", 3, 60, "ADJUSTMENT")
        AddStock("001", "TSK02", 3, 5000, "ADJUSTMENT")
    End Sub

    ''' <summary>
    ''' Removes the test's outlet, items and mapping, and everything written about them; the seed
    ''' login is the one logged in again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' One test switches to login 7001, so the seed login is put back for whatever runs next.
        gStrLoginID = "888"
        ' The subquery finds transfers through their detail rows. For that reason journals and
        ' headers are deleted before TransferOut_Detail; once the detail rows are gone, the
        ' subquery would match nothing.
        Const trans As String = "(select d.TransferOut_Num from TransferOut_Detail d where d.Kd_Barang like 'TSK0_')"
        Sql("delete from Jurnal_Detail where Kd_Jurnal in " & trans)
        Sql("delete from Jurnal_Header where Kd_Jurnal in " & trans)
        Sql("delete from TransferOut_Header where TransferOut_Num in " & trans)
        For Each table In {"TransferOut_Detail", "Stok_Barang", "Persediaan", "Persediaan_Detail", "Adjustment_Stok", "Master_Barang"}
            ' The pattern 'TSK0_' matches exactly one character after "TSK0", which covers TSK01
            ' and TSK02.
            Sql("delete from " & table & " where Kd_Barang like 'TSK0_'")
        Next
        ' Detail mapping rows go before their header rows.
        Sql("delete from MappingCOA_BrgMenu_Detail where Jenis = 'BARANG' and Kd_Dept in ('TSP', 'TST')")
        Sql("delete from MappingCOA_BrgMenu where Jenis = 'BARANG' and Kd_Dept in ('TSP', 'TST')")
        Sql("delete from Master_Outlet where Kd_Outlet = 'T9A'")
    End Sub

    Private Shared Sub AddStock(ByVal outlet As String, ByVal item As String, ByVal daysAgo As Integer, ByVal qty3 As Decimal, ByVal jenis As String)
        ' Qty_3 is signed, so a negative value records stock going out, as the Kartu Stok test
        ' does with -30. The transaction code is built only from the day offset.
        Sql("insert into Stok_Barang (Kd_Outlet, Tanggal, Kode_Trans, Kd_Barang, Qty_3, Jenis) values (@p0, @p1, @p2, @p3, @p4, @p5)",
            outlet, Date.Now.AddDays(-daysAgo), "UJI-" & daysAgo, item, qty3, jenis)
    End Sub

    ''' <summary>The item's stock at the outlet in unit 3, as the pickers sum it.</summary>
    Private Shared Function Stock(ByVal outlet As String, ByVal item As String) As Decimal
        ' Coalesce returns 0 when the outlet has no rows for the item, so an item never stocked
        ' there reads as zero stock.
        Return Sql("select coalesce(sum(Qty_3), 0) from Stok_Barang where Kd_Outlet = @p0 and Kd_Barang = @p1", outlet, item).Rows(0)(0)
    End Function

    ''' <summary>The transfer's journal lines as "D|K account value".</summary>
    Private Shared Function Journal(ByVal no As String) As String()
        ' Ordering by No_Urut keeps the debit before the credit, so the arrays can be compared
        ' line by line.
        Return Sql("select Tipe_Jurnal, Kd_Acc, Nilai_Jurnal from Jurnal_Detail where Kd_Jurnal = @p0 order by No_Urut", no).
            Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & r(1) & " " & CDec(r(2)).ToString("0.00"))).ToArray()
    End Function

    ''' <summary>
    ''' Both transfer screens ask this confirmation before saving.
    ''' </summary>
    Private Const Confirm As String = "Yakin TransferOut akan disimpan...?" & vbCrLf & "Data tidak akan bisa diubah kembali..!"

    <Fact>
    Public Sub TransferPerlengkapanRefusesShortStockThenMovesStockJournalsAndPrints()
        Using menu = NewMenu()
            Dim f As frmTransferPerlengkapan = Nothing
            ' Pick answers the pickers in the order they open: source 001, destination T9A, item
            ' TSK01. Six BOX is 72 PCS, which is more than the 60 in stock, so the first save is
            ' refused; two BOX, or 24 PCS, goes through.
            Dim msgs = Drive(Sub()
                                 menu.TransferPerlengkapanToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmTransferPerlengkapan).Single()
                                 f.btnOutletAsal.PerformClick()
                                 f.btnOutletTujuan.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.btnBarang.PerformClick()
                                 Fill(f.txtQty1, "6")
                                 f.btnSave.PerformClick()
                                 Fill(f.txtQty1, "2")
                                 f.btnSave.PerformClick()
                                 f.btnSaveAll.PerformClick()
                                 f.btnPrint.PerformClick()
                             End Sub, Pick("001", "T9A", "TSK01"))
            Assert.Equal({"Stock tidak mencukupi!" & vbCrLf & "Stock Ready : 60.0000 PCS", Confirm, "TransferOut Berhasil"}, msgs)

            Dim no As String = f.txtNoTI.Text
            Assert.StartsWith("TI-001-", no)
            ' 60 - 24 = 36 PCS stay at the head office.
            Assert.Equal(36D, Stock("001", "TSK01"))
            ' The 24 PCS arrive in Persediaan of the destination outlet under the transfer number.
            Assert.Equal(24D, CDec(Sql("select Qty_3 from Persediaan where Kd_Outlet = 'T9A' and Kode_Trans = @p0", no).Rows(0)(0)))
            ' 24 PCS × HPP 500 = 12000, debited to Acc_HPP and credited to Acc_Default of TSP-1.
            Assert.Equal({"D 611.100.901 12000.00", "K 114.100.901 12000.00"}, Journal(no))
            Assert.Contains(no, f.DGVGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("No").Value)))
            ' Cells 1 and 5 of the child grid hold the item and the quantity in unit 3.
            Assert.Equal("TSK01 24.0000", CStr(f.DGVGridChild.Rows(0).Cells(1).Value & " " & CDec(f.DGVGridChild.Rows(0).Cells(5).Value).ToString("0.0000")))

            Dim note As DataTable = Nothing
            ' Shown returns the report header, whose first entry is the report name, and fills
            ' note with the report's rows.
            Dim header = Shown(menu.MdiChildren.OfType(Of frmPrint).Single().CrystalReportViewer1, note)
            Assert.Equal("rptTransferINV", header(0))
            Assert.Equal({"T9A TSK01"}, note.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("IDTujuan") & " " & r("Kd_Barang"))))
        End Using
    End Sub

    <Fact>
    Public Sub TransferKeOutletNeedsDestinationAndIsJournalledAsTransferOut()
        Using menu = NewMenu()
            Dim f As frmTransferKeOutlet = Nothing
            Dim msgs = Drive(Sub()
                                 menu.TransferKeOutletMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmTransferKeOutlet).Single()
                                 ' The first New comes before any destination is chosen, which
                                 ' gives the refusal; the second New comes after one is picked.
                                 f.btnOutletAsal.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.btnOutletTujuan.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.btnBarang.PerformClick()
                                 Fill(f.txtQty1, "1.5")
                                 f.btnSave.PerformClick()
                                 f.btnSaveAll.PerformClick()
                             End Sub, Pick("001", "T9A", "TSK02"))
            Assert.Equal({"Outlet Asal & Tujuan harus diisi!", Confirm, "TransferOut Berhasil"}, msgs)

            Dim no As String = f.txtNoTI.Text
            Assert.Equal("TRANSFER OUT", Sql("select Jenis from TransferOut_Header where TransferOut_Num = @p0", no).Rows(0)(0))
            ' 1.5 KG is 1500 GR, and 5000 - 1500 leaves 3500.
            Assert.Equal(3500D, Stock("001", "TSK02"))
            ' 1500 GR × HPP 15 = 22500, debited to Acc_SJ and credited to Acc_Default of TST-1.
            Assert.Equal({"D 114.800.901 22500.00", "K 114.200.901 22500.00"}, Journal(no))
            Assert.Contains(no, f.DGVGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("No").Value)))
            ' A Transfer Out must not appear in the Perlengkapan view.
            Assert.Empty(Sql("select 1 from vwTransferPerlengkapan where `No` = @p0", no).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub AdjustmentMovesStockBothWaysRefusesTooBigDecreaseAndWaitsToBeSent()
        Using menu = NewMenu()
            Dim f As frmAdjStok = Nothing
            ' T9A starts with no TSK01 stock. The increase of 2 BOX adds 24 PCS. The decrease of 3
            ' BOX, or 36 PCS, is more than the 24 there and is refused. The decrease then saved is
            ' 10 PCS, as the final 24 - 10 = 14 shows.
            Dim msgs = Drive(Sub()
                                 menu.AdjustmentStockToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmAdjStok).Single()
                                 f.btnOutlet.PerformClick()
                                 f.btnBarang.PerformClick()
                                 Fill(f.txtQty1, "2")
                                 f.txtKet.Text = "stok awal"
                                 f.btnSave.PerformClick()
                                 f.btnBarang.PerformClick()
                                 f.rbKurang.Checked = True
                                 Fill(f.txtQty1, "3")
                                 f.txtKet.Text = "rusak"
                                 f.btnSave.PerformClick()
                                 Fill(f.txtQty3, "10")
                                 f.btnSave.PerformClick()
                             End Sub, Pick("T9A", "TSK01", "TSK01"))
            ' Each success message begins with this text and ends with the adjustment number, as
            ' the check of txtNoAdj below shows.
            Dim saved = msgs.Where(Function(m) m.StartsWith("Adjustment Stock Berhasil")).ToList()
            Assert.Equal(2, saved.Count)
            Assert.Equal({"Yakin Adjustment Stock akan disimpan...?" & vbCrLf & "Data tidak akan bisa diubah kembali..!",
                          saved(0), "Stock tidak mencukupi!" & vbCrLf & "Stock Ready : 24.0000 PCS",
                          "Yakin Adjustment Stock akan disimpan...?" & vbCrLf & "Data tidak akan bisa diubah kembali..!", saved(1)}, msgs)
            Assert.Equal(14D, Stock("T9A", "TSK01"))
            Assert.EndsWith(f.txtNoAdj.Text, saved(1))

            ' The procedure lists the outlet's adjustments with their quantity in unit 3 in column
            ' 3 and a date in column 4.
            Dim unsent = Sql("exec spGET_Adjustment_Stok @p0", "T9A")
            Assert.Equal({"TAMBAH 24.0000 stok awal", "KURANG 10.0000 rusak"},
                         unsent.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Tipe") & " " & CDec(r(3)).ToString("0.0000") & " " & r("Keterangan"))))
            Assert.IsType(Of Date)(unsent.Rows(0)(4))
            Assert.Equal(2, f.DGVGrid.Rows.Cast(Of DataGridViewRow).Count(Function(r) CStr(r.Cells("IDOutlet").Value) = "T9A"))
        End Using
    End Sub

    <Fact>
    Public Sub KartuStokShowsMovementsWithRunningBalance()
        ' The movements are +100 forty days back, +50 ten days back and -30 two days back. The
        ' expected rows show that the report period starts after the 40-day row, so that row
        ' becomes the opening balance: 100, then +50 gives 150, then -30 gives 120. The
        ' head-office rows are at another outlet and don't count.
        AddStock("T9A", "TSK02", 40, 100, "ADJUSTMENT")
        AddStock("T9A", "TSK02", 10, 50, "ADJUSTMENT")
        AddStock("T9A", "TSK02", 2, -30, "TRANSFEROUT")
        Using menu = NewMenu()
            Dim f As frmKartuStok = Nothing
            Dim msgs = Drive(Sub()
                                 menu.KartuStockToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmKartuStok).Single()
                                 f.btnOut.PerformClick()
                                 f.btnBarang.PerformClick()
                                 f.btnPrint.PerformClick()
                             End Sub, Pick("T9A", "TSK02"))
            Assert.Equal({"Data berhasil dimuat..."}, msgs)
            Dim rows As DataTable = Nothing
            Dim header = Shown(f.CRV, rows)
            Assert.Equal("rptKartuStok", header(0))
            ' Header entries have the form "@name = value". The start date is written in invariant
            ' culture as dd MMM yyyy, and the end date as the plain string of the date.
            For Each p In {"@Outlet = T9A", "@Brg = TSK02", "@OutletName = UJI", "@PrintedBy = Administrator",
                           "@TglAwal = " & f.dtFrom.Value.ToString("dd MMM yyyy", Globalization.CultureInfo.InvariantCulture),
                           "@DateTo = " & Convert.ToString(f.dtTo.Value.Date)}
                Assert.Contains(p, header)
            Next
            Assert.Equal({"SALDO AWAL 0 0 100", "ADJUSTMENT 50 0 150", "TRANSFEROUT 0 30 120"},
                         rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Jenis") & " " & CDec(r("Masuk")).ToString("0") & " " &
                                                                           CDec(r("Keluar")).ToString("0") & " " & CDec(r("Saldo")).ToString("0"))))
        End Using
    End Sub

    <Fact>
    Public Sub ListInventoryShowsStockPerItem()
        ' For TSK01, 24 PCS come in, which is 24 / 12 = 2 BOX. For TSK02, the 100 recorded forty
        ' days back is the opening balance and -30 is the outflow, leaving 70 GR, which is 70 /
        ' 1000 = 0.07 KG.
        AddStock("T9A", "TSK01", 5, 24, "ADJUSTMENT")
        AddStock("T9A", "TSK02", 40, 100, "ADJUSTMENT")
        AddStock("T9A", "TSK02", 2, -30, "TRANSFEROUT")
        Using menu = NewMenu()
            Dim f As frmDaftarInventory = Nothing
            Dim msgs = Drive(Sub()
                                 menu.ListInventoryToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmDaftarInventory).Single()
                                 f.btnOut.PerformClick()
                                 f.btnBarangAwal.PerformClick()
                                 f.btnBarangAkhir.PerformClick()
                                 f.btnPrint.PerformClick()
                             End Sub, Pick("T9A", "TSK01", "TSK02"))
            Assert.Equal({"Data berhasil dimuat..."}, msgs)
            Dim rows As DataTable = Nothing
            Dim header = Shown(f.CRV, rows)
            Assert.Equal("rptDaftarInventory", header(0))
            For Each p In {"@Outlet = T9A", "@BrgFrom = TSK01", "@BrgTo = TSK02", "@PrintedBy = Administrator"}
                Assert.Contains(p, header)
            Next
            Assert.Equal({"TSK01 0 24 0 24 2", "TSK02 100 0 30 70 0.07"},
                         rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Kd_Barang") & " " & CDec(r("Saldo_Awal")).ToString("0.##") & " " &
                                                                      CDec(r("Masuk")).ToString("0.##") & " " & CDec(r("Keluar")).ToString("0.##") & " " &
                                                                      CDec(r("Saldo_Akhir")).ToString("0.##") & " " & CDec(r("Saldo_Akhir_Qty1")).ToString("0.##"))))
        End Using
    End Sub

    <Fact>
    Public Sub MenuRefusesStockScreensToLoginWithoutAccess()
        ' Login 7001 has no access to these screens, so each of the five items must give the same
        ' refusal and open no child.
        gStrLoginID = "7001"
        Using menu = NewMenu()
            Dim items = {menu.TransferPerlengkapanToolStripMenuItem, menu.TransferKeOutletMenuItem, menu.AdjustmentStockToolStripMenuItem,
                         menu.KartuStockToolStripMenuItem, menu.ListInventoryToolStripMenuItem}
            Dim msgs = Drive(Sub()
                                 For Each item In items
                                     item.PerformClick()
                                 Next
                             End Sub)
            Assert.Equal(Enumerable.Repeat("Anda tidak memiliki akses pada aplikasi ini!", items.Length), msgs)
            Assert.Empty(menu.MdiChildren)
        End Using
    End Sub
End Class
