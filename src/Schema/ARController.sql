-- Schema of ARController.mdb (and of its template ARControllerTemplate.mdb): the Jet database as the program's SQL uses it,
-- kept as SQLite (see stubs/lib/OleDb.vb). No rows: the program adds them as it logs.
-- Jet compares and sorts text without regard to case, so the text columns are COLLATE NOCASE.
-- Main: one row per poll of a controller, 38 columns in the order the inserts bind them
-- (DatabaseForm.ControllerPolling.vb PollingController: mType '1'; DatabaseForm2.PollingAndMainCategoryToolbar.vb: mType '2').
-- A column that either insert fills with '--' is text.
-- Its key (Date, Time, SNum) is what the logged tables join on; their rows go with its delete.
CREATE TABLE Main (
  [Date] TEXT(10) COLLATE NOCASE, [Time] TEXT(8) COLLATE NOCASE, COM TEXT(10) COLLATE NOCASE,
  Firmware TEXT(10) COLLATE NOCASE, SNum TEXT(30) COLLATE NOCASE, ID TEXT(5) COLLATE NOCASE,
  Status TEXT(20) COLLATE NOCASE, Settings TEXT(20) COLLATE NOCASE, Protocol TEXT(10) COLLATE NOCASE,
  Connect TEXT(20) COLLATE NOCASE, Mode TEXT(20) COLLATE NOCASE, IP TEXT(20) COLLATE NOCASE,
  InterTemp INT, RedunSelect TEXT(10) COLLATE NOCASE, RedunSyncTime TEXT(10) COLLATE NOCASE,
  RedunStatus TEXT(10) COLLATE NOCASE, Status1 INT, Status2 INT, HistMinTemp INT, HistMaxTemp INT,
  ProtectHighTemp TEXT(10) COLLATE NOCASE, ProtectLowTemp TEXT(10) COLLATE NOCASE, LCMCtrol INT,
  ControllerFault INT, ScanCycleTime INT, ScanTimeFlag INT, PowerOnHour INT, PowerOnCount INT,
  DownloadNum INT, Channel TEXT(20) COLLATE NOCASE, Encryption TEXT(20) COLLATE NOCASE,
  SSID TEXT(40) COLLATE NOCASE, WiFiIP TEXT(20) COLLATE NOCASE, DeviceID TEXT(20) COLLATE NOCASE,
  LPort TEXT(10) COLLATE NOCASE, RPort TEXT(10) COLLATE NOCASE, MAC TEXT(20) COLLATE NOCASE,
  mType TEXT(1) COLLATE NOCASE, PRIMARY KEY ([Date], [Time], SNum)
);
-- The other tables are in ARControllerShared.sql.
