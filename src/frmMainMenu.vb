Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents MappingCOABrgMenuToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Each menu item is declared WithEvents, so any method with a Handles clause naming the field
    ''' is attached to whichever item the field holds. Assigning a different item to the field moves
    ''' those handlers to it, and setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents NeracaOutletToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RugiLabaOutletToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KomparasiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdjustmentStockToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InventoryToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ListInventoryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DataOutletToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KartuStockToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PemakaianBarangToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LaporanPenjualanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListPettyCashOutletToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListProsesDataSalesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListTransaksiHarianToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TransferPerlengkapanToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Timer1 is declared WithEvents like the menu items, so its handlers follow the field in the
    ''' same way. Replacing the timer object leaves the old one with no handlers attached.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ListJurnalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PembelianToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DaftarPenerimaanPOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PersediaanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SyncDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReceiveDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MasterProduksiToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The labels alternate with separators in the order login, database, server, version. Adding a
    ''' label means adding its separator too, or neighbouring values run together.
    ''' </summary>
    Friend WithEvents ToolStrip1 As ToolStrip
    ''' <summary>
    ''' Being Friend, these labels can be read or changed by any code in the same assembly, not only
    ''' by this form. Renaming one means updating every such reference.
    ''' </summary>
    Friend WithEvents TSLoginName As ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSDBName As ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSServer As ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSVersion As ToolStripLabel
    ''' <summary>
    ''' The order in which these fields are declared does not decide where an item appears. That
    ''' comes from the order in which each item is added to its parent's item collection.
    ''' </summary>
    Friend WithEvents POBelumSelesaiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CategoryItemToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HeaderMenuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ItemMenuToolStripMenuItem As ToolStripMenuItem

End Class
