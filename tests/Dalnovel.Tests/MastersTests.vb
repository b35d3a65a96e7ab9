Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' The master screens as the main menu opens them: Pegawai, COA, Daftar Nama Kas, Harga, Supplier,
''' Tipe Pembayaran POS and Outlet. The test's own rows (user 951, accounts 999.9xx.xxx, names
''' beginning UJI9, item TH901, suppliers T9S_, payment term 9901) are removed afterwards.
''' </summary>
Public Class MastersTests
    Implements IDisposable

    ''' <summary>
    ''' The constructor only clears; each test inserts the rows it needs itself.
    ''' </summary>
    Public Sub New()
        LoadModulStart()
        gStrLoginName = "Administrator"
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The Pegawai test logs in as 951; setting the login back here keeps that login from
        ' reaching the tests that run after it.
        gStrLoginID = "888"
        For Each table In {"Data_Karyawan", "Addition_PassKaryawan"}
            Sql("delete from " & table & " where ID_Karyawan = 951")
        Next
        Sql("delete from Addition_DataKaryawan_Akses where intID_Karyawan = 951")
        ' Per-outlet balances are deleted first: the subquery needs the UJI9 outlets to still
        ' exist, and the accounts and outlets these rows point to are deleted after them.
        Sql("delete from Master_Outlet_Saldo where Kd_Acc like '999.9%' or Kd_Outlet in (select o.Kd_Outlet from Master_Outlet o where o.Nama_Outlet like 'UJI9%')")
        ' Journal details are deleted before their headers.
        Sql("delete from Jurnal_Detail where Kd_Jurnal like 'UJI9%'")
        Sql("delete from Jurnal_Header where Kd_Jurnal like 'UJI9%'")
        Sql("delete from Master_COA where Kd_Acc like '999.9%'")
        Sql("delete from Master_Outlet where Nama_Outlet like 'UJI9%'")
        Sql("delete from Daftar_NmKas where Nama_Kas like 'UJI9%'")
        Sql("delete from Payment_Type where Payment_Name like 'UJI9%'")
        ' The price and its history are deleted before the item they belong to.
        Sql("delete from Master_Harga where Kd_Barang = 'TH901'")
        Sql("delete from Master_Harga_Histori where Kd_Barang = 'TH901'")
        Sql("delete from Master_Barang where Kd_Barang = 'TH901'")
        ' In LIKE, _ matches exactly one character, so this removes T9S1, T9S2 and T9S3 and
        ' nothing longer.
        Sql("delete from Master_Supplier where Supplier_ID like 'T9S_'")
        Sql("delete from Master_Bayar where Kd_bayar = 9901")
    End Sub

    ''' <summary>Opens the screen from its menu item, as the user does.</summary>
    Private Shared Function Open(Of T As Form)(ByVal menu As frmMainMenu, ByVal item As ToolStripMenuItem) As T
        item.PerformClick()
        ' Single fails the test unless the click opened exactly one screen of type T.
        Return menu.MdiChildren.OfType(Of T).Single()
    End Function

    ''' <summary>Clicks the grid's row whose column holds value, as the user's click does.</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal column As Integer, ByVal value As String)
        ' First fails the test when no row holds value; CStr lets a numeric cell match its text.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = value)
        ' The current cell goes on the first visible column because a hidden cell cannot become
        ' the current cell.
        grid.CurrentCell = row.Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
        ' Setting CurrentCell does not raise CellClick, so the protected OnCellClick is invoked by
        ' reflection to run the form's click handler for that row.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, row.Index)})
    End Sub

    ''' <summary>
    ''' These are the texts the screens show for the save confirmation and for refusing an
    ''' incomplete form.
    ''' </summary>
    Private Const Confirm As String = "Yakin Data akan disimpan...?"
    Private Const Incomplete As String = "Data Belum Lengkap!"

    ''' <summary>
    ''' Saving an empty form is refused, and so is saving with mismatched passwords. User 951 is
    ''' then added and given READ on frmHarga. The stored password is checked by encrypting again
    ''' with the KeyLogin setting, which holds only if AES_Encrypt gives the same text for the same
    ''' input. Screens not set here stay at NO, and spCekAkses finds a row only for the READ screen.
    ''' </summary>
    <Fact>
    Public Sub PegawaiAddsUserWithScreensAtNoAndAccessSetHereIsEnforced()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmKaryawan = Nothing
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmKaryawan)(menu, menu.PegawaiToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 f.txtLoginid.Text = "951"
                                 f.txtNamaKaryawan.Text = "UJI9 PEGAWAI"
                                 f.cboDept.SelectedValue = 1
                                 f.cboJabatan.SelectedValue = 1
                                 f.txtPass.Text = "rahasia"
                                 f.txtRePass.Text = "lain"
                                 f.btnSave.PerformClick()
                                 f.txtRePass.Text = "rahasia"
                                 f.btnSave.PerformClick()
                                 ClickRow(f.DGVListUser, 0, "951")
                                 ClickRow(f.DGVAkses, 0, "frmHarga")
                                 f.cboAkses.SelectedItem = "READ"
                                 f.btnPerbarui.PerformClick()
                             End Sub)
            Assert.Equal({Incomplete, "Password Berbeda!", Confirm, "Karyawan Berhasil Ditambahkan", "Yakin Perbarui Akses..?", "Akses berhasil diubah"}, msgs)
            Assert.Equal(AES_Encrypt("rahasia", Global.Dalnovel.My.MySettings.Default.KeyLogin), Sql("select PasswordEncrypt from Addition_PassKaryawan where ID_Karyawan = 951").Rows(0)(0))
            Assert.Equal("rahasia", f.txtPass.Text)
            Assert.Equal("READ", GetAksesUser("951", "frmHarga"))
            Assert.Equal("NO", GetAksesUser("951", "frmOutlet"))
            Assert.True(SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", "951", "frmHarga", ""))
            Assert.False(SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", "951", "frmOutlet", ""))
        End Using
        ' The login sees the screen read-only.
        gStrLoginID = "951"
        Using f As New frmHarga
            f.Show()
            ' Under READ, all three of save, new and edit are hidden.
            Assert.False(f.btnSave.Visible OrElse f.btnNew.Visible OrElse f.btnEdit.Visible)
        End Using
        ' With EDIT access it edits suppliers but adds none.
        Sql("update Addition_DataKaryawan_Akses set txtAkses = 'EDIT' where intID_Karyawan = 951 and txtAplikasi = 'frmSupplier'")
        Using f As New frmSupplier
            f.Show()
            f.txtKode.Text = "T9S3"
            f.txtNama.Text = "UJI9 PEMASOK"
            f.txtAlamat.Text = "Jl. Uji 3"
            f.txtTelpFax.Text = "021-555"
            f.txtCP.Text = "Budi"
            f.txtSaldo.Text = "0"
            ' Drive returns an empty list: the refused save raises no message box at all.
            Assert.Empty(Drive(Sub() f.btnSave.PerformClick()))
            Assert.Empty(Sql("select 1 from Master_Supplier where Supplier_ID = 'T9S3'").Rows)
        End Using
    End Sub

    ''' <summary>
    ''' Header 999.900.000 is saved with an opening balance of 1,250,000. Detail 999.900.001 is
    ''' saved under it through the account picker, which takes the header's code. vwListCOA then
    ''' gives the header level 1 and the detail level 2 with balance 0.00; sorted descending,
    ''' "HEADER..." comes ahead of "DETAIL...".
    ''' </summary>
    <Fact>
    Public Sub CoaSavesHeaderAndDetailAccountAndSumsDetailBalances()
        ' This extra outlet lets the detail account hold balances at two outlets.
        Sql("insert into Master_Outlet (Kd_Outlet, Nama_Outlet) values ('T9B', 'UJI9B')")
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmMasterCOA = Nothing
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmMasterCOA)(menu, menu.COA)
                                 f.btnSave.PerformClick()
                                 f.txtKodeCOA.Text = "999.900.000"
                                 f.txtAccount.Text = "UJI9 PIUTANG OUTLET"
                                 f.cboTypeCOA.SelectedItem = "HEADER"
                                 f.cboCategoryCOA.SelectedItem = "DEBET"
                                 f.cboTypeSaldo.SelectedItem = "HO"
                                 Fill(f.txtSaldo, "1250000")
                                 f.btnSave.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.txtKodeCOA.Text = "999.900.001"
                                 f.txtAccount.Text = "UJI9 PIUTANG T9B"
                                 f.cboTypeCOA.SelectedItem = "DETAIL"
                                 f.cboCategoryCOA.SelectedItem = "DEBET"
                                 f.cboTypeSaldo.SelectedItem = "OUTLET"
                                 f.btnAcc.PerformClick()
                                 f.btnSave.PerformClick()
                             End Sub, Pick("999.900.000"))
            Assert.Equal({Incomplete, Confirm, "COA Berhasil Ditambahkan", Confirm, "COA Berhasil Ditambahkan"}, msgs)
            Assert.Equal("HEADER 1 1250000.00|DETAIL 2 0.00", String.Join("|", Sql("select concat(TypeAccount, ' ', `Level`, ' ', SaldoAwal) from vwListCOA where KodeAccount like '999.9%' order by 1 desc").
                                                                    Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
            Assert.Equal("999.900.000 UJI9 PIUTANG OUTLET", f.txtkdHeader.Text & " " & f.txtNmHeader.Text)
            Assert.Equal({"999.900.001"}, Sql("select Kd_Acc from vwCOADetail where Type_Acc = 'D' and Kd_Acc like '999.9%'").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))

            ' Balances of 300 at T9B and 200 at outlet 001 make 300 + 200 = 500 in the form's
            ' balance box, with one child row per outlet.
            Sql("insert into Master_Outlet_Saldo (Kd_Outlet, Kd_Acc, Saldo) values ('T9B', '999.900.001', 300), ('001', '999.900.001', 200)")
            Drive(Sub() ClickRow(f.DGVCOA, 0, "999.900.001"))
            Assert.Equal("500", f.txtSaldo.Text)
            Assert.Equal(2, f.DGVGridChild.Rows.Count)
        End Using
        Sql("delete from Master_Outlet where Kd_Outlet = 'T9B'")
    End Sub

    ''' <summary>
    ''' Saving KAS B straight after KAS A adds a second cash name, numbered one higher, rather than
    ''' changing the first. A journal debiting 200,000 and crediting 50,000 under KAS A's number
    ''' then shows in its history. The difference box reads 500,000 + 200,000 − 50,000 = 650,000,
    ''' the financial grid has two lines and the operational grid none, and the operational balance
    ''' edited to 75,000 is kept.
    ''' </summary>
    <Fact>
    Public Sub DaftarNamaKasNumbersKasEditsBalanceAndShowsJournalHistory()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmDaftarNamaKas = Nothing
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmDaftarNamaKas)(menu, menu.DaftarNamaKasToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 f.txtNama.Text = "UJI9 KAS A"
                                 Fill(f.txtSaldoFin, "500000")
                                 f.btnSave.PerformClick()
                                 f.txtNama.Text = "UJI9 KAS B"
                                 f.btnSave.PerformClick()
                             End Sub)
            Assert.Equal({Incomplete, Confirm, "Data Berhasil Ditambahkan", Confirm, "Data Berhasil Ditambahkan"}, msgs)
            Dim kas = Sql("select No_Kas, Nama_Kas from Daftar_NmKas where Nama_Kas like 'UJI9%' order by No_Kas")
            Assert.Equal("UJI9 KAS B", kas.Rows(1)(1))
            Assert.Equal(CInt(kas.Rows(0)(0)) + 1, CInt(kas.Rows(1)(0)))
            Dim no As String = kas.Rows(0)(0).ToString()

            ' The code starts with UJI9, so Dispose removes it. Sub_Jurnal carries KAS A's number,
            ' which is what puts both lines in its history.
            Sql("insert into Jurnal_Header (Kd_Jurnal, Jurnal_DT) values ('UJI9-1', now())")
            Sql("insert into Jurnal_Detail (Kd_Jurnal, No_Urut, Kd_Acc, Tipe_Jurnal, Nilai_Jurnal, Sub_Jurnal) values " &
                "('UJI9-1', 1, '111.400.000', 'D', 200000, @p0), ('UJI9-1', 2, '111.400.000', 'K', 50000, @p0)", no)
            msgs = Drive(Sub()
                             f.btnFilter.PerformClick()
                             ClickRow(f.DGVGrid, 0, no)
                             f.btnEdit.PerformClick()
                             Fill(f.txtSaldoOpr, "75000")
                             f.btnSave.PerformClick()
                             ' Clicking the row again reloads the boxes from the saved data before
                             ' they are read.
                             ClickRow(f.DGVGrid, 0, no)
                         End Sub)
            Assert.Equal({Confirm, "Data Berhasil Diubah"}, msgs)
            Assert.Equal("500,000 200,000 50,000 650,000 75,000", String.Join(" ", f.txtSaldoFin.Text, f.txtJmlFin.Text, f.txtPtgFin.Text, f.txtSelisihFin.Text, f.txtSaldoOpr.Text))
            Assert.Equal(2, f.DGVFin.Rows.Count)
            Assert.Equal(0, f.DGVOpr.Rows.Count)
        End Using
    End Sub

    ''' <summary>
    ''' The pickers take TH901 and T9S1, in that order. Saving an edited row with the same price is
    ''' refused without a confirmation. 17,500 then replaces 15,000 in Master_Harga, while the
    ''' history keeps both. The history is sorted before comparing, so its row order is not checked.
    ''' </summary>
    <Fact>
    Public Sub HargaSavesPriceFromPickersRefusesUnchangedPriceAndKeepsHistory()
        Sql("insert into Master_Barang (Kd_Barang, Nama_Barang, Kd_Department, Satuan1) values ('TH901', 'Uji Kopi', 'TST-1', 'KG')")
        Sql("insert into Master_Supplier (Supplier_ID, Supplier_Name, Alamat) values ('T9S1', 'UJI9 SUPPLIER', 'Jl. Uji')")
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmHarga = Nothing
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmHarga)(menu, menu.HargaToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 f.btnBarang.PerformClick()
                                 f.btnSupplier.PerformClick()
                                 Fill(f.txtHarga, "15000")
                                 f.btnSave.PerformClick()
                                 ClickRow(f.DGVGrid, 0, "TH901")
                                 f.btnEdit.PerformClick()
                                 f.btnSave.PerformClick()
                                 Fill(f.txtHarga, "17500")
                                 f.btnSave.PerformClick()
                             End Sub, Pick("TH901", "T9S1"))
            Assert.Equal({Incomplete, Confirm, "Data Berhasil Ditambahkan", "Harga tidak berubah!", Confirm, "Data Berhasil Diubah"}, msgs)
            Assert.Equal("Uji Kopi UJI9 SUPPLIER", f.txtNamaBarang.Text & " " & f.txtNamaSupplier.Text)
            Assert.Equal(17500D, CDec(Sql("select Harga from Master_Harga where Kd_Barang = 'TH901' and Supplier_ID = 'T9S1'").Rows(0)(0)))
            Assert.Equal({15000D, 17500D}, f.DGVHistori.Rows.Cast(Of DataGridViewRow).Select(Function(r) CDec(r.Cells("Harga").Value)).OrderBy(Function(v) v))
        End Using
    End Sub

    ''' <summary>
    ''' The term picker gets a handler of its own: it types into the search box, raises the key-up
    ''' that filters, counts the rows left and then picks 9901. The lower-case search still leaves
    ''' the one UJI9 TEMPO row. The saved supplier keeps the term's name, its 14 days and code 9901,
    ''' the balance of 250,000, and N after status is unticked. That balance is listed for the
    ''' supplier under account 210.100.000 and kind SUPPLIER.
    ''' </summary>
    <Fact>
    Public Sub SupplierSavesWithPickedTermAndItsBalanceFeedsTheCoa()
        Sql("insert into Master_Bayar (Kd_bayar, Nama_Bayar, Jml_Hari, ActiveYN) values (9901, 'UJI9 TEMPO', 14, 'Y')")
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmSupplier = Nothing, shown As Integer
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmSupplier)(menu, menu.SupplierToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 f.txtKode.Text = "T9S2"
                                 f.txtNama.Text = "UJI9 PEMASOK"
                                 f.txtAlamat.Text = "Jl. Uji 2"
                                 f.txtTelpFax.Text = "021-555"
                                 f.txtCP.Text = "Budi"
                                 f.btnTOP.PerformClick()
                                 Fill(f.txtSaldo, "250000")
                                 f.btnSave.PerformClick()
                                 ClickRow(f.DGVGrid, 0, "T9S2")
                                 f.btnEdit.PerformClick()
                                 f.chkStatus.Checked = False
                                 f.btnSave.PerformClick()
                             End Sub, Sub(d)
                                          ' Typing filters the terms, though they have no No/Name/Desc columns.
                                          Dim box As SearchBox = d
                                          box.txtSearch.Text = "uji9 tem"
                                          ' OnKeyUp is protected on Control, so it is invoked by
                                          ' reflection to run the box's key-up handler as a
                                          ' keystroke would.
                                          GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box.txtSearch, {New KeyEventArgs(Keys.M)})
                                          shown = box.DGVGrid.Rows.Count
                                          Pick("9901")(d)
                                      End Sub)
            Assert.Equal({Incomplete, Confirm, "Data Berhasil Ditambahkan", Confirm, "Data Berhasil Diubah"}, msgs)
            Assert.Equal(1, shown)
            Assert.Equal("UJI9 TEMPO 14 9901 250000.00 N", String.Join(" ", Sql("select TermPayment, TermJml, Kd_Bayar, Saldo, ActiveYN from Master_Supplier where Supplier_ID = 'T9S2'").Rows(0).ItemArray))
            Assert.Contains("T9S2 250000.00", Sql("exec spGetSaldoCOA_Type @p0, @p1", "210.100.000", "SUPPLIER").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & r(3))))
        End Using
    End Sub

    ''' <summary>
    ''' Two payment types get consecutive codes. The row is clicked by its name in column 1 because
    ''' the screen assigns the code. Deactivating UJI9 DEBIT leaves it at N and UJI9 OVO at Y.
    ''' </summary>
    <Fact>
    Public Sub TipePembayaranPosNumbersTypesAndChangesStatus()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmTipePembayaranPOS = Nothing
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmTipePembayaranPOS)(menu, menu.TipePembayaranPOSToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 f.txtNama.Text = "UJI9 DEBIT"
                                 f.btnSave.PerformClick()
                                 f.txtNama.Text = "UJI9 OVO"
                                 f.btnSave.PerformClick()
                                 ClickRow(f.DGVGrid, 1, "UJI9 DEBIT")
                                 f.btnEdit.PerformClick()
                                 f.chkStatus.Checked = False
                                 f.btnSave.PerformClick()
                             End Sub)
            Assert.Equal({Incomplete, Confirm, "Data Berhasil Ditambahkan", Confirm, "Data Berhasil Ditambahkan", Confirm, "Data Berhasil Diubah"}, msgs)
            Dim rows = Sql("select Payment_Code, ActiveYN from Payment_Type where Payment_Name like 'UJI9%' order by Payment_Code")
            Assert.Equal(CInt(rows.Rows(0)(0)) + 1, CInt(rows.Rows(1)(0)))
            Assert.Equal("N Y", rows.Rows(0)(1) & " " & rows.Rows(1)(1))
        End Using
    End Sub

    ''' <summary>
    ''' A DETAIL account of kind OUTLET is seeded so it appears in the outlet's account grid. A new
    ''' outlet gets a three-digit code. Editing the outlet, picking that account in column 2, adding
    ''' 3,000,000 and saving writes one balance row. Category Premium is stored as P.
    ''' </summary>
    <Fact>
    Public Sub OutletGetsNextCodeAndSavesAccountBalances()
        Sql("insert into Master_COA (Kd_Acc, Nama_Acc, Type_Acc, Type_Saldo) values ('999.910.001', 'UJI9 MODAL OUTLET', 'DETAIL', 'OUTLET')")
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmOutlet = Nothing
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmOutlet)(menu, menu.OutletToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 f.txtNama.Text = "UJI9A"
                                 f.txtKeterangan.Text = "Outlet Uji"
                                 f.txtAlamat.Text = "Jl. Uji 3"
                                 f.cboKategori.SelectedItem = "Premium"
                                 f.btnSave.PerformClick()
                             End Sub)
            Assert.Equal({Incomplete, Confirm, "Data Berhasil Ditambahkan"}, msgs)
            ' The row is looked up by name because the screen assigns the code.
            Dim code As String = Sql("select Kd_Outlet from Master_Outlet where Nama_Outlet = 'UJI9A'").Rows(0)(0)
            Assert.Matches("^[0-9]{3}$", code)
            msgs = Drive(Sub()
                             ClickRow(f.DGVGrid, 0, code)
                             f.btnEdit.PerformClick()
                             ClickRow(f.DGVGridChild, 2, "999.910.001")
                             Fill(f.txtSaldo, "3000000")
                             f.btnAdd.PerformClick()
                             f.btnSave.PerformClick()
                         End Sub)
            Assert.Equal({Confirm, "Data Berhasil Diubah"}, msgs)
            Assert.Equal(3000000D, CDec(Sql("select Saldo from Master_Outlet_Saldo where Kd_Outlet = @p0 and Kd_Acc = '999.910.001'", code).Rows(0)(0)))
            Assert.Equal("P", Sql("select Kategori from Master_Outlet where Kd_Outlet = @p0", code).Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesTheScreensGridToTheFileChosen()
        ' The file is deleted first so the read below sees only this run's output; File.Delete
        ' does nothing when the file is absent.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "uji9_outlet.xlsx")
        IO.File.Delete(file)
        Using menu As New frmMainMenu
            menu.Show()
            Dim msgs = Drive(Sub() Open(Of frmOutlet)(menu, menu.OutletToolStripMenuItem).btnExport.PerformClick(),
                             Sub(d)
                                 ' Mono's save dialog: type the name and press Save.
                                 Dim dlg = menu.MdiChildren.OfType(Of frmOutlet).Single().SaveFileDialog1
                                 ' The dialog's name box and Save button are private fields of
                                 ' FileDialog, read by reflection.
                                 Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dlg)
                                 field("fileNameComboBox").Text = file
                                 field("openSaveButton").PerformClick()
                             End Sub)
            Assert.Equal({"Export To Excel selesai"}, msgs)
        End Using
        ' The file is read as plain tab-separated lines: the header starts with Kode and
        ' Nama_Outlet, and outlet 001 appears with an empty fourth column.
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal("Kode" & vbTab & "Nama_Outlet", String.Join(vbTab, lines(0).Split(vbTab).Take(2)))
        Assert.Contains("001" & vbTab & "HO" & vbTab & "Head Office" & vbTab & vbTab & "Regular" & vbTab & "Aktif", lines)
    End Sub
End Class
