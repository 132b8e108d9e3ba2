' Upgrades the database schema by adding new code and file-name columns to ErgDates, Ypo and
' ErgRest and creating eight lookup tables, each with a unique index on its code column.
' Appl.AccSql picks one of two parallel sets of DDL that differ only in syntax and column types.
' After the schema changes, every existing row gets empty strings in the new columns, then
' TransYEKA1 runs and Appl.PrgVer is set to "3.69". An error handler that resumes at the next
' statement means each statement is tried on its own, whatever happened to the ones before it.
Partial Module ConvMis

    ''' <summary>
    ''' The order matters: the DDL must run before the Update statements, because those statements
    ''' name the columns that the DDL adds. TransYEKA1 is called only once the schema exists and the
    ''' new columns are blanked.
    ''' </summary>
    Private Sub Conv368()
        Dim Rs As New ADODB.Recordset

        ' Any failing Execute, such as adding a column that already exists or creating a table
        ' that is already there, jumps to Erro. Erro resumes at the following statement, so one
        ' failure does not stop the rest of the conversion.
        On Error GoTo Erro

        ' When AccSql is 0, the branch uses "ADD COLUMN" and text(n) types. Any other value uses
        ' "Add" with char(n) types. Names and lengths match across the two branches, so later code
        ' sees the same columns either way.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgDates Add COLUMN SymvDat text(8)", , ADODB.CommandTypeEnum.adCmdText)
            ' One statement adds six columns. Their widths (6, 6, 4, 4, 4, 8) match the code
            ' columns of the lookup tables created below: YpOaed, YpSepe, KalPer, KalPerEnot,
            ' KalDimos and KalKoin.
            MisCon.Execute("ALTER TABLE Ypo Add COLUMN OaedCode text(6),SepeCode text(6),PerCode text(4),KalCode Text(4),DimCode text(4),KoinCode text(8)", , ADODB.CommandTypeEnum.adCmdText)
            ' ErgRest gets the same four code columns as Ypo, plus parallel "Alli" variants, Yphk,
            ' Nation and OaedCode.
            MisCon.Execute("ALTER TABLE ErgRest Add COLUMN PerCode text(4),KalCode Text(4),DimCode text(4),KoinCode text(8),Yphk text(4),Nation Text(4),PerCodeAlli text(4),KalCodeAlli Text(4),DimCodeAlli text(4),KoinCodeAlli text(8),OaedCode Text(6)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Add COLUMN Xen1 text(4),Xen2 text(4),ProgCode Text(4)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Add COLUMN FlNameAn text(25),FlNameAp text(25),FlNameTr text(25),FlNameNe text(25)", , ADODB.CommandTypeEnum.adCmdText)
            ' Every lookup table pairs a NOT NULL code column with a NOT NULL description column.
            ' Three of the tables also have a NOT NULL four-character Synd column.
            MisCon.Execute("CREATE TABLE KalPer (PerCode Text(4) NOT NULL ,PerPer text(30) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            ' Each lookup table gets a unique index, and the name Idx is reused on every table. A
            ' duplicate code is therefore rejected when rows are inserted.
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalPer (PerCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE KalPerEnot (KalCode Text(4) NOT NULL ,KalPer text(30) NOT NULL ,KalSynd text(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalPerEnot (KalCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE KalDimos (DimCode Text(4) NOT NULL ,DimPer text(40) NOT NULL ,DimSynd text(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalDimos (DimCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE KalKoin (KoinCode Text(8) NOT NULL ,KoinPer text(140) NOT NULL ,KoinSynd text(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalKoin (KoinCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE Lang (LanCode Text(4) NOT NULL ,LanPer text(40) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON Lang (LanCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE Nationals (NatCode Text(4) NOT NULL ,NatPer text(40) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON Nationals (NatCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE ProgOaed (ProgCode Text(4) NOT NULL ,ProgPer text(200) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON ProgOaed (ProgCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE YpOaed (OaedCode Text(6) NOT NULL ,OaedPer text(30) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON YpOaed (OaedCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE YpSepe (SepeCode Text(6) NOT NULL ,SepePer text(50) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON YpSepe (SepeCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            ' char(n) columns are fixed-width, so values shorter than n are stored padded to that
            ' length.
            MisCon.Execute("ALTER TABLE ErgDates Add SymvDat char(8)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Ypo Add OaedCode char(6),SepeCode char(6),PerCode char(4),KalCode char(4),DimCode char(4),KoinCode char(8)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Add PerCode char(4),KalCode char(4),DimCode char(4),KoinCode char(8),Yphk char(4),Nation char(4),PerCodeAlli char(4),KalCodeAlli char(4),DimCodeAlli char(4),KoinCodeAlli char(8),OaedCode char(6)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Add Xen1 char(4),Xen2 char(4),ProgCode char(4)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest Add FlNameAn char(25),FlNameAp char(25),FlNameTr char(25),FlNameNe char(25)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE KalPer (PerCode char(4) NOT NULL ,PerPer char(30) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalPer (PerCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE KalPerEnot (KalCode char(4) NOT NULL ,KalPer char(30) NOT NULL ,KalSynd char(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalPerEnot (KalCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE KalDimos (DimCode char(4) NOT NULL ,DimPer char(40) NOT NULL ,DimSynd char(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalDimos (DimCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE KalKoin (KoinCode char(8) NOT NULL ,KoinPer char(140) NOT NULL ,KoinSynd char(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalKoin (KoinCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE Lang (LanCode char(4) NOT NULL ,LanPer char(40) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON Lang (LanCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE Nationals (NatCode char(4) NOT NULL ,NatPer char(40) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON Nationals (NatCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE ProgOaed (ProgCode char(4) NOT NULL ,ProgPer char(200) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON ProgOaed (ProgCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE YpOaed (OaedCode char(6) NOT NULL ,OaedPer char(30) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON YpOaed (OaedCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE YpSepe (SepeCode char(6) NOT NULL ,SepePer char(50) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON YpSepe (SepeCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        End If

        ' These updates run for both branches. They give every existing row an empty string in
        ' each new column instead of Null. Rows added later are not covered by these statements.
        MisCon.Execute("Update ErgDates Set SymvDat=''", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update ErgRest Set FlNameAn='',FlNameAp='',FlNameTr='',FlNameNe=''", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Ypo Set OaedCode='',SepeCode='',PerCode='',KalCode='',DimCode='',KoinCode=''", , ADODB.CommandTypeEnum.adCmdText)
        ' This statement covers all fourteen columns added to ErgRest by the two earlier ALTER
        ' statements. The FlName columns were blanked separately above.
        MisCon.Execute("Update ErgRest Set PerCode='',KalCode='',DimCode='',KoinCode='',Yphk='',Nation='',PerCodeAlli='',KalCodeAlli='',DimCodeAlli='',KoinCodeAlli='',OaedCode='',Xen1='',Xen2='',ProgCode=''", , ADODB.CommandTypeEnum.adCmdText)

        TransYEKA1()

        ' The version is set after the conversion steps. Because errors resume at the next
        ' statement, this line is reached even if some earlier statements failed.
        Appl.PrgVer = "3.69"

        Rs = Nothing

        ' Exit Sub keeps normal completion from running into the error handler below.
        Exit Sub
Erro:
        ' Resume Next continues at the statement after the one that raised the error, so failures
        ' are skipped silently.
        Resume Next

    End Sub


End Module
