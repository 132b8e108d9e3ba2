-- Appl.Bt, the program's settings record, as a new unlicensed install holds it. The build runs
-- this file through sqlite3 with @out set to $(IntermediateOutputPath)data/Appl.Bt; the file is
-- then copied beside the exe. The layout is the one LoadAppl (Lbmodule.LoadAppl.vb) reads with FileGet
-- in Binary mode and writes back with FilePut: 1-based byte offsets; Boolean and Short are 2
-- bytes little-endian (Boolean 0 = False), Byte 1 byte, Date 8 bytes (a Double holding the OLE
-- date; 0 = 30/12/1899, a day never counted), strings are blank-padded ASCII of the width the
-- code gives them with Space(n).
--
-- No serial and no licence: PrgUsed, UseFree and UseNo are 0, so GetCode lets the first day run
-- and, once AddUsed has counted a day, asks for the unlock code (Lblock). Demo and RunCod off.
CREATE TEMP TABLE Appl (Offset int, Field text, Bytes blob);
INSERT INTO Appl VALUES
  (  1, 'SerialNo',    CAST(printf('%11s', '') AS BLOB)),   -- String(11): blank, no serial
  ( 12, 'Demo',        X'0000'),                            -- Boolean: False
  ( 14, 'Multi',       X'0000'),                            -- Boolean: False (Mult.Bt single-user lock taken)
  ( 16, 'RunCod',      X'0000'),                            -- Boolean: False
  ( 18, 'PrgUsed',     X'0000'),                            -- Short: 0 days used
  ( 20, 'LastDate',    zeroblob(8)),                        -- Date: 0, no day counted yet
  ( 28, 'PrgVer',      CAST('7.94' AS BLOB)),               -- String(4): the program version, no upgrade step runs
  ( 32, 'UseNo',       X'00'),                              -- Byte: 0 days with a warning
  ( 33, 'UseFree',     X'0000'),                            -- Short: 0 free days
  ( 35, 'AccSql',      X'00'),                              -- Byte: 0 = Access, MisAna.Mdb beside the exe
  ( 36, 'IpAddr1',     CAST(printf('%15s', '') AS BLOB)),   -- String(15): SQL Server name, part 1
  ( 51, 'SqlUser',     CAST(printf('%12s', '') AS BLOB)),   -- String(12)
  ( 63, 'SqlPass',     CAST(printf('%12s', '') AS BLOB)),   -- String(12)
  ( 75, 'Oikodom',     X'0000'),                            -- Boolean: module licence off
  ( 77, 'Kyliom',      X'0000'),                            -- Boolean: module licence off
  ( 79, 'SqlPath',     CAST(printf('%40s', '') AS BLOB)),   -- String(40): SQL backup path
  (119, 'IpAddr2',     CAST(printf('%15s', '') AS BLOB)),   -- String(15): SQL Server name, part 2
  (134, 'Quanetia',    X'0000'),                            -- Boolean: module licence off
  (136, 'Roloi',       X'0000'),                            -- Boolean: module licence off
  (138, 'QuanetiaNo',  X'00'),                              -- Byte: 0
  (139, 'MnuToolTip',  CAST(printf('%390s', '') AS BLOB)),  -- String(30) x 13: blank tool-tips
  (529, 'MnuIndex',    zeroblob(26)),                       -- Short x 13: 0
  (555, 'InterEnable', X'00');                              -- Byte: 0 (LoadAppl sets 1 in memory when the file is 555 bytes long)

-- Each field must start where the one before it ends, and the record must be 555 bytes;
-- otherwise json() fails the build with "malformed JSON".
SELECT CASE
  WHEN (SELECT count(*) FROM Appl a
        WHERE a.Offset <> 1 + (SELECT coalesce(sum(length(b.Bytes)), 0) FROM Appl b WHERE b.Offset < a.Offset)) = 0
   AND (SELECT sum(length(Bytes)) FROM Appl) = 555
  THEN writefile(@out, (SELECT group_concat(Bytes, '') FROM (SELECT Bytes FROM Appl ORDER BY Offset)))
  ELSE json('Appl.Bt: a field is out of place')
END;
