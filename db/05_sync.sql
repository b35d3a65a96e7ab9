-- Receive Data (frmReceiveData): the outlet data that the outlets' .tho files carry, one table per
-- file kind, the loaders spINS_* that frmReceiveData calls once per line, the log of received zips,
-- the outstanding count and the journal refresh of a day.
-- Every row carries the outlet (@Kd_Outlet, from the zip name) in its key: a line received again
-- hits the key and reaches the program as 2627, which it reports as "Existed".
-- Proses_YN: 'N' until the journal refresh of the document's day has taken it into the stock
-- and the journal (spINS_Jurnal_ALL); spINS_Detail_Total counts the 'N' ones.
-- Re-runnable: loaded on every start.

-- Sales (TTH): one row per receipt of a terminal, with its discount, tax and payment.
CREATE TABLE IF NOT EXISTS Transaction_Header (
  Kd_Outlet        VARCHAR(3)    NOT NULL,
  Trans_Code       VARCHAR(16)   NOT NULL,
  Trans_TerminalID VARCHAR(3)    NOT NULL,
  Period_ID        BIGINT        NOT NULL,
  Trans_Mode       SMALLINT      NOT NULL DEFAULT 0,
  Trans_DT         DATETIME      NOT NULL,
  Trans_SubTotal   DECIMAL(18,2) NOT NULL DEFAULT 0,
  Trans_Disc       VARCHAR(6)    NOT NULL DEFAULT '',
  Trans_Nilai_Disc DECIMAL(18,2) NOT NULL DEFAULT 0,
  Trans_TAX        DECIMAL(18,2) NOT NULL DEFAULT 0,
  Trans_Total      DECIMAL(18,2) NOT NULL DEFAULT 0,
  Trans_Payment    DECIMAL(18,2) NOT NULL DEFAULT 0,
  Payment_Code     SMALLINT      NOT NULL DEFAULT 0,
  DepositYN        VARCHAR(1)    NOT NULL DEFAULT 'N',
  Kd_Deposit       VARCHAR(21)   NOT NULL DEFAULT '',
  ActiveYN         VARCHAR(1)    NOT NULL DEFAULT 'Y',
  ID_Karyawan      SMALLINT      NULL,
  Proses_YN        VARCHAR(1)    NOT NULL DEFAULT 'N',
  UpdateTime       DATETIME      NULL,
  PRIMARY KEY (Kd_Outlet, Trans_Code, Trans_TerminalID),
  KEY (Trans_DT)
);

-- Sales lines (TTD); Menu_List1..30 are the menus of a package line.
CREATE TABLE IF NOT EXISTS Transaction_Detail (
  Kd_Outlet        VARCHAR(3)    NOT NULL,
  Trans_Code       VARCHAR(16)   NOT NULL,
  Trans_TerminalID VARCHAR(3)    NOT NULL,
  No_Urut          SMALLINT      NOT NULL,
  Kd_Menu          VARCHAR(4)    NOT NULL,
  Price            DECIMAL(18,2) NOT NULL DEFAULT 0,
  Item_Qty         INT           NOT NULL DEFAULT 0,
  Disc             SMALLINT      NOT NULL DEFAULT 0,
  Nilai_Disc       DECIMAL(18,2) NOT NULL DEFAULT 0,
  Menu_List1  VARCHAR(4) NOT NULL DEFAULT '', Menu_List2  VARCHAR(4) NOT NULL DEFAULT '', Menu_List3  VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List4  VARCHAR(4) NOT NULL DEFAULT '', Menu_List5  VARCHAR(4) NOT NULL DEFAULT '', Menu_List6  VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List7  VARCHAR(4) NOT NULL DEFAULT '', Menu_List8  VARCHAR(4) NOT NULL DEFAULT '', Menu_List9  VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List10 VARCHAR(4) NOT NULL DEFAULT '', Menu_List11 VARCHAR(4) NOT NULL DEFAULT '', Menu_List12 VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List13 VARCHAR(4) NOT NULL DEFAULT '', Menu_List14 VARCHAR(4) NOT NULL DEFAULT '', Menu_List15 VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List16 VARCHAR(4) NOT NULL DEFAULT '', Menu_List17 VARCHAR(4) NOT NULL DEFAULT '', Menu_List18 VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List19 VARCHAR(4) NOT NULL DEFAULT '', Menu_List20 VARCHAR(4) NOT NULL DEFAULT '', Menu_List21 VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List22 VARCHAR(4) NOT NULL DEFAULT '', Menu_List23 VARCHAR(4) NOT NULL DEFAULT '', Menu_List24 VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List25 VARCHAR(4) NOT NULL DEFAULT '', Menu_List26 VARCHAR(4) NOT NULL DEFAULT '', Menu_List27 VARCHAR(4) NOT NULL DEFAULT '',
  Menu_List28 VARCHAR(4) NOT NULL DEFAULT '', Menu_List29 VARCHAR(4) NOT NULL DEFAULT '', Menu_List30 VARCHAR(4) NOT NULL DEFAULT '',
  PRIMARY KEY (Kd_Outlet, Trans_Code, Trans_TerminalID, No_Urut)
);

-- Menus sold: one row per sales line and one per menu of a package, with the line's quantity.
CREATE TABLE IF NOT EXISTS SalesTran (
  ID               INT           NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Kd_Outlet        VARCHAR(3)    NOT NULL,
  Trans_Code       VARCHAR(16)   NOT NULL,
  Trans_TerminalID VARCHAR(3)    NOT NULL,
  Kd_Menu          VARCHAR(4)    NOT NULL,
  Item_Qty         DECIMAL(18,4) NOT NULL DEFAULT 0,
  KEY (Kd_Outlet, Trans_Code, Trans_TerminalID)
);

-- Voided receipts (TTV); a void may arrive before its receipt.
CREATE TABLE IF NOT EXISTS Transaction_Void (
  Kd_Outlet       VARCHAR(3)  NOT NULL,
  Trans_Code      VARCHAR(16) NOT NULL,
  Void_TerminalID VARCHAR(3)  NOT NULL,
  Void_DT         DATETIME    NOT NULL,
  ID_Karyawan     SMALLINT    NULL,
  PRIMARY KEY (Kd_Outlet, Trans_Code, Void_TerminalID)
);

-- POS days (TP2) and the cashiers' shifts (TCH history, TCP periods, TCM opening cash, TCU pick-ups).
CREATE TABLE IF NOT EXISTS Periods (
  Kd_Outlet           VARCHAR(3) NOT NULL,
  Period_ID           BIGINT     NOT NULL,
  Period_Create_Daily DATETIME   NOT NULL,
  Period_Close_Daily  DATETIME   NOT NULL,
  Period_State        SMALLINT   NOT NULL DEFAULT 0,
  Period_TerminalID   VARCHAR(3) NOT NULL DEFAULT '',
  PRIMARY KEY (Kd_Outlet, Period_ID)
);

CREATE TABLE IF NOT EXISTS Cashier_History (
  Kd_Outlet           VARCHAR(3)    NOT NULL,
  Cashier_History_ID  BIGINT        NOT NULL,
  Cashier_ID          SMALLINT      NOT NULL,
  Period_ID           BIGINT        NOT NULL,
  Cashier_Terminal_ID VARCHAR(3)    NOT NULL DEFAULT '',
  Cashier_Qty         INT           NOT NULL DEFAULT 0,
  Cashier_Total       DECIMAL(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (Kd_Outlet, Cashier_History_ID)
);

CREATE TABLE IF NOT EXISTS Cashier_Periods (
  Kd_Outlet               VARCHAR(3) NOT NULL,
  Cashier_Period_ID       BIGINT     NOT NULL,
  Cashier_ID              SMALLINT   NOT NULL,
  Cashier_History_ID      BIGINT     NOT NULL,
  Cashier_Terminal_ID     VARCHAR(3) NOT NULL DEFAULT '',
  Cashier_Period_Open_DT  DATETIME   NOT NULL,
  Cashier_Period_Close_DT DATETIME   NOT NULL,
  PRIMARY KEY (Kd_Outlet, Cashier_Period_ID)
);

CREATE TABLE IF NOT EXISTS Cashier_Modal (
  Kd_Outlet        VARCHAR(3)    NOT NULL,
  Modal_ID         BIGINT        NOT NULL,
  Period_ID        BIGINT        NOT NULL,
  Modal_DateTime   DATETIME      NOT NULL,
  Modal_Amount     DECIMAL(18,2) NOT NULL DEFAULT 0,
  Modal_TerminalID VARCHAR(3)    NOT NULL DEFAULT '',
  Cashier_ID       SMALLINT      NOT NULL,
  PRIMARY KEY (Kd_Outlet, Modal_ID)
);

CREATE TABLE IF NOT EXISTS Cashier_PickUp (
  Kd_Outlet         VARCHAR(3)    NOT NULL,
  PickUp_ID         BIGINT        NOT NULL,
  Period_ID         BIGINT        NOT NULL,
  PickUp_DateTime   DATETIME      NOT NULL,
  PickUp_Amount     DECIMAL(18,2) NOT NULL DEFAULT 0,
  PickUp_TerminalID VARCHAR(3)    NOT NULL DEFAULT '',
  Cashier_ID        SMALLINT      NOT NULL,
  PRIMARY KEY (Kd_Outlet, PickUp_ID)
);

-- Customer deposits (TD2); a sale paid from one names it in Kd_Deposit.
CREATE TABLE IF NOT EXISTS Deposits (
  Kd_Outlet          VARCHAR(3)    NOT NULL,
  Kd_Deposit         VARCHAR(21)   NOT NULL,
  Nama_Deposit       VARCHAR(20)   NOT NULL DEFAULT '',
  Nominal_Deposit    DECIMAL(18,2) NOT NULL DEFAULT 0,
  Ket_Deposit        VARCHAR(200)  NOT NULL DEFAULT '',
  Period_ID          BIGINT        NOT NULL,
  Deposit_DT         DATETIME      NOT NULL,
  Deposit_TerminalID VARCHAR(3)    NOT NULL DEFAULT '',
  ActiveYN           VARCHAR(1)    NOT NULL DEFAULT 'Y',
  Deposit_Status     SMALLINT      NOT NULL DEFAULT 0,
  Update_DT          DATETIME      NOT NULL,
  ID_Karyawan        SMALLINT      NULL,
  ID_Update          SMALLINT      NULL,
  PRIMARY KEY (Kd_Outlet, Kd_Deposit)
);

-- Goods received at an outlet from another location (TIH/TID); No_SJ is the sender's transfer number.
-- The transfers out of an outlet (TOH/TOD) go to TransferOut_Header/_Detail (db/02) with Jenis NULL.
CREATE TABLE IF NOT EXISTS TransferIn_Header (
  Kd_Outlet       VARCHAR(3)  NOT NULL,
  TransferIn_Num  VARCHAR(16) NOT NULL,
  Lokasi_Asal     VARCHAR(3)  NOT NULL,
  No_SJ           VARCHAR(17) NOT NULL DEFAULT '',
  Keterangan      VARCHAR(50) NOT NULL DEFAULT '',
  TransferIn_Date DATETIME    NOT NULL,
  ID_Karyawan     SMALLINT    NULL,
  Proses_YN       VARCHAR(1)  NOT NULL DEFAULT 'N',
  UpdateTime      DATETIME    NULL,
  PRIMARY KEY (Kd_Outlet, TransferIn_Num)
);

-- Item lines of the outlet documents: quantity in unit 1 and in unit 3 (the stock unit).
CREATE TABLE IF NOT EXISTS TransferIn_Detail (
  Kd_Outlet      VARCHAR(3)    NOT NULL,
  TransferIn_Num VARCHAR(16)   NOT NULL,
  No_Urut        SMALLINT      NOT NULL,
  Kd_Barang      VARCHAR(7)    NOT NULL,
  Nama_Barang    VARCHAR(50)   NOT NULL DEFAULT '',
  Qty1           DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1        VARCHAR(10)   NOT NULL DEFAULT '',
  Qty3           DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3        VARCHAR(10)   NOT NULL DEFAULT '',
  PRIMARY KEY (Kd_Outlet, TransferIn_Num, No_Urut)
);

-- Goods received against an HO purchase order (TRH/TRD).
CREATE TABLE IF NOT EXISTS TerimaROG_Header (
  Kd_Outlet      VARCHAR(3)  NOT NULL,
  TerimaROG_Num  VARCHAR(16) NOT NULL,
  PO_Num         VARCHAR(15) NOT NULL DEFAULT '',
  Keterangan     VARCHAR(50) NOT NULL DEFAULT '',
  TerimaROG_Date DATETIME    NOT NULL,
  ID_Karyawan    SMALLINT    NULL,
  Proses_YN      VARCHAR(1)  NOT NULL DEFAULT 'N',
  UpdateTime     DATETIME    NULL,
  PRIMARY KEY (Kd_Outlet, TerimaROG_Num),
  KEY (PO_Num)
);

CREATE TABLE IF NOT EXISTS TerimaROG_Detail (
  Kd_Outlet     VARCHAR(3)    NOT NULL,
  TerimaROG_Num VARCHAR(16)   NOT NULL,
  No_Urut       SMALLINT      NOT NULL,
  Kd_Barang     VARCHAR(7)    NOT NULL,
  Nama_Barang   VARCHAR(50)   NOT NULL DEFAULT '',
  Qty1          DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1       VARCHAR(10)   NOT NULL DEFAULT '',
  Qty3          DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3       VARCHAR(10)   NOT NULL DEFAULT '',
  PRIMARY KEY (Kd_Outlet, TerimaROG_Num, No_Urut)
);

-- Purchases paid from the outlet's petty cash (TYH/TYD).
CREATE TABLE IF NOT EXISTS TransROGPetty_Header (
  Kd_Outlet     VARCHAR(3)    NOT NULL,
  TransROG_Num  VARCHAR(16)   NOT NULL,
  No_Invoice    VARCHAR(20)   NOT NULL DEFAULT '',
  Keterangan    VARCHAR(50)   NOT NULL DEFAULT '',
  Total         DECIMAL(18,2) NOT NULL DEFAULT 0,
  TransROG_Date DATETIME      NOT NULL,
  ID_Karyawan   SMALLINT      NULL,
  Proses_YN     VARCHAR(1)    NOT NULL DEFAULT 'N',
  UpdateTime    DATETIME      NULL,
  PRIMARY KEY (Kd_Outlet, TransROG_Num)
);

CREATE TABLE IF NOT EXISTS TransROGPetty_Detail (
  Kd_Outlet    VARCHAR(3)    NOT NULL,
  TransROG_Num VARCHAR(16)   NOT NULL,
  No_Urut      SMALLINT      NOT NULL,
  Kd_Barang    VARCHAR(7)    NOT NULL,
  Nama_Barang  VARCHAR(50)   NOT NULL DEFAULT '',
  Qty1         DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1      VARCHAR(10)   NOT NULL DEFAULT '',
  Qty3         DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3      VARCHAR(10)   NOT NULL DEFAULT '',
  Harga        DECIMAL(18,2) NOT NULL DEFAULT 0,
  Total        DECIMAL(18,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (Kd_Outlet, TransROG_Num, No_Urut)
);

-- Production (TPH/TPD): the header's item made, in its stock unit, from the lines' items.
CREATE TABLE IF NOT EXISTS Production_Header (
  Kd_Outlet    VARCHAR(3)    NOT NULL,
  Produksi_Num VARCHAR(17)   NOT NULL,
  Kd_Barang    VARCHAR(7)    NOT NULL,
  Nama_Barang  VARCHAR(50)   NOT NULL DEFAULT '',
  Qty          DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan       VARCHAR(10)   NOT NULL DEFAULT '',
  Keterangan   VARCHAR(50)   NOT NULL DEFAULT '',
  Produksi_Date DATETIME     NOT NULL,
  ID_Karyawan  SMALLINT      NULL,
  Proses_YN    VARCHAR(1)    NOT NULL DEFAULT 'N',
  UpdateTime   DATETIME      NULL,
  PRIMARY KEY (Kd_Outlet, Produksi_Num)
);

CREATE TABLE IF NOT EXISTS Production_Detail (
  Kd_Outlet    VARCHAR(3)    NOT NULL,
  Produksi_Num VARCHAR(17)   NOT NULL,
  No_Urut      SMALLINT      NOT NULL,
  Kd_Barang    VARCHAR(7)    NOT NULL,
  Nama_Barang  VARCHAR(50)   NOT NULL DEFAULT '',
  Qty          DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan       VARCHAR(10)   NOT NULL DEFAULT '',
  PRIMARY KEY (Kd_Outlet, Produksi_Num, No_Urut)
);

-- Waste (TWH/TWD).
CREATE TABLE IF NOT EXISTS Waste_Header (
  Kd_Outlet   VARCHAR(3)  NOT NULL,
  Waste_Num   VARCHAR(17) NOT NULL,
  Keterangan  VARCHAR(50) NOT NULL DEFAULT '',
  Waste_Date  DATETIME    NOT NULL,
  ID_Karyawan SMALLINT    NULL,
  Proses_YN   VARCHAR(1)  NOT NULL DEFAULT 'N',
  UpdateTime  DATETIME    NULL,
  PRIMARY KEY (Kd_Outlet, Waste_Num)
);

CREATE TABLE IF NOT EXISTS Waste_Detail (
  Kd_Outlet   VARCHAR(3)    NOT NULL,
  Waste_Num   VARCHAR(17)   NOT NULL,
  No_Urut     SMALLINT      NOT NULL,
  Kd_Barang   VARCHAR(7)    NOT NULL,
  Nama_Barang VARCHAR(50)   NOT NULL DEFAULT '',
  Qty1        DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan1     VARCHAR(10)   NOT NULL DEFAULT '',
  Qty3        DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan3     VARCHAR(10)   NOT NULL DEFAULT '',
  PRIMARY KEY (Kd_Outlet, Waste_Num, No_Urut)
);

-- The zips received: how often each name was handed in, first and last time.
CREATE TABLE IF NOT EXISTS Receive_File (
  Nama_File VARCHAR(100) NOT NULL PRIMARY KEY,
  Jumlah    INT          NOT NULL DEFAULT 1,
  First_DT  DATETIME     NOT NULL,
  Last_DT   DATETIME     NOT NULL
);

DELIMITER //

-- spFileReceiveInsert @Nama_File: called once per file of a zip, so a name seen again is counted, not refused.
CREATE OR REPLACE PROCEDURE spFileReceiveInsert(IN Nama_File VARCHAR(100))
BEGIN
  INSERT INTO Receive_File (Nama_File, Jumlah, First_DT, Last_DT) VALUES (Nama_File, 1, NOW(), NOW())
  ON DUPLICATE KEY UPDATE Jumlah = Receive_File.Jumlah + 1, Last_DT = NOW();
END //

CREATE OR REPLACE PROCEDURE spINS_Transaction_Header(IN Trans_Code VARCHAR(16), IN Period_ID BIGINT,
  IN Trans_Mode SMALLINT, IN Trans_DT DATETIME, IN Trans_SubTotal DECIMAL(18,2), IN Trans_Disc VARCHAR(6),
  IN Trans_Nilai_Disc DECIMAL(18,2), IN Trans_TAX DECIMAL(18,2), IN Trans_Total DECIMAL(18,2),
  IN Trans_Payment DECIMAL(18,2), IN Payment_Code SMALLINT, IN DepositYN VARCHAR(1), IN Kd_Deposit VARCHAR(21),
  IN ActiveYN VARCHAR(1), IN Trans_TerminalID VARCHAR(3), IN ID_Karyawan SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Transaction_Header (Kd_Outlet, Trans_Code, Trans_TerminalID, Period_ID, Trans_Mode, Trans_DT,
    Trans_SubTotal, Trans_Disc, Trans_Nilai_Disc, Trans_TAX, Trans_Total, Trans_Payment, Payment_Code, DepositYN,
    Kd_Deposit, ActiveYN, ID_Karyawan, UpdateTime)
  VALUES (Kd_Outlet, Trans_Code, Trans_TerminalID, Period_ID, Trans_Mode, Trans_DT, Trans_SubTotal,
    COALESCE(Trans_Disc, ''), Trans_Nilai_Disc, Trans_TAX, Trans_Total, Trans_Payment, Payment_Code,
    COALESCE(DepositYN, 'N'), COALESCE(Kd_Deposit, ''), COALESCE(ActiveYN, 'Y'), ID_Karyawan, NOW());
END //

CREATE OR REPLACE PROCEDURE spINS_Transaction_Detail(IN Trans_Code VARCHAR(16), IN Trans_TerminalID VARCHAR(3),
  IN No_Urut SMALLINT, IN Kd_Menu VARCHAR(4), IN Price DECIMAL(18,2), IN Item_Qty INT, IN Disc SMALLINT,
  IN Nilai_Disc DECIMAL(18,2),
  IN Menu_List1 VARCHAR(4), IN Menu_List2 VARCHAR(4), IN Menu_List3 VARCHAR(4), IN Menu_List4 VARCHAR(4),
  IN Menu_List5 VARCHAR(4), IN Menu_List6 VARCHAR(4), IN Menu_List7 VARCHAR(4), IN Menu_List8 VARCHAR(4),
  IN Menu_List9 VARCHAR(4), IN Menu_List10 VARCHAR(4), IN Menu_List11 VARCHAR(4), IN Menu_List12 VARCHAR(4),
  IN Menu_List13 VARCHAR(4), IN Menu_List14 VARCHAR(4), IN Menu_List15 VARCHAR(4), IN Menu_List16 VARCHAR(4),
  IN Menu_List17 VARCHAR(4), IN Menu_List18 VARCHAR(4), IN Menu_List19 VARCHAR(4), IN Menu_List20 VARCHAR(4),
  IN Menu_List21 VARCHAR(4), IN Menu_List22 VARCHAR(4), IN Menu_List23 VARCHAR(4), IN Menu_List24 VARCHAR(4),
  IN Menu_List25 VARCHAR(4), IN Menu_List26 VARCHAR(4), IN Menu_List27 VARCHAR(4), IN Menu_List28 VARCHAR(4),
  IN Menu_List29 VARCHAR(4), IN Menu_List30 VARCHAR(4), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Transaction_Detail (Kd_Outlet, Trans_Code, Trans_TerminalID, No_Urut, Kd_Menu, Price, Item_Qty, Disc,
    Nilai_Disc, Menu_List1, Menu_List2, Menu_List3, Menu_List4, Menu_List5, Menu_List6, Menu_List7, Menu_List8,
    Menu_List9, Menu_List10, Menu_List11, Menu_List12, Menu_List13, Menu_List14, Menu_List15, Menu_List16,
    Menu_List17, Menu_List18, Menu_List19, Menu_List20, Menu_List21, Menu_List22, Menu_List23, Menu_List24,
    Menu_List25, Menu_List26, Menu_List27, Menu_List28, Menu_List29, Menu_List30)
  VALUES (Kd_Outlet, Trans_Code, Trans_TerminalID, No_Urut, Kd_Menu, Price, Item_Qty, Disc, Nilai_Disc,
    COALESCE(Menu_List1, ''), COALESCE(Menu_List2, ''), COALESCE(Menu_List3, ''), COALESCE(Menu_List4, ''),
    COALESCE(Menu_List5, ''), COALESCE(Menu_List6, ''), COALESCE(Menu_List7, ''), COALESCE(Menu_List8, ''),
    COALESCE(Menu_List9, ''), COALESCE(Menu_List10, ''), COALESCE(Menu_List11, ''), COALESCE(Menu_List12, ''),
    COALESCE(Menu_List13, ''), COALESCE(Menu_List14, ''), COALESCE(Menu_List15, ''), COALESCE(Menu_List16, ''),
    COALESCE(Menu_List17, ''), COALESCE(Menu_List18, ''), COALESCE(Menu_List19, ''), COALESCE(Menu_List20, ''),
    COALESCE(Menu_List21, ''), COALESCE(Menu_List22, ''), COALESCE(Menu_List23, ''), COALESCE(Menu_List24, ''),
    COALESCE(Menu_List25, ''), COALESCE(Menu_List26, ''), COALESCE(Menu_List27, ''), COALESCE(Menu_List28, ''),
    COALESCE(Menu_List29, ''), COALESCE(Menu_List30, ''));
END //

CREATE OR REPLACE PROCEDURE spINS_SalesTran(IN Trans_Code VARCHAR(16), IN Trans_TerminalID VARCHAR(3),
  IN Kd_Menu VARCHAR(4), IN Item_Qty DECIMAL(18,4), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO SalesTran (Kd_Outlet, Trans_Code, Trans_TerminalID, Kd_Menu, Item_Qty)
  VALUES (Kd_Outlet, Trans_Code, Trans_TerminalID, Kd_Menu, Item_Qty);
END //

CREATE OR REPLACE PROCEDURE spINS_Transaction_Void(IN Trans_Code VARCHAR(16), IN Void_DT DATETIME,
  IN Void_TerminalID VARCHAR(3), IN ID_Karyawan SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Transaction_Void (Kd_Outlet, Trans_Code, Void_TerminalID, Void_DT, ID_Karyawan)
  VALUES (Kd_Outlet, Trans_Code, Void_TerminalID, Void_DT, ID_Karyawan);
END //

CREATE OR REPLACE PROCEDURE spINS_Periods(IN Period_ID BIGINT, IN Period_Create_Daily DATETIME,
  IN Period_Close_Daily DATETIME, IN Period_State SMALLINT, IN Period_TerminalID VARCHAR(3), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Periods (Kd_Outlet, Period_ID, Period_Create_Daily, Period_Close_Daily, Period_State, Period_TerminalID)
  VALUES (Kd_Outlet, Period_ID, Period_Create_Daily, Period_Close_Daily, Period_State, Period_TerminalID);
END //

CREATE OR REPLACE PROCEDURE spINS_Cashier_History(IN Cashier_History_ID BIGINT, IN Cashier_ID SMALLINT,
  IN Period_ID BIGINT, IN Cashier_Terminal_ID VARCHAR(3), IN Cashier_Qty INT, IN Cashier_Total DECIMAL(18,2),
  IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Cashier_History (Kd_Outlet, Cashier_History_ID, Cashier_ID, Period_ID, Cashier_Terminal_ID, Cashier_Qty, Cashier_Total)
  VALUES (Kd_Outlet, Cashier_History_ID, Cashier_ID, Period_ID, Cashier_Terminal_ID, Cashier_Qty, Cashier_Total);
END //

CREATE OR REPLACE PROCEDURE spINS_Cashier_Periods(IN Cashier_Period_ID BIGINT, IN Cashier_ID SMALLINT,
  IN Cashier_History_ID BIGINT, IN Cashier_Terminal_ID VARCHAR(3), IN Cashier_Period_Open_DT DATETIME,
  IN Cashier_Period_Close_DT DATETIME, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Cashier_Periods (Kd_Outlet, Cashier_Period_ID, Cashier_ID, Cashier_History_ID, Cashier_Terminal_ID,
    Cashier_Period_Open_DT, Cashier_Period_Close_DT)
  VALUES (Kd_Outlet, Cashier_Period_ID, Cashier_ID, Cashier_History_ID, Cashier_Terminal_ID,
    Cashier_Period_Open_DT, Cashier_Period_Close_DT);
END //

CREATE OR REPLACE PROCEDURE spINS_Cashier_Modal(IN Modal_ID BIGINT, IN Period_ID BIGINT, IN Modal_DateTime DATETIME,
  IN Modal_Amount DECIMAL(18,2), IN Modal_TerminalID VARCHAR(3), IN Cashier_ID SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Cashier_Modal (Kd_Outlet, Modal_ID, Period_ID, Modal_DateTime, Modal_Amount, Modal_TerminalID, Cashier_ID)
  VALUES (Kd_Outlet, Modal_ID, Period_ID, Modal_DateTime, Modal_Amount, Modal_TerminalID, Cashier_ID);
END //

CREATE OR REPLACE PROCEDURE spINS_Cashier_PickUp(IN PickUp_ID BIGINT, IN Period_ID BIGINT, IN PickUp_DateTime DATETIME,
  IN PickUp_Amount DECIMAL(18,2), IN PickUp_TerminalID VARCHAR(3), IN Cashier_ID SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Cashier_PickUp (Kd_Outlet, PickUp_ID, Period_ID, PickUp_DateTime, PickUp_Amount, PickUp_TerminalID, Cashier_ID)
  VALUES (Kd_Outlet, PickUp_ID, Period_ID, PickUp_DateTime, PickUp_Amount, PickUp_TerminalID, Cashier_ID);
END //

-- A deposit comes again when the outlet changes it (status, use): a newer Update_DT replaces the
-- row, the same one is "already received" (50005).
CREATE OR REPLACE PROCEDURE spINS_Deposits(IN Kd_Deposit VARCHAR(21), IN Nama_Deposit VARCHAR(20),
  IN Nominal_Deposit DECIMAL(18,2), IN Ket_Deposit VARCHAR(200), IN Period_ID BIGINT, IN Deposit_DT DATETIME,
  IN Deposit_TerminalID VARCHAR(3), IN ActiveYN VARCHAR(1), IN Deposit_Status SMALLINT, IN Update_DT DATETIME,
  IN ID_Karyawan SMALLINT, IN ID_Update SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  IF EXISTS (SELECT 1 FROM Deposits d WHERE d.Kd_Outlet = Kd_Outlet AND d.Kd_Deposit = Kd_Deposit AND d.Update_DT >= Update_DT) THEN
    SIGNAL SQLSTATE '45000' SET MYSQL_ERRNO = 50005, MESSAGE_TEXT = 'Deposit sudah ada';
  END IF;
  REPLACE INTO Deposits (Kd_Outlet, Kd_Deposit, Nama_Deposit, Nominal_Deposit, Ket_Deposit, Period_ID, Deposit_DT,
    Deposit_TerminalID, ActiveYN, Deposit_Status, Update_DT, ID_Karyawan, ID_Update)
  VALUES (Kd_Outlet, Kd_Deposit, COALESCE(Nama_Deposit, ''), Nominal_Deposit, COALESCE(Ket_Deposit, ''), Period_ID,
    Deposit_DT, COALESCE(Deposit_TerminalID, ''), COALESCE(ActiveYN, 'Y'), Deposit_Status, Update_DT, ID_Karyawan, ID_Update);
END //

CREATE OR REPLACE PROCEDURE spINS_TransferIn_Header(IN TransferIn_Num VARCHAR(16), IN Lokasi_Asal VARCHAR(3),
  IN No_SJ VARCHAR(17), IN Keterangan VARCHAR(50), IN TransferIn_Date DATETIME, IN UpdateTime DATETIME,
  IN ID_Karyawan SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO TransferIn_Header (Kd_Outlet, TransferIn_Num, Lokasi_Asal, No_SJ, Keterangan, TransferIn_Date, ID_Karyawan, UpdateTime)
  VALUES (Kd_Outlet, TransferIn_Num, Lokasi_Asal, COALESCE(No_SJ, ''), COALESCE(Keterangan, ''), TransferIn_Date,
    ID_Karyawan, UpdateTime);
END //

CREATE OR REPLACE PROCEDURE spINS_TransferIn_Detail(IN TransferIn_Num VARCHAR(16), IN No_Urut SMALLINT,
  IN Kd_Barang VARCHAR(7), IN Nama_Barang VARCHAR(50), IN Qty1 DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO TransferIn_Detail (Kd_Outlet, TransferIn_Num, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3, Satuan3)
  VALUES (Kd_Outlet, TransferIn_Num, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3, Satuan3);
END //

CREATE OR REPLACE PROCEDURE spINS_TransferOut_Header(IN TransferOut_Num VARCHAR(17), IN Lokasi_Tujuan VARCHAR(3),
  IN No_SR VARCHAR(20), IN Keterangan VARCHAR(50), IN TransferOut_Date DATETIME, IN UpdateTime DATETIME,
  IN ID_Karyawan SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO TransferOut_Header (TransferOut_Num, Kd_Outlet, Lokasi_Tujuan, No_SR, Keterangan, TransferOut_Date,
    Jenis, ID_Karyawan, Proses_YN, UpdateTime)
  VALUES (TransferOut_Num, Kd_Outlet, Lokasi_Tujuan, COALESCE(No_SR, ''), COALESCE(Keterangan, ''), TransferOut_Date,
    NULL, ID_Karyawan, 'N', UpdateTime);
END //

CREATE OR REPLACE PROCEDURE spINS_TransferOut_Detail(IN TransferOut_Num VARCHAR(17), IN No_Urut SMALLINT,
  IN Kd_Barang VARCHAR(7), IN Nama_Barang VARCHAR(50), IN Qty1 DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO TransferOut_Detail (TransferOut_Num, Kd_Outlet, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3,
    Satuan3, UpdateTime)
  VALUES (TransferOut_Num, Kd_Outlet, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3, Satuan3, NOW());
END //

CREATE OR REPLACE PROCEDURE spINS_TerimaROG_Header(IN TerimaROG_Num VARCHAR(16), IN PO_Num VARCHAR(15),
  IN Keterangan VARCHAR(50), IN TerimaROG_Date DATETIME, IN UpdateTime DATETIME, IN ID_Karyawan SMALLINT,
  IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO TerimaROG_Header (Kd_Outlet, TerimaROG_Num, PO_Num, Keterangan, TerimaROG_Date, ID_Karyawan, UpdateTime)
  VALUES (Kd_Outlet, TerimaROG_Num, COALESCE(PO_Num, ''), COALESCE(Keterangan, ''), TerimaROG_Date, ID_Karyawan, UpdateTime);
END //

CREATE OR REPLACE PROCEDURE spINS_TerimaROG_Detail(IN TerimaROG_Num VARCHAR(16), IN No_Urut SMALLINT,
  IN Kd_Barang VARCHAR(7), IN Nama_Barang VARCHAR(50), IN Qty1 DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO TerimaROG_Detail (Kd_Outlet, TerimaROG_Num, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3, Satuan3)
  VALUES (Kd_Outlet, TerimaROG_Num, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3, Satuan3);
END //

CREATE OR REPLACE PROCEDURE spINS_TransROGPetty_Header(IN TransROG_Num VARCHAR(16), IN No_Invoice VARCHAR(20),
  IN Keterangan VARCHAR(50), IN Total DECIMAL(18,2), IN TransROG_Date DATETIME, IN UpdateTime DATETIME,
  IN ID_Karyawan SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO TransROGPetty_Header (Kd_Outlet, TransROG_Num, No_Invoice, Keterangan, Total, TransROG_Date, ID_Karyawan, UpdateTime)
  VALUES (Kd_Outlet, TransROG_Num, COALESCE(No_Invoice, ''), COALESCE(Keterangan, ''), Total, TransROG_Date,
    ID_Karyawan, UpdateTime);
END //

CREATE OR REPLACE PROCEDURE spINS_TransROGPetty_Detail(IN TransROG_Num VARCHAR(16), IN No_Urut SMALLINT,
  IN Kd_Barang VARCHAR(7), IN Nama_Barang VARCHAR(50), IN Qty1 DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Harga DECIMAL(18,2), IN Total DECIMAL(18,2), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO TransROGPetty_Detail (Kd_Outlet, TransROG_Num, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3,
    Satuan3, Harga, Total)
  VALUES (Kd_Outlet, TransROG_Num, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3, Satuan3, Harga, Total);
END //

CREATE OR REPLACE PROCEDURE spINS_Production_Header(IN Produksi_Num VARCHAR(17), IN Kd_Barang VARCHAR(7),
  IN Nama_Barang VARCHAR(50), IN Qty DECIMAL(18,4), IN Satuan VARCHAR(10), IN Keterangan VARCHAR(50),
  IN Produksi_Date DATETIME, IN UpdateTime DATETIME, IN ID_Karyawan SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Production_Header (Kd_Outlet, Produksi_Num, Kd_Barang, Nama_Barang, Qty, Satuan, Keterangan,
    Produksi_Date, ID_Karyawan, UpdateTime)
  VALUES (Kd_Outlet, Produksi_Num, Kd_Barang, Nama_Barang, Qty, Satuan, COALESCE(Keterangan, ''), Produksi_Date,
    ID_Karyawan, UpdateTime);
END //

CREATE OR REPLACE PROCEDURE spINS_Production_Detail(IN Produksi_Num VARCHAR(17), IN No_Urut SMALLINT,
  IN Kd_Barang VARCHAR(7), IN Nama_Barang VARCHAR(50), IN Qty DECIMAL(18,4), IN Satuan VARCHAR(10), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Production_Detail (Kd_Outlet, Produksi_Num, No_Urut, Kd_Barang, Nama_Barang, Qty, Satuan)
  VALUES (Kd_Outlet, Produksi_Num, No_Urut, Kd_Barang, Nama_Barang, Qty, Satuan);
END //

CREATE OR REPLACE PROCEDURE spINS_Waste_Header(IN Waste_Num VARCHAR(17), IN Keterangan VARCHAR(50),
  IN Waste_Date DATETIME, IN UpdateTime DATETIME, IN ID_Karyawan SMALLINT, IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Waste_Header (Kd_Outlet, Waste_Num, Keterangan, Waste_Date, ID_Karyawan, UpdateTime)
  VALUES (Kd_Outlet, Waste_Num, COALESCE(Keterangan, ''), Waste_Date, ID_Karyawan, UpdateTime);
END //

CREATE OR REPLACE PROCEDURE spINS_Waste_Detail(IN Waste_Num VARCHAR(17), IN No_Urut SMALLINT,
  IN Kd_Barang VARCHAR(7), IN Nama_Barang VARCHAR(50), IN Qty1 DECIMAL(18,4), IN Satuan1 VARCHAR(10),
  IN Qty3 DECIMAL(18,4), IN Satuan3 VARCHAR(10), IN Kd_Outlet VARCHAR(3))
BEGIN
  INSERT INTO Waste_Detail (Kd_Outlet, Waste_Num, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3, Satuan3)
  VALUES (Kd_Outlet, Waste_Num, No_Urut, Kd_Barang, Nama_Barang, Qty1, Satuan1, Qty3, Satuan3);
END //

-- spINS_Detail_TerimaROG @ID_Karyawan: posts the receipts not posted yet into the stock of their
-- outlet (Stok_Barang, Jenis 'TERIMAROG', unit 3) and marks them processed (the HO screen
-- "Terima Barang" calls it after writing a receipt).
CREATE OR REPLACE PROCEDURE spINS_Detail_TerimaROG(IN ID_Karyawan SMALLINT)
BEGIN
  REPLACE INTO Stok_Barang (Kd_Outlet, Nama_Outlet, Tanggal, Kode_Trans, Kd_Barang, Qty_Barang, Satuan1, Qty_3, Satuan3, Jenis, UpdateTime)
  SELECT h.Kd_Outlet, COALESCE(o.Nama_Outlet, ''), h.TerimaROG_Date, h.TerimaROG_Num, d.Kd_Barang, SUM(d.Qty1), MAX(d.Satuan1),
         SUM(d.Qty3), MAX(d.Satuan3), 'TERIMAROG', NOW()
  FROM TerimaROG_Header h
  JOIN TerimaROG_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TerimaROG_Num = h.TerimaROG_Num
  LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
  WHERE h.Proses_YN = 'N'
  GROUP BY h.Kd_Outlet, o.Nama_Outlet, h.TerimaROG_Date, h.TerimaROG_Num, d.Kd_Barang;
  UPDATE TerimaROG_Header h SET h.Proses_YN = 'Y' WHERE h.Proses_YN = 'N';
END //

-- exec spINS_Detail_Total: the received documents the journal refresh has not taken yet, in the
-- order frmReceiveData reads them: sales, TerimaROG, petty cash, transfers in, transfers out,
-- production, waste.
CREATE OR REPLACE PROCEDURE spINS_Detail_Total()
BEGIN
  SELECT (SELECT COUNT(*) FROM Transaction_Header t WHERE t.Proses_YN = 'N') AS Sales,
         (SELECT COUNT(*) FROM TerimaROG_Header t WHERE t.Proses_YN = 'N') AS TerimaROG,
         (SELECT COUNT(*) FROM TransROGPetty_Header t WHERE t.Proses_YN = 'N') AS PettyCash,
         (SELECT COUNT(*) FROM TransferIn_Header t WHERE t.Proses_YN = 'N') AS TransferIn,
         (SELECT COUNT(*) FROM TransferOut_Header t WHERE t.Proses_YN = 'N') AS TransferOut,
         (SELECT COUNT(*) FROM Production_Header t WHERE t.Proses_YN = 'N') AS Produksi,
         (SELECT COUNT(*) FROM Waste_Header t WHERE t.Proses_YN = 'N') AS Waste;
END //

-- spINS_Jurnal_ALL @Date, @ID_Karyawan: (re)builds, for every outlet, what the documents received
-- for that day (the time is ignored) move: the stock (Stok_Barang, unit 3; goods in: TerimaROG,
-- petty cash, transfers in, the item produced; goods out: transfers out, the production's
-- ingredients, waste) and the waste journal '<outlet><Waste_Num>' (debit Acc_HPP, credit Acc_Default
-- of the item's COA mapping, at Qty3 * HPP), then marks those documents processed. Running it again gives the same.
CREATE OR REPLACE PROCEDURE spINS_Jurnal_ALL(IN `Date` DATETIME, IN ID_Karyawan SMALLINT)
BEGIN
  DECLARE vFrom DATETIME DEFAULT DATE(`Date`);
  DECLARE vTo DATETIME DEFAULT DATE(`Date`) + INTERVAL 1 DAY;

  DELETE s FROM Stok_Barang s
  JOIN (SELECT h.Kd_Outlet, h.TerimaROG_Num AS Kode FROM TerimaROG_Header h WHERE h.TerimaROG_Date >= vFrom AND h.TerimaROG_Date < vTo
        UNION ALL SELECT h.Kd_Outlet, h.TransROG_Num FROM TransROGPetty_Header h WHERE h.TransROG_Date >= vFrom AND h.TransROG_Date < vTo
        UNION ALL SELECT h.Kd_Outlet, h.TransferIn_Num FROM TransferIn_Header h WHERE h.TransferIn_Date >= vFrom AND h.TransferIn_Date < vTo
        UNION ALL SELECT h.Kd_Outlet, h.TransferOut_Num FROM TransferOut_Header h WHERE h.Jenis IS NULL AND h.TransferOut_Date >= vFrom AND h.TransferOut_Date < vTo
        UNION ALL SELECT h.Kd_Outlet, h.Produksi_Num FROM Production_Header h WHERE h.Produksi_Date >= vFrom AND h.Produksi_Date < vTo
        UNION ALL SELECT h.Kd_Outlet, h.Waste_Num FROM Waste_Header h WHERE h.Waste_Date >= vFrom AND h.Waste_Date < vTo) x
    ON x.Kd_Outlet = s.Kd_Outlet AND x.Kode = s.Kode_Trans;

  INSERT INTO Stok_Barang (Kd_Outlet, Nama_Outlet, Tanggal, Kode_Trans, Kd_Barang, Qty_Barang, Satuan1, Qty_3, Satuan3, Jenis, UpdateTime)
  SELECT x.Kd_Outlet, COALESCE(o.Nama_Outlet, ''), x.Tanggal, x.Kode, x.Kd_Barang, SUM(x.Qty1), MAX(x.Satuan1),
         SUM(x.Qty3), MAX(x.Satuan3), x.Jenis, NOW()
  FROM (SELECT h.Kd_Outlet, h.TerimaROG_Date AS Tanggal, h.TerimaROG_Num AS Kode, d.Kd_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3, 'TERIMAROG' AS Jenis
        FROM TerimaROG_Header h JOIN TerimaROG_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TerimaROG_Num = h.TerimaROG_Num
        WHERE h.TerimaROG_Date >= vFrom AND h.TerimaROG_Date < vTo
        UNION ALL
        SELECT h.Kd_Outlet, h.TransROG_Date, h.TransROG_Num, d.Kd_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3, 'PETTYCASH'
        FROM TransROGPetty_Header h JOIN TransROGPetty_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TransROG_Num = h.TransROG_Num
        WHERE h.TransROG_Date >= vFrom AND h.TransROG_Date < vTo
        UNION ALL
        SELECT h.Kd_Outlet, h.TransferIn_Date, h.TransferIn_Num, d.Kd_Barang, d.Qty1, d.Satuan1, d.Qty3, d.Satuan3, 'TRANSFERIN'
        FROM TransferIn_Header h JOIN TransferIn_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TransferIn_Num = h.TransferIn_Num
        WHERE h.TransferIn_Date >= vFrom AND h.TransferIn_Date < vTo
        UNION ALL
        SELECT h.Kd_Outlet, h.TransferOut_Date, h.TransferOut_Num, d.Kd_Barang, -d.Qty1, d.Satuan1, -d.Qty3, d.Satuan3, 'TRANSFEROUT'
        FROM TransferOut_Header h JOIN TransferOut_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.TransferOut_Num = h.TransferOut_Num
        WHERE h.Jenis IS NULL AND h.TransferOut_Date >= vFrom AND h.TransferOut_Date < vTo
        UNION ALL
        SELECT h.Kd_Outlet, h.Produksi_Date, h.Produksi_Num, h.Kd_Barang, h.Qty / COALESCE(NULLIF(b.Pembagi, 0), 1), COALESCE(b.Satuan1, ''),
               h.Qty, h.Satuan, 'PRODUKSI'
        FROM Production_Header h LEFT JOIN Master_Barang b ON b.Kd_Barang = h.Kd_Barang
        WHERE h.Produksi_Date >= vFrom AND h.Produksi_Date < vTo
        UNION ALL
        SELECT h.Kd_Outlet, h.Produksi_Date, h.Produksi_Num, d.Kd_Barang, -d.Qty / COALESCE(NULLIF(b.Pembagi, 0), 1), COALESCE(b.Satuan1, ''),
               -d.Qty, d.Satuan, 'BAHAN PRODUKSI'
        FROM Production_Header h JOIN Production_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.Produksi_Num = h.Produksi_Num
        LEFT JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
        WHERE h.Produksi_Date >= vFrom AND h.Produksi_Date < vTo
        UNION ALL
        SELECT h.Kd_Outlet, h.Waste_Date, h.Waste_Num, d.Kd_Barang, -d.Qty1, d.Satuan1, -d.Qty3, d.Satuan3, 'WASTE'
        FROM Waste_Header h JOIN Waste_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.Waste_Num = h.Waste_Num
        WHERE h.Waste_Date >= vFrom AND h.Waste_Date < vTo) x
  LEFT JOIN Master_Outlet o ON o.Kd_Outlet = x.Kd_Outlet
  GROUP BY x.Kd_Outlet, o.Nama_Outlet, x.Tanggal, x.Kode, x.Kd_Barang, x.Jenis;

  DELETE j FROM Jurnal_Detail j JOIN Waste_Header h ON CONCAT(h.Kd_Outlet, h.Waste_Num) = j.Kd_Jurnal
  WHERE h.Waste_Date >= vFrom AND h.Waste_Date < vTo;
  DELETE j FROM Jurnal_Header j JOIN Waste_Header h ON CONCAT(h.Kd_Outlet, h.Waste_Num) = j.Kd_Jurnal
  WHERE h.Waste_Date >= vFrom AND h.Waste_Date < vTo;

  INSERT INTO Jurnal_Detail (Kd_Jurnal, No_Urut, Kd_Acc, Nama_Acc, Nama_Outlet, Ket_Acc, Tipe_Jurnal, Nilai_Jurnal,
    Sub_Jurnal, LoginID, Aplikasi, UpdateTime)
  SELECT w.Kd_Jurnal, w.No_Urut * 2 - IF(k.Tipe = 'D', 1, 0), IF(k.Tipe = 'D', w.Acc_HPP, w.Acc_Default),
         COALESCE(c.Nama_Acc, ''), w.Nama_Outlet, w.Ket, k.Tipe, w.Nilai, '', ID_Karyawan, 'frmReceiveData', NOW()
  FROM (SELECT CONCAT(h.Kd_Outlet, h.Waste_Num) AS Kd_Jurnal, ROW_NUMBER() OVER (PARTITION BY h.Kd_Outlet, h.Waste_Num ORDER BY d.No_Urut) AS No_Urut,
               m.Acc_HPP, m.Acc_Default, COALESCE(o.Nama_Outlet, '') AS Nama_Outlet, ROUND(d.Qty3 * b.HPP, 2) AS Nilai,
               LEFT(CONCAT('WASTE ', d.Kd_Barang, ' ', d.Nama_Barang, ' ', d.Qty3, ' ', d.Satuan3), 100) AS Ket
        FROM Waste_Header h
        JOIN Waste_Detail d ON d.Kd_Outlet = h.Kd_Outlet AND d.Waste_Num = h.Waste_Num
        JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
        JOIN MappingCOA_BrgMenu_Detail m ON m.Jenis = 'BARANG' AND m.Kd_Detail = b.Kd_Department
        LEFT JOIN Master_Outlet o ON o.Kd_Outlet = h.Kd_Outlet
        WHERE h.Waste_Date >= vFrom AND h.Waste_Date < vTo AND d.Qty3 * b.HPP > 0
          AND m.Acc_HPP <> '' AND m.Acc_Default <> '') w
  JOIN (SELECT 'D' AS Tipe UNION ALL SELECT 'K') k
  LEFT JOIN Master_COA c ON c.Kd_Acc = IF(k.Tipe = 'D', w.Acc_HPP, w.Acc_Default);

  INSERT INTO Jurnal_Header (Kd_Jurnal, Ket_Jurnal, Jurnal_DT, Nama_Payment, Aplikasi, LoginID, UpdateTime)
  SELECT CONCAT(h.Kd_Outlet, h.Waste_Num), LEFT(CONCAT('WASTE ', h.Kd_Outlet, ' ', h.Waste_Num, ' ', h.Keterangan), 100), h.Waste_Date, '',
         'frmReceiveData', ID_Karyawan, NOW()
  FROM Waste_Header h
  WHERE h.Waste_Date >= vFrom AND h.Waste_Date < vTo
    AND EXISTS (SELECT 1 FROM Jurnal_Detail j WHERE j.Kd_Jurnal = CONCAT(h.Kd_Outlet, h.Waste_Num));

  UPDATE Transaction_Header t SET t.Proses_YN = 'Y' WHERE t.Trans_DT >= vFrom AND t.Trans_DT < vTo;
  UPDATE TerimaROG_Header t SET t.Proses_YN = 'Y' WHERE t.TerimaROG_Date >= vFrom AND t.TerimaROG_Date < vTo;
  UPDATE TransROGPetty_Header t SET t.Proses_YN = 'Y' WHERE t.TransROG_Date >= vFrom AND t.TransROG_Date < vTo;
  UPDATE TransferIn_Header t SET t.Proses_YN = 'Y' WHERE t.TransferIn_Date >= vFrom AND t.TransferIn_Date < vTo;
  UPDATE TransferOut_Header t SET t.Proses_YN = 'Y' WHERE t.Jenis IS NULL AND t.TransferOut_Date >= vFrom AND t.TransferOut_Date < vTo;
  UPDATE Production_Header t SET t.Proses_YN = 'Y' WHERE t.Produksi_Date >= vFrom AND t.Produksi_Date < vTo;
  UPDATE Waste_Header t SET t.Proses_YN = 'Y' WHERE t.Waste_Date >= vFrom AND t.Waste_Date < vTo;
END //

DELIMITER ;
