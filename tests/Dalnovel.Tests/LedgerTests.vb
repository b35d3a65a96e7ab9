Imports System.Data.SqlClient

''' <summary>
''' The ledger reports as the main menu opens them, each read back from the journals the test
''' posts itself at its own outlet UJI14: January 2021 a cash sale of 1000 (cash name 914), February
''' a cost of 300 owed to supplier S914 and a cash sale of 500. All of it is removed afterwards.
''' </summary>
Public Class LedgerTests
    Implements IDisposable

    ''' <summary>
    ''' All four accounts share the middle segment 914 and the tail 001, so Dispose removes every
    ''' one of them with the single pattern '%.914.001'. Their leading digits put them in the order
    ''' Kas, Hutang, Jual, Biaya, the order the report rows are expected in below.
    ''' </summary>
    Private Const Kas = "111.914.001", Hutang = "211.914.001", Jual = "411.914.001", Biaya = "611.914.001"

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts from this same seed: one
    ''' outlet, four accounts, cash name 914, supplier S914 and three journals.
    ''' </summary>
    Public Sub New()
        LoadModulStart()
        ' The report headers asserted below expect "@PrintedBy = Administrator", so the login name
        ' must match.
        gStrLoginName = "Administrator"
        ' Clearing first means rows left by a run that stopped before Dispose can't collide with
        ' the inserts below or add to the expected balances.
        Dispose()
        Sql("insert into Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan) values ('T14', 'UJI14', 'Outlet Uji Ledger')")
        ' The @p0..@p3 placeholders take the trailing arguments in order. Cat_Acc gives each
        ' account its normal side: DEBET for Kas and Biaya, KREDIT for Hutang and Jual.
        Sql("insert into Master_COA (Kd_Acc, Nama_Acc, Type_Acc, Cat_Acc, Type_Saldo) values (@p0, 'Kas Uji', 'D', 'DEBET', 'KAS'), " &
            "(@p1, 'Hutang Uji', 'D', 'KREDIT', 'SUPPLIER'), (@p2, 'Penjualan Uji', 'D', 'KREDIT', 'OUTLET'), " &
            "(@p3, 'Biaya Uji', 'D', 'DEBET', 'OUTLET')", Kas, Hutang, Jual, Biaya)
        Sql("insert into Daftar_NmKas (No_Kas, Nama_Kas) values (914, 'Kas Kecil Uji')")
        Sql("insert into master_supplier (Supplier_ID, Supplier_Name) values ('S914', 'Supplier Uji')")
        ' Each journal debits and credits the same amount, so the trial balance stays even. Only
        ' the cash lines carry sub-journal 914, and only the liability line carries S914. Totals
        ' the asserts depend on: Kas is 1000 before February and 1500 after it, Jual is 1000 then
        ' 1500, and Biaya and Hutang are 0 then 300.
        Post("UJ14-1", "Jual Jan", #1/15/2021 10:00#, Kas, "D", 1000, "914", Jual, "K", 1000, "")
        Post("UJ14-2", "Beli Feb", #2/10/2021 10:00#, Biaya, "D", 300, "", Hutang, "K", 300, "S914")
        Post("UJ14-3", "Jual Feb", #2/20/2021 10:00#, Kas, "D", 500, "914", Jual, "K", 500, "")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gStrLoginID = "888"
        ' Journal lines go before their headers, and the accounts, cash name, supplier and outlet
        ' after them. This is the reverse of the order the constructor inserts them.
        Sql("delete from Jurnal_Detail where Kd_Jurnal like 'UJ14-%'")
        Sql("delete from Jurnal_Header where Kd_Jurnal like 'UJ14-%'")
        Sql("delete from Master_COA where Kd_Acc like '%.914.001'")
        Sql("delete from Daftar_NmKas where No_Kas = 914")
        Sql("delete from master_supplier where Supplier_ID = 'S914'")
        Sql("delete from Master_Outlet where Kd_Outlet = 'T14'")
    End Sub

    ''' <summary>Posts a journal of two lines (account, D/K, value, sub-journal each) at UJI14.</summary>
    Private Shared Sub Post(ByVal code As String, ByVal ket As String, ByVal tgl As Date, ByVal ParamArray lines() As Object)
        Sql("insert into Jurnal_Header (Kd_Jurnal, Ket_Jurnal, Jurnal_DT) values (@p0, @p1, @p2)", code, ket, tgl)
        For i As Integer = 0 To lines.Length - 1 Step 4
            Sql("insert into Jurnal_Detail (Kd_Jurnal, No_Urut, Kd_Acc, Nama_Outlet, Tipe_Jurnal, Nilai_Jurnal, Sub_Jurnal) " &
                "values (@p0, @p1, @p2, 'UJI14', @p3, @p4, @p5)", code, i \ 4 + 1, lines(i), lines(i + 1), lines(i + 2), lines(i + 3))
        Next
    End Sub

    ''' <summary>The report's rows as the named columns joined by spaces, numbers as "0.##".</summary>
    Private Shared Function Lines(ByVal rows As DataTable, ByVal ParamArray cols() As String) As String()
        ' Decimals print through "0.##", so 1000.00 reads "1000" and 1500.50 reads "1500.5"; any
        ' other value goes through CStr. Rows keep the table's order, so the array asserts also
        ' check the report's row order.
        Return rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", cols.Select(Function(c) If(TypeOf r(c) Is Decimal, CDec(r(c)).ToString("0.##"), CStr(r(c)))))).ToArray()
    End Function

    Private Shared Function Total(ByVal rows As DataTable, ByVal col As String) As Decimal
        ' Sums one column over all rows as Decimal; it is used to show that the trial balance's
        ' closing debits and credits agree.
        Return rows.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r(col)))
    End Function

    ''' <summary>Opens the screen from its menu item, runs act on it and returns the message boxes' texts.</summary>
    Private Shared Function Run(Of T As Form)(ByVal menu As frmMainMenu, ByVal item As ToolStripMenuItem, ByRef f As T,
                                             ByVal act As Action(Of T), ParamArray picks() As String) As List(Of String)
        ' Visual Basic does not allow a ByRef parameter inside a lambda, so the screen is held in
        ' this local and copied to f once Drive returns.
        Dim screen As T = Nothing
        Dim msgs = Drive(Sub()
                             item.PerformClick()
                             ' Single fails the test if the menu click opened no screen of type T,
                             ' or more than one.
                             screen = menu.MdiChildren.OfType(Of T).Single()
                             act(screen)
                         End Sub, Pick(picks))
        f = screen
        Return msgs
    End Function

    ''' <summary>
    ''' The first print, with no account chosen, is refused. The outlet picker then takes T14 and
    ''' the two account pickers take Kas and Hutang, in the order of picks. The range Kas..Hutang
    ''' (111... to 211...) leaves out Jual and Biaya. Kas opens February at 1000 from the January
    ''' sale, and 1000 + 500 = 1500. Hutang opens at 0, and its 300 credit raises its balance to
    ''' 300.
    ''' </summary>
    <Fact>
    Public Sub BukuBesarNeedsAccountThenShowsOpeningPostingsAndRunningBalance()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmBukuBesar = Nothing
            Dim msgs = Run(menu, menu.BukuBesarToolStripMenuItem, f, Sub(s)
                                                                      s.dtFrom.Value = #2/1/2021#
                                                                      s.dtTo.Value = #2/28/2021#
                                                                      s.btnPrint.PerformClick()
                                                                      s.btnOut.PerformClick()
                                                                      s.btnACC1.PerformClick()
                                                                      s.btnACC2.PerformClick()
                                                                      s.btnPrint.PerformClick()
                                                                  End Sub, "T14", Kas, Hutang)
            Assert.Equal({"Account Awal harus diisi!", "Data berhasil dimuat..."}, msgs)
            Dim rows As DataTable = Nothing
            ' Shown returns the report name followed by its parameters, and fills rows with the
            ' report's data.
            Dim header = Shown(f.CRV, rows)
            Assert.Equal({"rptBukuBesar", "@PrintedBy = Administrator", "@TglAwal = 01-Feb-2021", "@TglAkhir = 28-Feb-2021"}, header)
            Assert.Equal({Kas & " SALDO AWAL 0 0 1000", Kas & " Jual Feb 500 0 1500", Hutang & " SALDO AWAL 0 0 0", Hutang & " Beli Feb 0 300 300"},
                         Lines(rows, "Kd_Acc", "Ket_Jurnal", "Debet", "Kredit", "Saldo"))
        End Using
    End Sub

    ''' <summary>
    ''' With kind KAS and account Kas chosen, printing before a sub-journal is picked is refused.
    ''' Sub-journal 914 then shows only its own cash lines: opening 1000 from January, then the
    ''' February sale, 1000 + 500 = 1500. The February cost has no sub-journal and does not appear.
    ''' </summary>
    <Fact>
    Public Sub BukuPembantuKasNeedsCashNameThenShowsItsLedger()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmBukuPembantu = Nothing
            Dim msgs = Run(menu, menu.BukuPembantuToolStripMenuItem, f, Sub(s)
                                                                         s.cboTypeSaldo.SelectedItem = "KAS"
                                                                         s.dtFrom.Value = #2/1/2021#
                                                                         s.dtTo.Value = #2/28/2021#
                                                                         s.btnACC1.PerformClick()
                                                                         s.btnPrint.PerformClick()
                                                                         s.btnSubJurnal.PerformClick()
                                                                         s.btnPrint.PerformClick()
                                                                     End Sub, Kas, "914")
            Assert.Equal({"Subjurnal belum dipilih!", "Data berhasil dimuat..."}, msgs)
            Dim rows As DataTable = Nothing
            Assert.Contains("@NamaSubJurnal = Kas Kecil Uji", Shown(f.CRV, rows))
            Assert.Equal({"914 Kas Kecil Uji SALDO AWAL 0 1000", "914 Kas Kecil Uji Jual Feb 500 1500"},
                         Lines(rows, "Sub_Jurnal", "Nama_SubJurnal", "Ket_Jurnal", "Debet", "Saldo"))
        End Using
    End Sub

    ''' <summary>
    ''' Printing before a kind is chosen is refused. For PERIODE the header reads Feb-2021 although
    ''' the from/to dates lie in 2024: the year comes from dtYearPeriode and only the month from the
    ''' from/to pickers.
    ''' </summary>
    <Fact>
    Public Sub NeracaSaldoNeedsKindThenBalancesPeriodAndComparesMonths()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmNeracaSaldo = Nothing
            Dim periode As DataTable = Nothing, banding As DataTable = Nothing, header As String() = Nothing
            Dim msgs = Run(menu, menu.NeracaSaldoToolStripMenuItem, f, Sub(s)
                                                                        s.btnPrint.PerformClick()
                                                                        s.btnOut.PerformClick()
                                                                        s.cboJenis.SelectedItem = "PERIODE"
                                                                        s.dtYearPeriode.Value = #6/1/2021#
                                                                        s.dtFromPeriode.Value = #2/1/2024#
                                                                        s.dtToPeriode.Value = #2/28/2024#
                                                                        s.btnPrint.PerformClick()
                                                                        ' The header is read inside act because the next
                                                                        ' print replaces the viewer's report with the
                                                                        ' comparison report.
                                                                        header = Shown(s.CRV, periode)
                                                                        s.cboJenis.SelectedItem = "PERBANDINGAN"
                                                                        s.dtFromPerbandingan.Value = #1/17/2021#
                                                                        s.dtToPerbandingan.Value = #2/3/2021#
                                                                        s.btnPrint.PerformClick()
                                                                    End Sub, "T14")
            Assert.Equal({"Jenis Neraca harus dipilih!", "Data berhasil dimuat...", "Data berhasil dimuat..."}, msgs)
            ' Opening means January, movement means February, and closing is opening plus movement
            ' on each side. So Kas is 1000 + 500 = 1500 debit, Jual is 1000 + 500 = 1500 credit,
            ' and Hutang and Biaya are 0 + 300.
            Assert.Equal({Kas & " 1000 0 500 0 1500 0", Hutang & " 0 0 0 300 0 300", Jual & " 0 1000 0 500 0 1500", Biaya & " 0 0 300 0 300 0"},
                         Lines(periode, "Kd_Acc", "Awal_Debet", "Awal_Kredit", "Debet", "Kredit", "Akhir_Debet", "Akhir_Kredit"))
            ' Closing debits (1500 + 300) and closing credits (300 + 1500) both come to 1800, so
            ' the period balances.
            Assert.Equal(1800D, Total(periode, "Akhir_Kredit"))
            Assert.Equal(Total(periode, "Akhir_Debet"), Total(periode, "Akhir_Kredit"))
            Assert.Equal({"rptNeracaSaldo", "@PrintedBy = Administrator", "@TglAwal = Feb-2021", "@TglAkhir = Feb-2021"}, header)
            ' The comparison takes whole months from its dates. 17 January and 3 February still
            ' give Jan-2021 and Feb-2021, so the sale of 15 January and the postings of 10 and 20
            ' February all count. Each column is the balance at the month's end, so Kas reads 1000
            ' and then 1500.
            header = Shown(f.CRV, banding)
            Assert.Equal({"rptNeracaBanding", "@PrintedBy = Administrator", "@TglAwal = Jan-2021", "@TglAkhir = Feb-2021"}, header)
            Assert.Equal({Kas & " 1000 0 1500 0", Hutang & " 0 0 0 300", Jual & " 0 1000 0 1500", Biaya & " 0 0 300 0"},
                         Lines(banding, "Kd_Acc", "Debet1", "Kredit1", "Debet2", "Kredit2"))
        End Using
    End Sub

    ''' <summary>
    ''' No outlet is picked, and the report lists balances up to the end date for every outlet, so
    ''' the rows are narrowed to this test's outlet by its Keterangan. Only Kas (1500 debit) and
    ''' Hutang (300 credit) appear there; Jual and Biaya do not, though they were posted at that
    ''' outlet.
    ''' </summary>
    <Fact>
    Public Sub NeracaOutletShowsBalanceSheetAccountsPerOutlet()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmNeracaOutlet = Nothing
            Dim msgs = Run(menu, menu.NeracaOutletToolStripMenuItem, f, Sub(s)
                                                                         s.dtTo.Value = #2/28/2021#
                                                                         s.btnPrint.PerformClick()
                                                                     End Sub)
            Assert.Equal({"Data berhasil dimuat..."}, msgs)
            Dim rows As DataTable = Nothing
            Assert.Equal({"rptNeracaOutlet", "@PrintedBy = Administrator", "@TglAkhir = 28-Feb-2021"}, Shown(f.CRV, rows))
            Assert.Equal({"Outlet Uji Ledger " & Kas & " 1500 0", "Outlet Uji Ledger " & Hutang & " 0 300"},
                         Lines(rows, "Keterangan", "Kd_Acc", "Debet", "Kredit").Where(Function(l) l.StartsWith("Outlet Uji Ledger")))
        End Using
    End Sub

    ''' <summary>
    ''' A start date after the end date is refused. For February alone, Jual counts only the 500
    ''' sale, since the January 1000 falls outside the period, and Biaya counts the 300 cost. Kas
    ''' and Hutang do not appear.
    ''' </summary>
    <Fact>
    Public Sub RugiLabaRefusesReversedPeriodThenGivesIncomeLessExpenses()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmRugiLaba = Nothing
            Dim msgs = Run(menu, menu.RugiLabaOutletToolStripMenuItem, f, Sub(s)
                                                                           s.btnOut.PerformClick()
                                                                           s.dtFrom.Value = #3/1/2021#
                                                                           s.dtTo.Value = #2/28/2021#
                                                                           s.btnPrint.PerformClick()
                                                                           s.dtFrom.Value = #2/1/2021#
                                                                           s.dtTo.Value = #2/28/2021#
                                                                           s.btnPrint.PerformClick()
                                                                       End Sub, "T14")
            Assert.Equal({"Tgl awal harus sama atau lebih lama!", "Data berhasil dimuat..."}, msgs)
            Dim rows As DataTable = Nothing
            Assert.Equal({"rptRugiLaba", "@PrintedBy = Administrator", "@TglAwal = 01-Feb-2021", "@TglAkhir = 28-Feb-2021"}, Shown(f.CRV, rows))
            Assert.Equal({"PENDAPATAN " & Jual & " 500", "BIAYA " & Biaya & " 300"}, Lines(rows, "Kelompok", "Kd_Acc", "Nilai"))
        End Using
    End Sub

    ''' <summary>
    ''' Unlike the comparison trial balance, these columns hold each month's own amounts rather than
    ''' running balances: Jual is 1000 in January and 500 in February, Biaya 0 then 300. The days 17
    ''' and 3 again don't narrow the months.
    ''' </summary>
    <Fact>
    Public Sub RugiLabaKomparasiComparesTwoMonthsWhateverTheDay()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmRugiLabaCompare = Nothing
            Dim msgs = Run(menu, menu.KomparasiToolStripMenuItem, f, Sub(s)
                                                                      s.btnOut.PerformClick()
                                                                      s.dtFromPerbandingan.Value = #1/17/2021#
                                                                      s.dtToPerbandingan.Value = #2/3/2021#
                                                                      s.btnPrint.PerformClick()
                                                                  End Sub, "T14")
            Assert.Equal({"Data berhasil dimuat..."}, msgs)
            Dim rows As DataTable = Nothing
            Assert.Contains("@TglAkhir = Feb-2021", Shown(f.CRV, rows))
            Assert.Equal({"PENDAPATAN " & Jual & " 1000 500", "BIAYA " & Biaya & " 0 300"}, Lines(rows, "Kelompok", "Kd_Acc", "Nilai1", "Nilai2"))
        End Using
    End Sub
End Class
