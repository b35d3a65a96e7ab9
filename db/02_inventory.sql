-- Stock: outlets, items, transfers (Perlengkapan / Ke Outlet), adjustments, the stock movements,
-- the stock journals with their COA mapping, and the two stock reports.
-- Re-runnable: loaded on every start; the seed never overwrites rows already there.
-- Procedure parameters carry the names the callers send; inside the bodies every column is
-- qualified, because an unqualified name that matches a parameter means the parameter.

CREATE TABLE IF NOT EXISTS Master_Outlet (
  Kd_Outlet   VARCHAR(3)   NOT NULL PRIMARY KEY,
  Nama_Outlet VARCHAR(10)  NOT NULL,
  Keterangan  VARCHAR(50)  NOT NULL DEFAULT '',
  Alamat      VARCHAR(150) NOT NULL DEFAULT '',
  Kategori    VARCHAR(1)   NOT NULL DEFAULT 'R',   -- 'P' Premium, 'R' Regular
  ActiveYN    VARCHAR(1)   NOT NULL DEFAULT 'Y',
  LoginID     VARCHAR(50)  NULL,
  UpdateTime  DATETIME     NULL
);

-- Pembagi: unit-3 per unit-1 (Qty3 = Qty1 * Pembagi). HPP: cost of one unit 3, the value of
-- the stock journals. Kd_Department: the item's line (Kd_Detail) in the COA mapping.
CREATE TABLE IF NOT EXISTS Master_Barang (
  Kd_Barang     VARCHAR(7)    NOT NULL PRIMARY KEY,
  Nama_Barang   VARCHAR(50)   NOT NULL,
  Kd_Department VARCHAR(5)    NOT NULL DEFAULT '',
  Satuan1       VARCHAR(10)   NOT NULL DEFAULT '',
  Satuan3       VARCHAR(10)   NOT NULL DEFAULT '',
  Pembagi       DECIMAL(18,4) NOT NULL DEFAULT 1,
  HPP           DECIMAL(18,4) NOT NULL DEFAULT 0,
  ActiveYN      VARCHAR(1)    NOT NULL DEFAULT 'Y',
  LoginID       VARCHAR(50)   NULL,
  UpdateTime    DATETIME      NULL
);

CREATE TABLE IF NOT EXISTS Master_COA (
  Kd_Acc         VARCHAR(11)   NOT NULL PRIMARY KEY,
  Nama_Acc       VARCHAR(100)  NOT NULL,
  Type_Acc       VARCHAR(20)   NOT NULL DEFAULT 'D',
  Cat_Acc        VARCHAR(20)   NOT NULL DEFAULT 'DEBET',
  Kd_Header      VARCHAR(11)   NULL,
  Type_Saldo     VARCHAR(20)   NOT NULL DEFAULT 'HO',  -- HO, KAS, OUTLET, SUPPLIER
  Saldo_Awal_Acc DECIMAL(18,2) NOT NULL DEFAULT 0,
  Level_Acc      INT           NOT NULL DEFAULT 1,
  ID_Karyawan    VARCHAR(50)   NULL,
  UpdateTime     DATETIME      NULL
);

-- COA mapping (frmMapCOADept): a department of items or menus with its Tipe_Trans
-- ('TRANSFER OUT', 'PERLENGKAPAN', 'TIDAK ADA'), and its lines with the accounts.
CREATE TABLE IF NOT EXISTS MappingCOA_BrgMenu (
  Jenis      VARCHAR(10) NOT NULL,   -- 'BARANG' or 'MENU'
  Kd_Dept    VARCHAR(5)  NOT NULL,
  Nama_Dept  VARCHAR(50) NOT NULL DEFAULT '',
  Tipe_Trans VARCHAR(20) NOT NULL DEFAULT 'TIDAK ADA',
  LoginID    VARCHAR(50) NULL,
  UpdateTime DATETIME    NULL,
  PRIMARY KEY (Jenis, Kd_Dept)
);

CREATE TABLE IF NOT EXISTS MappingCOA_BrgMenu_Detail (
  Jenis       VARCHAR(10) NOT NULL,
  Kd_Dept     VARCHAR(5)  NOT NULL,
  Kd_Detail   VARCHAR(5)  NOT NULL,   -- '<dept>-<n>'
  Nama_Detail VARCHAR(50) NOT NULL DEFAULT '',
  Acc_Default VARCHAR(11) NOT NULL DEFAULT '',   -- stock (ROG)
  Acc_HPP     VARCHAR(11) NOT NULL DEFAULT '',   -- cost / expense
  Acc_SJ      VARCHAR(11) NOT NULL DEFAULT '',   -- goods sent out (surat jalan)
  LoginID     VARCHAR(50) NULL,
  UpdateTime  DATETIME    NULL,
  PRIMARY KEY (Jenis, Kd_Dept, Kd_Detail)
);

-- Journals (frmJurnalUmum / frmJurnalKas write them through spJurnalHeaderIU / spJurnalDetailIU;
-- the stock journals use the transaction number as Kd_Jurnal).
CREATE TABLE IF NOT EXISTS Jurnal_Header (
  Kd_Jurnal    VARCHAR(20)  NOT NULL PRIMARY KEY,
  Ket_Jurnal   VARCHAR(100) NOT NULL DEFAULT '',
  Jurnal_DT    DATETIME     NOT NULL,
  Nama_Payment VARCHAR(50)  NULL,
  Aplikasi     VARCHAR(50)  NULL,
  LoginID      VARCHAR(100) NULL,
  UpdateTime   DATETIME     NULL
);

CREATE TABLE IF NOT EXISTS Jurnal_Detail (
  Kd_Jurnal    VARCHAR(20)   NOT NULL,
  No_Urut      INT           NOT NULL,
  Kd_Acc       VARCHAR(11)   NOT NULL,
  Nama_Acc     VARCHAR(100)  NOT NULL DEFAULT '',
  Nama_Outlet  VARCHAR(10)   NOT NULL DEFAULT '',
  Ket_Acc      VARCHAR(100)  NOT NULL DEFAULT '',
  Tipe_Jurnal  VARCHAR(1)    NOT NULL,   -- 'D' or 'K'
  Nilai_Jurnal DECIMAL(18,2) NOT NULL DEFAULT 0,
  Sub_Jurnal   VARCHAR(10)   NOT NULL DEFAULT '',
  LoginID      VARCHAR(100)  NULL,
  Aplikasi     VARCHAR(50)   NULL,
  UpdateTime   DATETIME      NULL,
  PRIMARY KEY (Kd_Jurnal, No_Urut)
);

-- Transfers out of an outlet: HO transfers (Jenis 'PERLENGKAPAN' or 'TRANSFER OUT') and the
-- outlets' own, imported by Receive Data (Jenis NULL; Proses_YN 'N' until its day's journal refresh).
CREATE TABLE IF NOT EXISTS TransferOut_Header (
  TransferOut_Num  VARCHAR(17)  NOT NULL,
  Kd_Outlet        VARCHAR(3)   NOT NULL,   -- source
  Lokasi_Tujuan    VARCHAR(3)   NOT NULL,   -- destination
  No_SR            VARCHAR(20)  NOT NULL DEFAULT '',
  Keterangan       VARCHAR(100) NOT NULL DEFAULT '',
  TransferOut_Date DATETIME     NOT NULL,
  Jenis            VARCHAR(20)  NULL,
  Proses_YN        VARCHAR(1)   NULL,
  ID_Karyawan      VARCHAR(50)  NULL,
  UpdateTime       DATETIME     NULL,
  PRIMARY KEY (TransferOut_Num, Kd_Outlet)
);

CREATE TABLE IF NOT EXISTS TransferOut_Detail (
  TransferOut_Num VARCHAR(17)   NOT NULL,
  Kd_Outlet       VARCHAR(3)    NOT NULL,
  No_Urut         SMALLINT      NOT NULL,
  Kd_Barang       VARCHAR(11)   NOT NULL,
  Nama_Barang     VARCHAR(50)   NOT NULL DEFAULT '',
  Qty1            DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1         VARCHAR(10)   NOT NULL DEFAULT '',
  Qty3            DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3         VARCHAR(10)   NOT NULL DEFAULT '',
  StockSaatIni    DECIMAL(18,4) NOT NULL DEFAULT 0,
  Lokasi_Tujuan   VARCHAR(3)    NULL,
  LoginID         VARCHAR(50)   NULL,
  UpdateTime      DATETIME      NULL,
  PRIMARY KEY (TransferOut_Num, Kd_Outlet, No_Urut)
);

-- Stock movements, one per outlet, transaction, item and kind. Quantities are signed:
-- + into the outlet, - out of it; the stock of an item is SUM(Qty_3).
CREATE TABLE IF NOT EXISTS Stok_Barang (
  ID          INT           NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Kd_Outlet   VARCHAR(3)    NOT NULL,
  Nama_Outlet VARCHAR(10)   NOT NULL DEFAULT '',
  Tanggal     DATETIME      NOT NULL,
  Kode_Trans  VARCHAR(30)   NOT NULL,
  Kd_Barang   VARCHAR(11)   NOT NULL,
  Qty_Barang  DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1     VARCHAR(10)   NOT NULL DEFAULT '',
  Qty_3       DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3     VARCHAR(10)   NOT NULL DEFAULT '',
  Qty_Used    DECIMAL(18,4) NOT NULL DEFAULT 0,
  Jenis       VARCHAR(50)   NOT NULL,   -- TRANSFEROUT, ADJUSTMENT, ...
  UpdateTime  DATETIME      NULL,
  UNIQUE KEY (Kd_Outlet, Kode_Trans, Kd_Barang, Jenis),
  KEY (Kd_Outlet, Kd_Barang, Tanggal)
);

-- Inventory received by an outlet (Qty_Used of it already used), and the inventory used out of
-- a source outlet towards a destination.
CREATE TABLE IF NOT EXISTS Persediaan (
  ID          INT           NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Kd_Outlet   VARCHAR(3)    NOT NULL,
  Nama_Outlet VARCHAR(10)   NOT NULL DEFAULT '',
  Tanggal     DATETIME      NOT NULL,
  Kode_Trans  VARCHAR(30)   NOT NULL,
  Kd_Barang   VARCHAR(11)   NOT NULL,
  Qty_Barang  DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1     VARCHAR(10)   NOT NULL DEFAULT '',
  Qty_3       DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3     VARCHAR(10)   NOT NULL DEFAULT '',
  Qty_Used    DECIMAL(18,4) NOT NULL DEFAULT 0,
  Tipe        VARCHAR(20)   NOT NULL,
  Asal_Outlet VARCHAR(3)    NULL,
  LoginID     VARCHAR(50)   NULL,
  UpdateTime  DATETIME      NULL,
  UNIQUE KEY (Kd_Outlet, Kode_Trans, Kd_Barang)
);

CREATE TABLE IF NOT EXISTS Persediaan_Detail (
  ID          INT           NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Asal_ID     VARCHAR(3)    NOT NULL,
  Asal_Nama   VARCHAR(10)   NOT NULL DEFAULT '',
  Tujuan_ID   VARCHAR(3)    NOT NULL,
  Tujuan_Nama VARCHAR(10)   NOT NULL DEFAULT '',
  Tanggal     DATETIME      NOT NULL,
  Kode_Trans  VARCHAR(30)   NOT NULL,
  Kd_Barang   VARCHAR(11)   NOT NULL,
  Qty_3       DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3     VARCHAR(10)   NOT NULL DEFAULT '',
  Qty_Used    DECIMAL(18,4) NOT NULL DEFAULT 0,
  Tipe        VARCHAR(20)   NOT NULL,
  LoginID     VARCHAR(50)   NULL,
  UpdateTime  DATETIME      NULL,
  UNIQUE KEY (Asal_ID, Kode_Trans, Kd_Barang)
);

-- Stock corrections (frmAdjStok); Kirim 'N' until Send Data has sent them to the outlet
-- (spInsertProsesData 'ADJUST' sets 'Y').
CREATE TABLE IF NOT EXISTS Adjustment_Stok (
  No_Adjust   VARCHAR(17)   NOT NULL PRIMARY KEY,
  Kd_Outlet   VARCHAR(3)    NOT NULL,
  Nama_Outlet VARCHAR(10)   NOT NULL DEFAULT '',
  Tgl_Adjust  DATETIME      NOT NULL,
  Kd_Barang   VARCHAR(11)   NOT NULL,
  Nama_Barang VARCHAR(50)   NOT NULL DEFAULT '',
  Tipe        VARCHAR(10)   NOT NULL,   -- 'TAMBAH' or 'KURANG'
  Qty1        DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1     VARCHAR(10)   NOT NULL DEFAULT '',
  Qty3        DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3     VARCHAR(10)   NOT NULL DEFAULT '',
  Keterangan  VARCHAR(100)  NOT NULL DEFAULT '',
  Kirim       VARCHAR(1)    NOT NULL DEFAULT 'N',
  Tgl_Kirim   DATETIME      NULL,
  LoginID     VARCHAR(50)   NULL,
  UpdateTime  DATETIME      NULL
);

-- Outlet list of the pickers and of frmOutlet, columns in the order frmOutlet reads them.
CREATE OR REPLACE VIEW vwOutlet AS
SELECT o.Kd_Outlet AS Kode, o.Nama_Outlet, o.Keterangan, o.Alamat,
       IF(o.Kategori = 'P', 'Premium', 'Regular') AS Kategori,
       IF(o.ActiveYN = 'Y', 'Aktif', 'Tidak Aktif') AS Status
FROM Master_Outlet o;

-- Transfer lists: columns 0-8 in the order the transfer screens read them.
CREATE OR REPLACE VIEW vwTransferOut AS
SELECT h.TransferOut_Num AS `No`, h.Kd_Outlet AS IDAsal, COALESCE(oa.Nama_Outlet, '') AS NamaAsal,
       COALESCE(oa.Keterangan, '') AS KetAsal, h.Lokasi_Tujuan AS IDTujuan,
       COALESCE(ot.Nama_Outlet, '') AS NamaTujuan, COALESCE(ot.Keterangan, '') AS KetTujuan,
       h.TransferOut_Date AS TglTrans, h.Keterangan, h.Jenis
FROM TransferOut_Header h
LEFT JOIN Master_Outlet oa ON oa.Kd_Outlet = h.Kd_Outlet
LEFT JOIN Master_Outlet ot ON ot.Kd_Outlet = h.Lokasi_Tujuan;

CREATE OR REPLACE VIEW vwTransferPerlengkapan AS
SELECT v.`No`, v.IDAsal, v.NamaAsal, v.KetAsal, v.IDTujuan, v.NamaTujuan, v.KetTujuan, v.TglTrans, v.Keterangan
FROM vwTransferOut v WHERE v.Jenis = 'PERLENGKAPAN';

CREATE OR REPLACE VIEW vwTransferKeOutlet AS
SELECT v.`No`, v.IDAsal, v.NamaAsal, v.KetAsal, v.IDTujuan, v.NamaTujuan, v.KetTujuan, v.TglTrans, v.Keterangan
FROM vwTransferOut v WHERE v.Jenis = 'TRANSFER OUT';

-- Adjustment list of frmAdjStok.
CREATE OR REPLACE VIEW vwAdjustmentStok AS
SELECT a.No_Adjust AS `No`, a.Tgl_Adjust AS Tanggal, a.Kd_Outlet AS IDOutlet, a.Nama_Outlet AS NamaOutlet,
       a.Kd_Barang, a.Nama_Barang, a.Tipe, a.Qty1, a.Satuan1, a.Qty3, a.Satuan3, a.Keterangan, a.Kirim
FROM Adjustment_Stok a;

DELIMITER //

-- exec spGetNewID_TransPlkp @Tanggal, @IDAsal: the next transfer number of the source outlet and
-- day, 'TI-<outlet>-<yyMMdd>-<nnn>' (17 characters). It does not reserve the number.
CREATE OR REPLACE PROCEDURE spGetNewID_TransPlkp(IN Tanggal DATETIME, IN IDAsal VARCHAR(3))
BEGIN
  DECLARE vPrefix VARCHAR(14) DEFAULT CONCAT('TI-', IDAsal, '-', DATE_FORMAT(COALESCE(Tanggal, NOW()), '%y%m%d'), '-');
  SELECT CONCAT(vPrefix, LPAD(COALESCE(MAX(CAST(SUBSTRING(h.TransferOut_Num, CHAR_LENGTH(vPrefix) + 1) AS UNSIGNED)), 0) + 1, 3, '0')) AS NewID
  FROM TransferOut_Header h WHERE h.TransferOut_Num LIKE CONCAT(vPrefix, '%');
END //

-- Items of an outlet with their stock: No, Name, Desc, stock in unit 1, Satuan1, stock in
-- unit 3, Satuan3, Pembagi. spBarangStockReady: only items in stock (transfers);
-- spBarangStockAll: every active item (adjustments).
CREATE OR REPLACE PROCEDURE spBarangStockAll(IN IDAsal VARCHAR(3))
BEGIN
  SELECT b.Kd_Barang AS `No`, b.Nama_Barang AS `Name`, b.Kd_Department AS `Desc`,
         CAST(COALESCE(SUM(s.Qty_3), 0) / NULLIF(b.Pembagi, 0) AS DECIMAL(18,4)) AS Qty1, b.Satuan1,
         CAST(COALESCE(SUM(s.Qty_3), 0) AS DECIMAL(18,4)) AS Qty3, b.Satuan3, b.Pembagi
  FROM Master_Barang b
  LEFT JOIN Stok_Barang s ON s.Kd_Barang = b.Kd_Barang AND s.Kd_Outlet = IDAsal
  WHERE b.ActiveYN = 'Y'
  GROUP BY b.Kd_Barang, b.Nama_Barang, b.Kd_Department, b.Satuan1, b.Satuan3, b.Pembagi
  ORDER BY b.Nama_Barang;
END //

CREATE OR REPLACE PROCEDURE spBarangStockReady(IN IDAsal VARCHAR(3))
BEGIN
  SELECT b.Kd_Barang AS `No`, b.Nama_Barang AS `Name`, b.Kd_Department AS `Desc`,
         CAST(SUM(s.Qty_3) / NULLIF(b.Pembagi, 0) AS DECIMAL(18,4)) AS Qty1, b.Satuan1,
         CAST(SUM(s.Qty_3) AS DECIMAL(18,4)) AS Qty3, b.Satuan3, b.Pembagi
  FROM Master_Barang b
  JOIN Stok_Barang s ON s.Kd_Barang = b.Kd_Barang AND s.Kd_Outlet = IDAsal
  WHERE b.ActiveYN = 'Y'
  GROUP BY b.Kd_Barang, b.Nama_Barang, b.Kd_Department, b.Satuan1, b.Satuan3, b.Pembagi
  HAVING SUM(s.Qty_3) > 0
  ORDER BY b.Nama_Barang;
END //

-- exec spListItemTI @NoTI: the lines of a transfer; "NEW ID"/"KOSONG" give no rows, same columns.
CREATE OR REPLACE PROCEDURE spListItemTI(IN NoTI VARCHAR(17))
BEGIN
  SELECT d.No_Urut AS `No`, d.Kd_Barang, d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3,
         CAST(IF(d.Qty1 = 0, 1, d.Qty3 / d.Qty1) AS DECIMAL(18,4)) AS Pembagi, d.StockSaatIni
  FROM TransferOut_Detail d WHERE d.TransferOut_Num = NoTI ORDER BY d.No_Urut;
END //

-- EXEC spTransOutHeaderIU @Kode, @Tujuan, '', @Keterangan, @Tanggal, @LoginID, @Asal, @Tipe, '<kind>'
-- BARU inserts the header; UBAH updates it and clears what its lines wrote, so they are re-sent.
CREATE OR REPLACE PROCEDURE spTransOutHeaderIU(IN Kode VARCHAR(17), IN Tujuan VARCHAR(3), IN No_SR VARCHAR(20),
  IN Keterangan VARCHAR(100), IN Tanggal DATETIME, IN LoginID VARCHAR(50), IN Asal VARCHAR(3),
  IN Tipe VARCHAR(10), IN Jenis VARCHAR(20))
BEGIN
  IF Tipe = 'UBAH' THEN
    DELETE d FROM TransferOut_Detail d WHERE d.TransferOut_Num = Kode AND d.Kd_Outlet = Asal;
    DELETE s FROM Stok_Barang s WHERE s.Kode_Trans = Kode;
    DELETE p FROM Persediaan p WHERE p.Kode_Trans = Kode;
    DELETE p FROM Persediaan_Detail p WHERE p.Kode_Trans = Kode;
    DELETE j FROM Jurnal_Detail j WHERE j.Kd_Jurnal = Kode;
    DELETE j FROM Jurnal_Header j WHERE j.Kd_Jurnal = Kode;
    UPDATE TransferOut_Header h
    SET h.Lokasi_Tujuan = Tujuan, h.No_SR = COALESCE(No_SR, ''), h.Keterangan = COALESCE(Keterangan, ''),
        h.TransferOut_Date = Tanggal, h.Jenis = Jenis, h.ID_Karyawan = LoginID, h.UpdateTime = NOW()
    WHERE h.TransferOut_Num = Kode AND h.Kd_Outlet = Asal;
  ELSE
    INSERT INTO TransferOut_Header (TransferOut_Num, Kd_Outlet, Lokasi_Tujuan, No_SR, Keterangan,
      TransferOut_Date, Jenis, ID_Karyawan, UpdateTime)
    VALUES (Kode, Asal, Tujuan, COALESCE(No_SR, ''), COALESCE(Keterangan, ''), Tanggal, Jenis, LoginID, NOW());
  END IF;
END //

CREATE OR REPLACE PROCEDURE spTransOutDetailIU(IN TransferOut_Num VARCHAR(17), IN No_Urut INT,
  IN Kd_Barang VARCHAR(11), IN Nama_Barang VARCHAR(50), IN Qty1 DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty_3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN StockSaatIni DECIMAL(18,4), IN Asal_Outlet VARCHAR(3),
  IN Tujuan_Outlet VARCHAR(3), IN LoginID VARCHAR(50))
BEGIN
  REPLACE INTO TransferOut_Detail (TransferOut_Num, Kd_Outlet, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1,
    Qty3, Satuan3, StockSaatIni, Lokasi_Tujuan, LoginID, UpdateTime)
  VALUES (TransferOut_Num, Asal_Outlet, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1,
    Qty_3, Satuan3, COALESCE(StockSaatIni, 0), Tujuan_Outlet, LoginID, NOW());
END //

-- A stock movement of one outlet. TRANSFEROUT is stored as stock out; other kinds keep the sign
-- they are sent with (an ADJUSTMENT that lowers the stock comes negative).
CREATE OR REPLACE PROCEDURE spStok_BarangIU(IN Kd_Outlet VARCHAR(3), IN Nama_Outlet VARCHAR(10), IN `Date` DATETIME,
  IN Kode_Trans VARCHAR(30), IN Kd_Barang VARCHAR(11), IN Qty_Barang DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty_3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Qty_Used DECIMAL(18,4), IN Jenis VARCHAR(50))
BEGIN
  REPLACE INTO Stok_Barang (Kd_Outlet, Nama_Outlet, Tanggal, Kode_Trans, Kd_Barang, Qty_Barang, Satuan1,
    Qty_3, Satuan3, Qty_Used, Jenis, UpdateTime)
  VALUES (Kd_Outlet, COALESCE(Nama_Outlet, ''), COALESCE(`Date`, NOW()), Kode_Trans, Kd_Barang,
    IF(Jenis = 'TRANSFEROUT', -ABS(Qty_Barang), Qty_Barang), COALESCE(Satuan1, ''),
    IF(Jenis = 'TRANSFEROUT', -ABS(Qty_3), Qty_3), COALESCE(Satuan3, ''), COALESCE(Qty_Used, 0), Jenis, NOW());
END //

CREATE OR REPLACE PROCEDURE spPersediaan_DetailIU(IN Asal_ID VARCHAR(3), IN Asal_Nama VARCHAR(10),
  IN Tujuan_ID VARCHAR(3), IN Tujuan_Nama VARCHAR(10), IN `Date` DATETIME, IN Kode_Trans VARCHAR(30),
  IN Kd_Barang VARCHAR(11), IN Qty_3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Qty_Used DECIMAL(18,4),
  IN LoginID VARCHAR(50), IN Tipe VARCHAR(20))
BEGIN
  REPLACE INTO Persediaan_Detail (Asal_ID, Asal_Nama, Tujuan_ID, Tujuan_Nama, Tanggal, Kode_Trans, Kd_Barang,
    Qty_3, Satuan3, Qty_Used, Tipe, LoginID, UpdateTime)
  VALUES (Asal_ID, COALESCE(Asal_Nama, ''), Tujuan_ID, COALESCE(Tujuan_Nama, ''), COALESCE(`Date`, NOW()),
    Kode_Trans, Kd_Barang, Qty_3, COALESCE(Satuan3, ''), COALESCE(Qty_Used, 0), Tipe, LoginID, NOW());
END //

CREATE OR REPLACE PROCEDURE spPersediaanIU(IN Kd_Outlet VARCHAR(3), IN Nama_Outlet VARCHAR(10), IN `Date` DATETIME,
  IN Kode_Trans VARCHAR(30), IN Kd_Barang VARCHAR(11), IN Qty_Barang DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty_3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Qty_Used DECIMAL(18,4), IN LoginID VARCHAR(50),
  IN Tipe VARCHAR(20), IN Asal_Outlet VARCHAR(3))
BEGIN
  REPLACE INTO Persediaan (Kd_Outlet, Nama_Outlet, Tanggal, Kode_Trans, Kd_Barang, Qty_Barang, Satuan1, Qty_3,
    Satuan3, Qty_Used, Tipe, Asal_Outlet, LoginID, UpdateTime)
  VALUES (Kd_Outlet, COALESCE(Nama_Outlet, ''), COALESCE(`Date`, NOW()), Kode_Trans, Kd_Barang, Qty_Barang,
    COALESCE(Satuan1, ''), Qty_3, COALESCE(Satuan3, ''), COALESCE(Qty_Used, 0), Tipe, Asal_Outlet, LoginID, NOW());
END //

-- The journal of one item of a transfer, by the COA mapping whose Tipe_Trans is the transfer's
-- kind ('PERLENGKAPAN': debit Acc_HPP; 'TRANSFER OUT': debit Acc_SJ; credit Acc_Default), at
-- Qty3 * HPP. An item without a mapping line or without a value gets no journal.
CREATE OR REPLACE PROCEDURE spStockJurnalTransPerlengkapan(IN Kode_Trans VARCHAR(30), IN Kd_Barang VARCHAR(11),
  IN LoginID VARCHAR(100), IN Aplikasi VARCHAR(50))
BEGIN
  DECLARE vJenis VARCHAR(20);
  DECLARE vTgl DATETIME;
  DECLARE vAsal, vTujuan VARCHAR(10);
  DECLARE vAccD, vAccK VARCHAR(11);
  DECLARE vNilai DECIMAL(18,2);
  DECLARE vKet VARCHAR(100);
  DECLARE vUrut INT;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET vNilai = NULL;

  SELECT h.Jenis, h.TransferOut_Date, COALESCE(oa.Nama_Outlet, ''), COALESCE(ot.Nama_Outlet, ''),
         IF(h.Jenis = 'PERLENGKAPAN', m.Acc_HPP, m.Acc_SJ), m.Acc_Default, ROUND(d.Qty3 * b.HPP, 2),
         LEFT(CONCAT(d.Kd_Barang, ' ', d.Nama_Barang, ' ', d.Qty3, ' ', d.Satuan3), 100)
    INTO vJenis, vTgl, vAsal, vTujuan, vAccD, vAccK, vNilai, vKet
  FROM TransferOut_Header h
  JOIN TransferOut_Detail d ON d.TransferOut_Num = h.TransferOut_Num AND d.Kd_Outlet = h.Kd_Outlet AND d.Kd_Barang = Kd_Barang
  JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
  JOIN MappingCOA_BrgMenu_Detail m ON m.Jenis = 'BARANG' AND m.Kd_Detail = b.Kd_Department
  JOIN MappingCOA_BrgMenu g ON g.Jenis = m.Jenis AND g.Kd_Dept = m.Kd_Dept AND g.Tipe_Trans = h.Jenis
  LEFT JOIN Master_Outlet oa ON oa.Kd_Outlet = h.Kd_Outlet
  LEFT JOIN Master_Outlet ot ON ot.Kd_Outlet = h.Lokasi_Tujuan
  WHERE h.TransferOut_Num = Kode_Trans
  LIMIT 1;

  IF vNilai > 0 AND vAccD <> '' AND vAccK <> '' THEN
    IF NOT EXISTS (SELECT 1 FROM Jurnal_Header j WHERE j.Kd_Jurnal = Kode_Trans) THEN
      INSERT INTO Jurnal_Header (Kd_Jurnal, Ket_Jurnal, Jurnal_DT, Nama_Payment, Aplikasi, LoginID, UpdateTime)
      VALUES (Kode_Trans, CONCAT('TRANSFER ', vJenis, ' ', Kode_Trans), vTgl, '', Aplikasi, LoginID, NOW());
    END IF;
    SELECT COALESCE(MAX(j.No_Urut), 0) INTO vUrut FROM Jurnal_Detail j WHERE j.Kd_Jurnal = Kode_Trans;
    INSERT INTO Jurnal_Detail (Kd_Jurnal, No_Urut, Kd_Acc, Nama_Acc, Nama_Outlet, Ket_Acc, Tipe_Jurnal,
      Nilai_Jurnal, Sub_Jurnal, LoginID, Aplikasi, UpdateTime)
    VALUES
      (Kode_Trans, vUrut + 1, vAccD, COALESCE((SELECT c.Nama_Acc FROM Master_COA c WHERE c.Kd_Acc = vAccD), ''),
       vTujuan, vKet, 'D', vNilai, '', LoginID, Aplikasi, NOW()),
      (Kode_Trans, vUrut + 2, vAccK, COALESCE((SELECT c.Nama_Acc FROM Master_COA c WHERE c.Kd_Acc = vAccK), ''),
       vAsal, vKet, 'K', vNilai, '', LoginID, Aplikasi, NOW());
  END IF;
END //

-- spRptTransferInv @TransferOut_Num: the delivery note (Surat Jalan), one row per line.
CREATE OR REPLACE PROCEDURE spRptTransferInv(IN TransferOut_Num VARCHAR(17))
BEGIN
  SELECT h.TransferOut_Num, h.TransferOut_Date, h.Jenis, h.Kd_Outlet AS IDAsal, COALESCE(oa.Nama_Outlet, '') AS NamaAsal,
         h.Lokasi_Tujuan AS IDTujuan, COALESCE(ot.Nama_Outlet, '') AS NamaTujuan, COALESCE(ot.Alamat, '') AS AlamatTujuan,
         h.Keterangan, d.No_Urut, d.Kd_Barang, d.Nama_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3,
         COALESCE(k.Nama_Karyawan, h.ID_Karyawan) AS Pembuat
  FROM TransferOut_Header h
  JOIN TransferOut_Detail d ON d.TransferOut_Num = h.TransferOut_Num AND d.Kd_Outlet = h.Kd_Outlet
  LEFT JOIN Master_Outlet oa ON oa.Kd_Outlet = h.Kd_Outlet
  LEFT JOIN Master_Outlet ot ON ot.Kd_Outlet = h.Lokasi_Tujuan
  LEFT JOIN Data_Karyawan k ON k.ID_Karyawan = h.ID_Karyawan
  WHERE h.TransferOut_Num = TransferOut_Num
  ORDER BY d.No_Urut;
END //

-- frmAdjStok: records one correction under a new number 'AS-<outlet>-<yyMMdd>-<nnn>', moves the
-- stock (Tipe 'KURANG' lowers it) and returns the number.
CREATE OR REPLACE PROCEDURE spAdjustment_StokIU(IN Kd_Outlet VARCHAR(3), IN Nama_Outlet VARCHAR(10), IN `Date` DATETIME,
  IN Kd_Barang VARCHAR(11), IN Nama_Barang VARCHAR(50), IN Qty_Barang DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty_3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Tipe VARCHAR(10), IN Keterangan VARCHAR(100),
  IN LoginID VARCHAR(50))
BEGIN
  DECLARE vPrefix VARCHAR(14) DEFAULT CONCAT('AS-', Kd_Outlet, '-', DATE_FORMAT(COALESCE(`Date`, NOW()), '%y%m%d'), '-');
  DECLARE vKode VARCHAR(17);
  DECLARE vSign INT DEFAULT IF(Tipe = 'KURANG', -1, 1);
  SELECT CONCAT(vPrefix, LPAD(COALESCE(MAX(CAST(SUBSTRING(a.No_Adjust, CHAR_LENGTH(vPrefix) + 1) AS UNSIGNED)), 0) + 1, 3, '0'))
    INTO vKode FROM Adjustment_Stok a WHERE a.No_Adjust LIKE CONCAT(vPrefix, '%');
  INSERT INTO Adjustment_Stok (No_Adjust, Kd_Outlet, Nama_Outlet, Tgl_Adjust, Kd_Barang, Nama_Barang, Tipe, Qty1,
    Satuan1, Qty3, Satuan3, Keterangan, LoginID, UpdateTime)
  VALUES (vKode, Kd_Outlet, COALESCE(Nama_Outlet, ''), COALESCE(`Date`, NOW()), Kd_Barang, COALESCE(Nama_Barang, ''),
    Tipe, ABS(Qty_Barang), COALESCE(Satuan1, ''), ABS(Qty_3), COALESCE(Satuan3, ''), COALESCE(Keterangan, ''), LoginID, NOW());
  CALL spStok_BarangIU(Kd_Outlet, Nama_Outlet, `Date`, vKode, Kd_Barang, vSign * ABS(Qty_Barang), Satuan1,
    vSign * ABS(Qty_3), Satuan3, 0, 'ADJUSTMENT');
  SELECT vKode AS No_Adjust;
END //

-- exec spGET_Adjustment_Stok @IDAsal (Send Data): the outlet's corrections not sent yet. Column 3
-- is the quantity in unit 3 (positive; Tipe says which way), column 4 the date-time.
CREATE OR REPLACE PROCEDURE spGET_Adjustment_Stok(IN IDAsal VARCHAR(3))
BEGIN
  SELECT a.No_Adjust, a.Kd_Outlet, a.Kd_Barang, a.Qty3, a.Tgl_Adjust, a.Tipe, a.Satuan3, a.Qty1, a.Satuan1,
         REPLACE(a.Keterangan, '%', ' ') AS Keterangan
  FROM Adjustment_Stok a WHERE a.Kd_Outlet = IDAsal AND a.Kirim = 'N'
  ORDER BY a.No_Adjust;
END //

-- rptKartuStok: the opening balance, then every movement of the item at the outlet in the
-- period with its running balance (unit 3).
CREATE OR REPLACE PROCEDURE spRptKartuStok(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME,
  IN Brg VARCHAR(11))
BEGIN
  DECLARE vAwal DECIMAL(18,4);
  SELECT COALESCE(SUM(s.Qty_3), 0) INTO vAwal FROM Stok_Barang s
  WHERE s.Kd_Outlet = Outlet AND s.Kd_Barang = Brg AND s.Tanggal < DATE(DateFrom);
  SELECT o.Kd_Outlet, o.Nama_Outlet, b.Kd_Barang, b.Nama_Barang, b.Satuan3, x.Tanggal, x.Kode_Trans, x.Jenis,
         CAST(GREATEST(x.Qty, 0) AS DECIMAL(18,4)) AS Masuk, CAST(GREATEST(-x.Qty, 0) AS DECIMAL(18,4)) AS Keluar,
         CAST(vAwal + SUM(x.Qty) OVER (ORDER BY x.Urut, x.Tanggal, x.ID) AS DECIMAL(18,4)) AS Saldo
  FROM (SELECT 0 AS Urut, 0 AS ID, CAST(DATE(DateFrom) AS DATETIME) AS Tanggal, '' AS Kode_Trans,
               'SALDO AWAL' AS Jenis, CAST(0 AS DECIMAL(18,4)) AS Qty
        UNION ALL
        SELECT 1, s.ID, s.Tanggal, s.Kode_Trans, s.Jenis, s.Qty_3 FROM Stok_Barang s
        WHERE s.Kd_Outlet = Outlet AND s.Kd_Barang = Brg
          AND s.Tanggal >= DATE(DateFrom) AND s.Tanggal < DATE(DateTo) + INTERVAL 1 DAY) x
  JOIN Master_Outlet o ON o.Kd_Outlet = Outlet
  JOIN Master_Barang b ON b.Kd_Barang = Brg
  ORDER BY x.Urut, x.Tanggal, x.ID;
END //

-- rptDaftarInventory: per item of the range with stock movements at the outlet, the opening
-- balance, in, out and closing balance of the period (unit 3; closing also in unit 1).
CREATE OR REPLACE PROCEDURE spRptDaftarInventory(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME,
  IN BrgFrom VARCHAR(11), IN BrgTo VARCHAR(11))
BEGIN
  SELECT o.Kd_Outlet, o.Nama_Outlet, b.Kd_Barang, b.Nama_Barang, b.Satuan1, b.Satuan3, b.Pembagi,
         CAST(SUM(IF(s.Tanggal < DATE(DateFrom), s.Qty_3, 0)) AS DECIMAL(18,4)) AS Saldo_Awal,
         CAST(SUM(IF(s.Tanggal >= DATE(DateFrom) AND s.Qty_3 > 0, s.Qty_3, 0)) AS DECIMAL(18,4)) AS Masuk,
         CAST(SUM(IF(s.Tanggal >= DATE(DateFrom) AND s.Qty_3 < 0, -s.Qty_3, 0)) AS DECIMAL(18,4)) AS Keluar,
         CAST(SUM(s.Qty_3) AS DECIMAL(18,4)) AS Saldo_Akhir,
         CAST(SUM(s.Qty_3) / NULLIF(b.Pembagi, 0) AS DECIMAL(18,4)) AS Saldo_Akhir_Qty1
  FROM Stok_Barang s
  JOIN Master_Barang b ON b.Kd_Barang = s.Kd_Barang
  JOIN Master_Outlet o ON o.Kd_Outlet = s.Kd_Outlet
  WHERE s.Kd_Outlet = Outlet AND s.Tanggal < DATE(DateTo) + INTERVAL 1 DAY
    AND s.Kd_Barang >= COALESCE(BrgFrom, '') AND s.Kd_Barang <= COALESCE(BrgTo, 'ZZZZZ')
  GROUP BY o.Kd_Outlet, o.Nama_Outlet, b.Kd_Barang, b.Nama_Barang, b.Satuan1, b.Satuan3, b.Pembagi
  ORDER BY b.Kd_Barang;
END //

DELIMITER ;

-- Seed: the head office outlet (Send Data uses '001' / 'HO' / 'Head Office').
INSERT IGNORE INTO Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan, Kategori, ActiveYN)
  VALUES ('001', 'HO', 'Head Office', 'R', 'Y');
