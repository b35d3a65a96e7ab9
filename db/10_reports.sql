-- Outlet and inventory reports (Laporan > Persediaan, Inventory, Sales): the report procedures over
-- the head office's stock tables (02_inventory.sql) and the outlet data that Receive Data loads
-- (05_sync.sql).
DELIMITER //

-- Persediaan: per item of a code range, the outlet's stock over a period (Persediaan, written by the
-- transfers to the outlet) and its value at the item's HPP. @Report is always 'Summary' (the form
-- hides the choice).
CREATE OR REPLACE PROCEDURE spRptPersediaan(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME,
  IN BrgFrom VARCHAR(11), IN BrgTo VARCHAR(11), IN Report VARCHAR(20))
BEGIN
  SELECT o.Kd_Outlet, o.Nama_Outlet, b.Kd_Barang, b.Nama_Barang, b.Satuan3,
         CAST(SUM(IF(p.Tanggal < DATE(DateFrom), p.Qty_3, 0)) AS DECIMAL(18,4)) AS Saldo_Awal,
         CAST(SUM(IF(p.Tanggal >= DATE(DateFrom), p.Qty_3, 0)) AS DECIMAL(18,4)) AS Masuk,
         CAST(SUM(p.Qty_3) AS DECIMAL(18,4)) AS Saldo_Akhir,
         b.HPP,
         CAST(SUM(p.Qty_3) * b.HPP AS DECIMAL(18,2)) AS Nilai
  FROM Persediaan p
  JOIN Master_Barang b ON b.Kd_Barang = p.Kd_Barang
  JOIN Master_Outlet o ON o.Kd_Outlet = p.Kd_Outlet
  WHERE p.Kd_Outlet = Outlet AND p.Tanggal < DATE(DateTo) + INTERVAL 1 DAY
    AND p.Kd_Barang >= COALESCE(BrgFrom, '') AND p.Kd_Barang <= COALESCE(BrgTo, 'ZZZZZ')
  GROUP BY o.Kd_Outlet, o.Nama_Outlet, b.Kd_Barang, b.Nama_Barang, b.Satuan3, b.HPP
  ORDER BY b.Kd_Barang;
END //

-- Pemakaian Barang (rptBrgTerpakai): per item of a code range, what the outlet used over a period
-- (unit 3): the recipes of the menus sold (SalesTran x Master_Recipe_Detail; void receipts left
-- out), the ingredients of its productions and its waste.
CREATE OR REPLACE PROCEDURE spRptBrgTerpakai(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME,
  IN BrgFrom VARCHAR(11), IN BrgTo VARCHAR(11))
BEGIN
  SELECT o.Kd_Outlet, o.Nama_Outlet, b.Kd_Barang, b.Nama_Barang, b.Satuan3,
         CAST(SUM(IF(x.Jenis = 'PENJUALAN', x.Qty, 0)) AS DECIMAL(18,4)) AS Penjualan,
         CAST(SUM(IF(x.Jenis = 'PRODUKSI', x.Qty, 0)) AS DECIMAL(18,4)) AS Produksi,
         CAST(SUM(IF(x.Jenis = 'WASTE', x.Qty, 0)) AS DECIMAL(18,4)) AS Waste,
         CAST(SUM(x.Qty) AS DECIMAL(18,4)) AS Total
  FROM (SELECT 'PENJUALAN' AS Jenis, r.Kd_Barang, s.Item_Qty * r.Qty AS Qty
        FROM Transaction_Header h
        JOIN SalesTran s ON s.Kd_Outlet = h.Kd_Outlet AND s.Trans_Code = h.Trans_Code AND s.Trans_TerminalID = h.Trans_TerminalID
        JOIN Master_Recipe_Detail r ON r.Kd_Menu = s.Kd_Menu
        WHERE h.Kd_Outlet = Outlet AND h.Trans_DT >= DATE(DateFrom) AND h.Trans_DT < DATE(DateTo) + INTERVAL 1 DAY
          AND h.ActiveYN = 'Y' AND NOT EXISTS (SELECT 1 FROM Transaction_Void v
            WHERE v.Kd_Outlet = h.Kd_Outlet AND v.Trans_Code = h.Trans_Code AND v.Void_TerminalID = h.Trans_TerminalID)
        UNION ALL
        SELECT 'PRODUKSI', d.Kd_Barang, d.Qty
        FROM Production_Header h JOIN Production_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.Produksi_Num = h.Produksi_Num
        WHERE h.Kd_Outlet = Outlet AND h.Produksi_Date >= DATE(DateFrom) AND h.Produksi_Date < DATE(DateTo) + INTERVAL 1 DAY
        UNION ALL
        SELECT 'WASTE', d.Kd_Barang, d.Qty3
        FROM Waste_Header h JOIN Waste_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.Waste_Num = h.Waste_Num
        WHERE h.Kd_Outlet = Outlet AND h.Waste_Date >= DATE(DateFrom) AND h.Waste_Date < DATE(DateTo) + INTERVAL 1 DAY) x
  JOIN Master_Barang b ON b.Kd_Barang = x.Kd_Barang
  JOIN Master_Outlet o ON o.Kd_Outlet = Outlet
  WHERE x.Kd_Barang >= COALESCE(BrgFrom, '') AND x.Kd_Barang <= COALESCE(BrgTo, 'ZZZZZ')
  GROUP BY o.Kd_Outlet, o.Nama_Outlet, b.Kd_Barang, b.Nama_Barang, b.Satuan3
  ORDER BY b.Kd_Barang;
END //

-- Data Outlet: the item lines of the documents one outlet sent in a period, of the kind @Report
-- names: 'Penerimaan' (TerimaROG), 'TransferOut' (the outlet's own, Jenis NULL), 'TransferIn',
-- 'Produksi' (the item made, then its ingredients) or 'Waste'.
CREATE OR REPLACE PROCEDURE spRptDataOutlet(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME,
  IN Report VARCHAR(20))
BEGIN
  DECLARE vFrom DATETIME DEFAULT DATE(DateFrom);
  DECLARE vTo DATETIME DEFAULT DATE(DateTo) + INTERVAL 1 DAY;
  IF Report = 'Penerimaan' THEN
    SELECT h.Kd_Outlet, o.Nama_Outlet, h.TerimaROG_Num AS Nomor, h.TerimaROG_Date AS Tanggal, h.PO_Num, h.Keterangan,
           d.No_Urut, d.Kd_Barang, d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3
    FROM TerimaROG_Header h JOIN TerimaROG_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TerimaROG_Num = h.TerimaROG_Num
    JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
    WHERE h.Kd_Outlet = Outlet AND h.TerimaROG_Date >= vFrom AND h.TerimaROG_Date < vTo
    ORDER BY h.TerimaROG_Date, h.TerimaROG_Num, d.No_Urut;
  ELSEIF Report = 'TransferOut' THEN
    SELECT h.Kd_Outlet, o.Nama_Outlet, h.TransferOut_Num AS Nomor, h.TransferOut_Date AS Tanggal, h.Lokasi_Tujuan, h.No_SR,
           h.Keterangan, d.No_Urut, d.Kd_Barang, d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3
    FROM TransferOut_Header h JOIN TransferOut_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TransferOut_Num = h.TransferOut_Num
    JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
    WHERE h.Kd_Outlet = Outlet AND h.Jenis IS NULL AND h.TransferOut_Date >= vFrom AND h.TransferOut_Date < vTo
    ORDER BY h.TransferOut_Date, h.TransferOut_Num, d.No_Urut;
  ELSEIF Report = 'TransferIn' THEN
    SELECT h.Kd_Outlet, o.Nama_Outlet, h.TransferIn_Num AS Nomor, h.TransferIn_Date AS Tanggal, h.Lokasi_Asal, h.No_SJ,
           h.Keterangan, d.No_Urut, d.Kd_Barang, d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3
    FROM TransferIn_Header h JOIN TransferIn_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TransferIn_Num = h.TransferIn_Num
    JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
    WHERE h.Kd_Outlet = Outlet AND h.TransferIn_Date >= vFrom AND h.TransferIn_Date < vTo
    ORDER BY h.TransferIn_Date, h.TransferIn_Num, d.No_Urut;
  ELSEIF Report = 'Produksi' THEN
    SELECT h.Kd_Outlet, o.Nama_Outlet, h.Produksi_Num AS Nomor, h.Produksi_Date AS Tanggal, h.Keterangan, x.Jenis,
           x.No_Urut, x.Kd_Barang, x.Nama_Barang, x.Qty, x.Satuan
    FROM Production_Header h
    JOIN (SELECT Kd_Outlet, Produksi_Num, 'HASIL' AS Jenis, 0 AS No_Urut, Kd_Barang, Nama_Barang, Qty, Satuan FROM Production_Header
          UNION ALL
          SELECT Kd_Outlet, Produksi_Num, 'BAHAN', No_Urut, Kd_Barang, Nama_Barang, Qty, Satuan FROM Production_Detail) x
      ON x.Kd_Outlet = h.Kd_Outlet AND x.Produksi_Num = h.Produksi_Num
    JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
    WHERE h.Kd_Outlet = Outlet AND h.Produksi_Date >= vFrom AND h.Produksi_Date < vTo
    ORDER BY h.Produksi_Date, h.Produksi_Num, x.No_Urut;
  ELSEIF Report = 'Waste' THEN
    SELECT h.Kd_Outlet, o.Nama_Outlet, h.Waste_Num AS Nomor, h.Waste_Date AS Tanggal, h.Keterangan,
           d.No_Urut, d.Kd_Barang, d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3
    FROM Waste_Header h JOIN Waste_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.Waste_Num = h.Waste_Num
    JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
    WHERE h.Kd_Outlet = Outlet AND h.Waste_Date >= vFrom AND h.Waste_Date < vTo
    ORDER BY h.Waste_Date, h.Waste_Num, d.No_Urut;
  END IF;
END //

-- The receipts of the sales reports: of one outlet, or of all for @KdOut 'ALL'; a void receipt
-- (ActiveYN 'N' or in Transaction_Void) counts only in the void list.
CREATE OR REPLACE VIEW vwRptSales AS
SELECT h.*, o.Nama_Outlet,
       IF(h.ActiveYN = 'Y' AND v.Trans_Code IS NULL, 'Y', 'N') AS Valid
FROM Transaction_Header h
JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
LEFT JOIN Transaction_Void v ON v.Kd_Outlet = h.Kd_Outlet AND v.Trans_Code = h.Trans_Code AND v.Void_TerminalID = h.Trans_TerminalID //

-- Laporan Penjualan, Summary: per outlet the receipts, sales before discount, discount, tax and total.
CREATE OR REPLACE PROCEDURE spRptPenjualan(IN KdOut VARCHAR(3), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT s.Kd_Outlet, s.Nama_Outlet, COUNT(*) AS Jml_Trans, SUM(s.Trans_SubTotal) AS SubTotal,
         SUM(s.Trans_Nilai_Disc) AS Diskon, SUM(s.Trans_TAX) AS Tax, SUM(s.Trans_Total) AS Total
  FROM vwRptSales s
  WHERE (KdOut = 'ALL' OR s.Kd_Outlet = KdOut) AND s.Valid = 'Y'
    AND s.Trans_DT >= DATE(DateFrom) AND s.Trans_DT < DATE(DateTo) + INTERVAL 1 DAY
  GROUP BY s.Kd_Outlet, s.Nama_Outlet ORDER BY s.Kd_Outlet;
END //

-- subreport "Payment": per payment type the receipts and their total.
CREATE OR REPLACE PROCEDURE spRptPenjualan_Pay(IN KdOut VARCHAR(3), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT s.Payment_Code, COALESCE(p.Payment_Name, '') AS Payment_Name, COUNT(*) AS Jml_Trans, SUM(s.Trans_Total) AS Total
  FROM vwRptSales s
  LEFT JOIN Payment_Type p ON p.Payment_Code = s.Payment_Code
  WHERE (KdOut = 'ALL' OR s.Kd_Outlet = KdOut) AND s.Valid = 'Y'
    AND s.Trans_DT >= DATE(DateFrom) AND s.Trans_DT < DATE(DateTo) + INTERVAL 1 DAY
  GROUP BY s.Payment_Code, p.Payment_Name ORDER BY s.Payment_Code;
END //

-- subreport "Diskon": per discount rate the receipts discounted and the discount given.
CREATE OR REPLACE PROCEDURE spRptPenjualan_Disc(IN KdOut VARCHAR(3), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT s.Trans_Disc AS Diskon, COUNT(*) AS Jml_Trans, SUM(s.Trans_Nilai_Disc) AS Nilai_Disc
  FROM vwRptSales s
  WHERE (KdOut = 'ALL' OR s.Kd_Outlet = KdOut) AND s.Valid = 'Y' AND s.Trans_Nilai_Disc <> 0
    AND s.Trans_DT >= DATE(DateFrom) AND s.Trans_DT < DATE(DateTo) + INTERVAL 1 DAY
  GROUP BY s.Trans_Disc ORDER BY s.Trans_Disc;
END //

-- subreport "Transaksi Void": the void receipts.
CREATE OR REPLACE PROCEDURE spRptPenjualan_Void(IN KdOut VARCHAR(3), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT s.Kd_Outlet, s.Trans_Code, s.Trans_TerminalID, s.Trans_DT, v.Void_DT, s.Trans_Total
  FROM vwRptSales s
  LEFT JOIN Transaction_Void v ON v.Kd_Outlet = s.Kd_Outlet AND v.Trans_Code = s.Trans_Code AND v.Void_TerminalID = s.Trans_TerminalID
  WHERE (KdOut = 'ALL' OR s.Kd_Outlet = KdOut) AND s.Valid = 'N'
    AND s.Trans_DT >= DATE(DateFrom) AND s.Trans_DT < DATE(DateTo) + INTERVAL 1 DAY
  ORDER BY s.Trans_DT;
END //

-- Laporan Penjualan, Menu/PLU: per menu sold the quantity and its value after line discounts.
CREATE OR REPLACE PROCEDURE spRptMenuPLU(IN KdOut VARCHAR(3), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT d.Kd_Menu, COALESCE(m.Nama_Menu, '') AS Nama_Menu, SUM(d.Item_Qty) AS Qty,
         SUM(d.Price * d.Item_Qty) AS Nilai, SUM(d.Nilai_Disc) AS Diskon, SUM(d.Price * d.Item_Qty - d.Nilai_Disc) AS Total
  FROM vwRptSales s
  JOIN Transaction_Detail d ON d.Kd_Outlet = s.Kd_Outlet AND d.Trans_Code = s.Trans_Code AND d.Trans_TerminalID = s.Trans_TerminalID
  LEFT JOIN Master_Menu m ON m.Kd_Menu = d.Kd_Menu
  WHERE (KdOut = 'ALL' OR s.Kd_Outlet = KdOut) AND s.Valid = 'Y'
    AND s.Trans_DT >= DATE(DateFrom) AND s.Trans_DT < DATE(DateTo) + INTERVAL 1 DAY
  GROUP BY d.Kd_Menu, m.Nama_Menu ORDER BY d.Kd_Menu;
END //

-- Laporan Penjualan, Monthly: the Summary figures per day.
CREATE OR REPLACE PROCEDURE spRptMonthlyReport(IN KdOut VARCHAR(3), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT DATE(s.Trans_DT) AS Tanggal, COUNT(*) AS Jml_Trans, SUM(s.Trans_SubTotal) AS SubTotal,
         SUM(s.Trans_Nilai_Disc) AS Diskon, SUM(s.Trans_TAX) AS Tax, SUM(s.Trans_Total) AS Total
  FROM vwRptSales s
  WHERE (KdOut = 'ALL' OR s.Kd_Outlet = KdOut) AND s.Valid = 'Y'
    AND s.Trans_DT >= DATE(DateFrom) AND s.Trans_DT < DATE(DateTo) + INTERVAL 1 DAY
  GROUP BY DATE(s.Trans_DT) ORDER BY Tanggal;
END //

-- List Petty Cash Outlet: the item lines bought with petty cash; an empty @Outlet means every outlet.
CREATE OR REPLACE PROCEDURE spRptPettyCashOutlet(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME,
  IN BrgFrom VARCHAR(11), IN BrgTo VARCHAR(11))
BEGIN
  SELECT h.Kd_Outlet, o.Nama_Outlet, h.TransROG_Num, h.No_Invoice, h.TransROG_Date, h.Keterangan,
         d.Kd_Barang, d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3, d.Harga, d.Total
  FROM TransROGPetty_Header h
  JOIN TransROGPetty_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TransROG_Num = h.TransROG_Num
  JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
  WHERE (COALESCE(Outlet, '') = '' OR h.Kd_Outlet = Outlet)
    AND h.TransROG_Date >= DATE(DateFrom) AND h.TransROG_Date < DATE(DateTo) + INTERVAL 1 DAY
    AND d.Kd_Barang >= COALESCE(BrgFrom, '') AND d.Kd_Barang <= COALESCE(BrgTo, 'ZZZZZ')
  ORDER BY h.Kd_Outlet, h.TransROG_Date, h.TransROG_Num, d.No_Urut;
END //

-- List Proses Data Sales: each day of the month of @Tanggal, the outlet's receipts received, their
-- total, and how many the journal refresh has not taken yet.
CREATE OR REPLACE PROCEDURE spProsesDataSales(IN Outlet VARCHAR(10), IN Tanggal DATETIME)
BEGIN
  WITH RECURSIVE d (Tgl) AS (
    SELECT CAST(DATE_FORMAT(Tanggal, '%Y-%m-01') AS DATE)
    UNION ALL SELECT d.Tgl + INTERVAL 1 DAY FROM d WHERE d.Tgl < LAST_DAY(Tanggal))
  SELECT d.Tgl AS Tanggal, COUNT(s.Trans_Code) AS Jml_Trans, COALESCE(SUM(IF(s.Valid = 'Y', s.Trans_Total, 0)), 0) AS Total,
         COALESCE(SUM(s.Proses_YN = 'N'), 0) AS Belum_Proses,
         IF(COUNT(s.Trans_Code) = 0, 'TIDAK ADA DATA', IF(SUM(s.Proses_YN = 'N') > 0, 'BELUM PROSES', 'SUDAH PROSES')) AS Status
  FROM d
  LEFT JOIN vwRptSales s ON s.Kd_Outlet = Outlet AND s.Trans_DT >= d.Tgl AND s.Trans_DT < d.Tgl + INTERVAL 1 DAY
  GROUP BY d.Tgl ORDER BY d.Tgl;
END //

-- List Transaksi Harian: the outlet's receipts ('SALES') or deposits ('DEPOSIT') of a period;
-- both start with Nomor and POS and have Pembayaran (the list's search filters on the three).
CREATE OR REPLACE PROCEDURE spTransaksiHarian(IN Outlet VARCHAR(10), IN Tanggal1 DATETIME, IN Tanggal2 DATETIME,
  IN Jenis VARCHAR(10))
BEGIN
  IF Jenis = 'DEPOSIT' THEN
    SELECT d.Kd_Deposit AS Nomor, d.Deposit_TerminalID AS POS, d.Deposit_DT AS Tanggal, d.Nama_Deposit AS Nama,
           d.Nominal_Deposit AS Nominal, d.Ket_Deposit AS Keterangan, 'DEPOSIT' AS Pembayaran,
           IF(d.ActiveYN = 'Y', 'AKTIF', 'BATAL') AS Status
    FROM Deposits d
    WHERE d.Kd_Outlet = Outlet AND d.Deposit_DT >= DATE(Tanggal1) AND d.Deposit_DT < DATE(Tanggal2) + INTERVAL 1 DAY
    ORDER BY d.Kd_Deposit;
  ELSE
    SELECT s.Trans_Code AS Nomor, s.Trans_TerminalID AS POS, s.Trans_DT AS Tanggal, s.Trans_SubTotal AS SubTotal,
           s.Trans_Nilai_Disc AS Diskon, s.Trans_TAX AS Tax, s.Trans_Total AS Total, s.Trans_Payment AS Bayar,
           COALESCE(p.Payment_Name, '') AS Pembayaran, IF(s.Valid = 'Y', 'OK', 'VOID') AS Status
    FROM vwRptSales s
    LEFT JOIN Payment_Type p ON p.Payment_Code = s.Payment_Code
    WHERE s.Kd_Outlet = Outlet AND s.Trans_DT >= DATE(Tanggal1) AND s.Trans_DT < DATE(Tanggal2) + INTERVAL 1 DAY
    ORDER BY s.Trans_Code;
  END IF;
END //

-- The lines of one receipt; a package line lists its menus.
CREATE OR REPLACE PROCEDURE spTransaksiHarianDetail(IN Nomor VARCHAR(16), IN Terminal VARCHAR(3), IN Outlet VARCHAR(10))
BEGIN
  SELECT d.No_Urut, d.Kd_Menu, COALESCE(m.Nama_Menu, '') AS Nama_Menu, d.Item_Qty AS Qty, d.Price, d.Disc,
         d.Nilai_Disc, d.Price * d.Item_Qty - d.Nilai_Disc AS Total,
         TRIM(REGEXP_REPLACE(CONCAT_WS(' ',
           d.Menu_List1, d.Menu_List2, d.Menu_List3, d.Menu_List4, d.Menu_List5, d.Menu_List6, d.Menu_List7, d.Menu_List8, d.Menu_List9, d.Menu_List10,
           d.Menu_List11, d.Menu_List12, d.Menu_List13, d.Menu_List14, d.Menu_List15, d.Menu_List16, d.Menu_List17, d.Menu_List18, d.Menu_List19, d.Menu_List20,
           d.Menu_List21, d.Menu_List22, d.Menu_List23, d.Menu_List24, d.Menu_List25, d.Menu_List26, d.Menu_List27, d.Menu_List28, d.Menu_List29, d.Menu_List30), ' +', ' ')) AS Paket
  FROM Transaction_Detail d
  LEFT JOIN Master_Menu m ON m.Kd_Menu = d.Kd_Menu
  WHERE d.Kd_Outlet = Outlet AND d.Trans_Code = Nomor AND d.Trans_TerminalID = Terminal
  ORDER BY d.No_Urut;
END //

DELIMITER ;

INSERT IGNORE INTO Addition_DataKaryawan_Akses (intID_Karyawan, txtAplikasi, txtAkses) VALUES (888, 'frmPemakaianBarang', 'FULL');
