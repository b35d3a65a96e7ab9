Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' The item masters as the main menu opens them: Master Barang, Category Item, Master Daftar Payment
''' and Master Syarat Bayar, each read back through the SQL of the screens that use its rows. The
''' test's rows (items TIM.., mapping department TIM, names starting "UJI ") are removed afterwards.
''' </summary>
Public Class ItemMastersTests
    Implements IDisposable

    Public Sub New()
        LoadModulStart()
        ' Runs the cleanup first, so rows left by a run that stopped early don't make the inserts
        ' below or the item save fail on duplicates; it also sets the login to 888.
        Dispose()
        ' A BARANG department TIM with one detail TIM-1 gives the Master Barang department picker
        ' a row; the item test picks TIM-1, which then shows as Desc in the stock picker.
        Sql("insert into MappingCOA_BrgMenu (Jenis, Kd_Dept, Nama_Dept, Tipe_Trans) values ('BARANG', 'TIM', 'Uji', 'PERLENGKAPAN')")
        Sql("insert into MappingCOA_BrgMenu_Detail (Jenis, Kd_Dept, Kd_Detail, Nama_Detail) values ('BARANG', 'TIM', 'TIM-1', 'Uji')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds a fresh instance for each test and disposes it afterwards, so resetting
        ' here undoes the 7001 the access test sets, and every test starts as login 888.
        gStrLoginID = "888"
        Sql("delete from Master_Barang where Kd_Barang like 'TIM%'")
        Sql("delete from MappingCOA_BrgMenu_Detail where Jenis = 'BARANG' and Kd_Dept = 'TIM'")
        Sql("delete from MappingCOA_BrgMenu where Jenis = 'BARANG' and Kd_Dept = 'TIM'")
        Sql("delete from Category_Item where Category_Item_Name like 'UJI %'")
        Sql("delete from Daftar_Payment where Nama_Payment like 'UJI %'")
        Sql("delete from Master_Bayar where Nama_Bayar like 'UJI %'")
    End Sub

    ''' <summary>The rows of a query as "col0 col1 ..." lines.</summary>
    Private Shared Function Lines(ByVal table As DataTable) As String()
        ' Cells are joined by single spaces through CStr, so ("UJI COD", 7, "N") becomes "UJI COD
        ' 7 N"; CStr throws on DBNull, so a query with a null cell cannot go through it.
        Return table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) CStr(v)))).ToArray()
    End Function

    ''' <summary>Clicks the grid row whose first cell holds code, as the user's click does.</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal code As String)
        ' First throws when no row holds the code; CurrentCell is set before the click so handlers
        ' that read the current row see this one, and the protected OnCellClick is raised through
        ' reflection.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = code)
        grid.CurrentCell = row.Cells(0)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row.Index)})
    End Sub

    Private Shared Function Open(Of T As Form)(ByVal menu As frmMainMenu, ByVal item As ToolStripMenuItem) As T
        ' The menu's own click handler opens the form, its access check included; Single fails
        ' when the form did not open or opened twice.
        item.PerformClick()
        Return menu.MdiChildren.OfType(Of T).Single()
    End Function

    ''' <summary>
    ''' The screens' message texts: Incomplete when a required box is empty, Confirm the question
    ''' before each save, then Added for a new row and Updated for an edited one.
    ''' </summary>
    Private Const Incomplete As String = "Data Belum Lengkap!", Confirm As String = "Yakin Data akan disimpan...?",
        Added As String = "Data Berhasil Ditambahkan", Updated As String = "Data Berhasil Diubah"

    <Fact>
    Public Sub MasterBarangSavesItemForTheStockPickersRefusesDuplicateAndDeactivates()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmMasterBarang = Nothing
            ' Three saves: code and name alone are incomplete; the department (answered TIM-1 by
            ' Pick), units, divisor and HPP make a full item; the last save reuses code TIM01.
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmMasterBarang)(menu, menu.BarangToolStripMenuItem)
                                 f.txtKode.Text = "TIM01"
                                 f.txtNama.Text = "UJI TISU"
                                 f.btnSave.PerformClick()
                                 f.btnDept.PerformClick()
                                 f.txtSatuan1.Text = "BOX"
                                 f.txtSatuan3.Text = "PCS"
                                 f.txtPembagi.Text = "12"
                                 f.txtHPP.Text = "500"
                                 f.btnSave.PerformClick()
                                 f.txtKode.Text = "TIM01"
                                 f.txtNama.Text = "UJI LAIN"
                                 f.txtSatuan1.Text = "KG"
                                 f.txtSatuan3.Text = "GR"
                                 f.btnSave.PerformClick()
                             End Sub, Pick("TIM-1"))
            ' The third save is confirmed and then fails in the database, so the fifth message is
            ' its duplicate-key text instead of Added.
            Assert.Equal(5, msgs.Count)
            Assert.Equal({Incomplete, Confirm, Added, Confirm}, msgs.Take(4))
            Assert.Contains("Duplicate entry 'TIM01'", msgs(4))
            ' The adjustment picker: No, Name, Desc, stock, Satuan1, stock, Satuan3, Pembagi.
            Dim picked = Sql("exec spBarangStockAll @p0", "001").Select("No = 'TIM01'").Single()
            ' Columns 0, 1, 2, 4 and 6 are No, Name, Desc, Satuan1 and Satuan3; Pembagi at 7 goes
            ' through "0.##", so a stored 12.00 reads "12".
            Assert.Equal("TIM01 UJI TISU TIM-1 BOX PCS 12", String.Join(" ", {0, 1, 2, 4, 6}.Select(Function(i) CStr(picked(i)))) & " " & CDec(picked(7)).ToString("0.##"))
            Assert.Equal(500D, CDec(Sql("select HPP from Master_Barang where Kd_Barang = 'TIM01'").Rows(0)(0)))

            msgs = Drive(Sub()
                             ClickRow(f.DGVGrid, "TIM01")
                             f.btnEdit.PerformClick()
                             f.txtNama.Text = "UJI TISU BESAR"
                             f.chkStatus.Checked = False
                             f.btnSave.PerformClick()
                         End Sub)
            Assert.Equal({Confirm, Updated}, msgs)
            ' Once inactive, the item drops out of what spBarangStockAll lists for "001", while
            ' its row stays with ActiveYN N.
            Assert.Empty(Sql("exec spBarangStockAll @p0", "001").Select("No = 'TIM01'"))
            Assert.Equal({"UJI TISU BESAR N"}, Lines(Sql("select Nama_Barang, ActiveYN from Master_Barang where Kd_Barang = 'TIM01'")))
            ' Grid column 7 shows the status as the words Tidak Aktif, not the stored N.
            Assert.Equal("Tidak Aktif", f.DGVGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "TIM01").Cells(7).Value)
        End Using
    End Sub

    <Fact>
    Public Sub SyaratBayarNumbersTermsAndSupplierPickerOffersTheActiveOnes()
        ' Terms are numbered max + 1 on save, as the asserts below expect: NET 30 gets last + 1
        ' and COD last + 2; coalesce gives 0 on an empty table, so the first term would get 1.
        Dim last As Integer = Sql("select coalesce(max(Kd_bayar), 0) from Master_Bayar").Rows(0)(0)
        Using menu As New frmMainMenu
            menu.Show()
            Dim msgs = Drive(Sub()
                                 Dim f = Open(Of frmSyaratBayar)(menu, menu.SyaratBayarToolStripMenuItem)
                                 f.txtNama.Text = "UJI NET 30"
                                 f.btnSave.PerformClick()
                                 f.txtHari.Text = "30"
                                 f.btnSave.PerformClick()
                                 f.txtNama.Text = "UJI COD"
                                 f.txtHari.Text = "0"
                                 f.btnSave.PerformClick()
                                 ClickRow(f.DGVGrid, CStr(last + 2))
                                 f.btnEdit.PerformClick()
                                 f.txtHari.Text = "7"
                                 f.chkStatus.Checked = False
                                 f.btnSave.PerformClick()
                             End Sub)
            ' The first save has no days yet and is refused as incomplete; each later save
            ' confirms and then reports.
            Assert.Equal({Incomplete, Confirm, Added, Confirm, Added, Confirm, Updated}, msgs)
        End Using
        ' frmSupplier's TOP picker text.
        Dim offered = Sql("select distinct CONVERT(INT,Kd_bayar) AS 'Kd_bayar',Nama_Bayar,CONVERT(INT,Jml_Hari) AS 'Jml_Hari' from Master_Bayar where ActiveYN='Y'")
        ' With last = 4, Lines gives "5 UJI NET 30 30": code, name and days.
        Assert.Contains((last + 1) & " UJI NET 30 30", Lines(offered))
        ' COD was deactivated in the edit, so the supplier picker, which takes only ActiveYN =
        ' 'Y', leaves it out.
        Assert.DoesNotContain(offered.Rows.Cast(Of DataRow), Function(r) CStr(r(1)) = "UJI COD")
        ' The CONVERT(INT, ...) code must come back as Integer, not as a wider integer type.
        Assert.IsType(Of Integer)(offered.Rows(0)(0))
        ' The edit kept COD's name and code but stored 7 days and N.
        Assert.Equal({"UJI COD 7 N"}, Lines(Sql("select Nama_Bayar, Jml_Hari, ActiveYN from Master_Bayar where Kd_bayar = @p0", last + 2)))
    End Sub

    <Fact>
    Public Sub CategoryItemIsOfferedToListMenuWhileActive()
        Using menu As New frmMainMenu
            menu.Show()
            Dim msgs = Drive(Sub()
                                 Dim f = Open(Of frmCategoryItem)(menu, menu.CategoryItemToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 For Each name In {"UJI MAKANAN", "UJI MINUMAN"}
                                     f.txtNama.Text = name
                                     f.btnSave.PerformClick()
                                 Next
                                 ' Category codes are generated on save, so the code is read from
                                 ' the row whose column 1 is UJI MINUMAN and the row is then
                                 ' clicked by that code.
                                 ClickRow(f.DGVGrid, CStr(f.DGVGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "UJI MINUMAN").Cells(0).Value))
                                 f.btnEdit.PerformClick()
                                 f.chkStatus.Checked = False
                                 f.btnSave.PerformClick()
                             End Sub)
            Assert.Equal({Incomplete, Confirm, Added, Confirm, Added, Confirm, Updated}, msgs)
        End Using
        ' frmMasterMenu's category combo text.
        Dim combo = Sql("Select  NULL AS 'Category_Item_Code', NULL AS 'Category_Item_Name'" &
                        "union all Select distinct Category_Item_Code,Category_Item_Name from Category_Item where ActiveYN = 'Y' order by Category_Item_Name")
        ' The union's first row is all null, so its name becomes "" instead of going through CStr
        ' on DBNull.
        Dim names = combo.Rows.Cast(Of DataRow).Select(Function(r) CStr(If(IsDBNull(r(1)), "", r(1))))
        Assert.Contains("UJI MAKANAN", names)
        ' UJI MINUMAN was deactivated, so the active-only combo drops it while UJI MAKANAN stays.
        Assert.DoesNotContain("UJI MINUMAN", names)
    End Sub

    <Fact>
    Public Sub DaftarPaymentIsOfferedToTheJournalsPaymentPicker()
        Using menu As New frmMainMenu
            menu.Show()
            Dim msgs = Drive(Sub()
                                 Dim f = Open(Of frmDaftarPayment)(menu, menu.DaftarPaymentToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 For Each name In {"UJI BCA", "UJI KAS"}
                                     f.txtNama.Text = name
                                     f.btnSave.PerformClick()
                                 Next
                                 ClickRow(f.DGVGrid, CStr(f.DGVGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = "UJI KAS").Cells(0).Value))
                                 f.btnEdit.PerformClick()
                                 f.txtNama.Text = "UJI KAS KECIL"
                                 f.btnSave.PerformClick()
                             End Sub)
            Assert.Equal({Incomplete, Confirm, Added, Confirm, Added, Confirm, Updated}, msgs)
        End Using
        ' frmJurnalUmum's and frmJurnalKas's payment picker text.
        Dim offered = Lines(Sql("Select distinct convert(varchar(4),No_Payment) as 'No',Nama_Payment as 'Name','' as 'Desc' from Daftar_Payment with(nolock) order by Nama_Payment"))
        Dim bca As Integer = Sql("select No_Payment from Daftar_Payment where Nama_Payment = 'UJI BCA'").Rows(0)(0)
        ' Each line ends in a space because Desc is '' and Lines joins with spaces; KAS, saved
        ' right after BCA, has code bca + 1.
        Assert.Contains(bca & " UJI BCA ", offered)
        Assert.Contains((bca + 1) & " UJI KAS KECIL ", offered)
    End Sub

    <Fact>
    Public Sub MenuRefusesItemMastersToLoginWithoutAccess()
        ' A login without access to these screens; Dispose puts back 888 afterwards.
        gStrLoginID = "7001"
        Using menu As New frmMainMenu
            menu.Show()
            Dim items = {menu.BarangToolStripMenuItem, menu.CategoryItemToolStripMenuItem, menu.DaftarPaymentToolStripMenuItem, menu.SyaratBayarToolStripMenuItem}
            Dim msgs = Drive(Sub()
                                 For Each item In items
                                     item.PerformClick()
                                 Next
                             End Sub)
            ' Each of the four clicks is refused with the same message, and no screen is left
            ' open.
            Assert.Equal(Enumerable.Repeat("Anda tidak memiliki akses pada aplikasi ini!", items.Length), msgs)
            Assert.Empty(menu.MdiChildren)
        End Using
    End Sub
End Class
