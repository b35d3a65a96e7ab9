Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PegawaiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupAccountingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MappingCOAProsesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MappingCOABrgMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.COA = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarNamaKasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarPaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HargaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CategoryItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeaderMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemMenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterProduksiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecipeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyaratBayarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipePembayaranPOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktifitasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JurnalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JurnalUmumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransaksiKasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreatePOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerimaBarangPOToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoiceSupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownPaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PembayaranAPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdjustmentStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferKeOutletMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferPerlengkapanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiveDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaporanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BukuBesarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BukuPembantuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeracaSaldoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeracaOutletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RugiLabaOutletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KomparasiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersediaanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JurnalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListJurnalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PembelianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaftarPenerimaanPOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.POBelumSelesaiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataOutletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KartuStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListInventoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PemakaianBarangToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaporanPenjualanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListPettyCashOutletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListProsesDataSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListTransaksiHarianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MTabControl1 = New ClassLibrary1.MTabControl()
        Me.CMSTab = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMSClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMSCloseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSLoginName = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSDBName = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSServer = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSVersion = New System.Windows.Forms.ToolStripLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.CMSTab.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.MasterToolStripMenuItem, Me.AktifitasToolStripMenuItem, Me.LaporanToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetupToolStripMenuItem, Me.SetupAccountingToolStripMenuItem, Me.ChangePasswordToolStripMenuItem, Me.LogOutToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.ShowShortcutKeys = False
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PegawaiToolStripMenuItem, Me.DatabaseToolStripMenuItem})
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SetupToolStripMenuItem.Text = "Setup IT"
        '
        'PegawaiToolStripMenuItem
        '
        Me.PegawaiToolStripMenuItem.Name = "PegawaiToolStripMenuItem"
        Me.PegawaiToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.PegawaiToolStripMenuItem.Text = "Pegawai"
        '
        'DatabaseToolStripMenuItem
        '
        Me.DatabaseToolStripMenuItem.Name = "DatabaseToolStripMenuItem"
        Me.DatabaseToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DatabaseToolStripMenuItem.Text = "Connection Setting"
        '
        'SetupAccountingToolStripMenuItem
        '
        Me.SetupAccountingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MappingCOAProsesToolStripMenuItem, Me.MappingCOABrgMenuToolStripMenuItem})
        Me.SetupAccountingToolStripMenuItem.Name = "SetupAccountingToolStripMenuItem"
        Me.SetupAccountingToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SetupAccountingToolStripMenuItem.Text = "Setup Accounting"
        '
        'MappingCOAProsesToolStripMenuItem
        '
        Me.MappingCOAProsesToolStripMenuItem.Name = "MappingCOAProsesToolStripMenuItem"
        Me.MappingCOAProsesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.MappingCOAProsesToolStripMenuItem.Text = "Mapping COA - Proses"
        '
        'MappingCOABrgMenuToolStripMenuItem
        '
        Me.MappingCOABrgMenuToolStripMenuItem.Name = "MappingCOABrgMenuToolStripMenuItem"
        Me.MappingCOABrgMenuToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.MappingCOABrgMenuToolStripMenuItem.Text = "Mapping COA - BrgMenu"
        '
        'ChangePasswordToolStripMenuItem
        '
        Me.ChangePasswordToolStripMenuItem.Name = "ChangePasswordToolStripMenuItem"
        Me.ChangePasswordToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ChangePasswordToolStripMenuItem.Text = "Change Password"
        '
        'LogOutToolStripMenuItem
        '
        Me.LogOutToolStripMenuItem.Name = "LogOutToolStripMenuItem"
        Me.LogOutToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.LogOutToolStripMenuItem.Text = "Log Out"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BarangToolStripMenuItem, Me.COA, Me.DaftarNamaKasToolStripMenuItem, Me.DaftarPaymentToolStripMenuItem, Me.HargaToolStripMenuItem, Me.MenuToolStripMenuItem, Me.OutletToolStripMenuItem, Me.MasterProduksiToolStripMenuItem, Me.RecipeToolStripMenuItem, Me.SupplierToolStripMenuItem, Me.SyaratBayarToolStripMenuItem, Me.TipePembayaranPOSToolStripMenuItem})
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.MasterToolStripMenuItem.Text = "Master"
        '
        'BarangToolStripMenuItem
        '
        Me.BarangToolStripMenuItem.Name = "BarangToolStripMenuItem"
        Me.BarangToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.BarangToolStripMenuItem.Text = "Master Barang"
        '
        'COA
        '
        Me.COA.Name = "COA"
        Me.COA.Size = New System.Drawing.Size(242, 22)
        Me.COA.Text = "Master Chart Of Account (COA)"
        '
        'DaftarNamaKasToolStripMenuItem
        '
        Me.DaftarNamaKasToolStripMenuItem.Name = "DaftarNamaKasToolStripMenuItem"
        Me.DaftarNamaKasToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.DaftarNamaKasToolStripMenuItem.Text = "Master Daftar Nama Kas"
        '
        'DaftarPaymentToolStripMenuItem
        '
        Me.DaftarPaymentToolStripMenuItem.Name = "DaftarPaymentToolStripMenuItem"
        Me.DaftarPaymentToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.DaftarPaymentToolStripMenuItem.Text = "Master Daftar Payment"
        '
        'HargaToolStripMenuItem
        '
        Me.HargaToolStripMenuItem.Name = "HargaToolStripMenuItem"
        Me.HargaToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.HargaToolStripMenuItem.Text = "Master Harga"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CategoryItemToolStripMenuItem, Me.HeaderMenuToolStripMenuItem, Me.ItemMenuToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.MenuToolStripMenuItem.Text = "Master Menu"
        '
        'CategoryItemToolStripMenuItem
        '
        Me.CategoryItemToolStripMenuItem.Name = "CategoryItemToolStripMenuItem"
        Me.CategoryItemToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CategoryItemToolStripMenuItem.Text = "Category Item"
        '
        'HeaderMenuToolStripMenuItem
        '
        Me.HeaderMenuToolStripMenuItem.Name = "HeaderMenuToolStripMenuItem"
        Me.HeaderMenuToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.HeaderMenuToolStripMenuItem.Text = "List Menu"
        '
        'ItemMenuToolStripMenuItem
        '
        Me.ItemMenuToolStripMenuItem.Name = "ItemMenuToolStripMenuItem"
        Me.ItemMenuToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ItemMenuToolStripMenuItem.Text = "Menu Item"
        '
        'OutletToolStripMenuItem
        '
        Me.OutletToolStripMenuItem.Name = "OutletToolStripMenuItem"
        Me.OutletToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.OutletToolStripMenuItem.Text = "Master Outlet"
        '
        'MasterProduksiToolStripMenuItem
        '
        Me.MasterProduksiToolStripMenuItem.Name = "MasterProduksiToolStripMenuItem"
        Me.MasterProduksiToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.MasterProduksiToolStripMenuItem.Text = "Master Produksi"
        '
        'RecipeToolStripMenuItem
        '
        Me.RecipeToolStripMenuItem.Name = "RecipeToolStripMenuItem"
        Me.RecipeToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.RecipeToolStripMenuItem.Text = "Master Recipe"
        '
        'SupplierToolStripMenuItem
        '
        Me.SupplierToolStripMenuItem.Name = "SupplierToolStripMenuItem"
        Me.SupplierToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SupplierToolStripMenuItem.Text = "Master Supplier"
        '
        'SyaratBayarToolStripMenuItem
        '
        Me.SyaratBayarToolStripMenuItem.Name = "SyaratBayarToolStripMenuItem"
        Me.SyaratBayarToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SyaratBayarToolStripMenuItem.Text = "Master Syarat Bayar"
        '
        'TipePembayaranPOSToolStripMenuItem
        '
        Me.TipePembayaranPOSToolStripMenuItem.Name = "TipePembayaranPOSToolStripMenuItem"
        Me.TipePembayaranPOSToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.TipePembayaranPOSToolStripMenuItem.Text = "Master Tipe Pembayaran POS"
        '
        'AktifitasToolStripMenuItem
        '
        Me.AktifitasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JurnalToolStripMenuItem, Me.PurchaseOrderToolStripMenuItem, Me.InventoryToolStripMenuItem, Me.SalesToolStripMenuItem1, Me.SyncDataToolStripMenuItem})
        Me.AktifitasToolStripMenuItem.Name = "AktifitasToolStripMenuItem"
        Me.AktifitasToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.AktifitasToolStripMenuItem.Text = "Aktifitas"
        '
        'JurnalToolStripMenuItem
        '
        Me.JurnalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JurnalUmumToolStripMenuItem, Me.TransaksiKasToolStripMenuItem})
        Me.JurnalToolStripMenuItem.Name = "JurnalToolStripMenuItem"
        Me.JurnalToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.JurnalToolStripMenuItem.Text = "Jurnal"
        '
        'JurnalUmumToolStripMenuItem
        '
        Me.JurnalUmumToolStripMenuItem.Name = "JurnalUmumToolStripMenuItem"
        Me.JurnalUmumToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.JurnalUmumToolStripMenuItem.Text = "Jurnal Umum"
        '
        'TransaksiKasToolStripMenuItem
        '
        Me.TransaksiKasToolStripMenuItem.Name = "TransaksiKasToolStripMenuItem"
        Me.TransaksiKasToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.TransaksiKasToolStripMenuItem.Text = "Jurnal Transaksi Kas"
        '
        'PurchaseOrderToolStripMenuItem
        '
        Me.PurchaseOrderToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreatePOToolStripMenuItem, Me.TerimaBarangPOToolStripMenuItem1, Me.InvoiceSupplierToolStripMenuItem, Me.DownPaymentToolStripMenuItem, Me.PembayaranAPToolStripMenuItem})
        Me.PurchaseOrderToolStripMenuItem.Name = "PurchaseOrderToolStripMenuItem"
        Me.PurchaseOrderToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PurchaseOrderToolStripMenuItem.Text = "Pembelian"
        '
        'CreatePOToolStripMenuItem
        '
        Me.CreatePOToolStripMenuItem.Name = "CreatePOToolStripMenuItem"
        Me.CreatePOToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CreatePOToolStripMenuItem.Text = "Purchase Order (PO)"
        '
        'TerimaBarangPOToolStripMenuItem1
        '
        Me.TerimaBarangPOToolStripMenuItem1.Name = "TerimaBarangPOToolStripMenuItem1"
        Me.TerimaBarangPOToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.TerimaBarangPOToolStripMenuItem1.Text = "Terima Barang"
        '
        'InvoiceSupplierToolStripMenuItem
        '
        Me.InvoiceSupplierToolStripMenuItem.Name = "InvoiceSupplierToolStripMenuItem"
        Me.InvoiceSupplierToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.InvoiceSupplierToolStripMenuItem.Text = "Invoice Supplier"
        '
        'DownPaymentToolStripMenuItem
        '
        Me.DownPaymentToolStripMenuItem.Name = "DownPaymentToolStripMenuItem"
        Me.DownPaymentToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.DownPaymentToolStripMenuItem.Text = "Down Payment"
        '
        'PembayaranAPToolStripMenuItem
        '
        Me.PembayaranAPToolStripMenuItem.Name = "PembayaranAPToolStripMenuItem"
        Me.PembayaranAPToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.PembayaranAPToolStripMenuItem.Text = "Pembayaran AP"
        '
        'InventoryToolStripMenuItem
        '
        Me.InventoryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdjustmentStockToolStripMenuItem, Me.TransferKeOutletMenuItem, Me.TransferPerlengkapanToolStripMenuItem})
        Me.InventoryToolStripMenuItem.Name = "InventoryToolStripMenuItem"
        Me.InventoryToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.InventoryToolStripMenuItem.Text = "Inventory"
        '
        'AdjustmentStockToolStripMenuItem
        '
        Me.AdjustmentStockToolStripMenuItem.Name = "AdjustmentStockToolStripMenuItem"
        Me.AdjustmentStockToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AdjustmentStockToolStripMenuItem.Text = "Adjustment Stock"
        '
        'TransferKeOutletMenuItem
        '
        Me.TransferKeOutletMenuItem.Name = "TransferKeOutletMenuItem"
        Me.TransferKeOutletMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TransferKeOutletMenuItem.Text = "Transfer Ke Outlet"
        '
        'TransferPerlengkapanToolStripMenuItem
        '
        Me.TransferPerlengkapanToolStripMenuItem.Name = "TransferPerlengkapanToolStripMenuItem"
        Me.TransferPerlengkapanToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TransferPerlengkapanToolStripMenuItem.Text = "Transfer Perlengkapan"
        '
        'SalesToolStripMenuItem1
        '
        Me.SalesToolStripMenuItem1.Enabled = False
        Me.SalesToolStripMenuItem1.Name = "SalesToolStripMenuItem1"
        Me.SalesToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.SalesToolStripMenuItem1.Text = "Sales"
        '
        'SyncDataToolStripMenuItem
        '
        Me.SyncDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReceiveDataToolStripMenuItem, Me.SendDataToolStripMenuItem})
        Me.SyncDataToolStripMenuItem.Name = "SyncDataToolStripMenuItem"
        Me.SyncDataToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SyncDataToolStripMenuItem.Text = "Sync Data"
        '
        'ReceiveDataToolStripMenuItem
        '
        Me.ReceiveDataToolStripMenuItem.Name = "ReceiveDataToolStripMenuItem"
        Me.ReceiveDataToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ReceiveDataToolStripMenuItem.Text = "Receive Data"
        '
        'SendDataToolStripMenuItem
        '
        Me.SendDataToolStripMenuItem.Name = "SendDataToolStripMenuItem"
        Me.SendDataToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SendDataToolStripMenuItem.Text = "Send Data"
        '
        'LaporanToolStripMenuItem
        '
        Me.LaporanToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BukuBesarToolStripMenuItem, Me.BukuPembantuToolStripMenuItem, Me.NeracaSaldoToolStripMenuItem, Me.NeracaOutletToolStripMenuItem, Me.RugiLabaOutletToolStripMenuItem, Me.KomparasiToolStripMenuItem, Me.PersediaanToolStripMenuItem, Me.JurnalToolStripMenuItem1, Me.PembelianToolStripMenuItem, Me.InventoryToolStripMenuItem1, Me.SalesToolStripMenuItem})
        Me.LaporanToolStripMenuItem.Name = "LaporanToolStripMenuItem"
        Me.LaporanToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.LaporanToolStripMenuItem.Text = "Laporan"
        '
        'BukuBesarToolStripMenuItem
        '
        Me.BukuBesarToolStripMenuItem.Name = "BukuBesarToolStripMenuItem"
        Me.BukuBesarToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.BukuBesarToolStripMenuItem.Text = "Buku Besar"
        '
        'BukuPembantuToolStripMenuItem
        '
        Me.BukuPembantuToolStripMenuItem.Name = "BukuPembantuToolStripMenuItem"
        Me.BukuPembantuToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.BukuPembantuToolStripMenuItem.Text = "Buku Pembantu"
        '
        'NeracaSaldoToolStripMenuItem
        '
        Me.NeracaSaldoToolStripMenuItem.Name = "NeracaSaldoToolStripMenuItem"
        Me.NeracaSaldoToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.NeracaSaldoToolStripMenuItem.Text = "Neraca Saldo"
        '
        'NeracaOutletToolStripMenuItem
        '
        Me.NeracaOutletToolStripMenuItem.Name = "NeracaOutletToolStripMenuItem"
        Me.NeracaOutletToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.NeracaOutletToolStripMenuItem.Text = "Neraca Outlet"
        '
        'RugiLabaOutletToolStripMenuItem
        '
        Me.RugiLabaOutletToolStripMenuItem.Name = "RugiLabaOutletToolStripMenuItem"
        Me.RugiLabaOutletToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.RugiLabaOutletToolStripMenuItem.Text = "Rugi Laba"
        '
        'KomparasiToolStripMenuItem
        '
        Me.KomparasiToolStripMenuItem.Name = "KomparasiToolStripMenuItem"
        Me.KomparasiToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.KomparasiToolStripMenuItem.Text = "Rugi Laba Komparasi"
        '
        'PersediaanToolStripMenuItem
        '
        Me.PersediaanToolStripMenuItem.Name = "PersediaanToolStripMenuItem"
        Me.PersediaanToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.PersediaanToolStripMenuItem.Text = "Persediaan"
        '
        'JurnalToolStripMenuItem1
        '
        Me.JurnalToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListJurnalToolStripMenuItem})
        Me.JurnalToolStripMenuItem1.Name = "JurnalToolStripMenuItem1"
        Me.JurnalToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.JurnalToolStripMenuItem1.Text = "Jurnal"
        '
        'ListJurnalToolStripMenuItem
        '
        Me.ListJurnalToolStripMenuItem.Name = "ListJurnalToolStripMenuItem"
        Me.ListJurnalToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ListJurnalToolStripMenuItem.Text = "List Jurnal"
        '
        'PembelianToolStripMenuItem
        '
        Me.PembelianToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.POBelumSelesaiToolStripMenuItem, Me.DaftarPenerimaanPOToolStripMenuItem})
        Me.PembelianToolStripMenuItem.Name = "PembelianToolStripMenuItem"
        Me.PembelianToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.PembelianToolStripMenuItem.Text = "Pembelian"
        '
        'DaftarPenerimaanPOToolStripMenuItem
        '
        Me.DaftarPenerimaanPOToolStripMenuItem.Name = "DaftarPenerimaanPOToolStripMenuItem"
        Me.DaftarPenerimaanPOToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DaftarPenerimaanPOToolStripMenuItem.Text = "Penerimaan PO"
        '
        'POBelumSelesaiToolStripMenuItem
        '
        Me.POBelumSelesaiToolStripMenuItem.Name = "POBelumSelesaiToolStripMenuItem"
        Me.POBelumSelesaiToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.POBelumSelesaiToolStripMenuItem.Text = "Purchase Order"
        '
        'InventoryToolStripMenuItem1
        '
        Me.InventoryToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataOutletToolStripMenuItem, Me.KartuStockToolStripMenuItem, Me.ListInventoryToolStripMenuItem, Me.PemakaianBarangToolStripMenuItem})
        Me.InventoryToolStripMenuItem1.Name = "InventoryToolStripMenuItem1"
        Me.InventoryToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.InventoryToolStripMenuItem1.Text = "Inventory"
        '
        'DataOutletToolStripMenuItem
        '
        Me.DataOutletToolStripMenuItem.Name = "DataOutletToolStripMenuItem"
        Me.DataOutletToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DataOutletToolStripMenuItem.Text = "Data Outlet"
        '
        'KartuStockToolStripMenuItem
        '
        Me.KartuStockToolStripMenuItem.Name = "KartuStockToolStripMenuItem"
        Me.KartuStockToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.KartuStockToolStripMenuItem.Text = "Kartu Stok"
        '
        'ListInventoryToolStripMenuItem
        '
        Me.ListInventoryToolStripMenuItem.Name = "ListInventoryToolStripMenuItem"
        Me.ListInventoryToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ListInventoryToolStripMenuItem.Text = "List Inventory"
        '
        'PemakaianBarangToolStripMenuItem
        '
        Me.PemakaianBarangToolStripMenuItem.Name = "PemakaianBarangToolStripMenuItem"
        Me.PemakaianBarangToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PemakaianBarangToolStripMenuItem.Text = "Pemakaian Barang"
        '
        'SalesToolStripMenuItem
        '
        Me.SalesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LaporanPenjualanToolStripMenuItem, Me.ListPettyCashOutletToolStripMenuItem, Me.ListProsesDataSalesToolStripMenuItem, Me.ListTransaksiHarianToolStripMenuItem})
        Me.SalesToolStripMenuItem.Name = "SalesToolStripMenuItem"
        Me.SalesToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SalesToolStripMenuItem.Text = "Sales"
        '
        'LaporanPenjualanToolStripMenuItem
        '
        Me.LaporanPenjualanToolStripMenuItem.Name = "LaporanPenjualanToolStripMenuItem"
        Me.LaporanPenjualanToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.LaporanPenjualanToolStripMenuItem.Text = "Laporan Penjualan"
        '
        'ListPettyCashOutletToolStripMenuItem
        '
        Me.ListPettyCashOutletToolStripMenuItem.Name = "ListPettyCashOutletToolStripMenuItem"
        Me.ListPettyCashOutletToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ListPettyCashOutletToolStripMenuItem.Text = "List Petty Cash Outlet"
        '
        'ListProsesDataSalesToolStripMenuItem
        '
        Me.ListProsesDataSalesToolStripMenuItem.Name = "ListProsesDataSalesToolStripMenuItem"
        Me.ListProsesDataSalesToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ListProsesDataSalesToolStripMenuItem.Text = "List Proses Data Sales"
        '
        'ListTransaksiHarianToolStripMenuItem
        '
        Me.ListTransaksiHarianToolStripMenuItem.Name = "ListTransaksiHarianToolStripMenuItem"
        Me.ListTransaksiHarianToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ListTransaksiHarianToolStripMenuItem.Text = "List Transaksi Harian"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'MTabControl1
        '
        Me.MTabControl1.ButtonBackColor = System.Drawing.Color.Aquamarine
        Me.MTabControl1.ButtonForeColor = System.Drawing.Color.Black
        Me.MTabControl1.ContextMenuStrip = Me.CMSTab
        Me.MTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MTabControl1.ItemSize = New System.Drawing.Size(130, 30)
        Me.MTabControl1.LineBackColor = System.Drawing.Color.MistyRose
        Me.MTabControl1.LineForeColor = System.Drawing.Color.Blue
        Me.MTabControl1.Location = New System.Drawing.Point(0, 27)
        Me.MTabControl1.Name = "MTabControl1"
        Me.MTabControl1.SelectedIndex = 0
        Me.MTabControl1.Size = New System.Drawing.Size(800, 34)
        Me.MTabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.MTabControl1.TabIndex = 5
        Me.MTabControl1.TabStyle = ClassLibrary1.MTabControl.Style.AngledEven
        Me.MTabControl1.Visible = False
        '
        'CMSTab
        '
        Me.CMSTab.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMSClose, Me.CMSCloseAll})
        Me.CMSTab.Name = "CMSTab"
        Me.CMSTab.Size = New System.Drawing.Size(161, 48)
        '
        'CMSClose
        '
        Me.CMSClose.Image = My.Resources.Resources.eraser
        Me.CMSClose.Name = "CMSClose"
        Me.CMSClose.Size = New System.Drawing.Size(160, 22)
        Me.CMSClose.Text = "Close Active Tab"
        '
        'CMSCloseAll
        '
        Me.CMSCloseAll.Image = My.Resources.Resources.editdelete
        Me.CMSCloseAll.Name = "CMSCloseAll"
        Me.CMSCloseAll.Size = New System.Drawing.Size(160, 22)
        Me.CMSCloseAll.Text = "Close All Tab"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.DimGray
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 24)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(800, 3)
        Me.Splitter1.TabIndex = 7
        Me.Splitter1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSLoginName, Me.ToolStripSeparator1, Me.TSDBName, Me.ToolStripSeparator2, Me.TSServer, Me.ToolStripSeparator3, Me.TSVersion})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 425)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(800, 25)
        Me.ToolStrip1.TabIndex = 122
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSLoginName
        '
        Me.TSLoginName.Name = "TSLoginName"
        Me.TSLoginName.Size = New System.Drawing.Size(69, 22)
        Me.TSLoginName.Text = "LoginName"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSDBName
        '
        Me.TSDBName.Name = "TSDBName"
        Me.TSDBName.Size = New System.Drawing.Size(54, 22)
        Me.TSDBName.Text = "DBName"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSServer
        '
        Me.TSServer.Name = "TSServer"
        Me.TSServer.Size = New System.Drawing.Size(54, 22)
        Me.TSServer.Text = "DBServer"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSVersion
        '
        Me.TSVersion.Name = "TSVersion"
        Me.TSVersion.Size = New System.Drawing.Size(45, 22)
        Me.TSVersion.Text = "Version"
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.HOS_BackGr
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MTabControl1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dalnovel Main Menu"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.CMSTab.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
