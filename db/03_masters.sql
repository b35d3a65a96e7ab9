-- Master screens: users and their access (frmKaryawan), COA, Daftar Nama Kas, Harga, Supplier,
-- Tipe Pembayaran POS and Outlet with its account balances.
-- Re-runnable: loaded on every start. Views list their columns in the order the forms read them
-- by index; inside procedure bodies every column is qualified (a bare name that matches a
-- parameter means the parameter). TipeTask is 'INSERT' or 'UPDATE'.

CREATE TABLE IF NOT EXISTS Daftar_NmKas (
  No_Kas     INT           NOT NULL PRIMARY KEY,
  Nama_Kas   VARCHAR(50)   NOT NULL,
  SaldoFin   DECIMAL(18,2) NOT NULL DEFAULT 0,
  SaldoOpr   DECIMAL(18,2) NOT NULL DEFAULT 0,
  LoginID    VARCHAR(50)   NULL,
  UpdateTime DATETIME      NULL
);

CREATE TABLE IF NOT EXISTS Master_Supplier (
  Supplier_ID    VARCHAR(4)    NOT NULL PRIMARY KEY,
  Supplier_Name  VARCHAR(100)  NOT NULL,
  Alamat         VARCHAR(150)  NOT NULL DEFAULT '',
  PhoneFax       VARCHAR(50)   NOT NULL DEFAULT '',
  Contact_Person VARCHAR(50)   NOT NULL DEFAULT '',
  TermPayment    VARCHAR(30)   NOT NULL DEFAULT '',   -- Master_Bayar.Nama_Bayar
  TermJml        INT           NOT NULL DEFAULT 0,    -- Master_Bayar.Jml_Hari
  Kd_Bayar       VARCHAR(10)   NOT NULL DEFAULT '',
  Saldo          DECIMAL(18,2) NOT NULL DEFAULT 0,    -- opening balance (COA type SUPPLIER)
  ActiveYN       VARCHAR(1)    NOT NULL DEFAULT 'Y',
  LoginID        VARCHAR(50)   NULL,
  UpdateTime     DATETIME      NULL
);

-- The current price of an item from a supplier, and every price set with its date.
CREATE TABLE IF NOT EXISTS Master_Harga (
  Kd_Barang   VARCHAR(7)    NOT NULL,
  Supplier_ID VARCHAR(4)    NOT NULL,
  Harga       DECIMAL(18,2) NOT NULL DEFAULT 0,
  LoginID     VARCHAR(50)   NULL,
  UpdateTime  DATETIME      NULL,
  PRIMARY KEY (Kd_Barang, Supplier_ID)
);

CREATE TABLE IF NOT EXISTS Master_Harga_Histori (
  ID          INT           NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Kd_Barang   VARCHAR(7)    NOT NULL,
  Supplier_ID VARCHAR(4)    NOT NULL,
  Harga       DECIMAL(18,2) NOT NULL,
  Tgl_Berlaku DATETIME      NOT NULL,
  LoginID     VARCHAR(50)   NULL,
  KEY (Kd_Barang, Supplier_ID)
);

-- The POS payment types sent to the outlets (Send Data: spGET_Payment_Type).
CREATE TABLE IF NOT EXISTS Payment_Type (
  Payment_Code INT         NOT NULL PRIMARY KEY,
  Payment_Name VARCHAR(15) NOT NULL,
  ActiveYN     VARCHAR(1)  NOT NULL DEFAULT 'Y',
  LoginID      VARCHAR(50) NULL,
  UpdateTime   DATETIME    NULL
);

-- Opening balance of an outlet on an account of COA type OUTLET.
CREATE TABLE IF NOT EXISTS Master_Outlet_Saldo (
  Kd_Outlet  VARCHAR(3)    NOT NULL,
  Kd_Acc     VARCHAR(11)   NOT NULL,
  Saldo      DECIMAL(18,2) NOT NULL DEFAULT 0,
  LoginID    VARCHAR(50)   NULL,
  UpdateTime DATETIME      NULL,
  PRIMARY KEY (Kd_Outlet, Kd_Acc)
);

-- frmKaryawan: 0 Kode, 1 Nama, 2 Kd_Dept, 4 Kd_Jab, 6 login ID, 8 status text, 9 encrypted password.
CREATE OR REPLACE VIEW vwListUserLogin AS
SELECT k.ID_Karyawan AS Kode, k.Nama_Karyawan AS Nama, k.Kd_Dept, COALESCE(d.Nama_Dept, '') AS Nama_Dept,
       k.Kd_Jab, COALESCE(j.Nama_Jab, '') AS Nama_Jab, k.ID_Karyawan AS LoginID, k.Status AS Kd_Status,
       IF(k.Status = 'Y', 'Aktif', 'Tidak Aktif') AS Status, COALESCE(p.PasswordEncrypt, '') AS `Password`
FROM Data_Karyawan k
LEFT JOIN Department d ON d.Kd_Dept = k.Kd_Dept
LEFT JOIN Jabatan j ON j.Kd_Jab = k.Kd_Jab
LEFT JOIN Addition_PassKaryawan p ON p.ID_Karyawan = k.ID_Karyawan;

-- frmMasterCOA: Type_Acc is shown as the form's combo items ('D'/'H' as other screens store it).
CREATE OR REPLACE VIEW vwListCOA AS
SELECT c.Kd_Acc AS KodeAccount, c.Nama_Acc AS NamaAccount,
       IF(c.Type_Acc IN ('D', 'DETAIL'), 'DETAIL', 'HEADER') AS TypeAccount, c.Cat_Acc AS Category,
       c.Level_Acc AS `Level`, c.Type_Saldo AS TypeSaldo, c.Saldo_Awal_Acc AS SaldoAwal,
       COALESCE(c.Kd_Header, c.Kd_Acc) AS KodeHeader, COALESCE(h.Nama_Acc, c.Nama_Acc) AS NamaHeader
FROM Master_COA c
LEFT JOIN Master_COA h ON h.Kd_Acc = c.Kd_Header;

-- A kas's history: the journal lines of its account with the kas as sub-journal (frmJurnalKas
-- writes 111.400.000 = finance, frmJurnalUmum 111.500.000 = operational). Debit = cash given
-- (Jumlah), credit = accounted for (Pertanggungan).
CREATE OR REPLACE VIEW vwHistory_KasFin AS
SELECT k.No_Kas, k.Nama_Kas, h.Jurnal_DT AS Tanggal, d.Kd_Jurnal, d.Ket_Acc AS Keterangan,
       IF(d.Tipe_Jurnal = 'D', d.Nilai_Jurnal, 0) AS Jumlah, IF(d.Tipe_Jurnal = 'K', d.Nilai_Jurnal, 0) AS Pertanggungan,
       IF(d.Tipe_Jurnal = 'D', d.Nilai_Jurnal, -d.Nilai_Jurnal) AS Nilai
FROM Jurnal_Detail d
JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
JOIN Daftar_NmKas k ON CAST(k.No_Kas AS CHAR) = d.Sub_Jurnal
WHERE d.Kd_Acc = '111.400.000';

CREATE OR REPLACE VIEW vwHistory_KasOpr AS
SELECT k.No_Kas, k.Nama_Kas, h.Jurnal_DT AS Tanggal, d.Kd_Jurnal, d.Ket_Acc AS Keterangan,
       IF(d.Tipe_Jurnal = 'D', d.Nilai_Jurnal, 0) AS Jumlah, IF(d.Tipe_Jurnal = 'K', d.Nilai_Jurnal, 0) AS Pertanggungan,
       IF(d.Tipe_Jurnal = 'D', d.Nilai_Jurnal, -d.Nilai_Jurnal) AS Nilai
FROM Jurnal_Detail d
JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
JOIN Daftar_NmKas k ON CAST(k.No_Kas AS CHAR) = d.Sub_Jurnal
WHERE d.Kd_Acc = '111.500.000';

-- Selisih = opening balance + cash given - accounted for: what the kas still holds (outstanding).
CREATE OR REPLACE VIEW vwDaftarNamaKas AS
SELECT t.`No`, t.Nama, IF(t.Selisih_Fin = 0, 'LUNAS', 'OUTSTANDING') AS Status_KasFin, t.Sld_Kas_Fin,
       t.Jml_Kas_Fin, t.Pertanggungan_Fin, t.Selisih_Fin, IF(t.Selisih_Opr = 0, 'LUNAS', 'OUTSTANDING') AS Status_KasOpr,
       t.Sld_Kas_Opr, t.Jml_Kas_Opr, t.Pertanggungan_Opr, t.Selisih_Opr
FROM (SELECT s.*, s.Sld_Kas_Fin + s.Jml_Kas_Fin - s.Pertanggungan_Fin AS Selisih_Fin,
             s.Sld_Kas_Opr + s.Jml_Kas_Opr - s.Pertanggungan_Opr AS Selisih_Opr
      FROM (SELECT k.No_Kas AS `No`, k.Nama_Kas AS Nama, k.SaldoFin AS Sld_Kas_Fin,
                   COALESCE((SELECT SUM(f.Jumlah) FROM vwHistory_KasFin f WHERE f.No_Kas = k.No_Kas), 0) AS Jml_Kas_Fin,
                   COALESCE((SELECT SUM(f.Pertanggungan) FROM vwHistory_KasFin f WHERE f.No_Kas = k.No_Kas), 0) AS Pertanggungan_Fin,
                   k.SaldoOpr AS Sld_Kas_Opr,
                   COALESCE((SELECT SUM(o.Jumlah) FROM vwHistory_KasOpr o WHERE o.No_Kas = k.No_Kas), 0) AS Jml_Kas_Opr,
                   COALESCE((SELECT SUM(o.Pertanggungan) FROM vwHistory_KasOpr o WHERE o.No_Kas = k.No_Kas), 0) AS Pertanggungan_Opr
            FROM Daftar_NmKas k) s) t;

-- frmHarga: 0 item code, 3 supplier code, 5 price.
CREATE OR REPLACE VIEW vwHarga AS
SELECT h.Kd_Barang AS Kd_Brg, COALESCE(b.Nama_Barang, '') AS Nama_Barang, COALESCE(b.Satuan1, '') AS Satuan,
       h.Supplier_ID AS Kd_Supl, COALESCE(s.Supplier_Name, '') AS Nama_Supplier, h.Harga
FROM Master_Harga h
LEFT JOIN Master_Barang b ON b.Kd_Barang = h.Kd_Barang
LEFT JOIN Master_Supplier s ON s.Supplier_ID = h.Supplier_ID;

CREATE OR REPLACE VIEW vwHarga_Histori AS
SELECT h.Kd_Barang, h.Supplier_ID, h.Harga, h.Tgl_Berlaku, h.LoginID
FROM Master_Harga_Histori h;

-- frmSupplier: 0 code, 1 name, 2 term, 3 days, 4 status, 5 balance, 7 address, 8 phone/fax,
-- 9 contact, 10 payment-term code.
CREATE OR REPLACE VIEW vwSupplier AS
SELECT s.Supplier_ID AS Kode, s.Supplier_Name AS Nama_Supplier, s.TermPayment, s.TermJml,
       IF(s.ActiveYN = 'Y', 'Aktif', 'Tidak Aktif') AS Status, s.Saldo, FORMAT(s.Saldo, 2) AS Saldo_Awal,
       s.Alamat, s.PhoneFax, s.Contact_Person, s.Kd_Bayar
FROM Master_Supplier s;

CREATE OR REPLACE VIEW vwTipePembayaranPOS AS
SELECT p.Payment_Code AS Kode, p.Payment_Name, IF(p.ActiveYN = 'Y', 'Aktif', 'Tidak Aktif') AS Status
FROM Payment_Type p;

-- frmOutlet's balance grid: every outlet with every detail account of COA type OUTLET, and its
-- balance (0 until set); the screen changes these rows and saves them all back.
CREATE OR REPLACE VIEW vwOutletSaldo AS
SELECT o.Kd_Outlet, o.Nama_Outlet, c.Kd_Acc, c.Nama_Acc, COALESCE(s.Saldo, 0) AS Saldo
FROM Master_Outlet o
JOIN Master_COA c ON c.Type_Saldo = 'OUTLET' AND c.Type_Acc IN ('D', 'DETAIL')
LEFT JOIN Master_Outlet_Saldo s ON s.Kd_Outlet = o.Kd_Outlet AND s.Kd_Acc = c.Kd_Acc;

DELIMITER //

-- A new user gets the program's screens (every key any login has) with access NO; an update
-- adds screens registered since. A duplicate ID on INSERT is refused (2627).
CREATE OR REPLACE PROCEDURE spKaryawanIU(IN ID_karyawan INT, IN Nama_Karyawan VARCHAR(50), IN Kd_Dept INT,
  IN Kd_Jab INT, IN `Password` VARCHAR(100), IN Status VARCHAR(1), IN LoginID INT, IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Data_Karyawan (ID_Karyawan, Nama_Karyawan, Kd_Dept, Kd_Jab, Status)
    VALUES (ID_karyawan, Nama_Karyawan, Kd_Dept, Kd_Jab, Status);
    INSERT INTO Addition_PassKaryawan (ID_Karyawan, PasswordEncrypt) VALUES (ID_karyawan, `Password`);
  ELSE
    UPDATE Data_Karyawan k SET k.Nama_Karyawan = Nama_Karyawan, k.Kd_Dept = Kd_Dept, k.Kd_Jab = Kd_Jab, k.Status = Status
    WHERE k.ID_Karyawan = ID_karyawan;
    INSERT INTO Addition_PassKaryawan (ID_Karyawan, PasswordEncrypt) VALUES (ID_karyawan, `Password`)
    ON DUPLICATE KEY UPDATE PasswordEncrypt = `Password`;
  END IF;
  INSERT IGNORE INTO Addition_DataKaryawan_Akses (intID_Karyawan, txtAplikasi, txtAkses)
  SELECT DISTINCT ID_karyawan, a.txtAplikasi, 'NO' FROM Addition_DataKaryawan_Akses a;
END //

CREATE OR REPLACE PROCEDURE spAksesIU(IN ID INT, IN Aplikasi VARCHAR(100), IN Akses VARCHAR(20))
BEGIN
  INSERT INTO Addition_DataKaryawan_Akses (intID_Karyawan, txtAplikasi, txtAkses) VALUES (ID, Aplikasi, COALESCE(Akses, ''))
  ON DUPLICATE KEY UPDATE txtAkses = COALESCE(Akses, '');
END //

-- Level_Acc: 1 for an account that is its own header, else its header's level + 1.
CREATE OR REPLACE PROCEDURE spMasterCOAIU(IN Kd_Acc VARCHAR(11), IN Nama_Acc VARCHAR(100), IN Type_Acc VARCHAR(20),
  IN Cat_Acc VARCHAR(20), IN Kd_Header VARCHAR(11), IN Type_Saldo VARCHAR(20), IN Saldo_Awal_Acc DECIMAL(18,2),
  IN ID_Karyawan INT, IN TipeTask VARCHAR(10))
BEGIN
  DECLARE vLevel INT DEFAULT COALESCE((SELECT h.Level_Acc + 1 FROM Master_COA h
                                       WHERE h.Kd_Acc = Kd_Header AND h.Kd_Acc <> Kd_Acc), 1);
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Master_COA (Kd_Acc, Nama_Acc, Type_Acc, Cat_Acc, Kd_Header, Type_Saldo, Saldo_Awal_Acc, Level_Acc,
      ID_Karyawan, UpdateTime)
    VALUES (Kd_Acc, Nama_Acc, Type_Acc, Cat_Acc, Kd_Header, Type_Saldo, Saldo_Awal_Acc, vLevel, ID_Karyawan, NOW());
  ELSE
    UPDATE Master_COA c SET c.Nama_Acc = Nama_Acc, c.Type_Acc = Type_Acc, c.Cat_Acc = Cat_Acc, c.Kd_Header = Kd_Header,
      c.Type_Saldo = Type_Saldo, c.Saldo_Awal_Acc = Saldo_Awal_Acc, c.Level_Acc = vLevel, c.ID_Karyawan = ID_Karyawan,
      c.UpdateTime = NOW()
    WHERE c.Kd_Acc = Kd_Acc;
  END IF;
END //

-- exec spGetSaldoCOA @KodeCOA: the account's balance per month from the journals, from its
-- opening balance (debit-normal for DEBET accounts, credit-normal for KREDIT).
CREATE OR REPLACE PROCEDURE spGetSaldoCOA(IN KodeCOA VARCHAR(11))
BEGIN
  SELECT m.Kd_Acc, m.Periode, m.Awal + SUM(m.Mutasi) OVER (ORDER BY m.Periode) - m.Mutasi AS Saldo_Awal,
         m.Debet, m.Kredit, m.Awal + SUM(m.Mutasi) OVER (ORDER BY m.Periode) AS Saldo_Akhir
  FROM (SELECT d.Kd_Acc, DATE_FORMAT(h.Jurnal_DT, '%Y-%m') AS Periode, c.Saldo_Awal_Acc AS Awal,
               SUM(IF(d.Tipe_Jurnal = 'D', d.Nilai_Jurnal, 0)) AS Debet, SUM(IF(d.Tipe_Jurnal = 'K', d.Nilai_Jurnal, 0)) AS Kredit,
               SUM(IF(d.Tipe_Jurnal = 'D', 1, -1) * IF(c.Cat_Acc = 'KREDIT', -1, 1) * d.Nilai_Jurnal) AS Mutasi
        FROM Jurnal_Detail d
        JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
        JOIN Master_COA c ON c.Kd_Acc = d.Kd_Acc
        WHERE d.Kd_Acc = KodeCOA
        GROUP BY d.Kd_Acc, DATE_FORMAT(h.Jurnal_DT, '%Y-%m'), c.Saldo_Awal_Acc) m
  ORDER BY m.Periode;
END //

-- exec spGetSaldoCOA_Type @KodeCOA, @TypeSaldo: the opening balances that make up the account's
-- (column 3, summed by the screen): each kas, each outlet on this account, or each supplier.
CREATE OR REPLACE PROCEDURE spGetSaldoCOA_Type(IN KodeCOA VARCHAR(11), IN TypeSaldo VARCHAR(20))
BEGIN
  SELECT t.Kode, t.Nama, t.Kd_Acc, t.SaldoAwal, FORMAT(t.SaldoAwal, 2) AS Saldo
  FROM (SELECT CAST(k.No_Kas AS CHAR) AS Kode, k.Nama_Kas AS Nama, KodeCOA AS Kd_Acc, k.SaldoFin + k.SaldoOpr AS SaldoAwal
        FROM Daftar_NmKas k WHERE TypeSaldo = 'KAS'
        UNION ALL
        SELECT o.Kd_Outlet, o.Nama_Outlet, s.Kd_Acc, s.Saldo
        FROM Master_Outlet_Saldo s JOIN Master_Outlet o ON o.Kd_Outlet = s.Kd_Outlet
        WHERE TypeSaldo = 'OUTLET' AND s.Kd_Acc = KodeCOA
        UNION ALL
        SELECT p.Supplier_ID, p.Supplier_Name, KodeCOA, p.Saldo FROM Master_Supplier p WHERE TypeSaldo = 'SUPPLIER') t;
END //

-- A new kas (No_Kas 0) gets the next number.
CREATE OR REPLACE PROCEDURE spDaftarNamaKasIU(IN No_Kas VARCHAR(7), IN Nama_Kas VARCHAR(50), IN SaldoFin DECIMAL(18,2),
  IN SaldoOpr DECIMAL(18,2), IN LoginID INT, IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Daftar_NmKas (No_Kas, Nama_Kas, SaldoFin, SaldoOpr, LoginID, UpdateTime)
    SELECT COALESCE(MAX(k.No_Kas), 0) + 1, Nama_Kas, SaldoFin, SaldoOpr, LoginID, NOW() FROM Daftar_NmKas k;
  ELSE
    UPDATE Daftar_NmKas k SET k.Nama_Kas = Nama_Kas, k.SaldoFin = SaldoFin, k.SaldoOpr = SaldoOpr, k.LoginID = LoginID,
      k.UpdateTime = NOW()
    WHERE k.No_Kas = No_Kas;
  END IF;
END //

-- INSERT of a pair that has a price already is refused (2627); every price set is kept in the history.
CREATE OR REPLACE PROCEDURE spHargaIU(IN Kd_Barang VARCHAR(7), IN Supplier_ID VARCHAR(4), IN Harga DECIMAL(18,2),
  IN LoginID INT, IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Master_Harga (Kd_Barang, Supplier_ID, Harga, LoginID, UpdateTime)
    VALUES (Kd_Barang, Supplier_ID, Harga, LoginID, NOW());
  ELSE
    UPDATE Master_Harga h SET h.Harga = Harga, h.LoginID = LoginID, h.UpdateTime = NOW()
    WHERE h.Kd_Barang = Kd_Barang AND h.Supplier_ID = Supplier_ID;
  END IF;
  INSERT INTO Master_Harga_Histori (Kd_Barang, Supplier_ID, Harga, Tgl_Berlaku, LoginID)
  VALUES (Kd_Barang, Supplier_ID, Harga, NOW(), LoginID);
END //

CREATE OR REPLACE PROCEDURE spSupplierIU(IN Supplier_ID VARCHAR(4), IN Supplier_Name VARCHAR(100), IN Alamat VARCHAR(150),
  IN PhoneFax VARCHAR(50), IN Contact_Person VARCHAR(50), IN TermPayment VARCHAR(30), IN TermJml INT, IN Status VARCHAR(1),
  IN Saldo DECIMAL(18,2), IN LoginID INT, IN TipeTask VARCHAR(10), IN KodeBayar VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Master_Supplier (Supplier_ID, Supplier_Name, Alamat, PhoneFax, Contact_Person, TermPayment, TermJml,
      Kd_Bayar, Saldo, ActiveYN, LoginID, UpdateTime)
    VALUES (Supplier_ID, Supplier_Name, Alamat, PhoneFax, Contact_Person, TermPayment, TermJml, KodeBayar, Saldo, Status,
      LoginID, NOW());
  ELSE
    UPDATE Master_Supplier s SET s.Supplier_Name = Supplier_Name, s.Alamat = Alamat, s.PhoneFax = PhoneFax,
      s.Contact_Person = Contact_Person, s.TermPayment = TermPayment, s.TermJml = TermJml, s.Kd_Bayar = KodeBayar,
      s.Saldo = Saldo, s.ActiveYN = Status, s.LoginID = LoginID, s.UpdateTime = NOW()
    WHERE s.Supplier_ID = Supplier_ID;
  END IF;
END //

-- A new payment type (code 0) gets the next code.
CREATE OR REPLACE PROCEDURE spTipePembayaranPOSIU(IN Payment_Code INT, IN Payment_Name VARCHAR(15), IN Status VARCHAR(1),
  IN LoginID INT, IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Payment_Type (Payment_Code, Payment_Name, ActiveYN, LoginID, UpdateTime)
    SELECT COALESCE(MAX(p.Payment_Code), 0) + 1, Payment_Name, Status, LoginID, NOW() FROM Payment_Type p;
  ELSE
    UPDATE Payment_Type p SET p.Payment_Name = Payment_Name, p.ActiveYN = Status, p.LoginID = LoginID, p.UpdateTime = NOW()
    WHERE p.Payment_Code = Payment_Code;
  END IF;
END //

-- A new outlet (code '0') gets the next three-digit code.
CREATE OR REPLACE PROCEDURE spOutletIU(IN Kd_Outlet VARCHAR(3), IN Nama_Outlet VARCHAR(5), IN Keterangan VARCHAR(50),
  IN Alamat VARCHAR(150), IN Kategori VARCHAR(1), IN Status VARCHAR(1), IN LoginID INT, IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Master_Outlet (Kd_Outlet, Nama_Outlet, Keterangan, Alamat, Kategori, ActiveYN, LoginID, UpdateTime)
    SELECT LPAD(COALESCE(MAX(CAST(o.Kd_Outlet AS UNSIGNED)), 0) + 1, 3, '0'), Nama_Outlet, Keterangan, Alamat, Kategori,
           Status, LoginID, NOW()
    FROM Master_Outlet o WHERE o.Kd_Outlet REGEXP '^[0-9]+$';
  ELSE
    UPDATE Master_Outlet o SET o.Nama_Outlet = Nama_Outlet, o.Keterangan = Keterangan, o.Alamat = Alamat,
      o.Kategori = Kategori, o.ActiveYN = Status, o.LoginID = LoginID, o.UpdateTime = NOW()
    WHERE o.Kd_Outlet = Kd_Outlet;
  END IF;
END //

CREATE OR REPLACE PROCEDURE spOutletIU_Saldo(IN Kd_Outlet VARCHAR(3), IN Kd_Acc VARCHAR(11), IN Saldo DECIMAL(18,2),
  IN LoginID INT)
BEGIN
  INSERT INTO Master_Outlet_Saldo (Kd_Outlet, Kd_Acc, Saldo, LoginID, UpdateTime)
  VALUES (Kd_Outlet, Kd_Acc, Saldo, LoginID, NOW())
  ON DUPLICATE KEY UPDATE Saldo = VALUES(Saldo), LoginID = VALUES(LoginID), UpdateTime = NOW();
END //

DELIMITER ;
