Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' The journal screens as the main menu opens them: Jurnal Umum, Jurnal Transaksi Kas and List
''' Jurnal, with their prints and downloads. The test's own accounts (611.900.901 kept per outlet,
''' 612.900.901 at the head office, and the two sub-journal accounts the screens name), outlet
''' T12, cash name 9912, supplier TS1 and payment 901; its journals are those whose remark starts
''' with "UJI12 ". All of it is removed again afterwards.
''' </summary>
Public Class JournalTests
    Implements IDisposable

    Public Sub New()
        LoadModulStart()
        gStrLoginName = "Administrator"
        ' Cleanup runs first so leftovers of an interrupted run don't make the inserts fail on
        ' duplicate keys.
        Dispose()
        ' The two KAS accounts may already be in the chart; the no-op update on a duplicate key
        ' keeps such rows as they are instead of failing.
        Sql("insert into Master_COA (Kd_Acc, Nama_Acc, Type_Acc, Type_Saldo) values ('611.900.901', 'UJI LISTRIK', 'D', 'OUTLET'), " &
            "('612.900.901', 'UJI KANTOR', 'D', 'HO'), ('111.500.000', 'UJI BANK', 'D', 'KAS'), ('111.400.000', 'UJI KAS', 'D', 'KAS') " &
            "on duplicate key update Kd_Acc = Kd_Acc")
        ' Outlet T12 is named UJI12, the name the Jurnal Umum test selects in the outlet box and
        ' Lines shows for that line.
        Sql("insert into Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan) values ('T12', 'UJI12', 'Outlet Uji')")
        ' Cash name 9912 is the sub-journal the tests pick; the reports show it by its name UJI
        ' KAS KECIL.
        Sql("insert into Daftar_NmKas (No_Kas, Nama_Kas) values (9912, 'UJI KAS KECIL')")
        Sql("insert into master_supplier (Supplier_ID, Supplier_Name) values ('TS1', 'UJI SUPPLIER')")
        ' Payment 901 answers the payment picker and is printed as the Bank Out addressee.
        Sql("insert into Daftar_Payment (No_Payment, Nama_Payment) values (901, 'UJI TRANSFER')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gStrLoginID = "888"
        ' Details go first, found through the headers whose remark starts with UJI12, since the
        ' header delete removes the rows that subquery needs.
        Sql("delete from Jurnal_Detail where Kd_Jurnal in (select h.Kd_Jurnal from Jurnal_Header h where h.Ket_Jurnal like 'UJI12 %')")
        Sql("delete from Jurnal_Header where Ket_Jurnal like 'UJI12 %'")
        ' The KAS accounts go only when they carry the test's names, so an account that was there
        ' before the run, and kept its own name through the no-op update, stays.
        Sql("delete from Master_COA where Kd_Acc in ('611.900.901', '612.900.901') or Nama_Acc in ('UJI BANK', 'UJI KAS')")
        Sql("delete from Master_Outlet where Kd_Outlet = 'T12'")
        Sql("delete from Daftar_NmKas where No_Kas = 9912")
        Sql("delete from master_supplier where Supplier_ID = 'TS1'")
        Sql("delete from Daftar_Payment where No_Payment = 901")
        ' The CUSTOM access row the custom-access test adds for login 9912.
        Sql("delete from Addition_DataKaryawan_Akses where intID_Karyawan = 9912")
    End Sub

    ''' <summary>The journal's lines as "account outlet D|K value sub-journal".</summary>
    Private Shared Function Lines(ByVal no As String) As String()
        ' Lines come in No_Urut order and are trimmed, so a line without sub-journal reads
        ' "612.900.901 HO D 40000" with no trailing space; the value is written as a whole number.
        Return Sql("select Kd_Acc, Nama_Outlet, Tipe_Jurnal, Nilai_Jurnal, Sub_Jurnal from Jurnal_Detail where Kd_Jurnal = @p0 order by No_Urut", no).
            Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r(0), r(1), r(2), CDec(r(3)).ToString("0"), r(4)).Trim()).ToArray()
    End Function

    ''' <summary>Clicks a cell of a grid as the user does (the screens act on CellClick).</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        ' The first visible column is used because DataGridView refuses an invisible cell as
        ' current cell; the click event then names that column and the row.
        grid.CurrentCell = grid.Rows(row).Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, row)})
    End Sub

    ''' <summary>Answers the search boxes with these codes, and a save dialog with the file (other modal forms are left alone).</summary>
    Private Shared Function Answer(ByVal dialog As Func(Of SaveFileDialog), ByVal file As String, ByVal ParamArray codes() As String) As Action(Of Form)
        ' Each search box that opens goes to pick; the callers list the codes in the order their
        ' steps open the boxes.
        Dim pick = Ui.Pick(codes)
        Return Sub(f)
                   If TypeOf f Is SearchBox Then
                       pick(f)
                   ElseIf f.GetType().Name = "DialogForm" Then
                       ' Setting FileName before closing with OK makes the screen write to the
                       ' test's temp file.
                       dialog().FileName = file
                       f.DialogResult = DialogResult.OK
                   End If
               End Sub
    End Function

    Private Shared Function Viewer(ByVal menu As frmMainMenu, ByVal title As String, ByRef rows As DataTable) As String()
        ' Print windows stay among the MDI children, so the last one with this title is the latest
        ' print; rows receives the data that report was given.
        Return Shown(menu.MdiChildren.OfType(Of frmPrint).Last(Function(p) p.Label1.Text = title).CrystalReportViewer1, rows)
    End Function

    Private Const Confirm As String = "Yakin jurnal akan disimpan...?"
    Private Const Saved As String = "Jurnal Berhasil Disimpan"

    <Fact>
    Public Sub JurnalUmumChecksBalanceAndSubJournalSavesUnderMonthCodeAndPrints()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmJurnalUmum = Nothing
            Dim no As String = Nothing
            ' Steps in order: payment 901, a debit line on 611.900.901 at outlet UJI12, a save
            ' refused as unbalanced, account 111.500.000 credited and added before any sub-journal
            ' and refused, sub-journal 9912, the full save, both prints, then a search with a
            ' quote.
            Dim msgs = Drive(Sub()
                                 menu.JurnalUmumToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmJurnalUmum).Single()
                                 f.txtKetJurnal.Text = "UJI12 listrik"
                                 f.btnPayment.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.btnAcc.PerformClick()
                                 f.cboOutlet.SelectedValue = "UJI12"
                                 f.rbDebet.Checked = True
                                 Fill(f.txtNilai, "250000")
                                 f.btnAdd.PerformClick()
                                 f.btnSaveAll.PerformClick()
                                 f.btnAcc.PerformClick()
                                 ' Picking the next account puts the outlet back to HO.
                                 Assert.Equal("HO", f.cboOutlet.SelectedValue)
                                 f.rbKredit.Checked = True
                                 Fill(f.txtNilai, "250000")
                                 f.btnAdd.PerformClick()
                                 f.btnSubJurnal.PerformClick()
                                 f.btnAdd.PerformClick()
                                 f.btnSaveAll.PerformClick()
                                 f.btnPrint.PerformClick()
                                 f.btnPrintBukti.PerformClick()
                                 no = f.txtNoJurnal.Text
                                 ' A remark with an apostrophe must filter without a SQL error and
                                 ' find no journal, as the empty grid after the steps shows.
                                 f.txtSearch.Text = "UJI'S"
                                 f.btnFilter.PerformClick()
                             End Sub, Answer(Nothing, "", "901", "611.900.901", "111.500.000", "9912"))
            ' Four messages only: the add without sub-journal is refused before the save, and the
            ' prints and the filter add none.
            Assert.Equal({"Nilai Debet & Kredit tidak sama!", "SubJurnal belum diisi!", Confirm, Saved}, msgs)
            Assert.Equal(0, f.DGVGrid.RowCount)
            ' The slash in "MM\/yy" is escaped so it stays a slash under any culture's date
            ' separator; the number is GL-, four digits, then the journal's month and year.
            Assert.Matches("^GL-\d{4}-" & Date.Now.ToString("MM\/yy") & "$", no)
            ' Only the credit line carries sub-journal 9912; the debit line keeps outlet UJI12 as
            ' selected.
            Assert.Equal({"611.900.901 UJI12 D 250000", "111.500.000 HO K 250000 9912"}, Lines(no))
            Assert.Equal("UJI TRANSFER", Sql("select Nama_Payment from Jurnal_Header where Kd_Jurnal = @p0", no).Rows(0)(0))

            Dim rows As DataTable = Nothing
            ' The voucher gets the number twice, under @KdJurnal and @Kd_Jurnal, the totals with
            ' thousands separators and the date as yyyy-MM-dd.
            Assert.Equal({"rptJurnalUmum", "@KdJurnal = " & no, "@KetJurnal = UJI12 listrik", "@Kd_Jurnal = " & no,
                          "@DebetTotal = 250,000", "@KreditTotal = 250,000", "@TglJurnal = " & Date.Now.ToString("yyyy-MM-dd")},
                         Viewer(menu, "Report Jurnal VOC", rows))
            ' Row 1 is the credit line, whose sub-journal 9912 is shown by its cash name.
            Assert.Equal("UJI KAS KECIL", rows.Rows(1)("Nama_SubJurnal"))
            Assert.Contains("@Kepada = UJI TRANSFER", Viewer(menu, "Report Bank Out", rows))
            ' The Bank Out report lists only the debit line, with two decimals.
            Assert.Equal({"611.900.901 250000.00"}, rows.Rows.Cast(Of DataRow).Select(Function(r) r("Kd_Acc") & " " & r("Nilai")))
        End Using
    End Sub

    <Fact>
    Public Sub JurnalUmumEditKeepsMonthAndReplacesTheLines()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmJurnalUmum = Nothing
            Dim msgs = Drive(Sub()
                                 menu.JurnalUmumToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmJurnalUmum).Single()
                                 f.txtKetJurnal.Text = "UJI12 kantor"
                                 f.btnNew.PerformClick()
                                 For Each acc In {"612.900.901", "111.500.000"}
                                     f.btnAcc.PerformClick()
                                     ' The 111 account gets the sub-journal and the credit side,
                                     ' the 612 account the debit side.
                                     If acc.StartsWith("111") Then f.btnSubJurnal.PerformClick() : f.rbKredit.Checked = True Else f.rbDebet.Checked = True
                                     Fill(f.txtNilai, "100000")
                                     f.btnAdd.PerformClick()
                                 Next
                                 f.btnSaveAll.PerformClick()

                                 f.btnEditAll.PerformClick()
                                 ' After Edit, clicking the second child row loads the credit
                                 ' line, sub-journal name included, and Add with 40000 replaces
                                 ' it.
                                 ClickRow(f.DGVGridChild, 1)
                                 Assert.Equal("UJI KAS KECIL", f.txtNmSubJurnal.Text)
                                 Fill(f.txtNilai, "40000")
                                 f.btnAdd.PerformClick()
                                 ClickRow(f.DGVGridChild, 0)
                                 Fill(f.txtNilai, "40000")
                                 f.btnAdd.PerformClick()
                                 ' A date in the month before is refused because the number
                                 ' carries the month it was saved in; back on today the save goes
                                 ' through.
                                 f.dtTglJurnal.Value = Date.Now.AddMonths(-1)
                                 f.btnSaveAll.PerformClick()
                                 f.dtTglJurnal.Value = Date.Now
                                 f.btnSaveAll.PerformClick()
                             End Sub, Answer(Nothing, "", "612.900.901", "111.500.000", "9912"))
            Assert.Equal({Confirm, Saved, "Tgl Jurnal harus sama dengan No Jurnal!", Confirm, Saved}, msgs)
            ' Both lines now hold 40000, still balanced, and the credit line comes first in
            ' No_Urut order.
            Assert.Equal({"111.500.000 HO K 40000 9912", "612.900.901 HO D 40000"}, Lines(f.txtNoJurnal.Text))
            ' The view reports the new 40000 for the journal, not the first 100000.
            Assert.Equal(40000D, CDec(Sql("select Nilai from vwJurnalUmum where Kd_Jurnal = @p0", f.txtNoJurnal.Text).Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub JurnalUmumSavedOutsideTheListedDaysIsSavedWithoutError()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmJurnalUmum = Nothing
            Dim msgs = Drive(Sub()
                                 menu.JurnalUmumToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmJurnalUmum).Single()
                                 f.dtFrom.Value = Date.Now.AddYears(-1)
                                 f.btnFilter.PerformClick()
                                 f.txtKetJurnal.Text = "UJI12 di luar daftar"
                                 f.btnNew.PerformClick()
                                 For Each tipe In {f.rbDebet, f.rbKredit}
                                     f.btnAcc.PerformClick()
                                     tipe.Checked = True
                                     Fill(f.txtNilai, "1000")
                                     f.btnAdd.PerformClick()
                                 Next
                                 f.btnSaveAll.PerformClick()
                             End Sub, Answer(Nothing, "", "612.900.901", "612.900.901"))
            Assert.Equal({Confirm, Saved}, msgs)
            Assert.Equal(1, Sql("select count(*) from Jurnal_Header where Ket_Jurnal = 'UJI12 di luar daftar'").Rows(0)(0))
            Assert.False(f.btnSaveAll.Enabled)

            ' An edited journal moved to another day of its month leaves the listed day: the list is now one row shorter.
            msgs = Drive(Sub()
                             ' The list is narrowed to the test's remarks from today on.
                             f.dtFrom.Value = Date.Now
                             f.txtSearch.Text = "UJI12 "
                             f.btnFilter.PerformClick()
                             f.txtKetJurnal.Text = "UJI12 pindah hari"
                             f.btnNew.PerformClick()
                             For Each tipe In {f.rbDebet, f.rbKredit}
                                 f.btnAcc.PerformClick()
                                 tipe.Checked = True
                                 Fill(f.txtNilai, "2000")
                                 f.btnAdd.PerformClick()
                             Next
                             f.btnSaveAll.PerformClick()
                             ' The journal just saved is the last row of the list, as the remark
                             ' check confirms.
                             ClickRow(f.DGVGrid, f.DGVGrid.Rows.Count - 1)
                             Assert.Equal("UJI12 pindah hari", f.txtKetJurnal.Text)
                             f.btnEditAll.PerformClick()
                             ' One day back, or forward on the 1st, keeps the journal in its
                             ' month, as the month in its number requires, yet moves it off today.
                             f.dtTglJurnal.Value = Date.Now.AddDays(If(Date.Now.Day = 1, 1, -1))
                             f.btnSaveAll.PerformClick()
                         End Sub, Answer(Nothing, "", "612.900.901", "612.900.901"))
            Assert.Equal({Confirm, Saved, Confirm, Saved}, msgs)
            ' Only the first journal is left in the list once the edited one has left today.
            Assert.Equal({"UJI12 di luar daftar"}, f.DGVGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Ket_Jurnal").Value)))
        End Using
    End Sub

    <Fact>
    Public Sub CustomAccessSavesNoJournalBeforeTheOpenMonths()
        ' CUSTOM access to frmJurnalUmum for login 9912; Dispose removes it and restores login
        ' 888.
        Sql("insert into Addition_DataKaryawan_Akses (intID_Karyawan, txtAplikasi, txtAkses) values (9912, 'frmJurnalUmum', 'CUSTOM')")
        gStrLoginID = "9912"
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmJurnalUmum = Nothing
            Dim msgs = Drive(Sub()
                                 menu.JurnalUmumToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmJurnalUmum).Single()
                                 f.txtKetJurnal.Text = "UJI12 custom"
                                 ' A date two months back lies before the months this access may
                                 ' save in.
                                 f.dtTglJurnal.Value = Date.Now.AddMonths(-2)
                                 f.btnNew.PerformClick()
                                 For Each tipe In {f.rbDebet, f.rbKredit}
                                     f.btnAcc.PerformClick()
                                     tipe.Checked = True
                                     Fill(f.txtNilai, "1000")
                                     f.btnAdd.PerformClick()
                                 Next
                                 f.btnSaveAll.PerformClick()
                             End Sub, Answer(Nothing, "", "612.900.901", "612.900.901"))
            ' The save is refused with a single message starting Akses dibatasi, before any
            ' confirmation, and no header is written.
            Assert.Single(msgs)
            Assert.StartsWith("Akses dibatasi", msgs(0))
            Assert.Empty(Sql("select 1 from Jurnal_Header where Ket_Jurnal = 'UJI12 custom'").Rows)
        End Using
    End Sub

    <Fact>
    Public Sub JurnalKasSavesUnderKasCodeListedApartAndPrintsVoucher()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmJurnalKas = Nothing
            Dim file As String = IO.Path.GetTempFileName()
            Dim msgs = Drive(Sub()
                                 menu.TransaksiKasToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmJurnalKas).Single()
                                 ' A save right after New, with no remark, is refused first.
                                 f.btnNewAll.PerformClick()
                                 f.btnSaveAll.PerformClick()
                                 f.txtKetJurnal.Text = "UJI12 kas keluar"
                                 f.btnNew.PerformClick()
                                 For Each acc In {"612.900.901", "111.400.000"}
                                     f.btnAcc.PerformClick()
                                     If acc.StartsWith("111") Then f.btnSubJurnal.PerformClick() : f.rbKredit.Checked = True Else f.rbDebet.Checked = True
                                     Fill(f.txtNilai, "75000")
                                     f.btnAdd.PerformClick()
                                 Next
                                 f.btnSaveAll.PerformClick()
                                 f.btnPrintBukti.PerformClick()
                                 ' Export asks for a file through the save dialog, which Answer
                                 ' points at the temp file.
                                 f.btnExport.PerformClick()
                             End Sub, Answer(Function() f.SaveFileDialog1, file, "612.900.901", "111.400.000", "9912"))
            Assert.Equal({"Keterangan Jurnal tidak boleh kosong!", Confirm, Saved, "Export To Excel selesai"}, msgs)

            Dim no As String = f.txtNoJurnal.Text
            ' Cash journals are numbered KAS- with the same month suffix.
            Assert.Matches("^KAS-\d{4}-" & Date.Now.ToString("MM\/yy") & "$", no)
            Assert.Equal({"612.900.901 HO D 75000", "111.400.000 HO K 75000 9912"}, Lines(no))
            ' vwJurnalUmum holds no KAS journal, so cash journals are listed apart.
            Assert.Empty(Sql("select 1 from vwJurnalUmum where Kd_Jurnal = @p0", no).Rows)
            Assert.Contains(no, IO.File.ReadAllText(file))
            Dim rows As DataTable = Nothing
            ' The voucher report's name is the first string Shown returns; its rows hold only the
            ' debit line.
            Assert.Equal("rptKasOutBukti", Viewer(menu, "Report Kas Out", rows)(0))
            Assert.Equal({"612.900.901 75000.00"}, rows.Rows.Cast(Of DataRow).Select(Function(r) r("Kd_Acc") & " " & r("Nilai")))
        End Using
    End Sub

    <Fact>
    Public Sub ListJurnalFiltersThePeriodShowsLinesAndDownloadsThem()
        ' Two journals dated today, one GL and one KAS, and a GL journal 40 days back, which
        ' always falls in an earlier month and so outside the listed period; each number ends in
        ' its own date's month.
        For Each j In {New With {.No = "GL-9901-" & Date.Now.ToString("MM\/yy"), .Days = 0}, New With {.No = "KAS-9902-" & Date.Now.ToString("MM\/yy"), .Days = 0},
                       New With {.No = "GL-9903-" & Date.Now.AddDays(-40).ToString("MM\/yy"), .Days = -40}}
            ' @p0 fills both the number and the last argument; each journal then gets two balanced
            ' lines of 1000, the credit one with sub-journal 9912.
            Sql("exec spJurnalHeaderIU @p0, @p1, @p2, '', '888', 'BARU', @p0", j.No, "UJI12 list " & j.No, Date.Now.AddDays(j.Days))
            Sql("exec spJurnalDetailIU 1, @p0, '612.900.901', 'UJI KANTOR', 'HO', '', 'D', 1000, '', '888', 'x'", j.No)
            Sql("exec spJurnalDetailIU 2, @p0, '111.400.000', 'UJI KAS', 'HO', '', 'K', 1000, '9912', '888', 'x'", j.No)
        Next
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmListJurnal = Nothing
            Dim file As String = IO.Path.GetTempFileName()
            Dim msgs = Drive(Sub()
                                 menu.ListJurnalToolStripMenuItem.PerformClick()
                                 f = menu.MdiChildren.OfType(Of frmListJurnal).Single()
                                 ' The search in capitals still matches the lower-case remarks.
                                 f.txtSearch.Text = "UJI12 LIST"
                                 f.btnFilter.PerformClick()
                                 ' Row 1 is the KAS journal; clicking it loads its lines and
                                 ' totals.
                                 ClickRow(f.DGVGrid, 1)
                                 f.btnDownload.PerformClick()
                             End Sub, Answer(Function() f.SaveFileDialog1, file))
            ' Two messages, the second from the export.
            Assert.Equal(2, msgs.Count)
            Assert.Equal("Export To Excel selesai", msgs(1))

            Assert.Equal({"GL-9901-", "KAS-9902-"}.Select(Function(c) c & Date.Now.ToString("MM\/yy")), f.DGVGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
            ' Creator is shown as a name, although the seeded rows were saved with user 888.
            Assert.Equal("Administrator", f.DGVGrid.Rows(0).Cells("Creator").Value)
            Assert.Equal("KAS-9902-" & Date.Now.ToString("MM\/yy"), f.txtNoJurnal.Text)
            Assert.Equal({"UJI KANTOR", "UJI KAS"}, f.DGVGridChild.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nama_Acc").Value)))
            Assert.Equal("UJI KAS KECIL", f.DGVGridChild.Rows(1).Cells("Nama_SubJurnal").Value)
            ' Debit and credit totals are shown with thousands separators.
            Assert.Equal({"1,000", "1,000"}, {f.txtDebet.Text, f.txtKredit.Text})
            Dim download = IO.File.ReadAllLines(file)
            Assert.Equal(4, download.Count(Function(l) l.Contains("UJI12 list")))
        End Using
    End Sub
End Class
