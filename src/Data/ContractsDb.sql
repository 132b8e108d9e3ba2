-- ContractsDb: a database on the vendor's SQL Server, reached by NotifyUs (Main.UserButAndDownLoad.vb) through
-- "driver={SQL Server};server=...;database=ContractsDb". The ADODB stand-in opens SQL Server
-- database D as the SQLite file <D>.db in its server folder (the exe's folder by default), so the
-- build runs this file through sqlite3 into $(OutDir)ContractsDb.db. Shipped empty: with no row
-- for the serial, NotifyUs reads nothing and updates nothing.
-- Contracts: Select LastEntered, TimesUpToDay ... Where SerialNum=? (a 5-character serial);
-- Update ... Set LastEntered='dd/MM/yyyy', TimesUpToDay=<read value>+1.
CREATE TABLE Contracts (
  SerialNum     varchar(5) NOT NULL,
  LastEntered   varchar(10),
  TimesUpToDay  int
);
CREATE UNIQUE INDEX IX_Contracts ON Contracts (SerialNum);
