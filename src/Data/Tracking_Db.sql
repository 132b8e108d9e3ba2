-- Tracking_Db: a database on the vendor's SQL Server, reached by InterReport (Lbmodule.QuanetiaAndWeb.vb)
-- through "driver={SQL Server};...;database=Tracking_Db". The ADODB stand-in opens it as the
-- SQLite file Tracking_Db.db in its server folder (the exe's folder by default); the build runs
-- this file through sqlite3 into $(OutDir)Tracking_Db.db. Shipped empty.
-- ReadingTracing: InterReport reads Max(RecordNum) and inserts (RecordNum, DateOfRead
-- 'dd/MM/yyyy', TimeOfRead 'hh:mm:ss', Program 'Ergasia <version>', SerialNum, ProgramUser '0',
-- ReadArt, the help topic opened).
CREATE TABLE ReadingTracing (
  RecordNum    int NOT NULL,
  DateOfRead   varchar(10) NOT NULL,
  TimeOfRead   varchar(8) NOT NULL,
  Program      varchar(50) NOT NULL,
  SerialNum    varchar(11) NOT NULL,
  ProgramUser  varchar(10) NOT NULL,
  ReadArt      varchar(255) NOT NULL
);
