-- EsoAna.mdb: the companion income/expense program's database, as a SQLite file for the ADODB
-- stand-in. The build runs this file through sqlite3 into $(OutDir)EsoAna.mdb. The code opens it
-- as <EsoPath>\EsoAna.mdb (Lbmodule.LoadEsoAppl.vb EsoConn; EsoPath comes from GenParam.EsoAppl) for the
-- payroll to accounting export (LbEktyp.EnhmEsoda.vb) and the look-ups in MisEsoDt, LbCompEsoSrch,
-- YpoEsoSrch and ProEsoSrch. No code here creates these tables; the columns are those the code
-- names, in the order it reads them by position. Shipped empty.

-- Company (LbCompEsoSrch reads the 11 columns by position in this order; MisEsoDt reads
-- Rtrim(Cepon)+' '+Rtrim(Conoma)). C41 and Cactive are tested = 0; Cbiblio is a ddMMyyyy date.
CREATE TABLE Company (
  Ccode       char(10) NOT NULL,
  Cepon       char(40) NOT NULL,
  Conoma      char(20) NOT NULL,
  C41         tinyint NOT NULL,
  Cbiblio     char(8) NOT NULL,
  Cactive     tinyint NOT NULL,
  Cface       tinyint NOT NULL,
  Clockkins   tinyint NOT NULL,
  CtaxisCode  char(20) NOT NULL,
  CtaxisPass  char(20) NOT NULL,
  Cmemo       char(64) NOT NULL
);
CREATE UNIQUE INDEX IX_EsoCompany ON Company (Ccode);

-- Ypo, the branches (YpoEsoSrch: Select Ypo.* shows field 1, the code, and field 2, the
-- address; LbEktyp.EnhmEsoda.vb tests Left(Yflags,1)='1' for the active one).
CREATE TABLE Ypo (
  Ccode   char(10) NOT NULL,
  Ycode   char(4) NOT NULL,
  Yaddr   char(30) NOT NULL,
  Yflags  char(10) NOT NULL
);
CREATE UNIQUE INDEX IX_EsoYpo ON Ypo (Ccode, Ycode);

-- Clog, the chart of accounts (LbEktyp.EnhmEsoda.vb: Select * ... Where Ccode= And Clcode=, only the
-- row count is used).
CREATE TABLE Clog (
  Ccode   char(10) NOT NULL,
  Clcode  char(20) NOT NULL,
  Clper   char(40) NOT NULL
);
CREATE UNIQUE INDEX IX_EsoClog ON Clog (Ccode, Clcode);

-- Pro, the partners (ProEsoSrch: Select * reads field 0 Ccode, 1 Pcode, 2 Pname1, 3 Pname2 and
-- 8 Pafm; fields 4 to 7 are not read and only hold Pafm's place).
CREATE TABLE Pro (
  Ccode   char(10) NOT NULL,
  Pcode   char(10) NOT NULL,
  Pname1  char(40) NOT NULL,
  Pname2  char(20) NOT NULL,
  Podos   char(30) NOT NULL,
  Ptk     char(5) NOT NULL,
  Ppolh   char(15) NOT NULL,
  Pthlef  char(12) NOT NULL,
  Pafm    char(14) NOT NULL
);
CREATE UNIQUE INDEX IX_EsoPro ON Pro (Ccode, Pcode);

-- Parast, the document types (MisEsoDt: ParCod, ParMax; LbEktyp.EnhmEsoda.vb: ParMin).
CREATE TABLE Parast (
  Ccode   char(10) NOT NULL,
  ParCod  char(2) NOT NULL,
  ParMin  char(10) NOT NULL,
  ParMax  char(10) NOT NULL
);
CREATE UNIQUE INDEX IX_EsoParast ON Parast (Ccode, ParCod);

-- Kin, the journal entries, and KinDet, their lines: the columns LbEktyp.EnhmEsoda.vb inserts, in its
-- order. Kaa is Max(Kaa)+1 per company; Kdate and Xdate are yyyyMMdd; amounts are whole numbers.
CREATE TABLE Kin (
  Ccode     char(10) NOT NULL,
  Kaa       int NOT NULL,
  Kdate     char(8) NOT NULL,
  Kypo      char(4) NOT NULL,
  Kpp       char(4) NOT NULL,
  Kaitio    char(60) NOT NULL,
  KparCod   char(2) NOT NULL,
  Kparast   char(10) NOT NULL,
  Kparnum   char(20) NOT NULL,
  Kaxia     int NOT NULL,
  Kfpa      int NOT NULL,
  KtroPlhr  tinyint NOT NULL,
  Kflag     tinyint NOT NULL,
  Karthro   char(20) NOT NULL,
  Kxreosh   int NOT NULL,
  Kpistosh  int NOT NULL,
  KparNo    int NOT NULL,
  Kisot     int NOT NULL,
  Kcuren    char(3) NOT NULL,
  Kmark     char(20) NOT NULL,
  Ksended   tinyint NOT NULL,
  Kseira    char(10) NOT NULL,
  Keispr    tinyint NOT NULL,
  Smark     char(20) NOT NULL
);
CREATE UNIQUE INDEX IX_EsoKin ON Kin (Ccode, Kaa);

CREATE TABLE KinDet (
  Ccode   char(10) NOT NULL,
  Kaa     int NOT NULL,
  Klog    char(20) NOT NULL,
  Kaxia   int NOT NULL,
  Kfpa    int NOT NULL,
  Xdate   char(8) NOT NULL,
  Kheld   int NOT NULL,
  Kotax   int NOT NULL,
  Kduty   int NOT NULL,
  Kfee    int NOT NULL,
  Kdeduc  int NOT NULL
);
CREATE INDEX IX_EsoKinDet ON KinDet (Ccode, Kaa);
