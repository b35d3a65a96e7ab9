Imports System.Data.SqlClient

''' <summary>
''' The purchasing screens as the main menu opens them: Purchase Order, Terima Barang, Invoice
''' Supplier, Down Payment, Pembayaran AP and the two purchase reports. Each test starts from the
''' test's own supplier T13 (prices for items TPB01, 12 PCS a BOX, and TPB02), outlet TPA and cash
''' account 111.100.913; all of it, and everything written about it, is removed again afterwards.
''' </summary>
Public Class PurchasingTests
    Implements IDisposable

    ''' <summary>
    ''' Runs Dispose first to remove leftovers of an interrupted run, then inserts this test's
    ''' supplier, outlet, items, prices and cash account.
    ''' </summary>
    Public Sub New()
        LoadModulStart()
        gStrLoginName = "Administrator"
        Dispose()
        Sql("insert into Master_Supplier (Supplier_ID, Supplier_Name, TermPayment, TermJml, ActiveYN) values ('T13', 'Uji Supplier', '30 HARI', 30, 'Y')")
        Sql("insert into Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan) values ('TPA', 'UJIPO', 'Outlet Uji PO')")
        ' Pembagi is 12 PCS a BOX for TPB01 and 1000 GR a KG for TPB02. Quantities saved in unit 3
        ' are unit 1 times this.
        Sql("insert into Master_Barang (Kd_Barang, Nama_Barang, Satuan1, Satuan3, Pembagi) values " &
            "('TPB01', 'Uji Tisu', 'BOX', 'PCS', 12), ('TPB02', 'Uji Gula', 'KG', 'GR', 1000)")
        ' Prices are per unit 1: 60000 a BOX and 15000 a KG.
        Sql("insert into Master_Harga (Kd_Barang, Supplier_ID, Harga) values ('TPB01', 'T13', 60000), ('TPB02', 'T13', 15000)")
        Sql("insert into Master_COA (Kd_Acc, Nama_Acc) values ('111.100.913', 'UJI KAS')")
    End Sub

    ''' <summary>Removes the test's masters and everything written about them.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Resets the login to "888", so a test that switched it (the access test uses "7001") does
        ' not leave it for the next one.
        gStrLoginID = "888"
        ' The subqueries read the headers, so rows keyed by PO or AP number have to be deleted
        ' before their headers go.
        Const po As String = "(select PO_Num from PO_Header where Supplier_ID = 'T13')"
        Const ap As String = "(select Kode_AP from TransAP_Header where Supplier_ID = 'T13')"
        ' The AP's journal uses the AP number as Kd_Jurnal, so it is found through TransAP_Header
        ' while that table still holds T13's rows.
        Sql("delete from Jurnal_Detail where Kd_Jurnal in " & ap)
        Sql("delete from Jurnal_Header where Kd_Jurnal in " & ap)
        Sql("delete from Stok_Barang where Kd_Outlet = 'TPA'")
        Sql("delete from TerimaROG_Detail where Kd_Outlet = 'TPA'")
        Sql("delete from TerimaROG_Header where Kd_Outlet = 'TPA'")
        Sql("delete from PO_Detail where PO_Num in " & po)
        ' Details go before headers and prices before the supplier. T13B is the second supplier
        ' that one test gives a duplicate invoice number.
        For Each table In {"TransAP_Detail", "TransAP_Header", "Invoice_Detail", "Invoice_Header", "Down_Payment", "PO_Header", "Master_Harga", "Master_Supplier"}
            Sql("delete from " & table & " where Supplier_ID in ('T13', 'T13B')")
        Next
        Sql("delete from Master_Barang where Kd_Barang like 'TPB0_'")
        Sql("delete from Master_Outlet where Kd_Outlet = 'TPA'")
        Sql("delete from Master_COA where Kd_Acc = '111.100.913'")
    End Sub

    ''' <summary>Picks these codes in the search boxes, as Ui.Pick, and confirms each input box with its defaults.</summary>
    Private Shared Function Answer(ByVal ParamArray codes() As String) As Action(Of Form)
        ' The codes are built into one picker, which every search box opened during a Drive uses.
        ' The codes are therefore listed in the order the boxes open.
        Dim pick = Ui.Pick(codes)
        Return Sub(f)
                   ' An input box is confirmed unchanged through its save button. Every other
                   ' dialog goes to the picker.
                   If TypeOf f Is InputTextBox Then CType(f, InputTextBox).btnSave.PerformClick() Else pick(f)
               End Sub
    End Function

    ''' <summary>A PO of supplier T13 for outlet TPA over the items and quantities (unit 1), saved through frmPO; returns its number.</summary>
    Private Shared Function NewPO(ByVal menu As frmMainMenu, ByVal ParamArray lines() As String) As String
        Dim f As frmPO = Nothing
        ' The picker's order: supplier T13, outlet TPA, then one item code for each line.
        Dim codes As New List(Of String) From {"T13", "TPA"}
        ' The lines alternate item and quantity, so the even positions hold item codes.
        For i As Integer = 0 To lines.Length - 1 Step 2
            codes.Add(lines(i))
        Next
        Drive(Sub()
                  menu.CreatePOToolStripMenuItem.PerformClick()
                  f = menu.MdiChildren.OfType(Of frmPO).Single()
                  f.btnNewPO.PerformClick()
                  f.btnSupplier.PerformClick()
                  f.btnOutlet.PerformClick()
                  For i As Integer = 0 To lines.Length - 1 Step 2
                      f.btnNew.PerformClick()
                      f.btnBarang.PerformClick()
                      ' The quantity sits just after its item code.
                      Fill(f.txtQty1, lines(i + 1))
                      f.btnSave.PerformClick()
                  Next
                  f.btnSavePO.PerformClick()
              End Sub, Answer(codes.ToArray))
        ' The number is read after Drive returns, once the PO has been saved.
        Return f.txtNoPO.Text
    End Function

    ''' <summary>Receives the quantities (unit 1, by line) of the PO through Terima Barang; returns the receipt's number.</summary>
    Private Shared Function Receive(ByVal menu As frmMainMenu, ByVal po As String, ByVal ParamArray qty1() As Decimal) As String
        Dim f As frmTerimaROG = Nothing
        Drive(Sub()
                  menu.TerimaBarangPOToolStripMenuItem1.PerformClick()
                  f = menu.MdiChildren.OfType(Of frmTerimaROG).Single()
                  f.btnNew.PerformClick()
                  f.btnPO.PerformClick()
                  For i As Integer = 0 To qty1.Length - 1
                      ' Each grid row is made current before its quantity is filled, so the
                      ' quantity lands on that line.
                      f.DGVGridChild.CurrentCell = f.DGVGridChild.Rows(i).Cells(0)
                      Fill(f.txtQty1, qty1(i))
                  Next
                  f.btnSave.PerformClick()
              End Sub, Answer(po))
        Return f.txtNoROG.Text
    End Function

    ''' <summary>Clicks a row of the grid, as the user's mouse does.</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(1)
        ' OnCellClick is protected, so reflection raises it with the same cell the form would get
        ' from a mouse click.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(1, row)})
    End Sub

    ''' <summary>Pays the invoice (or down payment) of T13 in full from cash account 111.100.913 through Pembayaran AP; returns the AP's number.</summary>
    Private Shared Function Pay(ByVal menu As frmMainMenu, ByVal inv As String) As String
        Dim ap As frmTransAP = Nothing
        Drive(Sub()
                  menu.PembayaranAPToolStripMenuItem.PerformClick()
                  ap = menu.MdiChildren.OfType(Of frmTransAP).Single()
                  ap.btnNewINV.PerformClick()
                  ap.btnSupplier.PerformClick()
                  ap.btnNew.PerformClick()
                  ap.btnINV.PerformClick()
                  ap.btnAdd.PerformClick()
                  ap.chkBayar.CheckState = CheckState.Checked
                  ap.btnACC.PerformClick()
                  ap.txtNoMIB.Text = "TRF-" & inv
                  ' Copying the amount due makes the payment equal the full invoice or down
                  ' payment.
                  ap.btnCopyTagihan.PerformClick()
                  ap.btnSaveAP.PerformClick()
              End Sub, Answer("T13", inv, "111.100.913"))
        Return ap.txtNoAP.Text
    End Function

    <Fact>
    Public Sub PurchaseEndToEndOrderReceiveInvoicePayAndJournal()
        ' Using disposes the menu and its screens at the end of the test.
        Using menu = NewMenu()
            ' Purchase Order: the empty supplier is refused, then 2 BOX of TPB01 and 1.5 KG of TPB02.
            Dim po As frmPO = Nothing
            ' The first save has no supplier and is refused. The picker then answers supplier,
            ' outlet and the two items in order.
            Dim msgs = Drive(Sub()
                                 menu.CreatePOToolStripMenuItem.PerformClick()
                                 po = menu.MdiChildren.OfType(Of frmPO).Single()
                                 po.btnSavePO.PerformClick()
                                 po.btnSupplier.PerformClick()
                                 po.btnOutlet.PerformClick()
                                 po.btnNew.PerformClick()
                                 po.btnBarang.PerformClick()
                                 Fill(po.txtQty1, "2")
                                 po.btnSave.PerformClick()
                                 po.btnNew.PerformClick()
                                 po.btnBarang.PerformClick()
                                 Fill(po.txtQty1, "1.5")
                                 po.btnSave.PerformClick()
                                 po.btnSavePO.PerformClick()
                             End Sub, Answer("T13", "TPA", "TPB01", "TPB02"))
            Assert.Equal({"Supplier belum dipilih!", "Yakin Purchase Order akan disimpan...?" & vbCrLf & "Data tidak akan bisa diubah kembali..!",
                          "Purchase Order Berhasil Disimpan"}, msgs)
            Dim noPO As String = po.txtNoPO.Text
            ' The PO number starts with PO- and today's date as yyMMdd.
            Assert.StartsWith("PO-" & Date.Now.ToString("yyMMdd") & "-", noPO)
            Assert.Equal("Active", po.lblStatusPO.Text)
            ' Traced: 2 BOX x 60000 = 120000, plus 1.5 KG x 15000 = 22500, gives 142500. Status A
            ' is the Active shown on the form.
            Assert.Equal("142500.00 T13 TPA A", CStr(Sql("select concat(Total_PO, ' ', Supplier_ID, ' ', Kd_Outlet, ' ', Status) from PO_Header where PO_Num = @p0", noPO).Rows(0)(0)))
            ' Qty_3 is unit 1 times Pembagi: 2 x 12 = 24 PCS and 1.5 x 1000 = 1500 GR.
            Assert.Equal({"TPB01 2.0000 24.0000 120000.00", "TPB02 1.5000 1500.0000 22500.00"},
                         Sql("select concat(Kd_Barang, ' ', Qty_Barang, ' ', Qty_3, ' ', Total_Harga) from PO_Detail where PO_Num = @p0 order by No_Urut", noPO).
                         Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))

            ' Terima Barang: no PO is refused; then 1 BOX of TPB01 only, which comes into the outlet's stock, and its print.
            Dim rog As frmTerimaROG = Nothing
            msgs = Drive(Sub()
                             menu.TerimaBarangPOToolStripMenuItem1.PerformClick()
                             rog = menu.MdiChildren.OfType(Of frmTerimaROG).Single()
                             ' Saving before a PO is chosen is refused.
                             rog.btnSave.PerformClick()
                             rog.btnPO.PerformClick()
                             Assert.Equal({"2.0000", "1.5000"}, rog.DGVGridChild.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDec(r.Cells("Qty1").Value).ToString("0.0000")))
                             ' The first line is current after the PO is picked and gets 1 BOX.
                             ' The second line is then selected and set to 0.
                             Fill(rog.txtQty1, "1")
                             rog.DGVGridChild.CurrentCell = rog.DGVGridChild.Rows(1).Cells(0)
                             Fill(rog.txtQty1, "0")
                             rog.btnSave.PerformClick()
                             rog.btnPrint.PerformClick()
                         End Sub, Answer(noPO))
            Dim noROG As String = rog.txtNoROG.Text
            Assert.Equal({"PO belum dipilih!", "Yakin Terima Barang akan disimpan...?" & vbCrLf & "Data tidak akan bisa diubah kembali..!",
                          "Terima Barang Berhasil" & vbCrLf & "No : " & noROG}, msgs)
            Assert.Equal("TPA TPB01 1.0000 12.0000", CStr(Sql("select concat(Kd_Outlet, ' ', Kd_Barang, ' ', Qty1, ' ', Qty3) from TerimaROG_Detail where TerimaROG_Num = @p0", noROG).Rows(0)(0)))
            ' 1 BOX received enters the outlet's stock as 1 x 12 = 12 PCS.
            Assert.Equal(12D, CDec(Sql("select sum(Qty_3) from Stok_Barang where Kd_Outlet = 'TPA' and Kd_Barang = 'TPB01'").Rows(0)(0)))
            Dim note As DataTable = Nothing
            Dim header = Shown(menu.MdiChildren.OfType(Of frmPrint).Single().CrystalReportViewer1, note)
            Assert.Equal("rptTerimaROG", header(0))
            Assert.Contains("@Terima_Num = " & noROG, header)
            ' Nilai is 1 BOX x 60000.
            Assert.Equal({"TPB01 60000.00"}, note.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Kd_Barang") & " " & r("Nilai"))))

            ' Invoice Supplier: the receipt (1 BOX at 60000) is invoiced, and printed. Another
            ' supplier's invoice has the same number.
            Sql("insert into Invoice_Header (Invoice_Num, Supplier_ID, Tgl_Invoice, Tgl_JatuhTempo, Total_Invoice) values ('INV-T13-01', 'T13B', curdate() - interval 3 day, curdate(), 1)")
            ' The T13B invoice with the same number must not stop T13's invoice from being saved.
            Dim inv As frmTransInvoice = Nothing
            msgs = Drive(Sub()
                             menu.InvoiceSupplierToolStripMenuItem.PerformClick()
                             inv = menu.MdiChildren.OfType(Of frmTransInvoice).Single()
                             inv.btnSupplier.PerformClick()
                             inv.btnNew.PerformClick()
                             inv.btnOutlet.PerformClick()
                             inv.btnROG.PerformClick()
                             inv.btnAdd.PerformClick()
                             ' The invoice date is set three days back, the same as the T13B
                             ' invoice.
                             inv.dtTglINV.Value = Date.Today.AddDays(-3)
                             inv.txtNoINV.Text = "INV-T13-01"
                             inv.txtNoTerima.Text = "TT-01"
                             inv.txtKeterangan.Text = "UJI INVOICE"
                             inv.btnSaveINV.PerformClick()
                             inv.btnPrint.PerformClick()
                         End Sub, Answer("T13", "TPA", noPO))
            Assert.Equal({"Yakin Invoice akan disimpan...?" & vbCrLf & "No.Invoice tidak bisa diubah kembali..!", "Dokumen Invoice Berhasil Disimpan"}, msgs)
            ' The query filters by supplier because INV-T13-01 also exists for T13B. The invoice
            ' is 1 BOX at 60000 and is not yet paid.
            Assert.Equal("60000.00 NO", CStr(Sql("select concat(Total_Invoice, ' ', Lunas) from Invoice_Header where Invoice_Num = 'INV-T13-01' and Supplier_ID = 'T13'").Rows(0)(0)))
            Assert.Equal("ACTIVE False", inv.lblStatusPO.Text & " " & inv.chkDisc.Checked)
            Dim invRows As DataTable = Nothing
            Assert.Equal("rptInvoice", Shown(menu.MdiChildren.OfType(Of frmPrint).Last().CrystalReportViewer1, invRows)(0))
            Assert.Equal({noROG}, invRows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Terima_Num"))))
            ' Once invoiced, the receipt is no longer offered for an invoice.
            Assert.Empty(Sql("exec spSearchROGforInvoice 'TPA', 'T13', ''").Rows)

            ' Pembayaran AP: part of the invoice paid from the cash account; the rest stays payable, the payment is journalled on the day paid.
            Dim ap As frmTransAP = Nothing
            msgs = Drive(Sub()
                             menu.PembayaranAPToolStripMenuItem.PerformClick()
                             ap = menu.MdiChildren.OfType(Of frmTransAP).Single()
                             ap.btnNewINV.PerformClick()
                             ap.btnSupplier.PerformClick()
                             ap.btnNew.PerformClick()
                             ap.btnINV.PerformClick()
                             ap.btnAdd.PerformClick()
                             ap.chkBayar.CheckState = CheckState.Checked
                             ap.btnACC.PerformClick()
                             ap.txtNoMIB.Text = "TRF-01"
                             ' Only 40000 of the 60000 is paid.
                             Fill(ap.txtNilaiBayar, "40000")
                             ap.btnSaveAP.PerformClick()
                         End Sub, Answer("T13", "INV-T13-01", "111.100.913"))
            Assert.Equal("Dokumen Pembayaran AP Berhasil Disimpan", msgs.Last())
            Dim noAP As String = ap.txtNoAP.Text
            Assert.StartsWith("AP-", noAP)
            Assert.Equal("FINISH", ap.lblStatusPO.Text)
            Assert.Equal("40000.00 NO", CStr(Sql("select concat(Total_Bayar, ' ', Lunas) from Invoice_Header where Invoice_Num = 'INV-T13-01'").Rows(0)(0)))
            ' What remains payable: 60000 - 40000 = 20000.
            Assert.Equal(20000D, CDec(Sql("exec spInvoiceOutstanding 'T13'").Rows.Cast(Of DataRow).Single()("Sisa")))
            ' The payment debits 210.100.000 with the supplier as sub-ledger and credits the cash
            ' account, both for 40000.
            Assert.Equal({"D 210.100.000 40000.00 T13", "K 111.100.913 40000.00 "},
                         Sql("select Tipe_Jurnal, Kd_Acc, Nilai_Jurnal, Sub_Jurnal from Jurnal_Detail where Kd_Jurnal = @p0 order by No_Urut", noAP).
                         Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & r(1) & " " & CDec(r(2)).ToString("0.00") & " " & r(3))))
            ' The journal is dated on the day of payment, not on the invoice date three days
            ' earlier.
            Assert.Equal(Date.Today, CDate(Sql("select Jurnal_DT from Jurnal_Header where Kd_Jurnal = @p0", noAP).Rows(0)(0)).Date)
        End Using
    End Sub

    <Fact>
    Public Sub DownPaymentBelowThePOIsDeletedOrPaidThenDeductedFromTheInvoiceOfTheFinishedPO()
        Using menu = NewMenu()
            ' The PO is 2 BOX x 60000 = 120000.
            Dim noPO As String = NewPO(menu, "TPB01", "2")
            Dim dp As frmDownPayment = Nothing
            Dim msgs = Drive(Sub()
                                 menu.DownPaymentToolStripMenuItem.PerformClick()
                                 dp = menu.MdiChildren.OfType(Of frmDownPayment).Single()
                                 ' Saving without an invoice number is refused first.
                                 dp.btnSave.PerformClick()
                                 dp.txtNoInvoice.Text = "DP-T13-01"
                                 dp.btnSupplier.PerformClick()
                                 dp.btnPO.PerformClick()
                                 dp.txtKet.Text = "UANG MUKA"
                                 ' 120000 equals the PO total and is refused. 20000 is then saved,
                                 ' and the delete removes it, as the check inside the Drive
                                 ' confirms.
                                 Fill(dp.txtDP, "120000")
                                 dp.btnSave.PerformClick()
                                 Fill(dp.txtDP, "20000")
                                 dp.btnSave.PerformClick()
                                 dp.btnDelete.PerformClick()
                                 Assert.Empty(Sql("select 1 from Down_Payment where Supplier_ID = 'T13'").Rows)
                                 dp.btnNew.PerformClick()
                                 dp.txtNoInvoice.Text = "DP-T13-01"
                                 dp.btnSupplier.PerformClick()
                                 dp.btnPO.PerformClick()
                                 Fill(dp.txtDP, "20000")
                                 dp.btnSave.PerformClick()
                             End Sub, Answer("T13", noPO, "T13", noPO))
            Assert.Equal({"No Invoice belum diisi!", "Jumlah DP tidak boleh lebih atau sama dengan Total PO, " & vbNewLine & "Kurangi Jumlah DP untuk melanjutkan!",
                          "Yakin Data akan disimpan...?", "Data Berhasil Ditambahkan", "Yakin Data akan dihapus...?", "Yakin Data akan disimpan...?", "Data Berhasil Ditambahkan"}, msgs)
            Assert.Equal("ACTIVE", dp.lblStatusPO.Text)
            ' The down payment is not yet paid and is booked to account 112.200.000.
            Assert.Equal("20000.00 N 112.200.000", CStr(Sql("select concat(Jml_DP, ' ', Lunas, ' ', Acc_DP) from Down_Payment where Invoice_Num = 'DP-T13-01'").Rows(0)(0)))

            ' The down payment is paid through AP: its account is debited, and it is paid off.
            Dim noAP As String = Pay(menu, "DP-T13-01")
            Assert.Equal("Y", Sql("select Lunas from Down_Payment where Invoice_Num = 'DP-T13-01'").Rows(0)(0))
            ' Paying the down payment debits its account 112.200.000 on the first journal line.
            Assert.Equal("D 112.200.000 20000.00", CStr(Sql("select concat(Tipe_Jurnal, ' ', Kd_Acc, ' ', Nilai_Jurnal) from Jurnal_Detail where Kd_Jurnal = @p0 and No_Urut = 1", noAP).Rows(0)(0)))

            ' All received, the PO finished, then invoiced with the down payment deducted.
            Receive(menu, noPO, 2D)
            ' The PO screen that NewPO left open is reused to find and finish the PO.
            Dim po As frmPO = menu.MdiChildren.OfType(Of frmPO).Single()
            Dim inv As frmTransInvoice = Nothing
            msgs = Drive(Sub()
                             po.btnFilter.PerformClick()
                             ClickRow(po.DGVGrid, po.DGVGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("No_PO").Value) = noPO).Index)
                             ' Cancel is disabled because the PO has receipts.
                             Assert.False(po.btnCancelPO.Enabled)
                             po.btnFinishPO.PerformClick()
                             menu.InvoiceSupplierToolStripMenuItem.PerformClick()
                             inv = menu.MdiChildren.OfType(Of frmTransInvoice).Single()
                             inv.btnSupplier.PerformClick()
                             inv.btnNew.PerformClick()
                             inv.btnOutlet.PerformClick()
                             inv.btnROG.PerformClick()
                             inv.btnAdd.PerformClick()
                             inv.txtNoINV.Text = "INV-T13-02"
                             inv.txtNoTerima.Text = "TT-02"
                             inv.txtKeterangan.Text = "UJI DP"
                             inv.btnSaveINV.PerformClick()
                         End Sub, Answer("T13", "TPA", noPO))
            Assert.Equal({"Purchase Order berhasil di-Closed", "Yakin Invoice akan disimpan...?" & vbCrLf & "No.Invoice tidak bisa diubah kembali..!",
                          "Dokumen Invoice Berhasil Disimpan"}, msgs)
            Assert.Equal("Closed", Sql("select Status from vwPO where No_PO = @p0", noPO).Rows(0)(0))
            ' The invoice is 120000 less the 20000 down payment, giving 100000.
            Assert.Equal("20000.00 100000.00", CStr(Sql("select concat(Total_DP, ' ', Total_Invoice) from Invoice_Header where Invoice_Num = 'INV-T13-02'").Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub PODeletedLineStaysDeletedAndAPOWithoutReceiptIsCancelled()
        Using menu = NewMenu()
            Dim po As frmPO = Nothing
            Dim msgs = Drive(Sub()
                                 menu.CreatePOToolStripMenuItem.PerformClick()
                                 po = menu.MdiChildren.OfType(Of frmPO).Single()
                                 po.btnSupplier.PerformClick()
                                 po.btnOutlet.PerformClick()
                                 For Each item In {"TPB01", "TPB02"}
                                     po.btnNew.PerformClick()
                                     po.btnBarang.PerformClick()
                                     Fill(po.txtQty1, "1")
                                     po.btnSave.PerformClick()
                                 Next
                                 ' Selects the second line (TPB02) to edit and delete it, then
                                 ' TPB02 is added again with 3. That is why TPB02 appears twice
                                 ' among the codes.
                                 ClickRow(po.DGVGridChild, 1)
                                 po.btnEdit.PerformClick()
                                 po.btnDelete.PerformClick()
                                 po.btnNew.PerformClick()
                                 po.btnBarang.PerformClick()
                                 Fill(po.txtQty1, "3")
                                 po.btnSave.PerformClick()
                                 po.btnSavePO.PerformClick()
                                 ' The PO has no receipt, so cancelling it is allowed.
                                 po.btnCancelPO.PerformClick()
                             End Sub, Answer("T13", "TPA", "TPB01", "TPB02", "TPB02"))
            Assert.Equal("Purchase Order berhasil di-Cancel", msgs.Last())
            Dim noPO As String = po.txtNoPO.Text
            ' The deleted TPB02 line of 1 is not saved. Only TPB01 x 1 and the new TPB02 x 3
            ' remain.
            Assert.Equal({"TPB01 1.0000", "TPB02 3.0000"}, Sql("select concat(Kd_Barang, ' ', Qty_Barang) from PO_Detail where PO_Num = @p0 order by No_Urut", noPO).
                         Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            Assert.Equal("Batal", po.lblStatusPO.Text)
            Assert.Equal("C CANCEL PO", CStr(Sql("select concat(Status, ' ', Alasan) from PO_Header where PO_Num = @p0", noPO).Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub PrintPOOneOrSeveralOfOneSupplier()
        Using menu = NewMenu()
            Dim first As String = NewPO(menu, "TPB01", "1")
            Dim second As String = NewPO(menu, "TPB02", "2")
            ' Seven may be ticked together; six of them here.
            Dim six As String() = {first, second}.Concat(Enumerable.Range(0, 4).Select(Function(i) NewPO(menu, "TPB02", "1")).ToArray()).ToArray()
            Dim po As frmPO = menu.MdiChildren.OfType(Of frmPO).Single()
            ' Sets the Print check on the rows whose PO number is listed and clears it on every
            ' other row.
            Dim tick = Sub(ByVal nos As String())
                           For Each r As DataGridViewRow In po.DGVGrid.Rows
                               r.Cells("Print").Value = nos.Contains(CStr(r.Cells("No_PO").Value))
                           Next
                       End Sub
            Drive(Sub()
                      tick({first})
                      po.btnPrint.PerformClick()
                      tick(six)
                      po.btnPrint.PerformClick()
                  End Sub, Answer())
            ' The two print screens come in the order they were opened: the single print, then the
            ' multiple print.
            Dim prints = menu.MdiChildren.OfType(Of frmPrint).ToArray()
            Dim rows As DataTable = Nothing
            Dim header = Shown(prints(0).CrystalReportViewer1, rows)
            Assert.Equal("rptPOSingle", header(0))
            ' The amount in words is for the single PO: 1 BOX x 60000.
            Assert.Contains("@Terbilang = ## " & KonversiNilai(60000) & " Rupiah ##", header)
            Assert.Equal({"TPB01"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Kd_Barang"))))
            header = Shown(prints(1).CrystalReportViewer1, rows)
            Assert.Equal("rptPOMulti", header(0))
            Assert.Equal(six, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("PO_Num"))))
            ' Traced: 60000 + 2 KG x 15000 = 30000, plus 4 x 15000 = 60000, gives 150000.
            Assert.Contains("@Terbilang = ## " & KonversiNilai(150000) & " Rupiah ##", header)
        End Using
    End Sub

    <Fact>
    Public Sub ReportsPenerimaanPOAndPurchaseOrderNeedTheirChoices()
        Using menu = NewMenu()
            Dim noPO As String = NewPO(menu, "TPB01", "2", "TPB02", "1")
            ' Receives 1 BOX of TPB01 and nothing of TPB02.
            Dim noROG As String = Receive(menu, noPO, 1D, 0D)
            Dim rog As frmListPenerimaanPO = Nothing
            Dim act As frmPOActive = Nothing
            Dim msgs = Drive(Sub()
                                 menu.DaftarPenerimaanPOToolStripMenuItem.PerformClick()
                                 rog = menu.MdiChildren.OfType(Of frmListPenerimaanPO).Single()
                                 ' The first print is refused for lack of a start item, before the
                                 ' supplier and item are picked.
                                 rog.btnPrint.PerformClick()
                                 rog.btnSupplier.PerformClick()
                                 rog.btnBarangAwal.PerformClick()
                                 rog.btnPrint.PerformClick()
                                 menu.POBelumSelesaiToolStripMenuItem.PerformClick()
                                 act = menu.MdiChildren.OfType(Of frmPOActive).Single()
                                 ' The PO report's first print is refused until an outlet is
                                 ' picked.
                                 act.btnPrint.PerformClick()
                                 act.btnOut.PerformClick()
                                 act.cboStatus.Text = "ACTIVE"
                                 act.btnPrint.PerformClick()
                             End Sub, Answer("T13", "TPB01", "TPA"))
            Assert.Equal({"Item Awal Barang harus dipilih!", "Data berhasil dimuat...", "Outlet atau Supplier harus dipilih!", "Data berhasil dimuat..."}, msgs)
            Dim rows As DataTable = Nothing
            Assert.Equal("rptPenerimaanPO", Shown(rog.CRV, rows)(0))
            ' The receipt is 1 BOX, so 12 PCS worth 60000.
            Assert.Equal({noROG & " TPB01 12.0000 60000.00"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TerimaROG_Num") & " " & r("Kd_Barang") & " " & r("Qty3") & " " & r("Nilai"))))
            Dim header = Shown(act.CRV, rows)
            Assert.Equal("rptPOActive", header(0))
            Assert.Contains("@StatusFinish = ACTIVE", header)
            ' Ordered 2 BOX = 24 PCS with 12 received. Ordered 1 KG = 1000 GR with none received.
            Assert.Equal({"TPB01 24.0000 12.0000", "TPB02 1000.0000 0.0000"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Kd_Barang") & " " & r("Qty_3") & " " & r("Qty3_ROG"))))
        End Using
    End Sub

    <Fact>
    Public Sub APWithoutPaymentHoldsItsInvoiceUntilEditedWithPayment()
        ' The invoice of 50000 is inserted directly, so no PO or receipt is involved.
        Sql("insert into Invoice_Header (Invoice_Num, Supplier_ID, Tgl_Invoice, Tgl_JatuhTempo, Total_Invoice) values ('INV-T13-09', 'T13', now(), now(), 50000)")
        Using menu = NewMenu()
            Dim ap As frmTransAP = Nothing
            Dim msgs = Drive(Sub()
                                 menu.PembayaranAPToolStripMenuItem.PerformClick()
                                 ap = menu.MdiChildren.OfType(Of frmTransAP).Single()
                                 ' The first round saves an AP without payment. The second round
                                 ' picks the same invoice again, which is refused, and its save
                                 ' then fails for no invoice and no line.
                                 For Each round In {1, 2}
                                     ap.btnNewINV.PerformClick()
                                     ap.btnSupplier.PerformClick()
                                     ap.btnNew.PerformClick()
                                     ap.btnINV.PerformClick()
                                     ap.btnAdd.PerformClick()
                                     ap.btnSaveAP.PerformClick()
                                 Next
                             End Sub, Answer("T13", "INV-T13-09", "T13", "INV-T13-09"))
            Assert.Equal({"Yakin Pembayaran AP akan disimpan...?" & vbCrLf & "Data tanpa Informasi Pembayaran," & vbCrLf & " tidak dibuatkan informasi Jurnal dan belum update invoice...",
                          "Dokumen Pembayaran AP Berhasil Disimpan", "Invoice ini sedang dalam proses pembayaran AP!" & vbCrLf & "Gagal mengambil data...",
                          "Invoice belum dipilih!", "Item Invoice belum ditambahkan!"}, msgs)
            ' LockYN 'N' marks the AP saved without payment.
            Dim noAP As String = CStr(Sql("select Kode_AP from TransAP_Header where Supplier_ID = 'T13' and LockYN = 'N'").Rows(0)(0))
            ' No journal is written while the AP has no payment.
            Assert.Empty(Sql("select 1 from Jurnal_Detail where Kd_Jurnal = @p0", noAP).Rows)

            ' The open AP is edited with its payment: now paid, closed and journalled.
            msgs = Drive(Sub()
                             ap.btnFilter.PerformClick()
                             ' The AP is found in the list by its "No.AP" column and clicked to
                             ' load it.
                             ClickRow(ap.DGVGrid, ap.DGVGrid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("No.AP").Value) = noAP).Index)
                             ap.btnEditINV.PerformClick()
                             ap.btnACC.PerformClick()
                             ap.txtNoMIB.Text = "TRF-09"
                             ap.btnCopyTagihan.PerformClick()
                             ap.btnSaveAP.PerformClick()
                         End Sub, Answer("111.100.913"))
            Assert.Equal("Dokumen Pembayaran AP Berhasil Disimpan", msgs.Last())
            Assert.Equal("FINISH " & noAP, ap.lblStatusPO.Text & " " & ap.txtNoAP.Text)
            ' After the edit the AP is locked and the invoice is paid off.
            Assert.Equal("Y YES", CStr(Sql("select concat(h.LockYN, ' ', i.Lunas) from TransAP_Header h, Invoice_Header i where h.Kode_AP = @p0 and i.Invoice_Num = 'INV-T13-09'", noAP).Rows(0)(0)))
            ' The payment is journalled as one debit line and one credit line.
            Assert.Equal(2, Sql("select 1 from Jurnal_Detail where Kd_Jurnal = @p0", noAP).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MenuRefusesPurchasingScreensToLoginWithoutAccess()
        ' The login is switched before the menu is built. Dispose restores "888".
        gStrLoginID = "7001"
        Using menu = NewMenu()
            Dim items = {menu.CreatePOToolStripMenuItem, menu.TerimaBarangPOToolStripMenuItem1, menu.InvoiceSupplierToolStripMenuItem, menu.DownPaymentToolStripMenuItem,
                         menu.PembayaranAPToolStripMenuItem, menu.DaftarPenerimaanPOToolStripMenuItem, menu.POBelumSelesaiToolStripMenuItem}
            Dim msgs = Drive(Sub()
                                 For Each item In items
                                     item.PerformClick()
                                 Next
                             End Sub)
            ' Each of the seven items gives the same refusal message.
            Assert.Equal(Enumerable.Repeat("Anda tidak memiliki akses pada aplikasi ini!", items.Length), msgs)
            ' No screen is opened for a refused item.
            Assert.Empty(menu.MdiChildren)
        End Using
    End Sub

End Class
