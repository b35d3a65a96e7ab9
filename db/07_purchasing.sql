-- Purchasing and payables: purchase orders (frmPO), the receipt of goods at head office
-- (frmTerimaROG, into the outlets' TerimaROG tables), supplier invoices (frmTransInvoice), down
-- payments (frmDownPayment), AP payments with their journal (frmTransAP), and their reports.
-- Re-runnable: loaded on every start. Procedure parameters carry the names the callers send;
-- inside the bodies every column is qualified.

-- Status: 'A' active, 'F' finished (Closed), 'C' cancelled (Batal).
CREATE TABLE IF NOT EXISTS PO_Header (
  PO_Num       VARCHAR(15)   NOT NULL PRIMARY KEY,
  Supplier_ID  VARCHAR(4)    NOT NULL,
  Mata_Uang    VARCHAR(3)    NOT NULL DEFAULT 'IDR',
  Nilai_Kurs   DECIMAL(18,2) NOT NULL DEFAULT 1,
  Syarat_Bayar VARCHAR(30)   NOT NULL DEFAULT '',
  Jml_Hari     INT           NOT NULL DEFAULT 0,
  Kd_Outlet    VARCHAR(3)    NOT NULL,
  Keterangan   VARCHAR(100)  NOT NULL DEFAULT '',
  Total_PO     DECIMAL(18,2) NOT NULL DEFAULT 0,
  Tgl_PO       DATETIME      NOT NULL,
  PO_DelDate   DATETIME      NOT NULL,
  Status       VARCHAR(1)    NOT NULL DEFAULT 'A',
  Alasan       VARCHAR(50)   NULL,
  LoginID      VARCHAR(50)   NULL,
  UpdateTime   DATETIME      NULL
);

CREATE TABLE IF NOT EXISTS PO_Detail (
  PO_Num       VARCHAR(15)   NOT NULL,
  No_Urut      INT           NOT NULL,
  Kd_Barang    VARCHAR(11)   NOT NULL,
  Qty_Barang   DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1      VARCHAR(10)   NOT NULL DEFAULT '',
  Qty_3        DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3      VARCHAR(10)   NOT NULL DEFAULT '',
  Harga_Barang DECIMAL(18,2) NOT NULL DEFAULT 0,   -- per unit 1
  Total_Harga  DECIMAL(18,2) NOT NULL DEFAULT 0,
  Ket_Barang   VARCHAR(160)  NOT NULL DEFAULT '',
  PRIMARY KEY (PO_Num, No_Urut)
);

-- An invoice number is unique per supplier, shared by invoices and down payments.
-- Total_Invoice = ROG + Beban - DP - Disc; Total_Bayar grows with the AP payments.
CREATE TABLE IF NOT EXISTS Invoice_Header (
  Invoice_Num    VARCHAR(25)   NOT NULL,
  Supplier_ID    VARCHAR(4)    NOT NULL,
  Tanda_Terima   VARCHAR(50)   NOT NULL DEFAULT '',
  Keterangan     VARCHAR(100)  NOT NULL DEFAULT '',
  Tgl_Invoice    DATETIME      NOT NULL,
  Tgl_JatuhTempo DATETIME      NOT NULL,
  Disc_YN        VARCHAR(1)    NOT NULL DEFAULT 'N',
  Total_Disc     DECIMAL(18,2) NOT NULL DEFAULT 0,
  Beban_YN       VARCHAR(1)    NOT NULL DEFAULT 'N',
  Total_Beban    DECIMAL(18,2) NOT NULL DEFAULT 0,
  DP_YN          VARCHAR(1)    NOT NULL DEFAULT 'N',
  Total_DP       DECIMAL(18,2) NOT NULL DEFAULT 0,
  Total_Invoice  DECIMAL(18,2) NOT NULL DEFAULT 0,
  Total_Bayar    DECIMAL(18,2) NOT NULL DEFAULT 0,
  Lunas          VARCHAR(3)    NOT NULL DEFAULT 'NO',   -- 'NO' / 'YES'
  LoginID        VARCHAR(50)   NULL,
  Aplikasi       VARCHAR(50)   NULL,
  UpdateTime     DATETIME      NULL,
  PRIMARY KEY (Invoice_Num, Supplier_ID)
);

-- One line per receipt (ROG) invoiced; a receipt on a line is invoiced.
CREATE TABLE IF NOT EXISTS Invoice_Detail (
  Invoice_Num    VARCHAR(25)   NOT NULL,
  Supplier_ID    VARCHAR(4)    NOT NULL,
  No_Urut        INT           NOT NULL,
  PO_Num         VARCHAR(16)   NOT NULL,
  Terima_Num     VARCHAR(16)   NOT NULL,
  Kd_Outlet      VARCHAR(3)    NOT NULL DEFAULT '',
  Nama_Outlet    VARCHAR(10)   NOT NULL DEFAULT '',
  Tgl_JatuhTempo DATETIME      NULL,
  Total_PO       DECIMAL(18,2) NOT NULL DEFAULT 0,   -- the receipt's value
  Disc           DECIMAL(18,2) NOT NULL DEFAULT 0,
  Beban          DECIMAL(18,2) NOT NULL DEFAULT 0,
  Total_DP       DECIMAL(18,2) NOT NULL DEFAULT 0,
  LoginID        VARCHAR(50)   NULL,
  Aplikasi       VARCHAR(50)   NULL,
  UpdateTime     DATETIME      NULL,
  PRIMARY KEY (Invoice_Num, Supplier_ID, No_Urut),
  KEY (PO_Num),
  KEY (Terima_Num, Kd_Outlet)
);

-- A down payment is the supplier's invoice for part of a PO; paid ('Y') through an AP payment.
CREATE TABLE IF NOT EXISTS Down_Payment (
  Invoice_Num      VARCHAR(25)   NOT NULL,
  Supplier_ID      VARCHAR(4)    NOT NULL,
  Invoice_Datetime DATETIME      NOT NULL,
  PO_Num           VARCHAR(15)   NOT NULL,
  Jml_DP           DECIMAL(18,2) NOT NULL DEFAULT 0,
  Ket_DP           VARCHAR(50)   NOT NULL DEFAULT '',
  Acc_DP           VARCHAR(11)   NOT NULL DEFAULT '',
  Nama_Acc_DP      VARCHAR(100)  NOT NULL DEFAULT '',
  Total_Bayar      DECIMAL(18,2) NOT NULL DEFAULT 0,
  Lunas            VARCHAR(1)    NOT NULL DEFAULT 'N',
  LoginID          VARCHAR(50)   NULL,
  UpdateTime       DATETIME      NULL,
  PRIMARY KEY (Invoice_Num, Supplier_ID)
);

-- LockYN 'Y': paid, journalled and closed; 'N': listed for payment only.
CREATE TABLE IF NOT EXISTS TransAP_Header (
  Kode_AP     VARCHAR(25)   NOT NULL PRIMARY KEY,
  Supplier_ID VARCHAR(4)    NOT NULL,
  Kode_Bayar  VARCHAR(50)   NOT NULL DEFAULT '',
  Kd_Acc      VARCHAR(11)   NOT NULL DEFAULT '',
  Nama_Acc    VARCHAR(100)  NOT NULL DEFAULT '',
  Jml_Bayar   DECIMAL(18,2) NOT NULL DEFAULT 0,
  Keterangan  VARCHAR(100)  NOT NULL DEFAULT '',
  Tgl_AP      DATETIME      NOT NULL,
  Tgl_Bayar   DATETIME      NOT NULL,
  LockYN      VARCHAR(1)    NOT NULL DEFAULT 'N',
  Kd_Outlet   VARCHAR(3)    NOT NULL DEFAULT '',
  LoginID     VARCHAR(50)   NULL,
  Aplikasi    VARCHAR(50)   NULL,
  UpdateTime  DATETIME      NULL
);

CREATE TABLE IF NOT EXISTS TransAP_Detail (
  Kode_AP          VARCHAR(25)   NOT NULL,
  No_Urut          INT           NOT NULL,
  Invoice_Num      VARCHAR(25)   NOT NULL,
  Invoice_Datetime DATETIME      NULL,
  Tgl_JatuhTempo   DATETIME      NULL,
  Total_DP         DECIMAL(18,2) NOT NULL DEFAULT 0,
  Total_Invoice    DECIMAL(18,2) NOT NULL DEFAULT 0,   -- still to pay when listed
  Bayar            DECIMAL(18,2) NOT NULL DEFAULT 0,
  Supplier_ID      VARCHAR(4)    NOT NULL,
  LoginID          VARCHAR(50)   NULL,
  UpdateTime       DATETIME      NULL,
  PRIMARY KEY (Kode_AP, No_Urut),
  KEY (Invoice_Num)
);

-- The new screen's access for the seed login.
INSERT IGNORE INTO Addition_DataKaryawan_Akses (intID_Karyawan, txtAplikasi, txtAkses) VALUES (888, 'frmTerimaROG', 'FULL');

-- Received and invoiced quantity (unit 3) of each PO line: its item in the PO's receipts.
CREATE OR REPLACE VIEW vwPOLineROG AS
SELECT d.PO_Num, d.No_Urut,
       CAST(COALESCE(SUM(r.Qty3), 0) AS DECIMAL(18,4)) AS Qty3_ROG,
       CAST(COALESCE(SUM(IF(EXISTS (SELECT 1 FROM Invoice_Detail i WHERE i.Terima_Num = r.TerimaROG_Num AND i.Kd_Outlet = r.Kd_Outlet), r.Qty3, 0)), 0) AS DECIMAL(18,4)) AS Qty3_INV,
       CAST(COALESCE(SUM(r.Qty1), 0) * d.Harga_Barang AS DECIMAL(18,2)) AS Nilai_ROG
FROM PO_Detail d
LEFT JOIN (SELECT h.PO_Num, l.TerimaROG_Num, l.Kd_Outlet, l.Kd_Barang, l.Qty1, l.Qty3 FROM TerimaROG_Header h
           JOIN TerimaROG_Detail l ON l.TerimaROG_Num = h.TerimaROG_Num AND l.Kd_Outlet = h.Kd_Outlet) r
  ON r.PO_Num = d.PO_Num AND r.Kd_Barang = d.Kd_Barang
GROUP BY d.PO_Num, d.No_Urut, d.Harga_Barang;

-- frmPO's list; the grid adds "Print" before column 0.
CREATE OR REPLACE VIEW vwPO AS
SELECT h.PO_Num AS No_PO, h.Supplier_ID AS Kd_Sup, COALESCE(s.Supplier_Name, '') AS Supplier,
       COALESCE(o.Nama_Outlet, '') AS Outlet, h.Tgl_PO, h.Syarat_Bayar, h.Jml_Hari AS Hari, h.Total_PO AS Total,
       CASE h.Status WHEN 'C' THEN 'Batal' WHEN 'F' THEN 'Closed' ELSE 'Active' END AS Status,
       IF(EXISTS (SELECT 1 FROM TerimaROG_Header r WHERE r.PO_Num = h.PO_Num), 'Y', 'N') AS ROG,
       IF(EXISTS (SELECT 1 FROM Invoice_Detail i WHERE i.PO_Num = h.PO_Num), 'Y', 'N') AS INV,
       h.Mata_Uang, h.Nilai_Kurs, h.Keterangan, h.PO_DelDate, h.Kd_Outlet
FROM PO_Header h
LEFT JOIN Master_Supplier s ON s.Supplier_ID = h.Supplier_ID
LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet;

-- frmTerimaROG's list: the receipts of every outlet.
CREATE OR REPLACE VIEW vwTerimaROG AS
SELECT h.TerimaROG_Num AS `No`, h.TerimaROG_Date AS Tanggal, h.PO_Num AS No_PO, h.Kd_Outlet,
       COALESCE(o.Nama_Outlet, '') AS Outlet, p.Supplier_ID AS Kd_Sup, COALESCE(s.Supplier_Name, '') AS Supplier, h.Keterangan
FROM TerimaROG_Header h
LEFT JOIN PO_Header p ON p.PO_Num = h.PO_Num
LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
LEFT JOIN Master_Supplier s ON s.Supplier_ID = p.Supplier_ID;

CREATE OR REPLACE VIEW vwInvoiceSupplier AS
SELECT h.Invoice_Num AS `No.Invoice`, h.Supplier_ID AS Kd_Sup, COALESCE(s.Supplier_Name, '') AS Supplier,
       h.Tanda_Terima, h.Tgl_Invoice, h.Tgl_JatuhTempo, h.Total_DP, h.Total_Invoice, h.Total_Bayar, h.Lunas, h.Keterangan,
       COALESCE((SELECT MIN(d.PO_Num) FROM Invoice_Detail d WHERE d.Invoice_Num = h.Invoice_Num AND d.Supplier_ID = h.Supplier_ID), '') AS PO_Num,
       CAST(h.Total_Disc AS DOUBLE) AS Total_Disc, CAST(h.Total_Beban AS DOUBLE) AS Total_Beban,   -- no discount reads "0"
       IF(h.Total_Bayar = 0 AND NOT EXISTS (SELECT 1 FROM TransAP_Detail a WHERE a.Invoice_Num = h.Invoice_Num AND a.Supplier_ID = h.Supplier_ID), 'Y', 'N') AS Edit
FROM Invoice_Header h
LEFT JOIN Master_Supplier s ON s.Supplier_ID = h.Supplier_ID;

CREATE OR REPLACE VIEW vwDownPayment AS
SELECT d.Invoice_Num AS `No.Invoice`, d.Supplier_ID AS Kd_Sup, COALESCE(s.Supplier_Name, '') AS Supplier,
       d.Invoice_Datetime AS Tgl_Invoice, d.PO_Num AS `No.PO`, d.Jml_DP, d.Lunas, d.Ket_DP,
       COALESCE(o.Nama_Outlet, '') AS Nama_Outlet, d.Acc_DP, d.Nama_Acc_DP, COALESCE(p.Total_PO, 0) AS Total_PO
FROM Down_Payment d
LEFT JOIN Master_Supplier s ON s.Supplier_ID = d.Supplier_ID
LEFT JOIN PO_Header p ON p.PO_Num = d.PO_Num
LEFT JOIN Master_Outlet o ON o.Kd_Outlet = p.Kd_Outlet;

CREATE OR REPLACE VIEW vwTransaksiAP AS
SELECT h.Kode_AP AS `No.AP`, h.Supplier_ID AS Kd_Sup, COALESCE(s.Supplier_Name, '') AS Supplier, h.Kode_Bayar,
       h.Tgl_Bayar, h.Kd_Acc AS Account, h.Nama_Acc AS Nama_Account, h.Jml_Bayar, h.LockYN AS Status,
       (SELECT COALESCE(SUM(d.Total_Invoice), 0) FROM TransAP_Detail d WHERE d.Kode_AP = h.Kode_AP) AS Total_Tagihan,
       h.Tgl_AP, h.Keterangan, h.Kd_Outlet AS OutletID, COALESCE(o.Nama_Outlet, '') AS OutletName
FROM TransAP_Header h
LEFT JOIN Master_Supplier s ON s.Supplier_ID = h.Supplier_ID
LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet;

-- Cash and bank accounts an AP is paid from.
CREATE OR REPLACE VIEW vwAccountAP AS
SELECT c.Kd_Acc AS `No`, c.Nama_Acc AS `Name`, c.Type_Saldo AS `Desc`
FROM Master_COA c WHERE c.Kd_Acc LIKE '111.%';

DELIMITER //

-- New numbers '<prefix>-<yyMMdd>-<nnnn>' of the day, not reserved.
CREATE OR REPLACE PROCEDURE spGetNewID_PO(IN TglPO DATETIME)
BEGIN
  DECLARE vPrefix VARCHAR(10) DEFAULT CONCAT('PO-', DATE_FORMAT(COALESCE(TglPO, NOW()), '%y%m%d'), '-');
  SELECT CONCAT(vPrefix, LPAD(COALESCE(MAX(CAST(SUBSTRING(h.PO_Num, 11) AS UNSIGNED)), 0) + 1, 4, '0')) AS NewID
  FROM PO_Header h WHERE h.PO_Num LIKE CONCAT(vPrefix, '%');
END //

CREATE OR REPLACE PROCEDURE spGetNewID_AP(IN TglAP DATETIME)
BEGIN
  DECLARE vPrefix VARCHAR(10) DEFAULT CONCAT('AP-', DATE_FORMAT(COALESCE(TglAP, NOW()), '%y%m%d'), '-');
  SELECT CONCAT(vPrefix, LPAD(COALESCE(MAX(CAST(SUBSTRING(h.Kode_AP, 11) AS UNSIGNED)), 0) + 1, 4, '0')) AS NewID
  FROM TransAP_Header h WHERE h.Kode_AP LIKE CONCAT(vPrefix, '%');
END //

CREATE OR REPLACE PROCEDURE spGetNewID_ROG(IN Tanggal DATETIME)
BEGIN
  DECLARE vPrefix VARCHAR(10) DEFAULT CONCAT('RO-', DATE_FORMAT(COALESCE(Tanggal, NOW()), '%y%m%d'), '-');
  SELECT CONCAT(vPrefix, LPAD(COALESCE(MAX(CAST(SUBSTRING(h.TerimaROG_Num, 11) AS UNSIGNED)), 0) + 1, 4, '0')) AS NewID
  FROM TerimaROG_Header h WHERE h.TerimaROG_Num LIKE CONCAT(vPrefix, '%');
END //

-- The items the supplier has a price for: No, Name, Desc (Satuan1), Satuan3, Pembagi, Harga.
CREATE OR REPLACE PROCEDURE spBarangSupplier(IN Supplier VARCHAR(4))
BEGIN
  SELECT b.Kd_Barang AS `No`, b.Nama_Barang AS `Name`, b.Satuan1 AS `Desc`, b.Satuan3, b.Pembagi, h.Harga
  FROM Master_Harga h JOIN Master_Barang b ON b.Kd_Barang = h.Kd_Barang
  WHERE h.Supplier_ID = Supplier AND b.ActiveYN = 'Y'
  ORDER BY b.Nama_Barang;
END //

-- exec spListItemPO @PO_Num: the PO's lines; 'NEW ID'/'KOSONG' give the columns with no rows.
CREATE OR REPLACE PROCEDURE spListItemPO(IN PO_Num VARCHAR(15))
BEGIN
  SELECT d.No_Urut AS `No`, d.Kd_Barang, COALESCE(b.Nama_Barang, '') AS Nama_Barang, d.Qty_Barang AS Qty1, d.Satuan1,
         d.Qty_3 AS Qty3, d.Satuan3, d.Harga_Barang AS Harga, d.Total_Harga AS Total, d.Ket_Barang AS Keterangan,
         CASE WHEN r.Qty3_ROG >= d.Qty_3 THEN 'ROG' WHEN r.Qty3_ROG > 0 THEN 'SEBAGIAN' ELSE '' END AS Status,
         CAST(IF(d.Qty_Barang = 0, 1, d.Qty_3 / d.Qty_Barang) AS DECIMAL(18,4)) AS Pembagi, r.Qty3_ROG, r.Qty3_INV
  FROM PO_Detail d
  JOIN vwPOLineROG r ON r.PO_Num = d.PO_Num AND r.No_Urut = d.No_Urut
  LEFT JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
  WHERE d.PO_Num = PO_Num ORDER BY d.No_Urut;
END //

-- BARU inserts an active PO; UBAH updates it and clears its lines, which are written again.
CREATE OR REPLACE PROCEDURE spPOHeaderIU(IN PO_Num VARCHAR(15), IN Supplier_ID VARCHAR(4), IN Mata_Uang VARCHAR(3),
  IN Nilai_Kurs DECIMAL(18,2), IN Syarat_Bayar VARCHAR(30), IN Hari VARCHAR(10), IN Kd_Outlet VARCHAR(3),
  IN Keterangan VARCHAR(100), IN Total_PO DECIMAL(18,2), IN Tgl_PO DATETIME, IN PO_DelDate DATETIME,
  IN LoginID VARCHAR(50), IN Tipe VARCHAR(10))
BEGIN
  IF Tipe = 'UBAH' THEN
    DELETE d FROM PO_Detail d WHERE d.PO_Num = PO_Num;
    UPDATE PO_Header h SET h.Supplier_ID = Supplier_ID, h.Mata_Uang = Mata_Uang, h.Nilai_Kurs = Nilai_Kurs,
      h.Syarat_Bayar = Syarat_Bayar, h.Jml_Hari = COALESCE(CAST(NULLIF(Hari, '') AS SIGNED), 0), h.Kd_Outlet = Kd_Outlet,
      h.Keterangan = Keterangan, h.Total_PO = Total_PO, h.Tgl_PO = Tgl_PO, h.PO_DelDate = PO_DelDate,
      h.LoginID = LoginID, h.UpdateTime = NOW()
    WHERE h.PO_Num = PO_Num;
  ELSE
    INSERT INTO PO_Header (PO_Num, Supplier_ID, Mata_Uang, Nilai_Kurs, Syarat_Bayar, Jml_Hari, Kd_Outlet, Keterangan,
      Total_PO, Tgl_PO, PO_DelDate, Status, LoginID, UpdateTime)
    VALUES (PO_Num, Supplier_ID, Mata_Uang, Nilai_Kurs, Syarat_Bayar, COALESCE(CAST(NULLIF(Hari, '') AS SIGNED), 0), Kd_Outlet,
      Keterangan, Total_PO, Tgl_PO, PO_DelDate, 'A', LoginID, NOW());
  END IF;
END //

CREATE OR REPLACE PROCEDURE spPODetailIU(IN PO_Num VARCHAR(15), IN No_Urut INT, IN Kd_Barang VARCHAR(11),
  IN Qty_Barang DECIMAL(18,4), IN Satuan1 VARCHAR(10), IN Qty_3 DECIMAL(18,4), IN Satuan3 VARCHAR(10),
  IN Harga_Barang DECIMAL(18,2), IN Total_Harga DECIMAL(18,2), IN Ket_Barang VARCHAR(160))
BEGIN
  REPLACE INTO PO_Detail (PO_Num, No_Urut, Kd_Barang, Qty_Barang, Satuan1, Qty_3, Satuan3, Harga_Barang, Total_Harga, Ket_Barang)
  VALUES (PO_Num, No_Urut, Kd_Barang, Qty_Barang, COALESCE(Satuan1, ''), Qty_3, COALESCE(Satuan3, ''), Harga_Barang,
    Total_Harga, COALESCE(Ket_Barang, ''));
END //

-- FINISH closes an active PO; CANCEL cancels one that has no receipt yet.
CREATE OR REPLACE PROCEDURE spFinishCancelPO(IN PO_Num VARCHAR(15), IN Jenis VARCHAR(20), IN Text1 VARCHAR(50), IN `User` VARCHAR(50))
BEGIN
  IF Jenis = 'CANCEL' AND EXISTS (SELECT 1 FROM TerimaROG_Header r WHERE r.PO_Num = PO_Num) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'PO sudah di-Receive, PO sudah tidak dapat dibatalkan!';
  END IF;
  UPDATE PO_Header h SET h.Status = IF(Jenis = 'CANCEL', 'C', 'F'), h.Alasan = Text1, h.LoginID = `User`, h.UpdateTime = NOW()
  WHERE h.PO_Num = PO_Num AND h.Status = 'A';
END //

-- The PO printouts: one PO (header with its lines), the headers of several, and their lines.
CREATE OR REPLACE PROCEDURE spRptPOSingle(IN PO_Num VARCHAR(15))
BEGIN
  CALL spRptPOMulti_Detail(PO_Num, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL);
END //

CREATE OR REPLACE PROCEDURE spRptPOMulti(IN PO_Num0 VARCHAR(15), IN PO_Num1 VARCHAR(15), IN PO_Num2 VARCHAR(15),
  IN PO_Num3 VARCHAR(15), IN PO_Num4 VARCHAR(15), IN PO_Num5 VARCHAR(15), IN PO_Num6 VARCHAR(15))
BEGIN
  SELECT h.PO_Num, h.Tgl_PO, h.PO_DelDate, h.Supplier_ID, COALESCE(s.Supplier_Name, '') AS Supplier_Name,
         COALESCE(s.Alamat, '') AS Alamat_Supplier, h.Kd_Outlet, COALESCE(o.Nama_Outlet, '') AS Nama_Outlet,
         COALESCE(o.Alamat, '') AS Alamat_Outlet, h.Keterangan, h.Mata_Uang, h.Nilai_Kurs, h.Syarat_Bayar, h.Total_PO
  FROM PO_Header h
  LEFT JOIN Master_Supplier s ON s.Supplier_ID = h.Supplier_ID
  LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
  WHERE h.PO_Num IN (PO_Num0, PO_Num1, PO_Num2, PO_Num3, PO_Num4, PO_Num5, PO_Num6)
  ORDER BY h.PO_Num;
END //

CREATE OR REPLACE PROCEDURE spRptPOMulti_Detail(IN PO_Num0 VARCHAR(15), IN PO_Num1 VARCHAR(15), IN PO_Num2 VARCHAR(15),
  IN PO_Num3 VARCHAR(15), IN PO_Num4 VARCHAR(15), IN PO_Num5 VARCHAR(15), IN PO_Num6 VARCHAR(15), IN PO_Num7 VARCHAR(15),
  IN PO_Num8 VARCHAR(15), IN PO_Num9 VARCHAR(15))
BEGIN
  SELECT h.PO_Num, h.Tgl_PO, h.PO_DelDate, h.Supplier_ID, COALESCE(s.Supplier_Name, '') AS Supplier_Name,
         COALESCE(s.Alamat, '') AS Alamat_Supplier, h.Kd_Outlet, COALESCE(o.Nama_Outlet, '') AS Nama_Outlet,
         COALESCE(o.Alamat, '') AS Alamat_Outlet, h.Keterangan, h.Mata_Uang, h.Nilai_Kurs, h.Syarat_Bayar, h.Total_PO,
         d.No_Urut, d.Kd_Barang, COALESCE(b.Nama_Barang, '') AS Nama_Barang, d.Qty_Barang, d.Satuan1, d.Qty_3, d.Satuan3,
         d.Harga_Barang, d.Total_Harga, d.Ket_Barang
  FROM PO_Header h
  JOIN PO_Detail d ON d.PO_Num = h.PO_Num
  LEFT JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
  LEFT JOIN Master_Supplier s ON s.Supplier_ID = h.Supplier_ID
  LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
  WHERE h.PO_Num IN (PO_Num0, PO_Num1, PO_Num2, PO_Num3, PO_Num4, PO_Num5, PO_Num6, PO_Num7, PO_Num8, PO_Num9)
  ORDER BY h.PO_Num, d.No_Urut;
END //

-- rptPOActive: the PO lines of the period with what was received, by outlet and/or supplier
-- ('' = any) and status ('ALL', 'ACTIVE', 'CANCEL', 'FINISH').
CREATE OR REPLACE PROCEDURE spPOActive(IN Outlet VARCHAR(10), IN SupID VARCHAR(10), IN DateFrom DATETIME,
  IN DateTo DATETIME, IN Status VARCHAR(10))
BEGIN
  SELECT v.No_PO AS PO_Num, v.Tgl_PO, v.PO_DelDate, v.Kd_Outlet, v.Outlet AS Nama_Outlet, v.Kd_Sup AS Supplier_ID,
         v.Supplier AS Supplier_Name, v.Keterangan, v.Total AS Total_PO, v.Status, d.No_Urut, d.Kd_Barang,
         COALESCE(b.Nama_Barang, '') AS Nama_Barang, d.Qty_3, d.Satuan3, r.Qty3_ROG, d.Harga_Barang, d.Total_Harga
  FROM vwPO v
  JOIN PO_Detail d ON d.PO_Num = v.No_PO
  JOIN vwPOLineROG r ON r.PO_Num = d.PO_Num AND r.No_Urut = d.No_Urut
  LEFT JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
  WHERE v.Tgl_PO >= DATE(DateFrom) AND v.Tgl_PO < DATE(DateTo) + INTERVAL 1 DAY
    AND (COALESCE(Outlet, '') = '' OR v.Kd_Outlet = Outlet) AND (COALESCE(SupID, '') = '' OR v.Kd_Sup = SupID)
    AND (COALESCE(Status, 'ALL') = 'ALL' OR v.Status = CASE Status WHEN 'CANCEL' THEN 'Batal' WHEN 'FINISH' THEN 'Closed' ELSE 'Active' END)
  ORDER BY v.No_PO, d.No_Urut;
END //

-- rptPenerimaanPO: the received lines of the period, items BrgFrom..BrgTo, '' outlet/supplier = any.
CREATE OR REPLACE PROCEDURE spRptListPenerimaanPO(IN Outlet VARCHAR(10), IN Supplier VARCHAR(10), IN DateFrom DATETIME,
  IN DateTo DATETIME, IN BrgFrom VARCHAR(7), IN BrgTo VARCHAR(7))
BEGIN
  SELECT h.TerimaROG_Num, h.TerimaROG_Date, h.PO_Num, p.Tgl_PO, h.Kd_Outlet, COALESCE(o.Nama_Outlet, '') AS Nama_Outlet,
         p.Supplier_ID, COALESCE(s.Supplier_Name, '') AS Supplier_Name, d.No_Urut, d.Kd_Barang, d.Nama_Barang,
         d.Qty1, d.Satuan1, d.Qty3, d.Satuan3, COALESCE(pd.Harga_Barang, 0) AS Harga,
         CAST(d.Qty1 * COALESCE(pd.Harga_Barang, 0) AS DECIMAL(18,2)) AS Nilai, h.Keterangan
  FROM TerimaROG_Header h
  JOIN TerimaROG_Detail d ON d.TerimaROG_Num = h.TerimaROG_Num AND d.Kd_Outlet = h.Kd_Outlet
  JOIN PO_Header p ON p.PO_Num = h.PO_Num
  LEFT JOIN PO_Detail pd ON pd.PO_Num = h.PO_Num AND pd.Kd_Barang = d.Kd_Barang
  LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
  LEFT JOIN Master_Supplier s ON s.Supplier_ID = p.Supplier_ID
  WHERE h.TerimaROG_Date >= DATE(DateFrom) AND h.TerimaROG_Date < DATE(DateTo) + INTERVAL 1 DAY
    AND (COALESCE(Outlet, '') = '' OR h.Kd_Outlet = Outlet) AND (COALESCE(Supplier, '') = '' OR p.Supplier_ID = Supplier)
    AND d.Kd_Barang >= COALESCE(BrgFrom, '') AND d.Kd_Barang <= COALESCE(BrgTo, 'ZZZZZ')
  ORDER BY h.TerimaROG_Date, h.TerimaROG_Num, d.No_Urut;
END //

-- Terima Barang: the open PO's lines with what is still to come (unit 1 and 3).
CREATE OR REPLACE PROCEDURE spListItemROG(IN PO_Num VARCHAR(15))
BEGIN
  SELECT x.`No`, x.Kd_Barang, x.Nama_Barang, CAST(x.Sisa3 / x.Pembagi AS DECIMAL(18,4)) AS Qty1, x.Satuan1,
         x.Sisa3 AS Qty3, x.Satuan3, x.Pembagi, x.Qty3_PO, x.Qty3_ROG
  FROM (SELECT d.No_Urut AS `No`, d.Kd_Barang, COALESCE(b.Nama_Barang, '') AS Nama_Barang, d.Satuan1, d.Satuan3,
               CAST(GREATEST(d.Qty_3 - r.Qty3_ROG, 0) AS DECIMAL(18,4)) AS Sisa3,
               CAST(IF(d.Qty_Barang = 0 OR d.Qty_3 = 0, 1, d.Qty_3 / d.Qty_Barang) AS DECIMAL(18,4)) AS Pembagi,
               d.Qty_3 AS Qty3_PO, r.Qty3_ROG
        FROM PO_Detail d
        JOIN vwPOLineROG r ON r.PO_Num = d.PO_Num AND r.No_Urut = d.No_Urut
        LEFT JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
        WHERE d.PO_Num = PO_Num) x
  ORDER BY x.`No`;
END //

-- rptTerimaROG: one receipt, with the PO's prices.
CREATE OR REPLACE PROCEDURE spRptTerimaROG(IN Terima_Num VARCHAR(16))
BEGIN
  SELECT h.TerimaROG_Num, h.TerimaROG_Date, h.PO_Num, h.Kd_Outlet, COALESCE(o.Nama_Outlet, '') AS Nama_Outlet,
         p.Supplier_ID, COALESCE(s.Supplier_Name, '') AS Supplier_Name, h.Keterangan, d.No_Urut, d.Kd_Barang,
         d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3, COALESCE(pd.Harga_Barang, 0) AS Harga,
         CAST(d.Qty1 * COALESCE(pd.Harga_Barang, 0) AS DECIMAL(18,2)) AS Nilai
  FROM TerimaROG_Header h
  JOIN TerimaROG_Detail d ON d.TerimaROG_Num = h.TerimaROG_Num AND d.Kd_Outlet = h.Kd_Outlet
  LEFT JOIN PO_Header p ON p.PO_Num = h.PO_Num
  LEFT JOIN PO_Detail pd ON pd.PO_Num = h.PO_Num AND pd.Kd_Barang = d.Kd_Barang
  LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
  LEFT JOIN Master_Supplier s ON s.Supplier_ID = p.Supplier_ID
  WHERE h.TerimaROG_Num = Terima_Num ORDER BY d.No_Urut;
END //

-- The receipts not invoiced yet of the outlet from the supplier's POs ('' PO = any):
-- No (PO), Name (ROG), Desc (outlet), Tgl_PO, Tgl_ROG, Nilai_ROG.
CREATE OR REPLACE PROCEDURE spSearchROGforInvoice(IN Outlet VARCHAR(3), IN Supplier VARCHAR(4), IN PO VARCHAR(16))
BEGIN
  SELECT h.PO_Num AS `No`, h.TerimaROG_Num AS `Name`, COALESCE(o.Nama_Outlet, h.Kd_Outlet) AS `Desc`, p.Tgl_PO,
         h.TerimaROG_Date AS Tgl_ROG,
         CAST(COALESCE(SUM(d.Qty1 * pd.Harga_Barang), 0) AS DECIMAL(18,2)) AS Nilai_ROG
  FROM TerimaROG_Header h
  JOIN PO_Header p ON p.PO_Num = h.PO_Num
  LEFT JOIN TerimaROG_Detail d ON d.TerimaROG_Num = h.TerimaROG_Num AND d.Kd_Outlet = h.Kd_Outlet
  LEFT JOIN PO_Detail pd ON pd.PO_Num = h.PO_Num AND pd.Kd_Barang = d.Kd_Barang
  LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
  WHERE p.Supplier_ID = Supplier AND h.Kd_Outlet = Outlet AND (COALESCE(PO, '') = '' OR h.PO_Num = PO)
    AND NOT EXISTS (SELECT 1 FROM Invoice_Detail i WHERE i.Terima_Num = h.TerimaROG_Num AND i.Kd_Outlet = h.Kd_Outlet)
  GROUP BY h.PO_Num, h.TerimaROG_Num, h.Kd_Outlet, o.Nama_Outlet, p.Tgl_PO, h.TerimaROG_Date
  ORDER BY h.TerimaROG_Date;
END //

-- exec spListItemINV @param1, @param2: the receipts of a supplier's invoice.
CREATE OR REPLACE PROCEDURE spListItemINV(IN Invoice_Num VARCHAR(25), IN Supplier_ID VARCHAR(4))
BEGIN
  SELECT d.No_Urut AS `No`, d.Invoice_Num AS `NO.Inv`, d.PO_Num AS `No.PO`, d.Terima_Num AS `No.ROG`, p.Tgl_PO AS `Tgl.PO`,
         r.TerimaROG_Date AS `Tgl.ROG`, d.Kd_Outlet, COALESCE(o.Nama_Outlet, d.Nama_Outlet) AS Nama_Outlet,
         COALESCE(o.Nama_Outlet, d.Nama_Outlet) AS Outlet,
         d.Total_PO AS Nilai_ROG, d.Supplier_ID
  FROM Invoice_Detail d
  LEFT JOIN PO_Header p ON p.PO_Num = d.PO_Num
  LEFT JOIN TerimaROG_Header r ON r.TerimaROG_Num = d.Terima_Num AND r.Kd_Outlet = d.Kd_Outlet
  LEFT JOIN Master_Outlet o ON o.Kd_Outlet = d.Kd_Outlet
  WHERE d.Invoice_Num = Invoice_Num AND d.Supplier_ID = Supplier_ID ORDER BY d.No_Urut;
END //

-- exec spListItemDP @param1: the PO's down payments, with VS = the PO finished and TotalROG = its receipts.
CREATE OR REPLACE PROCEDURE spListItemDP(IN PO_Num VARCHAR(16))
BEGIN
  SELECT d.Invoice_Num AS `No.DP`, d.Invoice_Datetime AS Tgl_DP, d.Ket_DP, d.Jml_DP,
         IF(p.Status = 'F', 'Y', 'N') AS VS,
         (SELECT COUNT(*) FROM TerimaROG_Header r WHERE r.PO_Num = d.PO_Num) AS TotalROG, d.Lunas
  FROM Down_Payment d LEFT JOIN PO_Header p ON p.PO_Num = d.PO_Num
  WHERE d.PO_Num = PO_Num ORDER BY d.Invoice_Num;
END //

-- BARU inserts an unpaid invoice; UBAH updates it and clears its lines, which are written again.
CREATE OR REPLACE PROCEDURE spInvoiceSupHeaderIU(IN Invoice_Num VARCHAR(25), IN Supplier_ID VARCHAR(4), IN Tanda_Terima VARCHAR(50),
  IN Keterangan VARCHAR(100), IN Tgl_JatuhTempo DATETIME, IN Disc_YN VARCHAR(1), IN Total_Disc DECIMAL(18,2),
  IN Beban_YN VARCHAR(1), IN Total_Beban DECIMAL(18,2), IN DP_YN VARCHAR(1), IN Total_DP DECIMAL(18,2),
  IN Total_Invoice DECIMAL(18,2), IN Tgl_Invoice DATETIME, IN LoginID VARCHAR(50), IN Tipe VARCHAR(10), IN Aplikasi VARCHAR(50))
BEGIN
  IF Tipe = 'UBAH' THEN
    DELETE d FROM Invoice_Detail d WHERE d.Invoice_Num = Invoice_Num AND d.Supplier_ID = Supplier_ID;
    UPDATE Invoice_Header h SET h.Tanda_Terima = Tanda_Terima, h.Keterangan = Keterangan, h.Tgl_JatuhTempo = Tgl_JatuhTempo,
      h.Disc_YN = Disc_YN, h.Total_Disc = Total_Disc, h.Beban_YN = Beban_YN, h.Total_Beban = Total_Beban, h.DP_YN = DP_YN,
      h.Total_DP = Total_DP, h.Total_Invoice = Total_Invoice, h.Tgl_Invoice = Tgl_Invoice,
      h.Lunas = IF(h.Total_Bayar >= Total_Invoice, 'YES', 'NO'), h.LoginID = LoginID, h.Aplikasi = Aplikasi, h.UpdateTime = NOW()
    WHERE h.Invoice_Num = Invoice_Num AND h.Supplier_ID = Supplier_ID;
  ELSE
    INSERT INTO Invoice_Header (Invoice_Num, Supplier_ID, Tanda_Terima, Keterangan, Tgl_Invoice, Tgl_JatuhTempo, Disc_YN,
      Total_Disc, Beban_YN, Total_Beban, DP_YN, Total_DP, Total_Invoice, Total_Bayar, Lunas, LoginID, Aplikasi, UpdateTime)
    VALUES (Invoice_Num, Supplier_ID, Tanda_Terima, Keterangan, Tgl_Invoice, Tgl_JatuhTempo, Disc_YN, Total_Disc, Beban_YN,
      Total_Beban, DP_YN, Total_DP, Total_Invoice, 0, IF(Total_Invoice > 0, 'NO', 'YES'), LoginID, Aplikasi, NOW());
  END IF;
END //

CREATE OR REPLACE PROCEDURE spInvoiceSupDetailIU(IN Invoice_Num VARCHAR(25), IN No_Urut INT, IN PO_Num VARCHAR(16),
  IN Terima_Num VARCHAR(16), IN Tgl_JatuhTempo DATETIME, IN Total_PO DECIMAL(18,2), IN disc DECIMAL(18,2),
  IN Beban DECIMAL(18,2), IN Total_DP DECIMAL(18,2), IN Kd_Outlet VARCHAR(3), IN Nama_Outlet VARCHAR(10),
  IN Supplier_ID VARCHAR(4), IN LoginID VARCHAR(50), IN Aplikasi VARCHAR(50))
BEGIN
  REPLACE INTO Invoice_Detail (Invoice_Num, Supplier_ID, No_Urut, PO_Num, Terima_Num, Kd_Outlet, Nama_Outlet, Tgl_JatuhTempo,
    Total_PO, Disc, Beban, Total_DP, LoginID, Aplikasi, UpdateTime)
  VALUES (Invoice_Num, Supplier_ID, No_Urut, PO_Num, Terima_Num, COALESCE(Kd_Outlet, ''), COALESCE(Nama_Outlet, ''),
    Tgl_JatuhTempo, Total_PO, COALESCE(disc, 0), COALESCE(Beban, 0), COALESCE(Total_DP, 0), LoginID, Aplikasi, NOW());
END //

-- rptInvoice: the invoice with its receipts.
CREATE OR REPLACE PROCEDURE spRptInvoice(IN Invoice_Num VARCHAR(25))
BEGIN
  SELECT h.Invoice_Num, h.Supplier_ID, COALESCE(s.Supplier_Name, '') AS Supplier_Name, h.Tanda_Terima, h.Keterangan,
         h.Tgl_Invoice, h.Tgl_JatuhTempo, h.Total_Disc, h.Total_Beban, h.Total_DP, h.Total_Invoice, h.Total_Bayar, h.Lunas,
         d.No_Urut, d.PO_Num, d.Terima_Num, d.Kd_Outlet, d.Nama_Outlet, d.Total_PO AS Nilai_ROG
  FROM Invoice_Header h
  JOIN Invoice_Detail d ON d.Invoice_Num = h.Invoice_Num AND d.Supplier_ID = h.Supplier_ID
  LEFT JOIN Master_Supplier s ON s.Supplier_ID = h.Supplier_ID
  WHERE h.Invoice_Num = Invoice_Num ORDER BY h.Supplier_ID, d.No_Urut;
END //

-- BARU / UBAH / HAPUS of a down payment not paid yet.
CREATE OR REPLACE PROCEDURE spDownPaymentIU(IN Invoice_Num VARCHAR(25), IN Invoice_Datetime DATETIME, IN Supplier_ID VARCHAR(4),
  IN PO_Num VARCHAR(15), IN Jml_DP DECIMAL(18,2), IN Ket_DP VARCHAR(50), IN Acc_DP VARCHAR(11), IN Nama_Acc_DP VARCHAR(100),
  IN LoginID VARCHAR(50), IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'HAPUS' THEN
    DELETE d FROM Down_Payment d WHERE d.Invoice_Num = Invoice_Num AND d.Supplier_ID = Supplier_ID AND d.Lunas = 'N';
  ELSEIF TipeTask = 'UBAH' THEN
    UPDATE Down_Payment d SET d.Jml_DP = Jml_DP, d.Ket_DP = COALESCE(Ket_DP, ''), d.Acc_DP = Acc_DP, d.Nama_Acc_DP = Nama_Acc_DP,
      d.LoginID = LoginID, d.UpdateTime = NOW()
    WHERE d.Invoice_Num = Invoice_Num AND d.Supplier_ID = Supplier_ID AND d.Lunas = 'N';
  ELSE
    INSERT INTO Down_Payment (Invoice_Num, Supplier_ID, Invoice_Datetime, PO_Num, Jml_DP, Ket_DP, Acc_DP, Nama_Acc_DP, Lunas, LoginID, UpdateTime)
    VALUES (Invoice_Num, Supplier_ID, Invoice_Datetime, PO_Num, Jml_DP, COALESCE(Ket_DP, ''), Acc_DP, Nama_Acc_DP, 'N', LoginID, NOW());
  END IF;
END //

-- The supplier's invoices and down payments not paid off: No, dates, DP, amount, remaining, Name (kind), Desc.
CREATE OR REPLACE PROCEDURE spInvoiceOutstanding(IN Supplier VARCHAR(4))
BEGIN
  SELECT x.Invoice_Num AS `No`, x.Tgl AS Tgl_Invoice, x.Tempo AS Tgl_JatuhTempo, x.DP AS Total_DP, x.Total AS Total_Invoice,
         x.Sisa, x.Jenis AS `Name`, x.Ket AS `Desc`
  FROM (SELECT i.Invoice_Num, i.Tgl_Invoice AS Tgl, i.Tgl_JatuhTempo AS Tempo, i.Total_DP AS DP, i.Total_Invoice AS Total,
               i.Total_Invoice - i.Total_Bayar AS Sisa, 'INVOICE' AS Jenis, i.Keterangan AS Ket
        FROM Invoice_Header i WHERE i.Supplier_ID = Supplier AND i.Lunas = 'NO'
        UNION ALL
        SELECT d.Invoice_Num, d.Invoice_Datetime, d.Invoice_Datetime, 0, d.Jml_DP, d.Jml_DP - d.Total_Bayar, 'DP', d.Ket_DP
        FROM Down_Payment d WHERE d.Supplier_ID = Supplier AND d.Lunas = 'N') x
  ORDER BY x.Tgl, x.Invoice_Num;
END //

-- exec spListItemAP @Kode_AP: the invoices of an AP; Lunas 'Y' = an open AP's invoice paid off elsewhere.
CREATE OR REPLACE PROCEDURE spListItemAP(IN Kode_AP VARCHAR(25))
BEGIN
  SELECT d.Kode_AP, d.No_Urut AS `No`, d.Invoice_Num, d.Invoice_Datetime AS Tgl_Invoice, d.Tgl_JatuhTempo, d.Total_DP,
         COALESCE(i.Total_Invoice, p.Jml_DP, 0) AS Total_Invoice, d.Total_Invoice AS Sisa,
         IF(h.LockYN = 'N' AND COALESCE(i.Lunas = 'YES', p.Lunas = 'Y', 0), 'Y', 'N') AS Lunas
  FROM TransAP_Detail d
  JOIN TransAP_Header h ON h.Kode_AP = d.Kode_AP
  LEFT JOIN Invoice_Header i ON i.Invoice_Num = d.Invoice_Num AND i.Supplier_ID = d.Supplier_ID
  LEFT JOIN Down_Payment p ON p.Invoice_Num = d.Invoice_Num AND p.Supplier_ID = d.Supplier_ID
  WHERE d.Kode_AP = Kode_AP ORDER BY d.No_Urut;
END //

-- BARU stamps the AP date; UBAH clears the lines, which are written again.
CREATE OR REPLACE PROCEDURE spTransAPHeaderIU(IN Kode_AP VARCHAR(25), IN Supplier_ID VARCHAR(4), IN Kode_Bayar VARCHAR(50),
  IN Kd_Acc VARCHAR(11), IN Nama_Acc VARCHAR(100), IN Jml_Bayar DECIMAL(18,2), IN Keterangan VARCHAR(100),
  IN Tgl_Bayar DATETIME, IN LockYN VARCHAR(1), IN LoginID VARCHAR(50), IN Tipe VARCHAR(10), IN Aplikasi VARCHAR(50))
BEGIN
  IF Tipe = 'UBAH' THEN
    DELETE d FROM TransAP_Detail d WHERE d.Kode_AP = Kode_AP;
    UPDATE TransAP_Header h SET h.Supplier_ID = Supplier_ID, h.Kode_Bayar = COALESCE(Kode_Bayar, ''), h.Kd_Acc = COALESCE(Kd_Acc, ''),
      h.Nama_Acc = COALESCE(Nama_Acc, ''), h.Jml_Bayar = Jml_Bayar, h.Keterangan = COALESCE(Keterangan, ''), h.Tgl_Bayar = Tgl_Bayar,
      h.LockYN = LockYN, h.LoginID = LoginID, h.Aplikasi = Aplikasi, h.UpdateTime = NOW()
    WHERE h.Kode_AP = Kode_AP AND h.LockYN = 'N';
  ELSE
    INSERT INTO TransAP_Header (Kode_AP, Supplier_ID, Kode_Bayar, Kd_Acc, Nama_Acc, Jml_Bayar, Keterangan, Tgl_AP, Tgl_Bayar,
      LockYN, LoginID, Aplikasi, UpdateTime)
    VALUES (Kode_AP, Supplier_ID, COALESCE(Kode_Bayar, ''), COALESCE(Kd_Acc, ''), COALESCE(Nama_Acc, ''), Jml_Bayar,
      COALESCE(Keterangan, ''), NOW(), Tgl_Bayar, LockYN, LoginID, Aplikasi, NOW());
  END IF;
END //

CREATE OR REPLACE PROCEDURE spTransAPDetailIU(IN Kode_AP VARCHAR(25), IN No_Urut INT, IN Invoice_Num VARCHAR(25),
  IN Invoice_Datetime DATETIME, IN Tgl_JatuhTempo DATETIME, IN Total_DP DECIMAL(18,2), IN Total_Invoice DECIMAL(18,2),
  IN Supplier_ID VARCHAR(4), IN LoginID VARCHAR(50))
BEGIN
  REPLACE INTO TransAP_Detail (Kode_AP, No_Urut, Invoice_Num, Invoice_Datetime, Tgl_JatuhTempo, Total_DP, Total_Invoice,
    Supplier_ID, LoginID, UpdateTime)
  VALUES (Kode_AP, No_Urut, Invoice_Num, Invoice_Datetime, Tgl_JatuhTempo, COALESCE(Total_DP, 0), Total_Invoice,
    Supplier_ID, LoginID, NOW());
END //

-- With LockYN 'Y' the line is paid: the invoice (or down payment) takes the payment and is paid
-- off once covered (MariaDB sets in order, so Lunas first, from the sum before), and the journal
-- under the AP number debits the payable (210.100.000, sub journal the supplier) or the down
-- payment's account, and credits the cash or bank account.
CREATE OR REPLACE PROCEDURE spTransAPJurnalIU(IN LockYN VARCHAR(1), IN Kode_AP VARCHAR(25), IN Supplier_ID VARCHAR(4),
  IN Outlet_ID VARCHAR(3), IN Invoice_Num VARCHAR(25), IN No_Urut INT, IN Kd_Acc VARCHAR(11), IN Nama_Acc VARCHAR(100),
  IN Tgl_Bayar DATETIME, IN TotalPAY DECIMAL(18,2), IN Bayar DECIMAL(18,2), IN LoginID VARCHAR(50), IN Aplikasi VARCHAR(50))
BEGIN
  DECLARE vAccD VARCHAR(11) DEFAULT COALESCE((SELECT p.Acc_DP FROM Down_Payment p
    WHERE p.Invoice_Num = Invoice_Num AND p.Supplier_ID = Supplier_ID), '210.100.000');
  DECLARE vOutlet VARCHAR(10) DEFAULT COALESCE((SELECT o.Nama_Outlet FROM Master_Outlet o WHERE o.Kd_Outlet = Outlet_ID), '');
  DECLARE vKet VARCHAR(100) DEFAULT LEFT(CONCAT('PEMBAYARAN AP ', Kode_AP, ' INV ', Invoice_Num), 100);
  DECLARE vUrut INT;
  IF LockYN = 'Y' THEN
    UPDATE TransAP_Header h SET h.Kd_Outlet = COALESCE(Outlet_ID, '') WHERE h.Kode_AP = Kode_AP;
    UPDATE TransAP_Detail d SET d.Bayar = Bayar WHERE d.Kode_AP = Kode_AP AND d.No_Urut = No_Urut;
    UPDATE Invoice_Header i SET i.Lunas = IF(i.Total_Bayar + Bayar >= i.Total_Invoice, 'YES', 'NO'), i.Total_Bayar = i.Total_Bayar + Bayar
    WHERE i.Invoice_Num = Invoice_Num AND i.Supplier_ID = Supplier_ID;
    UPDATE Down_Payment p SET p.Lunas = IF(p.Total_Bayar + Bayar >= p.Jml_DP, 'Y', 'N'), p.Total_Bayar = p.Total_Bayar + Bayar
    WHERE p.Invoice_Num = Invoice_Num AND p.Supplier_ID = Supplier_ID;
    IF NOT EXISTS (SELECT 1 FROM Jurnal_Header j WHERE j.Kd_Jurnal = Kode_AP) THEN
      INSERT INTO Jurnal_Header (Kd_Jurnal, Ket_Jurnal, Jurnal_DT, Nama_Payment, Aplikasi, LoginID, UpdateTime)
      VALUES (Kode_AP, CONCAT('PEMBAYARAN AP ', Kode_AP), Tgl_Bayar, '', Aplikasi, LoginID, NOW());
    END IF;
    SELECT COALESCE(MAX(j.No_Urut), 0) INTO vUrut FROM Jurnal_Detail j WHERE j.Kd_Jurnal = Kode_AP;
    INSERT INTO Jurnal_Detail (Kd_Jurnal, No_Urut, Kd_Acc, Nama_Acc, Nama_Outlet, Ket_Acc, Tipe_Jurnal, Nilai_Jurnal,
      Sub_Jurnal, LoginID, Aplikasi, UpdateTime)
    VALUES
      (Kode_AP, vUrut + 1, vAccD, COALESCE((SELECT c.Nama_Acc FROM Master_COA c WHERE c.Kd_Acc = vAccD), ''),
       vOutlet, vKet, 'D', Bayar, Supplier_ID, LoginID, Aplikasi, NOW()),
      (Kode_AP, vUrut + 2, Kd_Acc, COALESCE((SELECT c.Nama_Acc FROM Master_COA c WHERE c.Kd_Acc = Kd_Acc), Nama_Acc),
       vOutlet, vKet, 'K', Bayar, '', LoginID, Aplikasi, NOW());
  END IF;
END //

-- frmPrint.SetReportAP: the AP with its invoices.
CREATE OR REPLACE PROCEDURE spRptAP(IN Kode_AP VARCHAR(25))
BEGIN
  SELECT h.Kode_AP, h.Tgl_AP, h.Tgl_Bayar, h.Supplier_ID, COALESCE(s.Supplier_Name, '') AS Supplier_Name, h.Kode_Bayar,
         h.Kd_Acc, h.Nama_Acc, h.Jml_Bayar, h.Keterangan, h.LockYN, h.Kd_Outlet, d.No_Urut, d.Invoice_Num,
         d.Invoice_Datetime, d.Tgl_JatuhTempo, d.Total_DP, d.Total_Invoice, d.Bayar
  FROM TransAP_Header h
  JOIN TransAP_Detail d ON d.Kode_AP = h.Kode_AP
  LEFT JOIN Master_Supplier s ON s.Supplier_ID = h.Supplier_ID
  WHERE h.Kode_AP = Kode_AP ORDER BY d.No_Urut;
END //

DELIMITER ;
