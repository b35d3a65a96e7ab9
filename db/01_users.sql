-- Users and access: the tables every screen rests on, spCekAkses, spGantiPass and the first login.
-- Re-runnable: loaded on every start; the seed never overwrites rows already there.

CREATE TABLE IF NOT EXISTS Department (
  Kd_Dept   INT NOT NULL PRIMARY KEY,
  Nama_Dept VARCHAR(50) NOT NULL
);

CREATE TABLE IF NOT EXISTS Jabatan (
  Kd_Jab   INT NOT NULL PRIMARY KEY,
  Nama_Jab VARCHAR(50) NOT NULL
);

CREATE TABLE IF NOT EXISTS Data_Karyawan (
  ID_Karyawan   INT NOT NULL PRIMARY KEY,
  Nama_Karyawan VARCHAR(50) NOT NULL,
  Kd_Dept       INT NULL,
  Kd_Jab        INT NULL,
  Status        VARCHAR(1) NOT NULL DEFAULT 'Y'   -- 'Y' active, 'N' not
);

-- PasswordEncrypt holds the program's own AES_Encrypt (mdlFungsi) output: Base64 text,
-- compared as text with the program's AES_Encrypt of what the user types.
CREATE TABLE IF NOT EXISTS Addition_PassKaryawan (
  ID_Karyawan     INT NOT NULL PRIMARY KEY,
  PasswordEncrypt VARCHAR(100) NOT NULL
);

-- txtAkses: NO, READ, NEW, EDIT, FULL or CUSTOM; txtAplikasi: the screen's form class name.
CREATE TABLE IF NOT EXISTS Addition_DataKaryawan_Akses (
  intID_Karyawan INT NOT NULL,
  txtAplikasi    VARCHAR(100) NOT NULL,
  txtAkses       VARCHAR(20) NOT NULL DEFAULT 'NO',
  PRIMARY KEY (intID_Karyawan, txtAplikasi)
);

DELIMITER //

-- exec spCekAkses @param1,@param2: a row when the login may open the screen (any access but NO).
CREATE OR REPLACE PROCEDURE spCekAkses(IN LoginID VARCHAR(50), IN Aplikasi VARCHAR(100))
BEGIN
  SELECT a.txtAkses FROM Addition_DataKaryawan_Akses a
  WHERE a.intID_Karyawan = LoginID AND a.txtAplikasi = Aplikasi
    AND a.txtAkses NOT IN ('NO', '');
END //

-- frmGantiPass: @NewPass arrives already encrypted by the program.
CREATE OR REPLACE PROCEDURE spGantiPass(IN ID_karyawan INT, IN NewPass VARCHAR(50))
BEGIN
  UPDATE Addition_PassKaryawan p SET p.PasswordEncrypt = NewPass
  WHERE p.ID_Karyawan = ID_karyawan;
END //

DELIMITER ;

-- Seed: login 888 (super user in the main menu), password "admin"
-- = AES_Encrypt("admin", "DalnovelHO"), the default of My.Settings.KeyLogin.
INSERT IGNORE INTO Department (Kd_Dept, Nama_Dept) VALUES (1, 'IT');
INSERT IGNORE INTO Jabatan (Kd_Jab, Nama_Jab) VALUES (1, 'Administrator');
INSERT IGNORE INTO Data_Karyawan (ID_Karyawan, Nama_Karyawan, Kd_Dept, Kd_Jab, Status)
  VALUES (888, 'Administrator', 1, 1, 'Y');
INSERT IGNORE INTO Addition_PassKaryawan (ID_Karyawan, PasswordEncrypt)
  VALUES (888, '8rx5zSJ8FbpsddmS4anS2Q==');
INSERT IGNORE INTO Addition_DataKaryawan_Akses (intID_Karyawan, txtAplikasi, txtAkses) VALUES
  (888, 'frmAdjStok', 'FULL'), (888, 'frmBukuBesar', 'FULL'), (888, 'frmBukuPembantu', 'FULL'),
  (888, 'frmDaftarInventory', 'FULL'), (888, 'frmDaftarNamaKas', 'FULL'), (888, 'frmDataOutlet', 'FULL'),
  (888, 'frmDownPayment', 'FULL'), (888, 'frmHarga', 'FULL'), (888, 'frmJurnalKas', 'FULL'),
  (888, 'frmJurnalUmum', 'FULL'), (888, 'frmKaryawan', 'FULL'), (888, 'frmKartuStok', 'FULL'),
  (888, 'frmListJurnal', 'FULL'), (888, 'frmListPenerimaanPO', 'FULL'), (888, 'frmMapCOADept', 'FULL'),
  (888, 'frmMapCOAProses', 'FULL'), (888, 'frmMasterCOA', 'FULL'), (888, 'frmMasterMenu', 'FULL'),
  (888, 'frmMasterMenuItem', 'FULL'), (888, 'frmMasterProduksi', 'FULL'), (888, 'frmNeracaOutlet', 'FULL'),
  (888, 'frmNeracaSaldo', 'FULL'), (888, 'frmOutlet', 'FULL'), (888, 'frmPenjualan', 'FULL'),
  (888, 'frmPersediaan', 'FULL'), (888, 'frmPettyCashOutlet', 'FULL'), (888, 'frmPO', 'FULL'),
  (888, 'frmPOActive', 'FULL'), (888, 'frmProsesDataSales', 'FULL'), (888, 'frmReceiveData', 'FULL'),
  (888, 'frmRecipe', 'FULL'), (888, 'frmRugiLaba', 'FULL'), (888, 'frmRugiLabaCompare', 'FULL'),
  (888, 'frmSendData', 'FULL'), (888, 'frmSupplier', 'FULL'), (888, 'frmTipePembayaranPOS', 'FULL'),
  (888, 'frmTransAP', 'FULL'), (888, 'frmTransaksiHarian', 'FULL'), (888, 'frmTransferKeOutlet', 'FULL'),
  (888, 'frmTransferPerlengkapan', 'FULL'), (888, 'frmTransInvoice', 'FULL');
