-- Menus and their masters: menu departments, discount categories, menus with their item lists
-- (frmMasterMenu, frmMasterMenuItem), recipes (frmRecipe), production recipes (frmMasterProduksi),
-- and the COA mappings of the processes (frmMapCOAProses) and of the departments (frmMapCOADept).
-- Re-runnable: loaded on every start; the seed never overwrites rows already there.

-- Menu departments: written by the COA mapping of a MENU department (spMappingCOA_BrgMenuIU).
CREATE TABLE IF NOT EXISTS Department_Menu (
  Dept_Code  INT         NOT NULL PRIMARY KEY,
  Dept_Name  VARCHAR(50) NOT NULL,
  ActiveYN   VARCHAR(1)  NOT NULL DEFAULT 'Y',
  LoginID    VARCHAR(50) NULL,
  UpdateTime DATETIME    NULL
);

CREATE TABLE IF NOT EXISTS Category_Diskon (
  Category_Diskon_Code INT         NOT NULL PRIMARY KEY,
  Category_Diskon_Name VARCHAR(50) NOT NULL,
  ActiveYN             VARCHAR(1)  NOT NULL DEFAULT 'Y'
);

-- Menu_Item: the menu's items (category or menu codes) joined with '*' (frmMasterMenuItem).
CREATE TABLE IF NOT EXISTS Master_Menu (
  Kd_Menu              VARCHAR(7)    NOT NULL PRIMARY KEY,
  Nama_Menu            VARCHAR(50)   NOT NULL,
  Dept_Code            INT           NULL,
  Category_Item_Code   INT           NULL,   -- 0: none
  Category_Diskon_Code INT           NULL,
  PriceReg             DECIMAL(18,2) NOT NULL DEFAULT 0,
  PricePrem            DECIMAL(18,2) NOT NULL DEFAULT 0,
  Menu_Item            VARCHAR(500)  NULL,
  ActiveYN             VARCHAR(1)    NOT NULL DEFAULT 'Y',
  LoginID              VARCHAR(50)   NULL,
  UpdateTime           DATETIME      NULL
);

-- Category: 1 dine-in only, 2 take-away only (also neither), 3 both.
CREATE TABLE IF NOT EXISTS Master_Recipe_Detail (
  Kd_Menu     VARCHAR(7)    NOT NULL,
  Kd_Barang   VARCHAR(7)    NOT NULL,
  Nama_Barang VARCHAR(50)   NOT NULL DEFAULT '',
  Qty         DECIMAL(18,4) NOT NULL DEFAULT 0,
  Satuan      VARCHAR(10)   NOT NULL DEFAULT '',
  Category    INT           NOT NULL DEFAULT 2,
  LoginID     VARCHAR(50)   NULL,
  UpdateTime  DATETIME      NULL,
  PRIMARY KEY (Kd_Menu, Kd_Barang)
);

-- Production recipes: columns 0-4 in the order frmMasterProduksi reads them; Bahan and Hasil lines.
CREATE TABLE IF NOT EXISTS Addition_MasterProduksi (
  ProduksiID    VARCHAR(20)  NOT NULL PRIMARY KEY,
  Nama_Produksi VARCHAR(50)  NOT NULL,
  bitAktif      TINYINT(1)   NOT NULL DEFAULT 1,
  bitCK         TINYINT(1)   NOT NULL DEFAULT 0,   -- made by the central kitchen
  Keterangan    VARCHAR(200) NOT NULL DEFAULT '',
  LoginID       VARCHAR(50)  NULL,
  UpdateTime    DATETIME     NULL
);

CREATE TABLE IF NOT EXISTS Addition_MasterProduksi_Detail (
  ProduksiID VARCHAR(20)   NOT NULL,
  Tipe       VARCHAR(5)    NOT NULL,   -- 'BAHAN' or 'HASIL'
  Kd_Barang  VARCHAR(7)    NOT NULL,
  Qty        DECIMAL(18,4) NOT NULL DEFAULT 0,
  PRIMARY KEY (ProduksiID, Tipe, Kd_Barang)
);

-- The accounts of each process's journal; a slot may hold '' or a marker ('MAPPING BRG',
-- 'MAPPINGMENU': the item's or menu's department mapping; 'BY PICK': chosen in the transaction).
CREATE TABLE IF NOT EXISTS MappingCOA_Proses (
  Kode        VARCHAR(10) NOT NULL PRIMARY KEY,
  Proses      VARCHAR(20) NOT NULL,
  Acc_Debet1  VARCHAR(11) NOT NULL DEFAULT '',
  Acc_Debet2  VARCHAR(11) NOT NULL DEFAULT '',
  Acc_Kredit1 VARCHAR(11) NOT NULL DEFAULT '',
  Acc_Kredit2 VARCHAR(11) NOT NULL DEFAULT '',
  LoginID     VARCHAR(50) NULL,
  UpdateTime  DATETIME    NULL
);

-- frmMasterMenu: columns 0-10 in the order ClickGridHeader reads them.
CREATE OR REPLACE VIEW vwMasterMenu AS
SELECT m.Kd_Menu AS Kode, m.Nama_Menu, m.Dept_Code, COALESCE(d.Dept_Name, '') AS Dept,
       NULLIF(m.Category_Item_Code, 0) AS Category_Item_Code, COALESCE(c.Category_Item_Name, '') AS Kategori,
       m.Category_Diskon_Code, COALESCE(k.Category_Diskon_Name, '') AS Diskon, m.PricePrem, m.PriceReg,
       IF(m.ActiveYN = 'Y', 'Aktif', 'Tidak Aktif') AS Status
FROM Master_Menu m
LEFT JOIN Department_Menu d ON d.Dept_Code = m.Dept_Code
LEFT JOIN Category_Item c ON c.Category_Item_Code = m.Category_Item_Code
LEFT JOIN Category_Diskon k ON k.Category_Diskon_Code = m.Category_Diskon_Code;

-- frmMasterMenuItem: the item categories a menu may hold (code as text, as menu codes are), and
-- the menus with their item lists.
CREATE OR REPLACE VIEW vwItemCat2 AS
SELECT CAST(c.Category_Item_Code AS CHAR(7)) AS Category_Item_Code, c.Category_Item_Name
FROM Category_Item c WHERE c.ActiveYN = 'Y';

CREATE OR REPLACE VIEW vwItemCat3 AS
SELECT m.Kd_Menu, m.Nama_Menu, m.Category_Item_Code, COALESCE(c.Category_Item_Name, '') AS Kategori,
       m.Dept_Code AS ItemKelompok, m.Menu_Item AS ItemDetail, m.PriceReg, m.PricePrem
FROM Master_Menu m LEFT JOIN Category_Item c ON c.Category_Item_Code = m.Category_Item_Code;

-- frmRecipe: the menus, and every recipe line for the download.
CREATE OR REPLACE VIEW vwMenuRecipe AS
SELECT m.Kd_Menu AS Kode, m.Nama_Menu FROM Master_Menu m WHERE m.ActiveYN = 'Y';

CREATE OR REPLACE VIEW vwMenuRecipe_Detail AS
SELECT r.Kd_Menu, m.Nama_Menu, r.Kd_Barang, r.Nama_Barang, r.Qty, r.Satuan,
       IF(r.Category IN (1, 3), 'Y', 'N') AS DineIn, IF(r.Category IN (2, 3), 'Y', 'N') AS ToGo
FROM Master_Recipe_Detail r LEFT JOIN Master_Menu m ON m.Kd_Menu = r.Kd_Menu;

-- frmMasterProduksi: lines 0-5 as the detail grids read them.
CREATE OR REPLACE VIEW vwMasterProduksi_Bahan AS
SELECT p.ProduksiID, p.Nama_Produksi, d.Kd_Barang, COALESCE(b.Nama_Barang, '') AS Nama_Barang, d.Qty,
       COALESCE(b.Satuan3, '') AS Satuan
FROM Addition_MasterProduksi_Detail d
JOIN Addition_MasterProduksi p ON p.ProduksiID = d.ProduksiID
LEFT JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
WHERE d.Tipe = 'BAHAN';

CREATE OR REPLACE VIEW vwMasterProduksi_Hasil AS
SELECT p.ProduksiID, p.Nama_Produksi, d.Kd_Barang, COALESCE(b.Nama_Barang, '') AS Nama_Barang, d.Qty,
       COALESCE(b.Satuan3, '') AS Satuan
FROM Addition_MasterProduksi_Detail d
JOIN Addition_MasterProduksi p ON p.ProduksiID = d.ProduksiID
LEFT JOIN Master_Barang b ON b.Kd_Barang = d.Kd_Barang
WHERE d.Tipe = 'HASIL';

-- frmMapCOAProses: the process, then each slot's account code and name (markers keep no name).
CREATE OR REPLACE VIEW vwCOA_Proses AS
SELECT p.Kode, p.Proses, p.Acc_Debet1, COALESCE(a1.Nama_Acc, '') AS Nama_Debet1,
       p.Acc_Debet2, COALESCE(a2.Nama_Acc, '') AS Nama_Debet2,
       p.Acc_Kredit1, COALESCE(a3.Nama_Acc, '') AS Nama_Kredit1,
       p.Acc_Kredit2, COALESCE(a4.Nama_Acc, '') AS Nama_Kredit2
FROM MappingCOA_Proses p
LEFT JOIN Master_COA a1 ON a1.Kd_Acc = p.Acc_Debet1
LEFT JOIN Master_COA a2 ON a2.Kd_Acc = p.Acc_Debet2
LEFT JOIN Master_COA a3 ON a3.Kd_Acc = p.Acc_Kredit1
LEFT JOIN Master_COA a4 ON a4.Kd_Acc = p.Acc_Kredit2;

-- frmMapCOADept: headers 0-3 and lines 0-9 in the order the screen reads them.
CREATE OR REPLACE VIEW vwDeptHeader_BrgMenu AS
SELECT h.Jenis AS Departemen, h.Kd_Dept, h.Nama_Dept AS Nama, h.Tipe_Trans FROM MappingCOA_BrgMenu h;

CREATE OR REPLACE VIEW vwDeptDetail_BrgMenu AS
SELECT d.Jenis AS Departemen, d.Kd_Dept, d.Kd_Detail, d.Nama_Detail,
       d.Acc_Default, COALESCE(a1.Nama_Acc, '') AS Nama_Default,
       d.Acc_HPP, COALESCE(a2.Nama_Acc, '') AS Nama_HPP,
       d.Acc_SJ, COALESCE(a3.Nama_Acc, '') AS Nama_SJ
FROM MappingCOA_BrgMenu_Detail d
LEFT JOIN Master_COA a1 ON a1.Kd_Acc = d.Acc_Default
LEFT JOIN Master_COA a2 ON a2.Kd_Acc = d.Acc_HPP
LEFT JOIN Master_COA a3 ON a3.Kd_Acc = d.Acc_SJ;

DELIMITER //

-- spMasterMenuIU: 'INSERT' adds the menu (a code already there fails as a duplicate key),
-- 'UPDATE' changes it; category 0 means none.
CREATE OR REPLACE PROCEDURE spMasterMenuIU(IN Kd_Menu VARCHAR(7), IN Nama_Menu VARCHAR(50), IN Dept_Code INT,
  IN Category_Item_Code INT, IN Category_Diskon_Code INT, IN PriceReg DECIMAL(18,2), IN PricePrem DECIMAL(18,2),
  IN Status VARCHAR(1), IN LoginID VARCHAR(50), IN TipeTask VARCHAR(10))
BEGIN
  IF TipeTask = 'INSERT' THEN
    INSERT INTO Master_Menu (Kd_Menu, Nama_Menu, Dept_Code, Category_Item_Code, Category_Diskon_Code,
      PriceReg, PricePrem, ActiveYN, LoginID, UpdateTime)
    VALUES (Kd_Menu, Nama_Menu, Dept_Code, Category_Item_Code, Category_Diskon_Code,
      PriceReg, PricePrem, COALESCE(Status, 'Y'), LoginID, NOW());
  ELSE
    UPDATE Master_Menu m
    SET m.Nama_Menu = Nama_Menu, m.Dept_Code = Dept_Code, m.Category_Item_Code = Category_Item_Code,
        m.Category_Diskon_Code = Category_Diskon_Code, m.PriceReg = PriceReg, m.PricePrem = PricePrem,
        m.ActiveYN = COALESCE(Status, 'Y'), m.LoginID = LoginID, m.UpdateTime = NOW()
    WHERE m.Kd_Menu = Kd_Menu;
  END IF;
END //

-- EXEC spSplitItem @KdMenu: the menu's item list, one row per item, numbered 'Menu-1', ...;
-- 'KOSONG' (no menu) gives no rows, same columns.
CREATE OR REPLACE PROCEDURE spSplitItem(IN KdMenu VARCHAR(7))
BEGIN
  WITH RECURSIVE s AS (
    SELECT m.Kd_Menu, 1 AS n, SUBSTRING_INDEX(m.Menu_Item, '*', 1) AS Kd_Item,
           IF(LOCATE('*', m.Menu_Item) > 0, SUBSTRING(m.Menu_Item, LOCATE('*', m.Menu_Item) + 1), NULL) AS Sisa
    FROM Master_Menu m WHERE m.Kd_Menu = KdMenu AND COALESCE(m.Menu_Item, '') <> ''
    UNION ALL
    SELECT s.Kd_Menu, s.n + 1, SUBSTRING_INDEX(s.Sisa, '*', 1),
           IF(LOCATE('*', s.Sisa) > 0, SUBSTRING(s.Sisa, LOCATE('*', s.Sisa) + 1), NULL)
    FROM s WHERE s.Sisa IS NOT NULL)
  SELECT s.Kd_Menu, CONCAT('Menu-', s.n) AS Menu_No, s.Kd_Item,
         COALESCE(mi.Nama_Menu, c.Category_Item_Name, '') AS Nama_Item
  FROM s
  LEFT JOIN Master_Menu mi ON mi.Kd_Menu = s.Kd_Item
  LEFT JOIN vwItemCat2 c ON c.Category_Item_Code = s.Kd_Item
  ORDER BY s.n;
END //

-- spMenuItemUpdate: replaces the menu's whole item list.
CREATE OR REPLACE PROCEDURE spMenuItemUpdate(IN Kd_Menu VARCHAR(7), IN Nama_Menu VARCHAR(50),
  IN Menu_Item VARCHAR(500), IN LoginID VARCHAR(50))
BEGIN
  UPDATE Master_Menu m SET m.Menu_Item = Menu_Item, m.LoginID = LoginID, m.UpdateTime = NOW()
  WHERE m.Kd_Menu = Kd_Menu;
END //

-- exec spBarangRecipe @Kd_Menu: the menu's recipe lines; Cost = Qty x the item's HPP, Total = the
-- cost of the whole menu. 'KOSONG' gives no rows, same columns.
CREATE OR REPLACE PROCEDURE spBarangRecipe(IN Kd_Menu VARCHAR(7))
BEGIN
  SELECT r.Kd_Menu, r.Kd_Barang, r.Nama_Barang, r.Qty, r.Satuan,
         IF(r.Category IN (1, 3), 'Y', 'N') AS DineIn, IF(r.Category IN (2, 3), 'Y', 'N') AS ToGo,
         CAST(r.Qty * COALESCE(b.HPP, 0) AS DECIMAL(18,2)) AS Cost,
         CAST(SUM(r.Qty * COALESCE(b.HPP, 0)) OVER () AS DECIMAL(18,2)) AS Total
  FROM Master_Recipe_Detail r LEFT JOIN Master_Barang b ON b.Kd_Barang = r.Kd_Barang
  WHERE r.Kd_Menu = Kd_Menu ORDER BY r.Nama_Barang;
END //

-- spMasterRecipeIU: with @Kd_Menu_Copy, copies that menu's recipe onto @Kd_Menu (a line already
-- there fails as a duplicate key); otherwise adds one line.
CREATE OR REPLACE PROCEDURE spMasterRecipeIU(IN Kd_Menu VARCHAR(7), IN Kd_Barang VARCHAR(7),
  IN Nama_Barang VARCHAR(50), IN Qty DECIMAL(18,4), IN Satuan VARCHAR(10), IN Category INT,
  IN LoginID VARCHAR(50), IN Kd_Menu_Copy VARCHAR(10))
BEGIN
  IF Kd_Menu_Copy IS NOT NULL THEN
    INSERT INTO Master_Recipe_Detail (Kd_Menu, Kd_Barang, Nama_Barang, Qty, Satuan, Category, LoginID, UpdateTime)
    SELECT Kd_Menu, r.Kd_Barang, r.Nama_Barang, r.Qty, r.Satuan, r.Category, LoginID, NOW()
    FROM Master_Recipe_Detail r WHERE r.Kd_Menu = Kd_Menu_Copy;
  ELSE
    INSERT INTO Master_Recipe_Detail (Kd_Menu, Kd_Barang, Nama_Barang, Qty, Satuan, Category, LoginID, UpdateTime)
    VALUES (Kd_Menu, Kd_Barang, COALESCE(Nama_Barang, ''), Qty, COALESCE(Satuan, ''), COALESCE(Category, 2), LoginID, NOW());
  END IF;
END //

-- exec spGetNewID_Prod: the next production ID, 'PRD' and 4 digits. It does not reserve it.
CREATE OR REPLACE PROCEDURE spGetNewID_Prod()
BEGIN
  SELECT CONCAT('PRD', LPAD(COALESCE(MAX(CAST(SUBSTRING(p.ProduksiID, 4) AS UNSIGNED)), 0) + 1, 4, '0')) AS NewID
  FROM Addition_MasterProduksi p WHERE p.ProduksiID LIKE 'PRD%';
END //

-- spMasterProduksiIU: HEADER BARU adds the recipe, HEADER UBAH changes it and drops its lines (every
-- line is sent again), HEADER HAPUS deletes it with its lines; BAHAN / HASIL add one line.
CREATE OR REPLACE PROCEDURE spMasterProduksiIU(IN ProduksiID VARCHAR(20), IN Nama_Produksi VARCHAR(50),
  IN bitAktif TINYINT, IN bitCK TINYINT, IN Keterangan VARCHAR(200), IN Kd_Barang VARCHAR(7),
  IN Qty DECIMAL(18,4), IN TipeTask VARCHAR(20), IN Action VARCHAR(20))
BEGIN
  IF TipeTask = 'HEADER' AND Action = 'BARU' THEN
    INSERT INTO Addition_MasterProduksi (ProduksiID, Nama_Produksi, bitAktif, bitCK, Keterangan, UpdateTime)
    VALUES (ProduksiID, Nama_Produksi, COALESCE(bitAktif, 1), COALESCE(bitCK, 0), COALESCE(Keterangan, ''), NOW());
  ELSEIF TipeTask = 'HEADER' THEN
    DELETE d FROM Addition_MasterProduksi_Detail d WHERE d.ProduksiID = ProduksiID;
    IF Action = 'HAPUS' THEN
      DELETE p FROM Addition_MasterProduksi p WHERE p.ProduksiID = ProduksiID;
    ELSE
      UPDATE Addition_MasterProduksi p
      SET p.Nama_Produksi = Nama_Produksi, p.bitAktif = COALESCE(bitAktif, 1), p.bitCK = COALESCE(bitCK, 0),
          p.Keterangan = COALESCE(Keterangan, ''), p.UpdateTime = NOW()
      WHERE p.ProduksiID = ProduksiID;
    END IF;
  ELSE
    INSERT INTO Addition_MasterProduksi_Detail (ProduksiID, Tipe, Kd_Barang, Qty)
    VALUES (ProduksiID, TipeTask, Kd_Barang, Qty);
  END IF;
END //

-- spMappingCOA_ProsesIU: the accounts of an existing process.
CREATE OR REPLACE PROCEDURE spMappingCOA_ProsesIU(IN Kode VARCHAR(10), IN Proses VARCHAR(20),
  IN Acc_Debet1 VARCHAR(11), IN Acc_Debet2 VARCHAR(11), IN Acc_Kredit1 VARCHAR(11), IN Acc_Kredit2 VARCHAR(11),
  IN LoginID VARCHAR(50))
BEGIN
  UPDATE MappingCOA_Proses p
  SET p.Acc_Debet1 = COALESCE(Acc_Debet1, ''), p.Acc_Debet2 = COALESCE(Acc_Debet2, ''),
      p.Acc_Kredit1 = COALESCE(Acc_Kredit1, ''), p.Acc_Kredit2 = COALESCE(Acc_Kredit2, ''),
      p.LoginID = LoginID, p.UpdateTime = NOW()
  WHERE p.Kode = Kode;
END //

-- EXEC spMappingCOA_BrgMenuIU 'jenis','code','name','login','tipe trans': adds or changes the
-- department; a MENU department is also the menus' department (Department_Menu).
CREATE OR REPLACE PROCEDURE spMappingCOA_BrgMenuIU(IN Jenis VARCHAR(10), IN Kd_Dept VARCHAR(5),
  IN Nama_Dept VARCHAR(50), IN LoginID VARCHAR(50), IN Tipe_Trans VARCHAR(20))
BEGIN
  INSERT INTO MappingCOA_BrgMenu (Jenis, Kd_Dept, Nama_Dept, Tipe_Trans, LoginID, UpdateTime)
  VALUES (Jenis, Kd_Dept, Nama_Dept, Tipe_Trans, LoginID, NOW())
  ON DUPLICATE KEY UPDATE Nama_Dept = VALUES(Nama_Dept), Tipe_Trans = VALUES(Tipe_Trans),
    LoginID = VALUES(LoginID), UpdateTime = NOW();
  IF Jenis = 'MENU' THEN
    INSERT INTO Department_Menu (Dept_Code, Dept_Name, ActiveYN, LoginID, UpdateTime)
    VALUES (CAST(Kd_Dept AS SIGNED), Nama_Dept, 'Y', LoginID, NOW())
    ON DUPLICATE KEY UPDATE Dept_Name = VALUES(Dept_Name), LoginID = VALUES(LoginID), UpdateTime = NOW();
  END IF;
END //

-- spMappingCOA_BrgMenu_DetailIU: adds or changes one line of a department.
CREATE OR REPLACE PROCEDURE spMappingCOA_BrgMenu_DetailIU(IN Jenis VARCHAR(10), IN IDDept VARCHAR(5),
  IN IDDetail VARCHAR(5), IN NmDetail VARCHAR(50), IN Acc_Default VARCHAR(11), IN Acc_HPP VARCHAR(11),
  IN Acc_SJ VARCHAR(11), IN LoginID VARCHAR(50))
BEGIN
  INSERT INTO MappingCOA_BrgMenu_Detail (Jenis, Kd_Dept, Kd_Detail, Nama_Detail, Acc_Default, Acc_HPP, Acc_SJ, LoginID, UpdateTime)
  VALUES (Jenis, IDDept, IDDetail, NmDetail, COALESCE(Acc_Default, ''), COALESCE(Acc_HPP, ''), COALESCE(Acc_SJ, ''), LoginID, NOW())
  ON DUPLICATE KEY UPDATE Nama_Detail = VALUES(Nama_Detail), Acc_Default = VALUES(Acc_Default),
    Acc_HPP = VALUES(Acc_HPP), Acc_SJ = VALUES(Acc_SJ), LoginID = VALUES(LoginID), UpdateTime = NOW();
END //

DELIMITER ;

-- Seed: the discount categories a menu picks from, and the processes whose journal accounts are
-- mapped (no screen creates either).
INSERT IGNORE INTO Category_Diskon (Category_Diskon_Code, Category_Diskon_Name) VALUES
  (1, 'TANPA DISKON'), (2, 'DISKON');
INSERT IGNORE INTO MappingCOA_Proses (Kode, Proses, Acc_Debet1, Acc_Kredit1) VALUES
  ('01', 'PENJUALAN', 'BY PICK', 'MAPPINGMENU'),
  ('02', 'TERIMA BARANG', 'MAPPING BRG', ''),
  ('03', 'TRANSFER OUT', 'MAPPING BRG', 'MAPPING BRG'),
  ('04', 'PRODUKSI', 'MAPPING BRG', 'MAPPING BRG'),
  ('05', 'WASTE', '', 'MAPPING BRG'),
  ('06', 'PETTY CASH', 'BY PICK', '');
