Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' The menu masters as the main menu opens them: List Menu, Menu Item, Master Produksi, Master
''' Recipe and the two COA mappings. The test's rows (menus TM.., items TMB.., category and menu
''' department 991, mapping departments 99 / TQ, account T10.., process T1, names starting "UJI ")
''' are removed afterwards.
''' </summary>
Public Class MenuMastersTests
    Implements IDisposable

    ''' <summary>
    ''' Cleanup runs first so rows left by an earlier, interrupted run cannot collide with the
    ''' inserts below. The inserts then add fixtures the tests pick from: category and menu
    ''' department 991, goods TMB01 and TMB02 with HPP 10 and 2 in unit GR, and account T10.100.001.
    ''' </summary>
    Public Sub New()
        LoadModulStart()
        Dispose()
        Sql("insert into Category_Item (Category_Item_Code, Category_Item_Name) values (991, 'UJI KAT')")
        Sql("insert into Department_Menu (Dept_Code, Dept_Name) values (991, 'UJI DEPT')")
        Sql("insert into Master_Barang (Kd_Barang, Nama_Barang, Satuan3, HPP) values ('TMB01', 'UJI BERAS', 'GR', 10), ('TMB02', 'UJI GARAM', 'GR', 2)")
        Sql("insert into Master_COA (Kd_Acc, Nama_Acc, Type_Acc) values ('T10.100.001', 'UJI PERSEDIAAN', 'D')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gStrLoginID = "888"
        Sql("delete from Master_Recipe_Detail where Kd_Menu like 'TM%'")
        Sql("delete from Master_Menu where Kd_Menu like 'TM%'")
        Sql("delete from Addition_MasterProduksi_Detail where ProduksiID in (select ProduksiID from Addition_MasterProduksi where Nama_Produksi like 'UJI %')")
        Sql("delete from Addition_MasterProduksi where Nama_Produksi like 'UJI %'")
        Sql("delete from MappingCOA_BrgMenu_Detail where Kd_Dept in ('99', 'TQ')")
        Sql("delete from MappingCOA_BrgMenu where Kd_Dept in ('99', 'TQ')")
        Sql("delete from MappingCOA_Proses where Kode = 'T1'")
        ' Code 99 is cleared along with 991 because saving the MENU mapping in the last test also
        ' writes menu department 99.
        Sql("delete from Department_Menu where Dept_Code in (99, 991)")
        Sql("delete from Category_Item where Category_Item_Code = 991")
        Sql("delete from Master_Barang where Kd_Barang like 'TMB%'")
        Sql("delete from Master_COA where Kd_Acc like 'T10.%'")
    End Sub

    ''' <summary>The rows of a query as "col0 col1 ..." lines.</summary>
    Private Shared Function Lines(ByVal table As DataTable) As String()
        ' Values are joined with single spaces, so an empty value shows as a doubled space. For
        ' example, "99-2 UJI MINUM  " has two empty trailing fields, and "UJI PERSEDIAAN   MAPPING
        ' BRG" has two empty fields between the names.
        Return table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) CStr(v)))).ToArray()
    End Function

    ''' <summary>The grid's rows as the text of the given cells.</summary>
    Private Shared Function Shown(ByVal grid As DataGridView, ByVal ParamArray cols() As Integer) As String()
        ' Only the listed cell indices are read, in the given order, so tests can compare the
        ' visible columns they care about without depending on the full column layout.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", cols.Select(Function(c) CStr(r.Cells(c).Value)))).ToArray()
    End Function

    ''' <summary>Clicks the grid row whose cell col holds value, as the user's click does.</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal value As String, Optional ByVal col As Integer = 0)
        ' First throws when no row holds the value, so a missing row fails the test here rather
        ' than at a later assertion.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(col).Value) = value)
        ' The current cell is set before the event is raised, so handlers that read the grid's
        ' current row see the clicked row.
        grid.CurrentCell = row.Cells(col)
        ' OnCellClick is protected and a grid cell has no PerformClick, so it is invoked through
        ' reflection to raise CellClick with the same column and row indices a mouse click would
        ' give.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(col, row.Index)})
    End Sub

    ''' <summary>
    ''' Single requires exactly one open MDI child of type T after the click, so the call fails if
    ''' the menu item opened no form or opened a second copy.
    ''' </summary>
    Private Shared Function Open(Of T As Form)(ByVal menu As frmMainMenu, ByVal item As ToolStripMenuItem) As T
        item.PerformClick()
        Return menu.MdiChildren.OfType(Of T).Single()
    End Function

    Private Shared Sub AddMenus()
        ' TM01 is placed in category 991 and TM02 in category 0. Both use menu department 991,
        ' which the constructor creates.
        Sql("insert into Master_Menu (Kd_Menu, Nama_Menu, Dept_Code, Category_Item_Code, Category_Diskon_Code) values " &
            "('TM01', 'UJI NASI', 991, 991, 1), ('TM02', 'UJI TEH', 991, 0, 1)")
    End Sub

    ''' <summary>
    ''' These are the exact message texts the forms show, compared with the messages collected by
    ''' Drive.
    ''' </summary>
    Private Const Confirm As String = "Yakin Data akan disimpan...?", Mapped As String = "Mapping COA Berhasil Disimpan",
        ConfirmMap As String = "Yakin Mapping COA akan disimpan...?"

    <Fact>
    Public Sub ListMenuRefusesIncompleteAndDuplicateAddsAndDeactivates()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmMasterMenu = Nothing
            ' The first save has only code and name, so it is refused as incomplete. The second is
            ' confirmed and added. The third reuses TM01 and passes the completeness check,
            ' reaching the confirm, so its refusal comes from the database as a duplicate-key
            ' message. That gives five messages in all.
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmMasterMenu)(menu, menu.HeaderMenuToolStripMenuItem)
                                 f.txtKode.Text = "TM01"
                                 f.txtNama.Text = "UJI NASI"
                                 f.btnSave.PerformClick()
                                 f.cboDept.SelectedValue = 991
                                 f.cboKategori.SelectedValue = 991
                                 f.cboDisc.SelectedValue = 1
                                 Fill(f.txtPremium, "25000")
                                 Fill(f.txtRegular, "22000")
                                 f.btnSave.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.txtKode.Text = "TM01"
                                 f.txtNama.Text = "UJI LAIN"
                                 f.cboDept.SelectedValue = 991
                                 f.cboDisc.SelectedValue = 1
                                 f.btnSave.PerformClick()
                             End Sub)
            Assert.Equal(5, msgs.Count)
            Assert.Equal({"Data Belum Lengkap!", Confirm, "Data Berhasil Ditambahkan", Confirm}, msgs.Take(4))
            Assert.Contains("Duplicate entry 'TM01'", msgs(4))
            ' The view resolves department and category codes to their names, shows prices with
            ' two decimals and shows the status as "Aktif".
            Assert.Equal({"TM01 UJI NASI UJI DEPT UJI KAT 25000.00 22000.00 Aktif"},
                         Lines(Sql("select Kode, Nama_Menu, Dept, Kategori, PricePrem, PriceReg, Status from vwMasterMenu where Kode like 'TM%'")))

            msgs = Drive(Sub()
                             ClickRow(f.DGVGrid, "TM01")
                             f.btnEdit.PerformClick()
                             ' A category cleared to DBNull is stored as 0, and an unchecked
                             ' status is stored as ActiveYN N. The grid's column 10 then shows
                             ' "Tidak Aktif".
                             f.cboKategori.SelectedValue = DBNull.Value
                             f.chkStatus.Checked = False
                             f.btnSave.PerformClick()
                         End Sub)
            Assert.Equal({Confirm, "Data Berhasil Diubah"}, msgs)
            Assert.Equal({"0 N"}, Lines(Sql("select Category_Item_Code, ActiveYN from Master_Menu where Kd_Menu = 'TM01'")))
            Assert.Equal("Tidak Aktif", f.DGVGrid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "TM01").Cells(10).Value)
        End Using
    End Sub

    <Fact>
    Public Sub MenuItemSavesTheItemListOfCategoriesAndMenusAndDropsARemovedItem()
        AddMenus()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmMasterMenuItem = Nothing
            ' The first save on TM01 has no items, so it is refused. TM02 is then taken from the
            ' combo, and btnItem opens a lookup that Pick answers with category 991. Items are
            ' stored in the order added, joined by '*', and the grid labels them Menu-1 and
            ' Menu-2.
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmMasterMenuItem)(menu, menu.ItemMenuToolStripMenuItem)
                                 ClickRow(f.DGVGrid, "TM01")
                                 f.btnSaveItemMenu.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.cboMenuItem.SelectedValue = "TM02"
                                 f.btnAdd.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.btnItem.PerformClick()
                                 f.btnAdd.PerformClick()
                                 f.btnSaveItemMenu.PerformClick()
                             End Sub, Pick("991"))
            Assert.Equal({"Item Menu belum ditambahkan!", "Yakin Item Menu akan disimpan...?", "Item Menu Berhasil Disimpan"}, msgs)
            Assert.Equal("TM02*991", Sql("select Menu_Item from Master_Menu where Kd_Menu = 'TM01'").Rows(0)(0))
            Assert.Equal({"Menu-1 TM02 UJI TEH", "Menu-2 991 UJI KAT"}, Shown(f.DGVItem, 1, 2, 3))

            ' Deleting Menu-1 and saving rewrites the whole list, leaving only "991" with no
            ' separator.
            msgs = Drive(Sub()
                             ClickRow(f.DGVItem, "Menu-1", 1)
                             f.btnEdit.PerformClick()
                             f.btnDelete.PerformClick()
                             f.btnSaveItemMenu.PerformClick()
                         End Sub)
            Assert.Equal("991", Sql("select Menu_Item from Master_Menu where Kd_Menu = 'TM01'").Rows(0)(0))
        End Using
    End Sub

    <Fact>
    Public Sub MasterProduksiNeedsBahanAndHasilSavesReplacesALineAndDeletes()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmMasterProduksi = Nothing
            ' Saving without a name is refused first, then saving with a bahan line but no hasil
            ' line. Pick answers the two goods lookups in order: TMB01 as bahan and TMB02 as
            ' hasil. Quantities come back with four decimals, and the unit GR comes from the
            ' goods' Satuan3.
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmMasterProduksi)(menu, menu.MasterProduksiToolStripMenuItem)
                                 f.btnSave.PerformClick()
                                 f.txtNama.Text = "UJI NASI PUTIH"
                                 f.btnNewBahan.PerformClick()
                                 f.btnBrgBahan.PerformClick()
                                 Fill(f.txtQtyBahan, "150")
                                 f.btnAddBahan.PerformClick()
                                 f.btnSave.PerformClick()
                                 f.btnNewHasil.PerformClick()
                                 f.btnBrgHasil.PerformClick()
                                 Fill(f.txtQtyHasil, "1")
                                 f.btnAddHasil.PerformClick()
                                 f.btnSave.PerformClick()
                             End Sub, Pick("TMB01", "TMB02"))
            Assert.Equal({"Nama Produksi belum ada!", "Item Hasil belum ditambahkan!", Confirm, "Master berhasil disimpan"}, msgs)
            Dim id As String = Sql("select ProduksiID from Addition_MasterProduksi where Nama_Produksi = 'UJI NASI PUTIH'").Rows(0)(0)
            ' Saved production IDs are "PRD" followed by four digits.
            Assert.Matches("^PRD\d{4}$", id)
            Assert.Equal({"TMB01 150.0000 GR"}, Lines(Sql("select Kd_Barang, Qty, Satuan from vwMasterProduksi_Bahan where ProduksiID = @p0", id)))
            Assert.Equal({"TMB02 1.0000 GR"}, Lines(Sql("select Kd_Barang, Qty, Satuan from vwMasterProduksi_Hasil where ProduksiID = @p0", id)))

            ' Editing a bahan line and adding it again replaces that line instead of appending a
            ' second one, so TMB01 remains a single row with quantity 200.
            msgs = Drive(Sub()
                             ClickRow(f.DGVGrid, id)
                             f.btnEdit.PerformClick()
                             ClickRow(f.DGVGridBahan, "TMB01", 2)
                             f.btnEditBahan.PerformClick()
                             Fill(f.txtQtyBahan, "200")
                             f.btnAddBahan.PerformClick()
                             f.btnSave.PerformClick()
                         End Sub)
            Assert.Equal({Confirm, "Master berhasil disimpan"}, msgs)
            Assert.Equal({"TMB01 200.0000"}, Lines(Sql("select Kd_Barang, Qty from vwMasterProduksi_Bahan where ProduksiID = @p0", id)))

            ' Deleting the master removes its detail rows too. The union counts leftovers from
            ' both tables, so the result is empty only when both are clear.
            Drive(Sub()
                      ClickRow(f.DGVGrid, id)
                      f.btnDelete.PerformClick()
                  End Sub)
            Assert.Empty(Sql("select 1 from Addition_MasterProduksi_Detail where ProduksiID = @p0 union all select 1 from Addition_MasterProduksi where ProduksiID = @p0", id).Rows)
        End Using
    End Sub

    <Fact>
    Public Sub RecipeSavesLinesWithTheirServingAndCostReplacesALineThenCopiesOnceOnly()
        AddMenus()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmRecipe = Nothing
            ' Saving before any line is added is refused. TMB01 is marked both dine-in and to-go,
            ' and is stored as Category 3. TMB02 is marked dine-in only, and is stored as Category
            ' 1. Clicking TM01 again at the end reloads its recipe from the database into the
            ' child grid and cost box.
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmRecipe)(menu, menu.RecipeToolStripMenuItem)
                                 ClickRow(f.DGVGrid, "TM01")
                                 f.btnSaveRecipe.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.btnBarang.PerformClick()
                                 f.txtQty.Text = "150"
                                 f.chkDineIn.Checked = True
                                 f.chkToGo.Checked = True
                                 f.btnSave.PerformClick()
                                 f.btnNew.PerformClick()
                                 f.btnBarang.PerformClick()
                                 f.txtQty.Text = "2"
                                 f.chkDineIn.Checked = True
                                 f.btnSave.PerformClick()
                                 f.btnSaveRecipe.PerformClick()
                                 ClickRow(f.DGVGrid, "TM01")
                             End Sub, Pick("TMB01", "TMB02"))
            Assert.Equal({"Recipe belum ditambahkan!", "Yakin Recipe akan disimpan...?", "Recipe Berhasil Disimpan"}, msgs)
            Assert.Equal({"TMB01 150.0000 3", "TMB02 2.0000 1"}, Lines(Sql("select Kd_Barang, Qty, Category from Master_Recipe_Detail where Kd_Menu = 'TM01' order by Kd_Barang")))
            Assert.Equal({"TMB01 Y Y", "TMB02 Y N"}, Shown(f.DGVGridChild, 1, 5, 6))
            ' The cost is quantity times HPP summed over the lines: 150 × 10 + 2 × 2 = 1504, shown
            ' with a thousands separator.
            Assert.Equal("1,504", f.txtHarga.Text)

            ' As in Master Produksi, editing TMB02 and saving the line replaces it. The quantity
            ' becomes 3 while TMB01 is unchanged.
            Drive(Sub()
                      ClickRow(f.DGVGridChild, "TMB02", 1)
                      f.btnEdit.PerformClick()
                      f.txtQty.Text = "3"
                      f.btnSave.PerformClick()
                      f.btnSaveRecipe.PerformClick()
                  End Sub)
            Assert.Equal({"TMB01 150.0000", "TMB02 3.0000"}, Lines(Sql("select Kd_Barang, Qty from Master_Recipe_Detail where Kd_Menu = 'TM01' order by Kd_Barang")))

            ' TM01's two-line recipe is copied to TM02 twice. The second message reports the first
            ' copy's success. The fourth is the refusal of the second copy, because TM02 already
            ' has a recipe, so TM02 ends with two lines rather than four.
            msgs = Drive(Sub()
                             ClickRow(f.DGVGrid, "TM02")
                             f.cboCopyMenu.SelectedValue = "TM01"
                             f.btnCopyRecipe.PerformClick()
                             f.cboCopyMenu.SelectedValue = "TM01"
                             f.btnCopyRecipe.PerformClick()
                         End Sub)
            Assert.Equal(4, msgs.Count)
            Assert.Equal("Recipe Berhasil Di Copy", msgs(1))
            Assert.Equal("Data sudah terdaftar" & vbCrLf & "Silahkan Ubah ID Data yang lain!", msgs(3))
            Assert.Equal(2, Sql("select 1 from Master_Recipe_Detail where Kd_Menu = 'TM02'").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MappingCOAProsesPicksAndClearsAccountsButKeepsMarkers()
        ' Acc_Kredit1 holds the marker text 'MAPPING BRG' rather than an account code. The form
        ' leaves that slot's pick and clear buttons disabled, so the marker survives the save.
        Sql("insert into MappingCOA_Proses (Kode, Proses, Acc_Kredit1) values ('T1', 'UJI PROSES', 'MAPPING BRG')")
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmMapCOAProses = Nothing
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmMapCOAProses)(menu, menu.MappingCOAProsesToolStripMenuItem)
                                 ClickRow(f.DGVGrid, "T1")
                                 f.btnEditMapping.PerformClick()
                                 f.btnAccDebet1.PerformClick()
                                 f.btnAccDebet2.PerformClick()
                                 f.btnClearAccDbt2.PerformClick()
                                 f.btnSaveMapping.PerformClick()
                             End Sub, Pick("T10.100.001", "T10.100.001"))
            Assert.Equal({ConfirmMap, Mapped}, msgs)
            Assert.False(f.btnAccKredit1.Enabled Or f.btnClearAccKrd1.Enabled)
            Assert.Equal({"T1 UJI PROSES T10.100.001 UJI PERSEDIAAN   MAPPING BRG"},
                         Lines(Sql("select Kode, Proses, Acc_Debet1, Nama_Debet1, Acc_Debet2, Nama_Debet2, Acc_Kredit1 from vwCOA_Proses where Kode = 'T1'")))
            ' The grid is filtered to rows beginning "T1 " because other mappings in the table are
            ' listed as well.
            Assert.Equal({"T1 T10.100.001 UJI PERSEDIAAN"}, Shown(f.DGVGrid, 0, 2, 3).Where(Function(s) s.StartsWith("T1 ")))
        End Using
    End Sub

    <Fact>
    Public Sub MappingCOADeptNeedsDetailNameSavesMenuDepartmentAndEditsALine()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmMapCOADept = Nothing
            ' The first Add has no detail name and is refused. The second uses the account picked
            ' through btnAccDef. The third has no account, so its account fields stay empty.
            ' Detail codes are built from the department code and a running number: 99-1, 99-2.
            Dim msgs = Drive(Sub()
                                 f = Open(Of frmMapCOADept)(menu, menu.MappingCOABrgMenuToolStripMenuItem)
                                 f.cboDept.SelectedItem = "MENU"
                                 f.txtIDDeptMenu.Text = "99"
                                 f.txtNmDept.Text = "UJI MAKANAN"
                                 f.btnAdd.PerformClick()
                                 f.txtNmDetail.Text = "UJI NASI"
                                 f.btnAccDef.PerformClick()
                                 f.btnAdd.PerformClick()
                                 f.txtNmDetail.Text = "UJI MINUM"
                                 f.btnAdd.PerformClick()
                                 f.btnSaveMapping.PerformClick()
                             End Sub, Pick("T10.100.001"))
            Assert.Equal({"Nama Detail belum diisi!", ConfirmMap, Mapped}, msgs)
            Assert.Equal({"MENU 99 UJI MAKANAN TIDAK ADA"}, Lines(Sql("select * from vwDeptHeader_BrgMenu where Kd_Dept = '99'")))
            Assert.Equal({"99-1 UJI NASI T10.100.001 UJI PERSEDIAAN", "99-2 UJI MINUM  "},
                         Lines(Sql("select Kd_Detail, Nama_Detail, Acc_Default, Nama_Default from vwDeptDetail_BrgMenu where Kd_Dept = '99' order by Kd_Detail")))
            ' The menu department is then offered by List Menu.
            Assert.Equal("UJI MAKANAN", Sql("select Dept_Name from Department_Menu where Dept_Code = 99").Rows(0)(0))

            ' The header row is found by its code in column 1, and the detail row by its code in
            ' column 2. Renaming 99-2 and pressing Add replaces that detail line. Choosing
            ' Perlengkapan sets Tipe_Trans on the header, so the join shows it against both detail
            ' lines.
            msgs = Drive(Sub()
                             ClickRow(f.DGVGrid, "99", 1)
                             f.btnEditMapping.PerformClick()
                             ClickRow(f.DGVGridChild, "99-2", 2)
                             f.txtNmDetail.Text = "UJI MINUMAN"
                             f.btnAdd.PerformClick()
                             f.rbPerlengkapan.Checked = True
                             f.btnSaveMapping.PerformClick()
                         End Sub)
            Assert.Equal({ConfirmMap, Mapped}, msgs)
            Assert.Equal({"99-1 UJI NASI PERLENGKAPAN", "99-2 UJI MINUMAN PERLENGKAPAN"},
                         Lines(Sql("select d.Kd_Detail, d.Nama_Detail, h.Tipe_Trans from MappingCOA_BrgMenu_Detail d join MappingCOA_BrgMenu h on h.Jenis = d.Jenis and h.Kd_Dept = d.Kd_Dept where d.Kd_Dept = '99' order by d.Kd_Detail")))
        End Using
    End Sub
End Class
