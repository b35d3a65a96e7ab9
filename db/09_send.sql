-- Send Data (frmSendData): what head office sends to the outlets, and the log of what was sent.
-- Re-runnable: loaded on every start. The column order of each spGET_* result is the layout of
-- its .udo file (one line per row, fields joined by '%').

-- spInsertProsesData: one row per export; Tipe 'ADJUST' (with the outlet) or 'UPDATE'.
CREATE TABLE IF NOT EXISTS Proses_Data (
  ID        INT         NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Tipe      VARCHAR(10) NOT NULL,
  Kd_Outlet VARCHAR(3)  NULL,
  LoginID   VARCHAR(50) NULL,
  Proses_DT DATETIME    NOT NULL
);

DELIMITER //

-- Whether a master row goes into an export: every row for 'ALL'; for 'UPDATE' the rows changed
-- since the last DATA UPDATE export.
CREATE OR REPLACE FUNCTION fnKirimData(Tipe VARCHAR(10), Waktu DATETIME) RETURNS INT
  RETURN Tipe <> 'UPDATE' OR Waktu > COALESCE((SELECT MAX(p.Proses_DT) FROM Proses_Data p WHERE p.Tipe = 'UPDATE'), '1900-01-01') //

-- EXEC spInsertProsesData 'ADJUST', login, outlet | 'UPDATE', login: logs the export; 'ADJUST'
-- marks the outlet's adjustments as sent, 'UPDATE' starts the next DATA UPDATE from now.
CREATE OR REPLACE PROCEDURE spInsertProsesData(IN Tipe VARCHAR(10), IN LoginID VARCHAR(50), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Proses_Data (Tipe, Kd_Outlet, LoginID, Proses_DT) VALUES (Tipe, Kd_Outlet, LoginID, NOW());
  IF Tipe = 'ADJUST' THEN
    UPDATE Adjustment_Stok a SET a.Kirim = 'Y', a.Tgl_Kirim = NOW() WHERE a.Kd_Outlet = Kd_Outlet AND a.Kirim = 'N';
  END IF;
END //

-- exec spGET_StokSync @IDAsal: the outlet's stock per item as head office counts it; column 3
-- the stock in unit 3.
CREATE OR REPLACE PROCEDURE spGET_StokSync(IN IDAsal VARCHAR(3))
BEGIN
  SELECT s.Kd_Outlet, s.Kd_Barang, b.Nama_Barang, CAST(SUM(s.Qty_3) AS DECIMAL(18,4)) AS Qty3, b.Satuan3,
         CAST(SUM(s.Qty_3) / NULLIF(b.Pembagi, 0) AS DECIMAL(18,4)) AS Qty1, b.Satuan1
  FROM Stok_Barang s JOIN Master_Barang b ON b.Kd_Barang = s.Kd_Barang
  WHERE s.Kd_Outlet = IDAsal
  GROUP BY s.Kd_Outlet, s.Kd_Barang, b.Nama_Barang, b.Satuan3, b.Pembagi, b.Satuan1
  ORDER BY s.Kd_Barang;
END //

-- The master files, 'ALL' or 'UPDATE'.
CREATE OR REPLACE PROCEDURE spGET_Master_Outlet(IN Tipe VARCHAR(10))
BEGIN
  SELECT o.Kd_Outlet, o.Nama_Outlet, o.Keterangan, o.Alamat, o.Kategori, o.ActiveYN
  FROM Master_Outlet o WHERE fnKirimData(Tipe, o.UpdateTime) ORDER BY o.Kd_Outlet;
END //

CREATE OR REPLACE PROCEDURE spGET_Master_Menu(IN Tipe VARCHAR(10))
BEGIN
  SELECT m.Kd_Menu, m.Nama_Menu, m.Dept_Code, m.Category_Item_Code, m.Category_Diskon_Code, m.PriceReg, m.PricePrem,
         m.Menu_Item, m.ActiveYN
  FROM Master_Menu m WHERE fnKirimData(Tipe, m.UpdateTime) ORDER BY m.Kd_Menu;
END //

CREATE OR REPLACE PROCEDURE spGET_Payment_Type(IN Tipe VARCHAR(10))
BEGIN
  SELECT p.Payment_Code, p.Payment_Name, p.ActiveYN
  FROM Payment_Type p WHERE fnKirimData(Tipe, p.UpdateTime) ORDER BY p.Payment_Code;
END //

CREATE OR REPLACE PROCEDURE spGET_Category_Item(IN Tipe VARCHAR(10))
BEGIN
  SELECT c.Category_Item_Code, c.Category_Item_Name, c.ActiveYN
  FROM Category_Item c WHERE fnKirimData(Tipe, c.UpdateTime) ORDER BY c.Category_Item_Code;
END //

CREATE OR REPLACE PROCEDURE spGET_Master_Supplier(IN Tipe VARCHAR(10))
BEGIN
  SELECT s.Supplier_ID, s.Supplier_Name, s.Alamat, s.PhoneFax, s.Contact_Person, s.TermPayment, s.TermJml, s.ActiveYN
  FROM Master_Supplier s WHERE fnKirimData(Tipe, s.UpdateTime) ORDER BY s.Supplier_ID;
END //

CREATE OR REPLACE PROCEDURE spGET_Master_Barang(IN Tipe VARCHAR(10))
BEGIN
  SELECT b.Kd_Barang, b.Nama_Barang, b.Kd_Department, b.Satuan1, b.Satuan3, b.Pembagi, b.ActiveYN
  FROM Master_Barang b WHERE fnKirimData(Tipe, b.UpdateTime) ORDER BY b.Kd_Barang;
END //

-- The menus that have a recipe (changed ones for 'UPDATE'), and their recipe lines.
CREATE OR REPLACE PROCEDURE spGET_Master_Recipe(IN Tipe VARCHAR(10))
BEGIN
  SELECT r.Kd_Menu, COALESCE(m.Nama_Menu, '') AS Nama_Menu
  FROM Master_Recipe_Detail r LEFT JOIN Master_Menu m ON m.Kd_Menu = r.Kd_Menu
  WHERE fnKirimData(Tipe, r.UpdateTime) GROUP BY r.Kd_Menu, m.Nama_Menu ORDER BY r.Kd_Menu;
END //

CREATE OR REPLACE PROCEDURE spGET_Master_Recipe_Detail(IN Tipe VARCHAR(10))
BEGIN
  SELECT r.Kd_Menu, r.Kd_Barang, r.Nama_Barang, r.Qty, r.Satuan, r.Category
  FROM Master_Recipe_Detail r WHERE fnKirimData(Tipe, r.UpdateTime) ORDER BY r.Kd_Menu, r.Kd_Barang;
END //

-- The production recipes, and all lines (BAHAN used, HASIL made) of those sent.
CREATE OR REPLACE PROCEDURE spGET_Master_Produksi(IN Tipe VARCHAR(10))
BEGIN
  SELECT p.ProduksiID, p.Nama_Produksi, CAST(p.bitAktif AS UNSIGNED) AS bitAktif, CAST(p.bitCK AS UNSIGNED) AS bitCK, p.Keterangan
  FROM Addition_MasterProduksi p WHERE fnKirimData(Tipe, p.UpdateTime) ORDER BY p.ProduksiID;
END //

CREATE OR REPLACE PROCEDURE spGET_Master_Produksi_Detail(IN Tipe VARCHAR(10))
BEGIN
  SELECT d.ProduksiID, d.Tipe, d.Kd_Barang, d.Nama_Barang, d.Qty, d.Satuan
  FROM (SELECT 'BAHAN' AS Tipe, v.ProduksiID, v.Kd_Barang, v.Nama_Barang, v.Qty, v.Satuan FROM vwMasterProduksi_Bahan v
        UNION ALL
        SELECT 'HASIL', v.ProduksiID, v.Kd_Barang, v.Nama_Barang, v.Qty, v.Satuan FROM vwMasterProduksi_Hasil v) d
  JOIN Addition_MasterProduksi p ON p.ProduksiID = d.ProduksiID
  WHERE fnKirimData(Tipe, p.UpdateTime) ORDER BY d.ProduksiID, d.Tipe, d.Kd_Barang;
END //

-- DATA UPDATE only: the purchase orders changed since the last one, one row per line, for the
-- outlet's receipt against them.
CREATE OR REPLACE PROCEDURE spGET_PO_Header_Detail(IN Tipe VARCHAR(10))
BEGIN
  SELECT h.PO_Num, h.Kd_Outlet, h.Supplier_ID, h.Tgl_PO, h.PO_DelDate, h.Status, d.No_Urut, d.Kd_Barang,
         COALESCE(b.Nama_Barang, '') AS Nama_Barang, d.Qty_Barang, d.Satuan1, d.Qty_3, d.Satuan3
  FROM PO_Header h JOIN PO_Detail d ON d.PO_Num = h.PO_Num LEFT JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
  WHERE fnKirimData(Tipe, h.UpdateTime) ORDER BY h.PO_Num, d.No_Urut;
END //

-- exec spGET_Master_Total 'ALL' | 'UPDATE': per file of the export its prefix, table and row
-- count (column 3).
CREATE OR REPLACE PROCEDURE spGET_Master_Total(IN Tipe VARCHAR(10))
BEGIN
  SELECT 1 AS `No`, 'TMO' AS File, 'Master_Outlet' AS Tabel, (SELECT COUNT(*) FROM Master_Outlet t WHERE fnKirimData(Tipe, t.UpdateTime)) AS Jumlah
  UNION ALL SELECT 2, 'TMM', 'Master_Menu', (SELECT COUNT(*) FROM Master_Menu t WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 3, 'TPT', 'Payment_Type', (SELECT COUNT(*) FROM Payment_Type t WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 4, 'TCI', 'Category_Item', (SELECT COUNT(*) FROM Category_Item t WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 5, 'TMS', 'Master_Supplier', (SELECT COUNT(*) FROM Master_Supplier t WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 6, 'TBG', 'Master_Barang', (SELECT COUNT(*) FROM Master_Barang t WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 7, 'TMR', 'Master_Recipe', (SELECT COUNT(DISTINCT t.Kd_Menu) FROM Master_Recipe_Detail t WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 8, 'MRD', 'Master_Recipe_Detail', (SELECT COUNT(*) FROM Master_Recipe_Detail t WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 9, 'TMP', 'Master_Produksi', (SELECT COUNT(*) FROM Addition_MasterProduksi t WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 10, 'MPD', 'Master_Produksi_Detail',
    (SELECT COUNT(*) FROM (SELECT v.ProduksiID FROM vwMasterProduksi_Bahan v UNION ALL SELECT v.ProduksiID FROM vwMasterProduksi_Hasil v) d
     JOIN Addition_MasterProduksi t ON t.ProduksiID = d.ProduksiID WHERE fnKirimData(Tipe, t.UpdateTime))
  UNION ALL SELECT 11, 'POD', 'PO_Header_Detail',
    (SELECT COUNT(*) FROM PO_Header t JOIN PO_Detail d ON d.PO_Num = t.PO_Num WHERE fnKirimData(Tipe, t.UpdateTime)) FROM DUAL WHERE Tipe = 'UPDATE';
END //

DELIMITER ;
