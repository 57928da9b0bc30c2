-- Schema of ARAnalog.mdb (and of its template ARAnalogTemplate.mdb): the Jet database as the program's SQL uses it,
-- kept as SQLite (see stubs/lib/OleDb.vb). No rows: the program adds them as it logs.
-- Main: one row per poll of an analog module, 23 columns in the order frmAnalogInfo.7.vb binds them.
CREATE TABLE Main (
  [Date] TEXT(10), [Time] TEXT(8), COM TEXT(10), Firmware TEXT(10), SNum TEXT(30), ID TEXT(5),
  Model TEXT(10), Status TEXT(20), Settings TEXT(30), Protocol TEXT(10), InterTemp INT,
  HistMinTemp INT, HistMaxTemp INT, AQ0 INT, AQ1 INT, AI0 INT, AI1 INT, AI2 INT, AI3 INT, AI4 INT,
  AI5 INT, AI6 INT, AI7 INT
);
CREATE TABLE SerialNumber (
  SNum TEXT(30)
);
CREATE TABLE Firmware (
  Version TEXT(10)
);
-- Real-time pens Pen01..Pen10 per module (AQ0, AQ1, AI0..AI7).
CREATE TABLE TrendRealTime (
  SNum TEXT(30), Pen TEXT(5), sData TEXT(6), iMax INT, iHigh INT, iLow INT
);
