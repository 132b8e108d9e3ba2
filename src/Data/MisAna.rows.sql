-- The rows a new install's MisAna.Mdb holds, run by the build after MisAna.sql.
--
-- GenParam: one row. CheckConvert (ConvMis.CheckConvert.vb) ends the program when GenParam is empty or its
-- DbVer differs from the program version "7.94"; a blank PrSerNo is stamped with the serial
-- (the last five characters of Appl.SerialNo) on the first start.
INSERT INTO GenParam (EsoAppl, DbVer, PrSerNo) VALUES ('', '7.94', '');

-- Params: the yearly payroll parameters. Lbprog.LoadParam(year), run by the login (Lbenter),
-- reads the last row with Etos <= the year of the working date, and shows message 17 when there
-- is none. One row for 2022 (the latest year the upgrade steps create, ConvMis.Conv740To745.vb), every
-- amount 0 and every text blank: the user fills them in through the parameters form (ParamDt).
INSERT INTO Params (
  Etos, Klimaka1, Klimaka2, Klimaka3, Klimaka4, Klimaka5, KlimSyn1, KlimSyn2, KlimSyn3,
  KlimSyn4, KlimSyn5, PosFor, PosEkp, HmAxia, HmPos, EEE1, EEE2, EEE3, RedEis, RedMisth,
  RedEtos, XarPos1, XarPos2, XarPos3, Tekna1, Tekna2, Tekna3, Tekna4, Locketos, LockMon,
  Klash01, Klash02, Klash03, Klash04, Klash05, Klash06, Klash07, Klash08, Klash09, Klash10,
  Klash11, Klash12, Klash13, Klash14, Klash15, Klash16, Klash17, Klash18, Klash19, Klash20,
  Klash21, Klash22, Klash23, Klash24, Klash25, Klash26, Klash27, Klash28, Klash29, Klash30,
  ApalFor, Klash31, Klash32, Klash33, Klash34, Klash35, Klash36, Klash37, Klash38, Klash39,
  Klash40, Klash41, Klash42, Klash43, Klash44, Klash45, Klash46, Klash47, Klash48, Klash49,
  Klash50, Klash51, Klash52, Klash53, Klash54, Klash55, Klash56, Klash57, Klash58, Klash59,
  Klash60, EEE4, EEE5, EEE6, EEEmon, Klashmon, Yper0, Yper1, Yper2, Yper3, Klimaka6, Klimaka7,
  Klimaka8, KlimSyn6, KlimSyn7, KlimSyn8, Klimaka9, Klimaka10, KlimSyn9, KlimSyn10, ApalFor1,
  ApalFor2, ApalFor3, ApalPos, ApalPos1, ApalPos2, ApalPos3, EEE7, EEE8, EEE9, EEE10, EEE11,
  EEE12, ExodLekt, Smtp, Uemail, Usr, Pws, Port, Asfal)
VALUES (
  2022, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0,
  0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0,
  0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0,
  0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0,
  '', '', '', '', '', 0, '');
