-- Fabrikam_Sa: a database on the vendor's SQL Server, reached by the news panel (News.vb GetNews)
-- and the news reader (NewsKeim.vb) through "driver={SQL Server};...;database=Fabrikam_Sa".
-- The ADODB stand-in opens it as the SQLite file Fabrikam_Sa.db in its server folder (the exe's
-- folder by default); the build runs this file through sqlite3 into $(OutDir)Fabrikam_Sa.db.
-- Shipped empty: no news.
-- Anews: GetNews reads Record, Title, DateStart, Serial, Priority Where Ergasia=1 And DateStart
-- <= day And DateEnd >= day; NewsKeim reads Title, Text (RTF) Where Record=?. DateStart and
-- DateEnd hold 'yyyy-MM-dd HH:mm:ss' text. Serial is blank (every install) or the last five
-- characters of a serial.
CREATE TABLE Anews (
  Record     int NOT NULL,
  Title      varchar(100) NOT NULL,
  Text       ntext,
  DateStart  datetime NOT NULL,
  DateEnd    datetime NOT NULL,
  Serial     varchar(5) NOT NULL,
  Priority   tinyint NOT NULL,
  Ergasia    tinyint NOT NULL
);
CREATE UNIQUE INDEX IX_Anews ON Anews (Record);

-- ReadingTracing: NewsKeim reads Max(RecordNum) and inserts (RecordNum, DateOfRead 'dd/MM/yyyy',
-- TimeOfRead 'hh:mm:ss', Program 'Ergasia <version>', SerialNum, ProgramUser '0', ReadArt).
CREATE TABLE ReadingTracing (
  RecordNum    int NOT NULL,
  DateOfRead   varchar(10) NOT NULL,
  TimeOfRead   varchar(8) NOT NULL,
  Program      varchar(50) NOT NULL,
  SerialNum    varchar(11) NOT NULL,
  ProgramUser  varchar(10) NOT NULL,
  ReadArt      varchar(255) NOT NULL
);
