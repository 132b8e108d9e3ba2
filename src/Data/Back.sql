-- Back.Mdb: the template database beside the program, as a SQLite file for the ADODB stand-in.
-- The build runs MisAna.sql and then this file through sqlite3 into $(OutDir)Back.Mdb.
--
-- From MisAna.sql it gets the 70 tables, empty, with MisAna's columns: BackRestCmp copies
-- Back.Mdb to <company>.Mdb as an empty company backup, compares its tables' column counts with
-- MisAna's (CheckDatabaseVer, BackRestCmp.ToolsButtonClick.vb) and fills it; the upgrade steps (ConvMis*)
-- read their reference tables (Kad, KadEid, KadEidRel, IkaPak, IkaSpec, ProgOaed, KadEfor,
-- KalPer, KalPerEnot, KalDimos, KalKoin, Lang, Nationals, YpOaed, YpSepe, EidYEKA) from it.
-- The two tables below are Back.Mdb's own; the code reads them with Select * by position.
-- Shipped empty: their rows are the vendor's rate tables.

-- Dn_Kpk (ConvMisUpd.vb Conv372, ConvMis.Conv436To452.vb Conv452): field 0 the insurance package code,
-- fields 1 and 2 the employee and employer rates as whole numbers.
CREATE TABLE Dn_Kpk (
  Paket    char(4) NOT NULL,
  Posost1  int NOT NULL,
  Posost2  int NOT NULL
);

-- Tameia (ConvMis.Conv787.vb Conv787, into TamIst): field 0 "<package> - <name>", field 1 the date
-- the rates start (Year/Month of it are used), fields 2 and 3 the two rates, fields 4 and 5 the
-- two constants, all whole numbers.
CREATE TABLE Tameia (
  TamPer   varchar(100) NOT NULL,
  TamDate  datetime NOT NULL,
  Posost1  int NOT NULL,
  Posost2  int NOT NULL,
  Const1   int NOT NULL,
  Const2   int NOT NULL
);
