-- VideoLibrary: a database on the vendor's SQL Server, reached by the video help (HelpShow.vb
-- LoadVideo) through "driver={SQL Server};...;database=VideoLibrary". The ADODB stand-in opens it
-- as the SQLite file VideoLibrary.db in its server folder (the exe's folder by default); the
-- build runs this file through sqlite3 into $(OutDir)VideoLibrary.db. Shipped empty: no videos.
-- Videos: SELECT VideoTitle, Content, Caller FROM Videos where Program='Ergasia' ORDER BY
-- VideoTitle; field 0 fills the list, field 2 (the stream name) is kept per entry.
CREATE TABLE Videos (
  VideoTitle  varchar(100) NOT NULL,
  Content     varchar(255),
  Caller      varchar(100) NOT NULL,
  Program     varchar(20) NOT NULL
);
