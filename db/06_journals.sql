-- Journals: Jurnal Umum (frmJurnalUmum), Jurnal Transaksi Kas (frmJurnalKas), List Jurnal
-- (frmListJurnal), their prints, and the account and sub-journal pickers. The tables are
-- Jurnal_Header / Jurnal_Detail (db/02_inventory.sql), one set for every journal posted.
-- Codes: 'GL-nnnn-MM/yy' (Jurnal Umum) and 'KAS-nnnn-MM/yy' (Jurnal Kas), numbered per month;
-- the screens check an existing code's last five characters against the journal date.
-- Re-runnable: loaded on every start. Inside procedure bodies every column is qualified.

-- Postable accounts of the pickers: Type_Acc 'D' (stored 'D' or 'DETAIL'), 'H' otherwise.
CREATE OR REPLACE VIEW vwCOADetail AS
SELECT c.Kd_Acc, c.Nama_Acc, IF(c.Type_Acc IN ('D', 'DETAIL'), 'D', 'H') AS Type_Acc, c.Type_Saldo, c.Kd_Header
FROM Master_COA c;

-- Header lists, columns 0-3 read by position (code, payment, remark, date), Nilai = the total.
CREATE OR REPLACE VIEW vwJurnalTotal AS
SELECT h.Kd_Jurnal, h.Nama_Payment, h.Ket_Jurnal, h.Jurnal_DT,
       CAST(COALESCE((SELECT SUM(d.Nilai_Jurnal) FROM Jurnal_Detail d
                      WHERE d.Kd_Jurnal = h.Kd_Jurnal AND d.Tipe_Jurnal = 'D'), 0) AS DECIMAL(18,2)) AS Nilai,
       h.LoginID
FROM Jurnal_Header h;

CREATE OR REPLACE VIEW vwJurnalUmum AS
SELECT v.Kd_Jurnal, v.Nama_Payment, v.Ket_Jurnal, v.Jurnal_DT, v.Nilai FROM vwJurnalTotal v WHERE v.Kd_Jurnal LIKE 'GL-%';

CREATE OR REPLACE VIEW vwJurnalKas AS
SELECT v.Kd_Jurnal, v.Nama_Payment, v.Ket_Jurnal, v.Jurnal_DT, v.Nilai FROM vwJurnalTotal v WHERE v.Kd_Jurnal LIKE 'KAS-%';

-- Every journal (these screens', the stock, purchasing and outlet ones) with who made it.
CREATE OR REPLACE VIEW vwJurnalHeaderAll AS
SELECT v.Kd_Jurnal, v.Jurnal_DT, v.Ket_Jurnal, v.Nama_Payment, v.Nilai,
       COALESCE(k.Nama_Karyawan, v.LoginID, '') AS Creator
FROM vwJurnalTotal v LEFT JOIN Data_Karyawan k ON k.ID_Karyawan = v.LoginID;

-- Lines with the sub-journal's name: cash names for the cash accounts (111.*), else suppliers.
CREATE OR REPLACE VIEW vwJurnalLine AS
SELECT d.Kd_Jurnal, d.No_Urut, d.Kd_Acc, d.Nama_Acc, d.Nama_Outlet, d.Ket_Acc, d.Tipe_Jurnal,
       CAST(IF(d.Tipe_Jurnal = 'D', d.Nilai_Jurnal, 0) AS DECIMAL(18,2)) AS Debet,
       CAST(IF(d.Tipe_Jurnal = 'D', 0, d.Nilai_Jurnal) AS DECIMAL(18,2)) AS Kredit,
       d.Sub_Jurnal, COALESCE(IF(d.Kd_Acc LIKE '111.%', k.Nama_Kas, s.Supplier_Name), '') AS Nama_SubJurnal
FROM Jurnal_Detail d
LEFT JOIN Daftar_NmKas k ON d.Sub_Jurnal <> '' AND CAST(k.No_Kas AS CHAR) = d.Sub_Jurnal
LEFT JOIN master_supplier s ON d.Sub_Jurnal <> '' AND s.Supplier_ID = d.Sub_Jurnal;

DELIMITER //

-- exec spGetNewIDGL @TglJurnal / exec spGetNewIDKAS @Tgl: the next code of the date's month.
-- It does not reserve the code; a second save under the same code fails on the key.
CREATE OR REPLACE PROCEDURE spGetNewIDJurnal(IN Prefix VARCHAR(5), IN Tgl DATETIME)
BEGIN
  DECLARE vSuffix VARCHAR(6) DEFAULT DATE_FORMAT(COALESCE(Tgl, NOW()), '-%m/%y');
  SELECT CONCAT(Prefix, LPAD(COALESCE(MAX(CAST(SUBSTRING(h.Kd_Jurnal, CHAR_LENGTH(Prefix) + 1, 4) AS UNSIGNED)), 0) + 1, 4, '0'),
                vSuffix) AS Kd_Jurnal
  FROM Jurnal_Header h WHERE h.Kd_Jurnal LIKE CONCAT(Prefix, '____', vSuffix);
END //

CREATE OR REPLACE PROCEDURE spGetNewIDGL(IN TglJurnal DATETIME)
BEGIN
  CALL spGetNewIDJurnal('GL-', TglJurnal);
END //

CREATE OR REPLACE PROCEDURE spGetNewIDKAS(IN Tgl DATETIME)
BEGIN
  CALL spGetNewIDJurnal('KAS-', Tgl);
END //

-- EXEC spJurnalHeaderIU code, remark, date-time, payment, login, 'BARU'|'UBAH', old code.
CREATE OR REPLACE PROCEDURE spJurnalHeaderIU(IN Kode VARCHAR(20), IN KetJurnal VARCHAR(100), IN TglJurnal DATETIME,
  IN Payment VARCHAR(50), IN LoginID VARCHAR(100), IN TypeEksekusi VARCHAR(10), IN KodeLama VARCHAR(20))
BEGIN
  IF TypeEksekusi = 'UBAH' THEN
    UPDATE Jurnal_Header h
    SET h.Kd_Jurnal = Kode, h.Ket_Jurnal = COALESCE(KetJurnal, ''), h.Jurnal_DT = TglJurnal,
        h.Nama_Payment = Payment, h.LoginID = LoginID, h.UpdateTime = NOW()
    WHERE h.Kd_Jurnal = KodeLama;
  ELSE
    INSERT INTO Jurnal_Header (Kd_Jurnal, Ket_Jurnal, Jurnal_DT, Nama_Payment, LoginID, UpdateTime)
    VALUES (Kode, COALESCE(KetJurnal, ''), TglJurnal, Payment, LoginID, NOW());
  END IF;
END //

-- One line, sent 1..n on every save: the first replaces the journal's old lines.
CREATE OR REPLACE PROCEDURE spJurnalDetailIU(IN No_Urut INT, IN Kd_Jurnal VARCHAR(20), IN Kd_Acc VARCHAR(11),
  IN Nama_Acc VARCHAR(100), IN Nama_Outlet VARCHAR(10), IN Ket_Acc VARCHAR(100), IN Tipe_Jurnal VARCHAR(1),
  IN Nilai_Jurnal DECIMAL(18,2), IN Sub_Jurnal VARCHAR(10), IN LoginID VARCHAR(100), IN Aplikasi VARCHAR(50))
BEGIN
  IF No_Urut = 1 THEN
    DELETE d FROM Jurnal_Detail d WHERE d.Kd_Jurnal = Kd_Jurnal;
    UPDATE Jurnal_Header h SET h.Aplikasi = Aplikasi WHERE h.Kd_Jurnal = Kd_Jurnal;
  END IF;
  INSERT INTO Jurnal_Detail (Kd_Jurnal, No_Urut, Kd_Acc, Nama_Acc, Nama_Outlet, Ket_Acc, Tipe_Jurnal,
    Nilai_Jurnal, Sub_Jurnal, LoginID, Aplikasi, UpdateTime)
  VALUES (Kd_Jurnal, No_Urut, Kd_Acc, COALESCE(Nama_Acc, ''), COALESCE(Nama_Outlet, ''), COALESCE(Ket_Acc, ''),
    Tipe_Jurnal, ABS(Nilai_Jurnal), COALESCE(Sub_Jurnal, ''), LoginID, Aplikasi, NOW());
END //

-- The lines of a journal, columns 0-14 read by position; "NEW ID"/"KOSONG" give none.
CREATE OR REPLACE PROCEDURE spListJurnalDetail(IN Kd_Jurnal VARCHAR(50))
BEGIN
  SELECT l.No_Urut, h.Kd_Jurnal, h.Nama_Payment, h.Jurnal_DT, h.Ket_Jurnal, l.Kd_Acc, l.Nama_Acc, l.Nama_Outlet,
         l.Ket_Acc, l.Tipe_Jurnal, l.Debet, l.Kredit, l.Sub_Jurnal, l.Nama_SubJurnal, l.Nama_SubJurnal AS Nama_Kas
  FROM Jurnal_Header h JOIN vwJurnalLine l ON l.Kd_Jurnal = h.Kd_Jurnal
  WHERE h.Kd_Jurnal = Kd_Jurnal ORDER BY l.No_Urut;
END //

-- List Jurnal: the lines of any journal, debit at 6 and credit at 7, the type hidden.
CREATE OR REPLACE PROCEDURE spJurnalDetailAll(IN NoJurnal VARCHAR(50))
BEGIN
  SELECT l.No_Urut, l.Kd_Acc, l.Nama_Acc, l.Nama_Outlet, l.Ket_Acc, l.Nama_SubJurnal, l.Debet, l.Kredit,
         l.Tipe_Jurnal AS Tipe
  FROM vwJurnalLine l WHERE l.Kd_Jurnal = NoJurnal ORDER BY l.No_Urut;
END //

-- List Jurnal's download: every line of the journals dated in the range, with its header.
CREATE OR REPLACE PROCEDURE spview_JurnalDetail(IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT v.Kd_Jurnal, v.Jurnal_DT, v.Ket_Jurnal, v.Nama_Payment, v.Creator, l.No_Urut, l.Kd_Acc, l.Nama_Acc,
         l.Nama_Outlet, l.Ket_Acc, l.Sub_Jurnal, l.Nama_SubJurnal, l.Debet, l.Kredit
  FROM vwJurnalHeaderAll v JOIN vwJurnalLine l ON l.Kd_Jurnal = v.Kd_Jurnal
  WHERE v.Jurnal_DT >= DATE(DateFrom) AND v.Jurnal_DT < DATE(DateTo) + INTERVAL 1 DAY
  ORDER BY v.Jurnal_DT, v.Kd_Jurnal, l.No_Urut;
END //

-- The vouchers (Bank Out / Kas Out): what was paid, i.e. the debit lines, and their total.
CREATE OR REPLACE PROCEDURE spRptGLBukti(IN Kd_Jurnal VARCHAR(50))
BEGIN
  SELECT h.Kd_Jurnal, h.Jurnal_DT, h.Ket_Jurnal, h.Nama_Payment, l.No_Urut, l.Kd_Acc, l.Nama_Acc, l.Nama_Outlet,
         l.Ket_Acc, l.Nama_SubJurnal, l.Debet AS Nilai, SUM(l.Debet) OVER () AS Total
  FROM Jurnal_Header h JOIN vwJurnalLine l ON l.Kd_Jurnal = h.Kd_Jurnal
  WHERE h.Kd_Jurnal = Kd_Jurnal AND l.Tipe_Jurnal = 'D' ORDER BY l.No_Urut;
END //

CREATE OR REPLACE PROCEDURE spRptKASBukti(IN Kd_Jurnal VARCHAR(50))
BEGIN
  CALL spRptGLBukti(Kd_Jurnal);
END //

-- exec spAccountSubJurnal 'KAS'|'SUPPLIER': the sub-journal codes of the cash names or suppliers.
CREATE OR REPLACE PROCEDURE spAccountSubJurnal(IN Tipe VARCHAR(20))
BEGIN
  IF Tipe = 'KAS' THEN
    SELECT CAST(k.No_Kas AS CHAR) AS `No`, k.Nama_Kas AS `Name`, '' AS `Desc` FROM Daftar_NmKas k ORDER BY k.Nama_Kas;
  ELSE
    SELECT s.Supplier_ID AS `No`, s.Supplier_Name AS `Name`, '' AS `Desc` FROM master_supplier s ORDER BY s.Supplier_Name;
  END IF;
END //

DELIMITER ;

-- Seed: the purchase outlet '000' before the head office '001' (also a transfer source): the journal
-- screens put a line of an account not kept per outlet on entry 2 of their outlet list (blank,
-- '000', '001', ...), i.e. the head office.
INSERT IGNORE INTO Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan, Kategori, ActiveYN)
  VALUES ('000', 'PURCHASE', 'Purchase', 'R', 'Y');
