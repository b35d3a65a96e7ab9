-- Outlet and inventory reports (Laporan > Persediaan, Inventory, Sales): the report procedures over
-- the head office's stock tables (02_inventory.sql) and the outlet data that Receive Data loads
-- (09_sync.sql).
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

DELIMITER ;

INSERT IGNORE INTO Addition_DataKaryawan_Akses (intID_Karyawan, txtAplikasi, txtAkses) VALUES (888, 'frmPemakaianBarang', 'FULL');
