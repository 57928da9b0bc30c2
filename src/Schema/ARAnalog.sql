-- Schema of ARAnalog.mdb (and of its template ARAnalogTemplate.mdb): the Jet database as the program's SQL uses it,
-- kept as SQLite (see stubs/lib/OleDb.vb). No rows: the program adds them as it logs.
-- Jet compares and sorts text without regard to case, so the text columns are COLLATE NOCASE.
-- Main: one row per poll of an analog module, 23 columns in the order frmAnalogInfo.LoadResizeAndClosing.vb binds them.
CREATE TABLE Main (
  [Date] TEXT(10) COLLATE NOCASE, [Time] TEXT(8) COLLATE NOCASE, COM TEXT(10) COLLATE NOCASE,
  Firmware TEXT(10) COLLATE NOCASE, SNum TEXT(30) COLLATE NOCASE, ID TEXT(5) COLLATE NOCASE,
  Model TEXT(10) COLLATE NOCASE, Status TEXT(20) COLLATE NOCASE, Settings TEXT(30) COLLATE NOCASE,
  Protocol TEXT(10) COLLATE NOCASE, InterTemp INT, HistMinTemp INT, HistMaxTemp INT, AQ0 INT, AQ1 INT,
  AI0 INT, AI1 INT, AI2 INT, AI3 INT, AI4 INT, AI5 INT, AI6 INT, AI7 INT
);
CREATE TABLE SerialNumber (
  SNum TEXT(30) COLLATE NOCASE
);
CREATE TABLE Firmware (
  Version TEXT(10) COLLATE NOCASE
);
-- Real-time pens Pen01..Pen10 per module (AQ0, AQ1, AI0..AI7).
CREATE TABLE TrendRealTime (
  SNum TEXT(30) COLLATE NOCASE, Pen TEXT(5) COLLATE NOCASE, sData TEXT(6) COLLATE NOCASE, iMax INT,
  iHigh INT, iLow INT
);
