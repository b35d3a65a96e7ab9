-- Item masters: Master Barang (the table stands in 02_inventory.sql), Category Item (the menu
-- categories), Daftar Payment (the cash/bank payment names of the journals) and Master Syarat
-- Bayar (the suppliers' terms of payment), each with the list view and the save procedure of its
-- screen. Re-runnable: loaded on every start.
-- The screens send @TipeTask 'INSERT' or 'UPDATE'; a screen with a numbered code sends 0 for a
-- new row and the procedure gives it the next number. Inside the bodies every column is qualified.

CREATE TABLE IF NOT EXISTS Category_Item (
  Category_Item_Code INT         NOT NULL PRIMARY KEY,
  Category_Item_Name VARCHAR(30) NOT NULL,
  ActiveYN           VARCHAR(1)  NOT NULL DEFAULT 'Y',
  LoginID            VARCHAR(50) NULL,
  UpdateTime         DATETIME    NULL
);

CREATE TABLE IF NOT EXISTS Daftar_Payment (
  No_Payment   INT         NOT NULL PRIMARY KEY,
  Nama_Payment VARCHAR(50) NOT NULL,
  LoginID      VARCHAR(50) NULL,
  UpdateTime   DATETIME    NULL
);

-- Jml_Hari: the term in days, copied to the supplier (TermJml) when it is picked there.
-- SMALLINT: the supplier's picker reads CONVERT(INT, ...) of both into SearchBox's intValue1 /
-- intValue3, which take only an Integer; MariaDB casts a SMALLINT to an int, an INT to a bigint.
CREATE TABLE IF NOT EXISTS Master_Bayar (
  Kd_bayar   SMALLINT    NOT NULL PRIMARY KEY,
  Nama_Bayar VARCHAR(30) NOT NULL,
  Jml_Hari   SMALLINT    NOT NULL DEFAULT 0,
  ActiveYN   VARCHAR(1)  NOT NULL DEFAULT 'Y',
  LoginID    VARCHAR(50) NULL,
  UpdateTime DATETIME    NULL
);

-- The screens' grids read the columns by position, in this order; Status is 'Aktif' or 'Tidak Aktif'.
CREATE OR REPLACE VIEW vwMasterBarang AS
SELECT b.Kd_Barang AS Kode, b.Nama_Barang, b.Kd_Department AS Departemen, b.Satuan1, b.Satuan3,
       b.Pembagi, b.HPP, IF(b.ActiveYN = 'Y', 'Aktif', 'Tidak Aktif') AS Status
FROM Master_Barang b;

CREATE OR REPLACE VIEW vwCategoryItem AS
SELECT c.Category_Item_Code AS Kode, c.Category_Item_Name AS Kategori,
       IF(c.ActiveYN = 'Y', 'Aktif', 'Tidak Aktif') AS Status
FROM Category_Item c;

CREATE OR REPLACE VIEW vwDaftarPayment AS
SELECT p.No_Payment AS Kode, p.Nama_Payment FROM Daftar_Payment p;

CREATE OR REPLACE VIEW vwSyaratBayar AS
SELECT m.Kd_bayar AS Kode, m.Nama_Bayar, m.Jml_Hari, IF(m.ActiveYN = 'Y', 'Aktif', 'Tidak Aktif') AS Status
FROM Master_Bayar m;

DELIMITER //

CREATE OR REPLACE PROCEDURE spMasterBarangIU(IN Kd_Barang VARCHAR(7), IN Nama_Barang VARCHAR(50),
  IN Kd_Department VARCHAR(5), IN Satuan1 VARCHAR(10), IN Satuan3 VARCHAR(10), IN Pembagi DECIMAL(18,4),
  IN HPP DECIMAL(18,4), IN Status VARCHAR(1), IN LoginID VARCHAR(50), IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Master_Barang (Kd_Barang, Nama_Barang, Kd_Department, Satuan1, Satuan3, Pembagi, HPP,
      ActiveYN, LoginID, UpdateTime)
    VALUES (Kd_Barang, Nama_Barang, COALESCE(Kd_Department, ''), Satuan1, Satuan3, Pembagi, COALESCE(HPP, 0),
      Status, LoginID, NOW());
  ELSE
    UPDATE Master_Barang b
    SET b.Nama_Barang = Nama_Barang, b.Kd_Department = COALESCE(Kd_Department, ''), b.Satuan1 = Satuan1,
        b.Satuan3 = Satuan3, b.Pembagi = Pembagi, b.HPP = COALESCE(HPP, 0), b.ActiveYN = Status,
        b.LoginID = LoginID, b.UpdateTime = NOW()
    WHERE b.Kd_Barang = Kd_Barang;
  END IF;
END //

CREATE OR REPLACE PROCEDURE spCategoryItemIU(IN Category_Item_Code INT, IN Category_Item_Name VARCHAR(30),
  IN Status VARCHAR(1), IN LoginID VARCHAR(50), IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Category_Item (Category_Item_Code, Category_Item_Name, ActiveYN, LoginID, UpdateTime)
    SELECT COALESCE(MAX(c.Category_Item_Code), 0) + 1, Category_Item_Name, Status, LoginID, NOW() FROM Category_Item c;
  ELSE
    UPDATE Category_Item c
    SET c.Category_Item_Name = Category_Item_Name, c.ActiveYN = Status, c.LoginID = LoginID, c.UpdateTime = NOW()
    WHERE c.Category_Item_Code = Category_Item_Code;
  END IF;
END //

CREATE OR REPLACE PROCEDURE spDaftarPaymentIU(IN No_Payment INT, IN Nama_Payment VARCHAR(50),
  IN LoginID VARCHAR(50), IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Daftar_Payment (No_Payment, Nama_Payment, LoginID, UpdateTime)
    SELECT COALESCE(MAX(p.No_Payment), 0) + 1, Nama_Payment, LoginID, NOW() FROM Daftar_Payment p;
  ELSE
    UPDATE Daftar_Payment p SET p.Nama_Payment = Nama_Payment, p.LoginID = LoginID, p.UpdateTime = NOW()
    WHERE p.No_Payment = No_Payment;
  END IF;
END //

CREATE OR REPLACE PROCEDURE spSyaratBayarIU(IN Kd_bayar INT, IN Nama_Bayar VARCHAR(30), IN Jml_Hari INT,
  IN Status VARCHAR(1), IN LoginID VARCHAR(50), IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Master_Bayar (Kd_bayar, Nama_Bayar, Jml_Hari, ActiveYN, LoginID, UpdateTime)
    SELECT COALESCE(MAX(m.Kd_bayar), 0) + 1, Nama_Bayar, Jml_Hari, Status, LoginID, NOW() FROM Master_Bayar m;
  ELSE
    UPDATE Master_Bayar m
    SET m.Nama_Bayar = Nama_Bayar, m.Jml_Hari = Jml_Hari, m.ActiveYN = Status, m.LoginID = LoginID, m.UpdateTime = NOW()
    WHERE m.Kd_bayar = Kd_bayar;
  END IF;
END //

DELIMITER ;

INSERT IGNORE INTO Addition_DataKaryawan_Akses (intID_Karyawan, txtAplikasi, txtAkses) VALUES
  (888, 'frmMasterBarang', 'FULL'), (888, 'frmCategoryItem', 'FULL'), (888, 'frmDaftarPayment', 'FULL'),
  (888, 'frmSyaratBayar', 'FULL');
