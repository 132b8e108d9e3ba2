-- Param.Bt, the users' settings record (colours, passwords, menu rights), as a new install holds
-- it: the values of LoadParam's defaults block (Lbmodule.LoadParam.vb), with Filler "11000" as LoadParam
-- writes it. The build runs this file through sqlite3 with @out set to
-- $(IntermediateOutputPath)data/Param.Bt; the file is then copied beside the exe. The layout is
-- the one LoadParam reads with FileGet in Binary mode and SaveParam (Lbmodule.LoadAppl.vb) writes with
-- FilePut: 1-based byte offsets, Integer 4 bytes little-endian, Byte 1 byte, strings blank-padded
-- ASCII of fixed width.
--
-- The colours are OLE colours (ColorTranslator.FromOle reads them): the defaults block's QB colour
-- numbers through QBColor. Lbprint paints its page with 11, its rows with 12/13 and their text
-- with 5/6: light red and light blue on bright white.
CREATE TEMP TABLE Param (Offset int, Field text, Bytes blob);
INSERT INTO Param VALUES
  (   1, 'Colors(0)',  X'00000000'),                       -- QBColor(0): black
  (   5, 'Colors(1)',  X'00000000'),                       -- QBColor(0)
  (   9, 'Colors(2)',  X'00000000'),                       -- QBColor(0)
  (  13, 'Colors(3)',  X'00000000'),                       -- QBColor(0)
  (  17, 'Colors(4)',  X'00000000'),                       -- QBColor(0)
  (  21, 'Colors(5)',  X'FF000000'),                       -- QBColor(12): light red &HFF
  (  25, 'Colors(6)',  X'0000FF00'),                       -- QBColor(9): light blue &HFF0000
  (  29, 'Colors(7)',  X'0000FF00'),                       -- QBColor(9)
  (  33, 'Colors(8)',  X'C0C0C000'),                       -- QBColor(7): white &HC0C0C0
  (  37, 'Colors(9)',  X'C0C0C000'),                       -- QBColor(7)
  (  41, 'Colors(10)', X'FFFFFF00'),                       -- QBColor(15): bright white &HFFFFFF
  (  45, 'Colors(11)', X'FFFFFF00'),                       -- QBColor(15)
  (  49, 'Colors(12)', X'FFFFFF00'),                       -- QBColor(15)
  (  53, 'Colors(13)', X'FFFFFF00'),                       -- QBColor(15)
  (  57, 'Colors(14)', X'00000000'),                       -- not set by the defaults: 0
  (  61, 'PassWrd',    CAST(printf('%100s', '') AS BLOB)),  -- String(10) x 10: no passwords
  ( 161, 'MnuJobs',    CAST(replace(printf('%9000s', ''), ' ', char(1)) AS BLOB)), -- Byte x 9 users x 1000 jobs: 1, every right
  (9161, 'KinUpd',     zeroblob(10)),                      -- Byte x 10: 0, employees' fields not locked
  (9171, 'Filler',     CAST('11000' AS BLOB));              -- vertical menu, background photo on

-- Each field must start where the one before it ends, and the record must be 9175 bytes;
-- otherwise json() fails the build with "malformed JSON".
SELECT CASE
  WHEN (SELECT count(*) FROM Param a
        WHERE a.Offset <> 1 + (SELECT coalesce(sum(length(b.Bytes)), 0) FROM Param b WHERE b.Offset < a.Offset)) = 0
   AND (SELECT sum(length(Bytes)) FROM Param) = 9175
  THEN writefile(@out, (SELECT group_concat(Bytes, '') FROM (SELECT Bytes FROM Param ORDER BY Offset)))
  ELSE json('Param.Bt: a field is out of place')
END;
