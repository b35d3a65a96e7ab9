Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' The outlet and inventory reports as the main menu opens them, over the outlet data that Receive
''' Data loads from tests/data/receive (outlet T5R, 12/14/2026: 3 sales, the third voided; a
''' deposit; a transfer in and out, a TerimaROG, a petty-cash purchase, a production and a waste of
''' the items TRC01..TRC04). The menus M001 and M002 get recipes of those items; all of it is removed again
''' afterwards.
''' </summary>
Public Class OutletReportTests
    Implements IDisposable

    ''' <summary>
    ''' Dispose deletes every table named here by Kd_Outlet = 'T5R'. A table that Receive Data fills
    ''' for the outlet but that is not listed keeps its rows after the test.
    ''' </summary>
    Private Shared ReadOnly Tables As String() = {"Transaction_Header", "Transaction_Detail", "SalesTran", "Transaction_Void",
        "Periods", "Cashier_History", "Cashier_Periods", "Cashier_Modal", "Cashier_PickUp", "Deposits", "TransferIn_Header",
        "TransferIn_Detail", "TransferOut_Header", "TransferOut_Detail", "TerimaROG_Header", "TerimaROG_Detail",
        "TransROGPetty_Header", "TransROGPetty_Detail", "Production_Header", "Production_Detail", "Waste_Header",
        "Waste_Detail", "Stok_Barang", "Persediaan"}

    ''' <summary>
    ''' The menu is built once in the constructor and every Open call of a test uses it. Dispose
    ''' disposes it.
    ''' </summary>
    Private ReadOnly menu As frmMainMenu

    Public Sub New()
        LoadModulStart()
        gStrLoginName = "Administrator"
        ' Clears whatever an earlier interrupted run left for T5R and the TRC items. The menu is
        ' still Nothing here, so only the deletes run.
        Dispose()
        Sql("insert into Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan) values ('T5R', 'UJI RCV', 'Outlet Uji')")
        ' Pembagi is the number of Satuan3 in one Satuan1, e.g. 1000 GR in a KG. HPP is worth
        ' checking in the Persediaan test, where TRC02's HPP of 2 values 3500 units at 7000.
        Sql("insert into Master_Barang (Kd_Barang, Nama_Barang, Kd_Department, Satuan1, Satuan3, Pembagi, HPP) values " &
            "('TRC01', 'Uji Tepung', 'TRC-1', 'KG', 'GR', 1000, 0.5), ('TRC02', 'Uji Gula', 'TRC-1', 'KG', 'GR', 1000, 2), " &
            "('TRC03', 'Uji Es Batu', 'TRC-1', 'BKS', 'BKS', 1, 5000), ('TRC04', 'Uji Adonan', 'TRC-1', 'KG', 'GR', 1000, 1)")
        ' Only these recipe lines feed Pemakaian Barang: each M001 sold uses 100 GR of TRC01, and
        ' each M002 uses 10 GR of TRC02.
        Sql("insert into Master_Recipe_Detail (Kd_Menu, Kd_Barang, Qty, Satuan) values ('M001', 'TRC01', 100, 'GR'), ('M002', 'TRC02', 10, 'GR')")
        menu = New frmMainMenu
        menu.Show()
        Dim f As frmReceiveData = Nothing
        ' The second lambda answers every dialog raised while the clicks run with DialogResult.OK,
        ' so the folder browser and any confirmation go through.
        Drive(Sub()
                  menu.ReceiveDataToolStripMenuItem.PerformClick()
                  f = menu.MdiChildren.OfType(Of frmReceiveData).Single()
                  ' The working copy beside the tests, as SyncReceiveTests does.
                  GetType(frmReceiveData).GetField("pathinduk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReceiveData"))
                  ' Climbs four folders up from the test binaries to the repository's data/receive
                  ' folder, which holds the outlet's file.
                  f.FolderBrowserDialog1.SelectedPath = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "data", "receive"))
                  f.btnFolder.PerformClick()
                  f.btnProses.PerformClick()
              End Sub, Sub(d) d.DialogResult = DialogResult.OK)
        ' Closed once processing has run, so only the report screen a test opens stays among the
        ' menu's MDI children.
        f.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Nothing on the constructor's first call, which runs before the menu exists.
        If menu IsNot Nothing Then menu.Dispose()
        gStrLoginID = "888"
        For Each table In Tables
            Sql("delete from " & table & " where Kd_Outlet = 'T5R'")
        Next
        ' Removes the record of the processed file, matched by its file name.
        Sql("delete from Receive_File where Nama_File = 'T5R_261214.zip'")
        ' Only the TRC lines are removed, so any other ingredients of M001 and M002 stay in place.
        Sql("delete from Master_Recipe_Detail where Kd_Menu in ('M001', 'M002') and Kd_Barang like 'TRC0_'")
        ' In LIKE the underscore matches exactly one character, so 'TRC0_' catches TRC01 to TRC04.
        Sql("delete from Master_Barang where Kd_Barang like 'TRC0_'")
        Sql("delete from Master_Outlet where Kd_Outlet = 'T5R'")
    End Sub

    ''' <summary>Opens the screen from its menu item.</summary>
    Private Function Open(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        Drive(Sub() item.PerformClick())
        ' Single throws if the click opened no screen of type T, or more than one.
        Return menu.MdiChildren.OfType(Of T).Single()
    End Function

    ''' <summary>The rows of a table (of the viewer's tab, or a grid's), as the named columns joined by spaces.</summary>
    Private Shared Function Rows(ByVal table As DataTable, ByVal ParamArray cols() As String) As String()
        ' Decimals are written with "0.##", so 3000.00 becomes "3000" and 1.50 becomes "1.5".
        ' Every other value goes through Convert.ToString, so DBNull becomes an empty string.
        Return table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", cols.Select(
            Function(c) If(TypeOf r(c) Is Decimal, CDec(r(c)).ToString("0.##"), Convert.ToString(r(c)))))).ToArray()
    End Function

    ''' <summary>The table on the viewer's tab i (0 the report, then its subreports).</summary>
    Private Shared Function Tab(ByVal viewer As Control, ByVal i As Integer) As DataTable
        ' Expects exactly one TabControl and one grid per page, and returns that grid's DataSource
        ' as the tab's table.
        Return viewer.Controls.OfType(Of TabControl).Single().TabPages(i).Controls.OfType(Of DataGridView).Single().DataSource
    End Function

    <Fact>
    Public Sub PersediaanValuesTheOutletsStockAndNeedsAnOutlet()
        ' Two movements of TRC02. The 3000 before the 14th counts as opening balance, and the 500
        ' on the 14th falls inside the period.
        Sql("insert into Persediaan (Kd_Outlet, Tanggal, Kode_Trans, Kd_Barang, Qty_3, Tipe) values " &
            "('T5R', '2026-12-01', 'UJI-1', 'TRC02', 3000, 'TRANSOUT'), ('T5R', '2026-12-14 09:00', 'UJI-2', 'TRC02', 500, 'TRANSOUT')")
        Dim f = Open(Of frmPersediaan)(menu.PersediaanToolStripMenuItem)
        f.dtFrom.Value = New Date(2026, 12, 14)
        ' The first print has no outlet and is refused. Pick then answers the item search with
        ' TRC02 and the outlet search with T5R.
        Dim msgs = Drive(Sub()
                             f.btnBarangAwal.PerformClick()
                             f.btnPrint.PerformClick()
                             f.btnOut.PerformClick()
                             f.btnPrint.PerformClick()
                         End Sub, Pick("TRC02", "T5R"))
        Assert.Equal({"Outlet harus dipilih!", "Data berhasil dimuat..."}, msgs)
        Dim table As DataTable = Nothing
        Assert.Contains("@NamaOut = UJI RCV", Shown(f.CRV, table))
        ' Traced: opening 3000 + Masuk 500 = Saldo_Akhir 3500, and 3500 x HPP 2 = Nilai 7000.
        Assert.Equal({"TRC02 3000 500 3500 7000"}, Rows(table, "Kd_Barang", "Saldo_Awal", "Masuk", "Saldo_Akhir", "Nilai"))
    End Sub

    <Fact>
    Public Sub PemakaianBarangSumsRecipesOfValidSalesProductionAndWaste()
        Dim f = Open(Of frmPemakaianBarang)(menu.PemakaianBarangToolStripMenuItem)
        f.dtFrom.Value = New Date(2026, 12, 14)
        f.dtTo.Value = New Date(2026, 12, 14)
        ' The first print is refused because no item is chosen yet. The picks go in order: outlet
        ' T5R, then TRC01 as first item and TRC04 as last item.
        Dim msgs = Drive(Sub()
                             f.btnOut.PerformClick()
                             f.btnPrint.PerformClick()
                             f.btnBarangAwal.PerformClick()
                             f.btnBarangAkhir.PerformClick()
                             f.btnPrint.PerformClick()
                         End Sub, Pick("T5R", "TRC01", "TRC04"))
        Assert.Equal({"Item Barang harus dipilih!", "Data berhasil dimuat..."}, msgs)
        Dim table As DataTable = Nothing
        Dim header = Shown(f.CRV, table)
        Assert.Equal("rptBrgTerpakai", header(0))
        Assert.Contains("@OutletName = UJI RCV", header)
        Assert.Contains("@TglAkhir = 14 Dec 2026", header)
        ' M001: 2 sold x 100 GR (the voided receipt's 1 not counted); M002 in the package M010: 1 x 10 GR.
        Assert.Equal({"TRC01 200 1000 1000 2200", "TRC02 10 0 0 10"}, Rows(table, "Kd_Barang", "Penjualan", "Produksi", "Waste", "Total"))
    End Sub

    <Fact>
    Public Sub DataOutletListsEachKindOfDocumentReceived()
        Dim f = Open(Of frmDataOutlet)(menu.DataOutletToolStripMenuItem)
        f.dtFrom.Value = New Date(2026, 12, 14)
        ' Printing before an outlet is chosen gives only the refusal message.
        Assert.Equal({"Outlet harus dipilih!"}, Drive(Sub() f.btnPrint.PerformClick()))
        Drive(Sub() f.btnOut.PerformClick(), Pick("T5R"))
        Dim kinds = {f.rbPenerimaan, f.rbTransferOut, f.rbTransferIn, f.rbProduksi, f.rbWaste}
        Dim reports = {"rptDOTerima", "rptDOTransferOut", "rptDOTransferIn", "rptDOProduksi", "rptDOWaste"}
        Dim expected = {"TRG-T5R-0001 TRC02 5000", "TO-T5R-261214-01 TRC02 1000", "TIN-T5R-0001 TRC01 2000",
                        "PRD-T5R-261214-01 TRC04 1500|PRD-T5R-261214-01 TRC01 1000", "WST-T5R-261214-01 TRC01 1000"}
        ' Each radio button is paired with the report name and the expected rows at the same
        ' index. The production list (i = 3) keeps its quantity in "Qty" rather than "Qty3".
        For i = 0 To 4
            kinds(i).Checked = True
            Assert.Equal({"Data berhasil dimuat..."}, Drive(Sub() f.btnPrint.PerformClick()))
            Dim table As DataTable = Nothing
            Assert.Equal(reports(i), Shown(f.CRV, table)(0))
            ' The production document has two lines, so its rows are joined with "|".
            Assert.Equal(expected(i), String.Join("|", Rows(table, "Nomor", "Kd_Barang", If(i = 3, "Qty", "Qty3"))))
        Next
    End Sub

    <Fact>
    Public Sub PenjualanSummaryMenuAndMonthlyTotalTheValidSales()
        Dim f = Open(Of frmPenjualan)(menu.LaporanPenjualanToolStripMenuItem)
        f.dtFrom.Value = New Date(2026, 12, 14)
        Dim msgs = Drive(Sub()
                             f.btnPrint.PerformClick()
                             f.btnOut.PerformClick()
                             f.btnPrint.PerformClick()
                         End Sub, Pick("T5R"))
        Assert.Equal({"Outlet harus dipilih!", "Data berhasil dimuat..."}, msgs)
        ' Only the two valid sales count: subtotal 80000 - discount 3000 = 77000, plus tax 7700 =
        ' 84700.
        Assert.Equal({"T5R 2 80000 3000 7700 84700"}, Rows(Tab(f.CRV, 0), "Kd_Outlet", "Jml_Trans", "SubTotal", "Diskon", "Tax", "Total"))
        ' The two payment codes split the same 84700: 55000 + 29700.
        Assert.Equal({"1 1 55000", "2 1 29700"}, Rows(Tab(f.CRV, 1), "Payment_Code", "Jml_Trans", "Total"))
        ' Discount 10 gives 3000 on the 30000 M010 line shown in Transaksi Harian.
        Assert.Equal({"10 1 3000"}, Rows(Tab(f.CRV, 2), "Diskon", "Jml_Trans", "Nilai_Disc"))
        ' The fourth tab lists only the voided receipt and its 27500.
        Assert.Equal({"T5R0000000003 27500"}, Rows(Tab(f.CRV, 3), "Trans_Code", "Trans_Total"))

        f.rbMonthly.Checked = True
        Drive(Sub() f.btnPrint.PerformClick())
        ' The monthly summary holds the same two sales and 84700, as nothing else falls in
        ' December.
        Assert.Equal({"2 84700"}, Rows(Tab(f.CRV, 0), "Jml_Trans", "Total"))

        ' Menu/PLU of every outlet ("ALL") once the outlet is cleared.
        f.rbMenuPLU.Checked = True
        f.btnClearOut.PerformClick()
        Assert.Equal({"Data berhasil dimuat..."}, Drive(Sub() f.btnPrint.PerformClick()))
        Dim table As DataTable = Nothing
        Assert.Contains("@OutletName = ALL OUTLET", Shown(f.CRV, table))
        ' The menu lines sum to 50000 + 27000 = 77000, the subtotal after discount.
        Assert.Equal({"M001 2 50000", "M010 1 27000"}, Rows(table, "Kd_Menu", "Qty", "Total"))
    End Sub

    <Fact>
    Public Sub PettyCashOutletListsPurchasesOfEveryOutletWhenNoneIsChosen()
        ' No outlet is chosen here, so purchases of other outlets can appear. The assertion below
        ' keeps only rows starting with T5R.
        Dim f = Open(Of frmPettyCashOutlet)(menu.ListPettyCashOutletToolStripMenuItem)
        f.dtFrom.Value = New Date(2026, 12, 14)
        Dim msgs = Drive(Sub()
                             f.btnPrint.PerformClick()
                             f.btnBarangAwal.PerformClick()
                             f.btnPrint.PerformClick()
                         End Sub, Pick("TRC01"))
        Assert.Equal({"Item Barang harus dipilih!", "Data berhasil dimuat..."}, msgs)
        Dim table As DataTable = Nothing
        Shown(f.CRV, table)
        ' Traced: 3 x 5000 = 15000 for TRC03 bought with petty cash.
        Assert.Equal({"T5R TYP-T5R-0001 NOTA-88 TRC03 3 5000 15000"},
                     Rows(table, "Kd_Outlet", "TransROG_Num", "No_Invoice", "Kd_Barang", "Qty3", "Harga", "Total").Where(Function(r) r.StartsWith("T5R")))
    End Sub

    <Fact>
    Public Sub ProsesDataSalesShowsEachDayOfTheMonthAndWhatWaitsForTheJournal()
        Dim f = Open(Of frmProsesDataSales)(menu.ListProsesDataSalesToolStripMenuItem)
        ' A date on the 20th still selects the whole month, giving one row for each of December's
        ' 31 days.
        f.dtSales.Value = New Date(2026, 12, 20)
        Assert.Equal({"Outlet harus dipilih!"}, Drive(Sub() f.btnPrint.PerformClick()))
        Drive(Sub()
                  f.btnOut.PerformClick()
                  f.btnPrint.PerformClick()
              End Sub, Pick("T5R"))
        Dim table As DataTable = f.DGVGrid.DataSource
        Assert.Equal(31, table.Rows.Count)
        ' Index 13 is 14 December. Jml_Trans 3 includes the voided receipt, while Total 84700
        ' holds only the two valid sales.
        Assert.Equal("3 84700 3 BELUM PROSES", Rows(table, "Jml_Trans", "Total", "Belum_Proses", "Status")(13))
        ' Index 14 is 15 December, a day without data.
        Assert.Equal("0 0 0 TIDAK ADA DATA", Rows(table, "Jml_Trans", "Total", "Belum_Proses", "Status")(14))
    End Sub

    <Fact>
    Public Sub TransaksiHarianListsSalesWithLinesAndDeposits()
        Dim f = Open(Of frmTransaksiHarian)(menu.ListTransaksiHarianToolStripMenuItem)
        f.dtFrom.Value = New Date(2026, 12, 14)
        Assert.Equal({"Outlet harus dipilih!"}, Drive(Sub() f.btnPrint.PerformClick()))
        Drive(Sub()
                  f.btnOut.PerformClick()
                  f.btnPrint.PerformClick()
              End Sub, Pick("T5R"))
        Assert.Equal({"T5R0000000001 T01 55000 OK", "T5R0000000002 T01 29700 OK", "T5R0000000003 T01 27500 VOID"},
                     Rows(f.DGVGrid.DataSource, "Nomor", "POS", "Total", "Status"))
        ' Row 1 is the second receipt. OnCellClick is protected, so it is invoked by reflection to
        ' load that receipt's lines.
        f.DGVGrid.CurrentCell = f.DGVGrid.Rows(1).Cells(0)
        Drive(Sub() GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                  Invoke(f.DGVGrid, {New DataGridViewCellEventArgs(0, 1)}))
        ' Traced: 1 x 30000 - 3000 discount = 27000. The Paket column lists M002 and M003.
        Assert.Equal({"M010 1 30000 3000 27000 M002 M003"}, Rows(f.DGVGridChild.DataSource, "Kd_Menu", "Qty", "Price", "Nilai_Disc", "Total", "Paket"))

        ' "0003" matches only receipt T5R0000000003.
        f.txtSearch.Text = "0003"
        Drive(Sub() f.btnFilter.PerformClick())
        Assert.Equal(1, f.DGVGrid.RowCount)

        f.rbDeposit.Checked = True
        ' The search text is cleared so the filter does not hide the deposit.
        f.txtSearch.Text = ""
        Drive(Sub() f.btnPrint.PerformClick())
        Assert.Equal({"DP-T5R-0001 T01 BUDI 200000"}, Rows(f.DGVGrid.DataSource, "Nomor", "POS", "Nama", "Nominal"))
    End Sub
End Class
