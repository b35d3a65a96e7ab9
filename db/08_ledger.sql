-- Ledger reports: Buku Besar, Buku Pembantu, Neraca Saldo (period and comparison), Neraca Outlet,
-- Rugi Laba and its comparison, all computed from the posted journals (Jurnal_Header / Jurnal_Detail),
-- and the account lookup of the ledger screens (their sub-journal lookup spAccountSubJurnal is in db/06_journals.sql).
-- Re-runnable: loaded on every start.
-- Balances are debit minus credit, turned to the account's own side (Master_COA.Cat_Acc) where a
-- report shows one figure. Accounts 1xx-3xx are the balance sheet, 4xx and above profit and loss.
-- @Outlet is a Nama_Outlet as the journal lines store it; '' (or NULL) means every outlet.

-- Account lookup of frmBukuBesar / frmBukuPembantu: detail accounts (Type_Acc 'D' or 'DETAIL').
CREATE OR REPLACE VIEW vwAccountDetail AS
SELECT c.Kd_Acc AS `No`, c.Nama_Acc AS `Name`, COALESCE(h.Nama_Acc, '') AS `Desc`, c.Type_Saldo
FROM Master_COA c
LEFT JOIN Master_COA h ON h.Kd_Acc = c.Kd_Header AND h.Kd_Acc <> c.Kd_Acc
WHERE LEFT(c.Type_Acc, 1) = 'D';

DELIMITER //

-- The ledger of the accounts Kd_Acc1..Kd_Acc2 (as text): per account (and per sub-journal when
-- PerSub) a 'SALDO AWAL' row with the balance before DateFrom, then each posting of the period
-- with the running balance on the account's side.
CREATE OR REPLACE PROCEDURE spRptLedger(IN Kd_Acc1 VARCHAR(11), IN Kd_Acc2 VARCHAR(11), IN Outlet VARCHAR(10),
  IN SubJurnal VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME, IN PerSub BOOLEAN)
BEGIN
  WITH l AS (
    SELECT d.Kd_Acc, IF(PerSub, d.Sub_Jurnal, '') AS Grp, d.Sub_Jurnal, h.Jurnal_DT, h.Kd_Jurnal, d.No_Urut,
           h.Ket_Jurnal, d.Ket_Acc, d.Nama_Outlet,
           IF(d.Tipe_Jurnal = 'D', d.Nilai_Jurnal, 0) AS Debet, IF(d.Tipe_Jurnal = 'K', d.Nilai_Jurnal, 0) AS Kredit,
           IF(d.Tipe_Jurnal = 'D', 1, -1) * IF(c.Cat_Acc = 'KREDIT', -1, 1) * d.Nilai_Jurnal AS Mutasi
    FROM Jurnal_Detail d
    JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
    LEFT JOIN Master_COA c ON c.Kd_Acc = d.Kd_Acc
    WHERE d.Kd_Acc >= COALESCE(Kd_Acc1, '') AND d.Kd_Acc <= COALESCE(Kd_Acc2, '999.999.999')
      AND (COALESCE(Outlet, '') = '' OR d.Nama_Outlet = Outlet)
      AND (COALESCE(SubJurnal, '') = '' OR d.Sub_Jurnal = SubJurnal)
      AND h.Jurnal_DT < DATE(DateTo) + INTERVAL 1 DAY)
  SELECT x.Kd_Acc, COALESCE(c.Nama_Acc, '') AS Nama_Acc, x.Sub_Jurnal,
         COALESCE(IF(c.Type_Saldo = 'KAS', k.Nama_Kas, s.Supplier_Name), '') AS Nama_SubJurnal,
         x.Jurnal_DT, x.Kd_Jurnal, x.Ket_Jurnal, x.Ket_Acc, x.Nama_Outlet,
         CAST(x.Debet AS DECIMAL(18,2)) AS Debet, CAST(x.Kredit AS DECIMAL(18,2)) AS Kredit,
         CAST(SUM(x.Mutasi) OVER (PARTITION BY x.Kd_Acc, x.Grp ORDER BY x.Urut, x.Jurnal_DT, x.Kd_Jurnal, x.No_Urut) AS DECIMAL(18,2)) AS Saldo
  FROM (SELECT l.Kd_Acc, l.Grp, l.Grp AS Sub_Jurnal, 0 AS Urut, CAST(DATE(DateFrom) AS DATETIME) AS Jurnal_DT, '' AS Kd_Jurnal,
               0 AS No_Urut, 'SALDO AWAL' AS Ket_Jurnal, '' AS Ket_Acc, '' AS Nama_Outlet, 0 AS Debet, 0 AS Kredit,
               SUM(IF(l.Jurnal_DT < DATE(DateFrom), l.Mutasi, 0)) AS Mutasi
        FROM l GROUP BY l.Kd_Acc, l.Grp
        UNION ALL
        SELECT l.Kd_Acc, l.Grp, l.Sub_Jurnal, 1, l.Jurnal_DT, l.Kd_Jurnal, l.No_Urut, l.Ket_Jurnal, l.Ket_Acc, l.Nama_Outlet,
               l.Debet, l.Kredit, l.Mutasi
        FROM l WHERE l.Jurnal_DT >= DATE(DateFrom)) x
  LEFT JOIN Master_COA c ON c.Kd_Acc = x.Kd_Acc
  LEFT JOIN Daftar_NmKas k ON CAST(k.No_Kas AS CHAR(10)) = x.Sub_Jurnal
  LEFT JOIN master_supplier s ON s.Supplier_ID = x.Sub_Jurnal
  ORDER BY x.Kd_Acc, x.Grp, x.Urut, x.Jurnal_DT, x.Kd_Jurnal, x.No_Urut;
END //

-- rptBukuBesar: the ledger per account.
CREATE OR REPLACE PROCEDURE spRptBukuBesar(IN Kd_Acc1 VARCHAR(11), IN Kd_Acc2 VARCHAR(11), IN Outlet VARCHAR(10),
  IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  CALL spRptLedger(Kd_Acc1, Kd_Acc2, Outlet, '', DateFrom, DateTo, FALSE);
END //

-- rptBukuPembantu: the sub-ledger per account and sub-journal (cash name or supplier); an OUTLET
-- ledger sends the outlet, a KAS or SUPPLIER ledger the sub-journal code.
CREATE OR REPLACE PROCEDURE spRptBukuPembantu(IN Kd_Acc1 VARCHAR(11), IN Kd_Acc2 VARCHAR(11), IN Outlet VARCHAR(10),
  IN DateFrom DATETIME, IN DateTo DATETIME, IN SubJurnal VARCHAR(10))
BEGIN
  CALL spRptLedger(Kd_Acc1, Kd_Acc2, Outlet, SubJurnal, DateFrom, DateTo, TRUE);
END //

-- rptNeracaSaldo: the trial balance of a period: per account the balance before DateFrom, the
-- debits and credits of the period and the closing balance, each balance as debit or credit.
CREATE OR REPLACE PROCEDURE spRptNeracaSaldoPeriode(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT t.Kd_Acc, t.Nama_Acc,
         GREATEST(t.Awal, 0) AS Awal_Debet, GREATEST(-t.Awal, 0) AS Awal_Kredit, t.Debet, t.Kredit,
         GREATEST(t.Awal + t.Debet - t.Kredit, 0) AS Akhir_Debet, GREATEST(t.Kredit - t.Debet - t.Awal, 0) AS Akhir_Kredit
  FROM (SELECT d.Kd_Acc, COALESCE(MAX(c.Nama_Acc), MAX(d.Nama_Acc)) AS Nama_Acc,
               CAST(SUM(IF(h.Jurnal_DT < DATE(DateFrom), IF(d.Tipe_Jurnal = 'D', 1, -1) * d.Nilai_Jurnal, 0)) AS DECIMAL(18,2)) AS Awal,
               CAST(SUM(IF(h.Jurnal_DT >= DATE(DateFrom) AND d.Tipe_Jurnal = 'D', d.Nilai_Jurnal, 0)) AS DECIMAL(18,2)) AS Debet,
               CAST(SUM(IF(h.Jurnal_DT >= DATE(DateFrom) AND d.Tipe_Jurnal = 'K', d.Nilai_Jurnal, 0)) AS DECIMAL(18,2)) AS Kredit
        FROM Jurnal_Detail d
        JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
        LEFT JOIN Master_COA c ON c.Kd_Acc = d.Kd_Acc
        WHERE (COALESCE(Outlet, '') = '' OR d.Nama_Outlet = Outlet) AND h.Jurnal_DT < DATE(DateTo) + INTERVAL 1 DAY
        GROUP BY d.Kd_Acc) t
  ORDER BY t.Kd_Acc;
END //

-- rptNeracaBanding: the closing trial balance of the month of DateFrom (1) and of the month of
-- DateTo (2); the day of either date does not matter.
CREATE OR REPLACE PROCEDURE spRptNeracaSaldoBanding(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT t.Kd_Acc, t.Nama_Acc, GREATEST(t.Saldo1, 0) AS Debet1, GREATEST(-t.Saldo1, 0) AS Kredit1,
         GREATEST(t.Saldo2, 0) AS Debet2, GREATEST(-t.Saldo2, 0) AS Kredit2
  FROM (SELECT d.Kd_Acc, COALESCE(MAX(c.Nama_Acc), MAX(d.Nama_Acc)) AS Nama_Acc,
               CAST(SUM(IF(h.Jurnal_DT < LAST_DAY(DateFrom) + INTERVAL 1 DAY, IF(d.Tipe_Jurnal = 'D', 1, -1) * d.Nilai_Jurnal, 0)) AS DECIMAL(18,2)) AS Saldo1,
               CAST(SUM(IF(h.Jurnal_DT < LAST_DAY(DateTo) + INTERVAL 1 DAY, IF(d.Tipe_Jurnal = 'D', 1, -1) * d.Nilai_Jurnal, 0)) AS DECIMAL(18,2)) AS Saldo2
        FROM Jurnal_Detail d
        JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
        LEFT JOIN Master_COA c ON c.Kd_Acc = d.Kd_Acc
        WHERE (COALESCE(Outlet, '') = '' OR d.Nama_Outlet = Outlet)
          AND h.Jurnal_DT < LAST_DAY(GREATEST(DateFrom, DateTo)) + INTERVAL 1 DAY
        GROUP BY d.Kd_Acc) t
  ORDER BY t.Kd_Acc;
END //

-- rptNeracaOutlet: the balance sheet accounts of each outlet at DateTo, as debit or credit.
CREATE OR REPLACE PROCEDURE spRptNeracaOutlet(IN Outlet VARCHAR(10), IN DateTo DATETIME)
BEGIN
  SELECT t.Nama_Outlet, COALESCE(o.Keterangan, '') AS Keterangan, t.Kd_Acc, t.Nama_Acc,
         GREATEST(t.Saldo, 0) AS Debet, GREATEST(-t.Saldo, 0) AS Kredit
  FROM (SELECT d.Nama_Outlet, d.Kd_Acc, COALESCE(MAX(c.Nama_Acc), MAX(d.Nama_Acc)) AS Nama_Acc,
               CAST(SUM(IF(d.Tipe_Jurnal = 'D', 1, -1) * d.Nilai_Jurnal) AS DECIMAL(18,2)) AS Saldo
        FROM Jurnal_Detail d
        JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
        LEFT JOIN Master_COA c ON c.Kd_Acc = d.Kd_Acc
        WHERE (COALESCE(Outlet, '') = '' OR d.Nama_Outlet = Outlet) AND d.Kd_Acc < '4'
          AND h.Jurnal_DT < DATE(DateTo) + INTERVAL 1 DAY
        GROUP BY d.Nama_Outlet, d.Kd_Acc) t
  LEFT JOIN (SELECT m.Nama_Outlet, MAX(m.Keterangan) AS Keterangan FROM Master_Outlet m GROUP BY m.Nama_Outlet) o
    ON o.Nama_Outlet = t.Nama_Outlet
  ORDER BY t.Nama_Outlet, t.Kd_Acc;
END //

-- rptRugiLaba: the profit and loss accounts of the period under their header, each on its own side:
-- Kelompok PENDAPATAN (credit accounts) or BIAYA (debit accounts); the profit is
-- PENDAPATAN - BIAYA.
CREATE OR REPLACE PROCEDURE spRptRugiLaba(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT IF(MAX(c.Cat_Acc) = 'KREDIT', 'PENDAPATAN', 'BIAYA') AS Kelompok, COALESCE(MAX(c.Kd_Header), '') AS Kd_Header,
         COALESCE(MAX(p.Nama_Acc), '') AS Nama_Header, d.Kd_Acc, COALESCE(MAX(c.Nama_Acc), MAX(d.Nama_Acc)) AS Nama_Acc,
         CAST(SUM(IF(d.Tipe_Jurnal = 'D', 1, -1) * IF(c.Cat_Acc = 'KREDIT', -1, 1) * d.Nilai_Jurnal) AS DECIMAL(18,2)) AS Nilai
  FROM Jurnal_Detail d
  JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
  LEFT JOIN Master_COA c ON c.Kd_Acc = d.Kd_Acc
  LEFT JOIN Master_COA p ON p.Kd_Acc = c.Kd_Header
  WHERE (COALESCE(Outlet, '') = '' OR d.Nama_Outlet = Outlet) AND d.Kd_Acc >= '4'
    AND h.Jurnal_DT >= DATE(DateFrom) AND h.Jurnal_DT < DATE(DateTo) + INTERVAL 1 DAY
  GROUP BY d.Kd_Acc
  ORDER BY Kelompok DESC, d.Kd_Acc;
END //

-- rptRugiLabaKomparasi: the same for the month of DateFrom (Nilai1) and the month of DateTo (Nilai2);
-- the day of either date does not matter.
CREATE OR REPLACE PROCEDURE spRptRugiLabaKomparasi(IN Outlet VARCHAR(10), IN DateFrom DATETIME, IN DateTo DATETIME)
BEGIN
  SELECT IF(MAX(c.Cat_Acc) = 'KREDIT', 'PENDAPATAN', 'BIAYA') AS Kelompok, COALESCE(MAX(c.Kd_Header), '') AS Kd_Header,
         COALESCE(MAX(p.Nama_Acc), '') AS Nama_Header, d.Kd_Acc, COALESCE(MAX(c.Nama_Acc), MAX(d.Nama_Acc)) AS Nama_Acc,
         CAST(SUM(IF(DATE_FORMAT(h.Jurnal_DT, '%Y%m') = DATE_FORMAT(DateFrom, '%Y%m'),
                     IF(d.Tipe_Jurnal = 'D', 1, -1) * IF(c.Cat_Acc = 'KREDIT', -1, 1) * d.Nilai_Jurnal, 0)) AS DECIMAL(18,2)) AS Nilai1,
         CAST(SUM(IF(DATE_FORMAT(h.Jurnal_DT, '%Y%m') = DATE_FORMAT(DateTo, '%Y%m'),
                     IF(d.Tipe_Jurnal = 'D', 1, -1) * IF(c.Cat_Acc = 'KREDIT', -1, 1) * d.Nilai_Jurnal, 0)) AS DECIMAL(18,2)) AS Nilai2
  FROM Jurnal_Detail d
  JOIN Jurnal_Header h ON h.Kd_Jurnal = d.Kd_Jurnal
  LEFT JOIN Master_COA c ON c.Kd_Acc = d.Kd_Acc
  LEFT JOIN Master_COA p ON p.Kd_Acc = c.Kd_Header
  WHERE (COALESCE(Outlet, '') = '' OR d.Nama_Outlet = Outlet) AND d.Kd_Acc >= '4'
    AND DATE_FORMAT(h.Jurnal_DT, '%Y%m') IN (DATE_FORMAT(DateFrom, '%Y%m'), DATE_FORMAT(DateTo, '%Y%m'))
  GROUP BY d.Kd_Acc
  ORDER BY Kelompok DESC, d.Kd_Acc;
END //

DELIMITER ;
