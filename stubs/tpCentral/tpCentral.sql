-- The stand-in's data: two companies, and two extracted pay periods of the first one.
-- Totals are in minutes. Active and Hourly are yes/no columns. Running it again writes the same data.

-- database: .
DROP TABLE IF EXISTS tblCompany;
CREATE TABLE tblCompany (idxCompany INTEGER PRIMARY KEY, NameCompany TEXT);
INSERT INTO tblCompany VALUES (1, 'Acme Tools'), (2, 'Birch Bakery');

-- database: Acme Tools/11-14-2026
DROP TABLE IF EXISTS tblSystem;
CREATE TABLE tblSystem (StartDatePeriod DATETIME, EndDatePeriod DATETIME);
INSERT INTO tblSystem VALUES ('2026-11-01 00:00:00', '2026-11-14 00:00:00');
DROP TABLE IF EXISTS tblProfile;
CREATE TABLE tblProfile (idxProfile INTEGER PRIMARY KEY, PtrCompany INTEGER, NameDisplay TEXT, NameLong TEXT, Active YESNO, AltID TEXT, Hourly YESNO);
INSERT INTO tblProfile VALUES
  (1, 1, 'Ann Lee', 'Lee, Ann', 1, '1001', 1),
  (2, 1, 'Stone, Bob', 'Stone, Robert', 1, '1002', 1),
  (3, 1, 'Cara Diaz', 'Diaz, Cara', 1, '1003', 0),
  (4, 1, 'Dan Moss', 'Moss, Daniel', 0, NULL, 1);
DROP TABLE IF EXISTS tblTotals;
CREATE TABLE tblTotals (PtrProfile INTEGER, VacTotal REAL, HolTotal REAL, SickTotal REAL, OT1 REAL, OT2 REAL, OT3 REAL, PTOTotal REAL, JuryTotal REAL, BereavementTotal REAL, ClockedTotal REAL);
INSERT INTO tblTotals VALUES
  (1, 480, 0, 0, 90, 0, 0, 0, 0, 0, 4800),
  (2, 0, 480, 240, 0, 0, 0, 0, 0, 0, 4215),
  (3, 0, 0, 0, 0, 0, 0, 0, 0, 0, 4800),
  (4, 0, 0, 0, 0, 0, 0, 0, 0, 0, 2400);

-- database: Acme Tools/11-28-2026
DROP TABLE IF EXISTS tblSystem;
CREATE TABLE tblSystem (StartDatePeriod DATETIME, EndDatePeriod DATETIME);
INSERT INTO tblSystem VALUES ('2026-11-15 00:00:00', '2026-11-28 00:00:00');
DROP TABLE IF EXISTS tblProfile;
CREATE TABLE tblProfile (idxProfile INTEGER PRIMARY KEY, PtrCompany INTEGER, NameDisplay TEXT, NameLong TEXT, Active YESNO, AltID TEXT, Hourly YESNO);
INSERT INTO tblProfile VALUES
  (1, 1, 'Ann Lee', 'Lee, Ann', 1, '1001', 1),
  (2, 1, 'Stone, Bob', 'Stone, Robert', 1, '1002', 1),
  (3, 1, 'Cara Diaz', 'Diaz, Cara', 1, '1003', 0),
  (4, 1, 'Dan Moss', 'Moss, Daniel', 0, NULL, 1);
DROP TABLE IF EXISTS tblTotals;
CREATE TABLE tblTotals (PtrProfile INTEGER, VacTotal REAL, HolTotal REAL, SickTotal REAL, OT1 REAL, OT2 REAL, OT3 REAL, PTOTotal REAL, JuryTotal REAL, BereavementTotal REAL, ClockedTotal REAL);
INSERT INTO tblTotals VALUES
  (1, 0, 480, 0, 30, 0, 0, 240, 0, 0, 4320),
  (2, 0, 480, 0, 0, 0, 0, 0, 480, 0, 4320),
  (3, 0, 480, 0, 0, 0, 0, 0, 0, 0, 4320);
