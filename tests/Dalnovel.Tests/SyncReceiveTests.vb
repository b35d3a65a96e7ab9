Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Receive Data as the main menu opens it, fed with tests/data/receive: one zip of the test's
''' outlet T5R for 12/14/2026 with a file of every kind (3 sales with payments, one of them voided,
''' the POS day and cashier shift, a deposit, a transfer in and out, a receipt TerimaROG, a
''' petty-cash purchase, a production and a waste of the items TRC01..TRC04). All of it is removed
''' again afterwards.
''' </summary>
Public Class SyncReceiveTests
    Implements IDisposable

    ''' <summary>
    ''' Counts reports the tables in this order, so the expected count string follows this list.
    ''' There are 23 tables, ending with Stok_Barang.
    ''' </summary>
    Private Shared ReadOnly Tables As String() = {"Transaction_Header", "Transaction_Detail", "SalesTran", "Transaction_Void",
        "Periods", "Cashier_History", "Cashier_Periods", "Cashier_Modal", "Cashier_PickUp", "Deposits", "TransferIn_Header",
        "TransferIn_Detail", "TransferOut_Header", "TransferOut_Detail", "TerimaROG_Header", "TerimaROG_Detail",
        "TransROGPetty_Header", "TransROGPetty_Detail", "Production_Header", "Production_Detail", "Waste_Header",
        "Waste_Detail", "Stok_Barang"}

    Public Sub New()
        LoadModulStart()
        ' Cleaning up first clears anything left by a run that stopped early, so the first receive
        ' is not reported as existing data.
        Dispose()
        Sql("insert into Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan) values ('T5R', 'UJI RCV', 'Outlet Uji')")
        ' Only TRC01 is put into the item master, at HPP 0.5 per GR.
        Sql("insert into Master_Barang (Kd_Barang, Nama_Barang, Kd_Department, Satuan1, Satuan3, Pembagi, HPP) values " &
            "('TRC01', 'Uji Tepung', 'TRC-1', 'KG', 'GR', 1000, 0.5)")
        ' The waste journal checked at the end debits this Acc_HPP and credits this Acc_Default.
        Sql("insert into MappingCOA_BrgMenu_Detail (Jenis, Kd_Dept, Kd_Detail, Acc_Default, Acc_HPP) values " &
            "('BARANG', 'TRC', 'TRC-1', '114.300.901', '611.300.901')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gStrLoginID = "888"
        For Each table In Tables
            Sql("delete from " & table & " where Kd_Outlet = 'T5R'")
        Next
        ' Journal codes of received data begin with the outlet code, for example
        ' 'T5RWST-T5R-261214-01'.
        Sql("delete from Jurnal_Detail where Kd_Jurnal like 'T5R%'")
        Sql("delete from Jurnal_Header where Kd_Jurnal like 'T5R%'")
        ' The record of the received zip is removed so that the next first receive counts as new.
        Sql("delete from Receive_File where Nama_File = 'T5R_261214.zip'")
        Sql("delete from MappingCOA_BrgMenu_Detail where Kd_Dept = 'TRC'")
        Sql("delete from Master_Barang where Kd_Barang = 'TRC01'")
        Sql("delete from Master_Outlet where Kd_Outlet = 'T5R'")
    End Sub

    ''' <summary>
    ''' Picks tests/data/receive with Cari Folder, then saves it to HO; returns the messages. The working
    ''' copy goes beside the tests (not beside the shared test runner), so runs of other checkouts don't meet it.
    ''' </summary>
    Private Shared Function Receive(ByVal f As frmReceiveData) As List(Of String)
        ' The private field pathinduk is set by reflection so that the working copy goes into a
        ' ReceiveData folder under the test output.
        GetType(frmReceiveData).GetField("pathinduk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReceiveData"))
        ' Four levels up from the test output directory lead to tests/data/receive.
        f.FolderBrowserDialog1.SelectedPath = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "data", "receive"))
        ' Every dialog that opens during the receive is answered OK.
        Return Drive(Sub()
                         f.btnFolder.PerformClick()
                         f.btnProses.PerformClick()
                     End Sub, Sub(d) d.DialogResult = DialogResult.OK)
    End Function

    ''' <summary>Each grid row as "file result".</summary>
    Private Shared Function Results(ByVal f As frmReceiveData) As String()
        ' The first three characters of the file name in cell 4 identify the file kind. Rows are
        ' sorted so the result doesn't depend on grid order.
        Return f.DGVGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(4).Value).Substring(0, 3) & " " & CStr(r.Cells(8).Value)).OrderBy(Function(s) s).ToArray()
    End Function

    Private Shared Function Counts() As String
        Return String.Join(" ", Tables.Select(Function(t) Sql("select count(*) from " & t & " where Kd_Outlet = 'T5R'").Rows(0)(0).ToString()))
    End Function

    Private Const Saved As String = "Data sudah siap untuk diupload." & vbCrLf & "Yakin akan memproses data ke HO...?"

    <Fact>
    Public Sub ReceiveLoadsEveryFileAndReportsTheSameZipAgainAsExisted()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmReceiveData = Nothing
            Drive(Sub()
                      menu.ReceiveDataToolStripMenuItem.PerformClick()
                      f = menu.MdiChildren.OfType(Of frmReceiveData).Single()
                  End Sub)
            Assert.Equal({Saved, "Data selesai diproses"}, Receive(f))
            ' ToDictionary throws on a repeated key, so a count of 21 also shows that each file
            ' kind has exactly one row. Cell 6 holds the row count of that file.
            Dim lines = f.DGVGrid.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells(4).Value).Substring(0, 3), Function(r) CInt(r.Cells(6).Value))
            Assert.Equal(21, lines.Count)
            Assert.All(f.DGVGrid.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("Success = " & r.Cells(6).Value & " , Failed = 0 , Existed = 0", r.Cells(8).Value))
            Dim first = Counts()
            ' The first three tables hold 3, 3 and 5 rows, the next 19 hold one each, and
            ' Stok_Barang is still 0 because receiving alone does not move stock.
            Assert.Equal("3 3 5 " & String.Join(" ", Enumerable.Repeat("1", 19)) & " 0", first)
            Assert.Equal(60000D, CDec(Sql("select Trans_Payment from Transaction_Header where Trans_Code = 'T5R0000000001'").Rows(0)(0)))

            ' Receiving the same zip again reports each line as Existed and leaves every count
            ' unchanged.
            Assert.Equal({Saved, "Data selesai diproses"}, Receive(f))
            Assert.All(f.DGVGrid.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("Success = 0 , Failed = 0 , Existed = " & r.Cells(6).Value, r.Cells(8).Value))
            Assert.Equal(first, Counts())
            Assert.Equal(42, CInt(Sql("select Jumlah from Receive_File where Nama_File = 'T5R_261214.zip'").Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub ValidationWithoutAFolderAndJournalWithoutTheDatabaseFailInTheLog()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmReceiveData = Nothing
            Drive(Sub()
                      menu.ReceiveDataToolStripMenuItem.PerformClick()
                      f = menu.MdiChildren.OfType(Of frmReceiveData).Single()
                  End Sub)
            ' Pointing pathinduk at a folder that does not exist makes the file check fail, and
            ' Proses stays disabled.
            GetType(frmReceiveData).GetField("pathinduk", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ReceiveDataBelumAda"))
            f.btnValidasi.PerformClick()
            Assert.Contains(" -----> Check File: FAILED", f.LB.Items.Cast(Of String))
            Assert.False(f.btnProses.Enabled)

            Dim conString As String = gObjDbConString
            ' Appending ",1" to the server name makes SqlClient connect on TCP port 1, so the
            ' journal recalculation cannot reach the database. The form still shows both messages,
            ' logs FAILED and restores the cursor. The Finally block restores the connection
            ' string for the tests that follow.
            gObjDbConString = conString.Replace(gStrDBServerName & ";", gStrDBServerName & ",1;")
            Try
                Assert.Equal({"Yakin akan Re-Calculate Jurnal pada tanggal " & f.dtJurnal.Value.ToString("dd MMM yyyy") & "..?", "Re-Calculate Jurnal selesai diproses"},
                             Drive(Sub() f.btnJurnal.PerformClick()))
            Finally
                gObjDbConString = conString
            End Try
            Assert.Contains(f.LB.Items.Cast(Of String), Function(l) l.StartsWith(" -----> Re-Calculate Jurnal: FAILED"))
            Assert.Equal(Cursors.Default, f.Cursor)
        End Using
    End Sub

    <Fact>
    Public Sub JournalRefreshOfTheDayMovesStockJournalsWasteAndClearsOutstanding()
        Using menu As New frmMainMenu
            menu.Show()
            Dim f As frmReceiveData = Nothing
            Drive(Sub()
                      menu.ReceiveDataToolStripMenuItem.PerformClick()
                      f = menu.MdiChildren.OfType(Of frmReceiveData).Single()
                  End Sub)
            ' Counted on top of what the database held already.
            Dim b = Sql("exec spINS_Detail_Total").Rows(0).ItemArray.Select(Function(v) CInt(v)).ToArray()
            Dim outstanding = Function(sales As Integer, rog As Integer, petty As Integer) "Data Outstanding saat ini :" & vbCrLf & " " & vbCrLf &
                                  "Sales = " & sales & vbCrLf & "TerimaROG = " & rog & vbCrLf & "PettyCash = " & petty
            Receive(f)
            ' The journal date is set to the zip's day, 12/14/2026.
            f.dtJurnal.Value = New Date(2026, 12, 14, 23, 30, 0)
            ' The first Stok click reports the outstanding data including this zip, and the
            ' journal then runs twice. The last Stok click must be back at the earlier counts, or
            ' report no new data when those counts were all zero.
            Dim msgs = Drive(Sub()
                                 f.btnStok.PerformClick()
                                 f.btnJurnal.PerformClick()
                                 f.btnJurnal.PerformClick()
                                 f.btnStok.PerformClick()
                             End Sub)
            Assert.Equal({outstanding(b(0) + 3, b(1) + 1, b(2) + 1),
                          "Yakin akan Re-Calculate Jurnal pada tanggal 14 Dec 2026..?", "Re-Calculate Jurnal selesai diproses",
                          "Yakin akan Re-Calculate Jurnal pada tanggal 14 Dec 2026..?", "Re-Calculate Jurnal selesai diproses",
                          If(b.Sum() = 0, "Tidak ada data baru...", outstanding(b(0), b(1), b(2)))}, msgs)
            Assert.Contains(" -----> Re-Calculate Jurnal: SUCCESS", f.LB.Items.Cast(Of String))
            ' TRC01 nets to zero, and the other items keep what the production and transfers left.
            Assert.Equal({"TRC01 0.0000", "TRC02 4000.0000", "TRC03 3.0000", "TRC04 1500.0000"},
                         Sql("select Kd_Barang, sum(Qty_3) from Stok_Barang where Kd_Outlet = 'T5R' group by Kd_Barang order by Kd_Barang").
                         Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CDec(r(1)).ToString("0.0000")))
            ' The waste of TRC01 is journalled at 500, from HPP 0.5 per GR.
            Assert.Equal({"D 611.300.901 500.00", "K 114.300.901 500.00"},
                         Sql("select Tipe_Jurnal, Kd_Acc, Nilai_Jurnal from Jurnal_Detail where Kd_Jurnal = 'T5RWST-T5R-261214-01' order by No_Urut").
                         Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1) & " " & CDec(r(2)).ToString("0.00")))
        End Using
    End Sub
End Class
