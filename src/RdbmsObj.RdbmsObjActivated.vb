' Creates the full set of tables and indexes for a new database the first time this form is
' activated, then calls the Load routines and disposes the form. The handler first opens LoadCon
' to an Access .mdb file in the application directory, then sends a fixed series of SQL Server DDL
' statements through MisCon, updating Lbl and a 32-step Progbar between groups of tables. The Load
' calls run only after every statement has succeeded, and LoadCon stays open until they return.
' Any error anywhere jumps to a single handler that reports it, closes LoadCon if open and ends
' the form, leaving tables already created in place.
Option Strict Off
Option Explicit On
Partial Public Class RdbmsObj
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the UI thread inside the Activated event, so the window handles no other messages
    ''' until it returns; the label and progress bar are the only feedback drawn meanwhile. The
    ''' sender and event arguments are not used.
    ''' </summary>
    Private Sub RdbmsObj_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Detaching comes first, before any statement that can fail or show a dialog. The MsgBox
        ' in the error handler takes focus from the form, and the form is activated again when the
        ' dialog closes; because the handler is already gone, that reactivation does not restart
        ' the build.
        RemoveHandler Me.Activated, AddressOf RdbmsObj_Activated
        ' From here, any runtime error jumps to ErrHandler: one from opening LoadCon, from any
        ' Execute, or one that escapes a Load call. There is no recovery per statement, so the
        ' first failing statement ends the whole build and later tables are never created.
        On Error GoTo ErrHandler
        ' Recordsets later opened on LoadCon inherit this client-side cursor location, which gives
        ' them a known RecordCount and scrolling in both directions.
        LoadCon.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        ' The 15-second limit applies to Open only; if the .mdb cannot be reached in that time,
        ' Open raises an error and control goes to ErrHandler before any table is created.
        LoadCon.ConnectionTimeout = 15
        ' No Provider keyword is given and the string names an ODBC Driver, so ADO goes through
        ' its OLE DB provider for ODBC. DBQ is built from the executable's directory, so
        ' misAna.mdb must sit beside the program, and pwd carries Lstr as the database password.
        ' The driver must be installed under exactly the name given here, or Open fails.
        LoadCon.ConnectionString = "pwd=" & Lstr & ";DBQ=" & My.Application.Info.DirectoryPath & "\misAna.mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        ' LoadCon is used as an already constructed ADODB.Connection and is set to Nothing at the
        ' end, so together with the detached handler this build can run at most once per form
        ' instance.
        LoadCon.Open()
        ' The bar runs from 0 to 32, and the method adds one exactly 32 times, once per group of
        ' tables, so it reaches Maximum just before the Load calls. Adding a group without raising
        ' Maximum would push Value past Maximum, which raises an error that aborts the build
        ' through ErrHandler.
        Progbar.Minimum = 0
        ' Value is reset before Maximum is set, so counting starts from zero whatever value the
        ' designer left on the control.
        Progbar.Value = 0
        Progbar.Maximum = 32
        ' Each group starts by putting a status text in Lbl; since the handler blocks the message
        ' loop, the Refresh on the next line is what paints the new text before the long-running
        ' Execute calls.
        Lbl.Text = "Πίνακα εταιρειών..."
        Lbl.Refresh()
        ' Most text columns in this schema are fixed-width char(n): values are stored and read
        ' back padded with spaces to n characters, so VB code comparing them usually has to trim,
        ' while SQL equality comparisons ignore trailing spaces.
        Progbar.Value = Progbar.Value + 1
        ' Company
        MisCon.Execute("CREATE TABLE [Company] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Cepon] [char] (40) COLLATE Greek_CI_AS NOT NULL ,[LastUpd] [datetime] NOT NULL ,[CnomMorf] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[CeidComp] [char] (50) COLLATE Greek_CI_AS NOT NULL ,[Codos] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Cpolh] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[Ctk] [char] (5) COLLATE Greek_CI_AS NOT NULL ,[Cedra] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[Cthlef] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[CafmTayf] [char] (14) COLLATE Greek_CI_AS NOT NULL ,[Cdoy] [char] (20) COLLATE Greek_CI_AS NOT NULL ,[Cxaroga] [tinyint] NOT NULL ,[Cstrogg] [tinyint] NOT NULL ,[CaytoDays] [tinyint] NOT NULL ,[CypolYper] [tinyint] NOT NULL ,[Coikodom] [tinyint] NOT NULL ,[CypokIka] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Carfak] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[Cpateras] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[CikaCode] [char] (20) COLLATE Greek_CI_AS NOT NULL ,[CikaPass] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[Camt] [char] (240) COLLATE Greek_CI_AS NOT NULL ,[Yepon] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Yonoma] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[Ypateras] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[Yodos] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Ypolh] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[Ytk] [char] (5) COLLATE Greek_CI_AS NOT NULL ,[Ythlef] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[Yafm] [char] (14) COLLATE Greek_CI_AS NOT NULL ,[Ytayf] [char] (8) COLLATE Greek_CI_AS NOT NULL ,[Ydoy] [char] (20) COLLATE Greek_CI_AS NOT NULL ,[Tepon] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Todos] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Tthlef] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[Tafm] [char] (14) COLLATE Greek_CI_AS NOT NULL ,[Tmemo] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Iepon] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Iodos] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Ithlef] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[Iafm] [char] (14) COLLATE Greek_CI_AS NOT NULL ,[Imemo] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Lepon] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Lodos] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Lthlef] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[Lafm] [char] (14) COLLATE Greek_CI_AS NOT NULL ,[Lmemo] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Ldoy] [char] (20) COLLATE Greek_CI_AS NOT NULL ,[Lmhtroo] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ladeias] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[CtaxisCode] [char] (20) COLLATE Greek_CI_AS NOT NULL ,[CtaxisPass] [char] (20) COLLATE Greek_CI_AS NOT NULL ,[Clocketos] [smallint] NOT NULL ,[ClockMon] [tinyint] NOT NULL,[Cactive] [tinyint] NOT NULL ,[CuseKlash] [tinyint] NOT NULL ,[CxOraria] [char] (33) COLLATE Greek_CI_AS NULL ,[CapoKeim] [char] (25) COLLATE Greek_CI_AS NULL ,[Clogo] [char] (25) COLLATE Greek_CI_AS NULL ,[ClogoWid] [smallint] NULL ,[ClogoHei] [smallint] NULL,[ClogTrap] [char] (28) COLLATE Greek_CI_AS NOT NULL, [Cmon] [tinyint] NOT NULL,[Cmemo] [char] (64) COLLATE Greek_CI_AS NOT NULL,[Tkepek] [char] (40) COLLATE Greek_CI_AS NOT NULL, [CtsayCode] [char] (20) COLLATE Greek_CI_AS NOT NULL ,[CtsayPass] [char] (12) COLLATE Greek_CI_AS NOT NULL,[CorMhn] [tinyint] NULL,[CorEtos] [smallint] NULL,[Ctrap] [char] (4) COLLATE Greek_CI_AS NOT NULL,[Ckad] [char] (8) COLLATE Greek_CI_AS NOT NULL, CkadEfor char(36) COLLATE Greek_CI_AS NOT NULL,CergOrg varchar(40) COLLATE Greek_CI_AS NOT NULL,Ikepek char(20) COLLATE Greek_CI_AS NOT NULL,Cfile char(25) COLLATE Greek_CI_AS NOT NULL,[Ckrypt] [char] (100) COLLATE Greek_CI_AS NULL,[Thour] [smallint] NULL,[Ihour] [smallint] NULL,[Cemail] [char] (50) COLLATE Greek_CI_AS NULL,[Ctpte] [char] (30) COLLATE Greek_CI_AS NULL,Cadia20 [tinyint] NULL, CsynErg [char] (10) NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Company is keyed by Ccode through a unique clustered constraint, so rows are stored in
        ' Ccode order and a second company with the same code is rejected. Greek_CI_AS compares
        ' without regard to case but with regard to accents, so codes that differ only in letter
        ' case count as duplicates. The table was just created and holds no rows, so WITH NOCHECK
        ' changes nothing here.
        MisCon.Execute("ALTER TABLE [Company] WITH NOCHECK ADD CONSTRAINT [IX_Com1] UNIQUE CLUSTERED ([Ccode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' IX_Com2 is a non-unique index on Cepon for searching and sorting by that column. Almost
        ' every Company column is NOT NULL and none has a DEFAULT, so an insert must supply each
        ' of them; only Clogo, ClogoWid, ClogoHei, CxOraria, CapoKeim, CorMhn, CorEtos, Ckrypt,
        ' Thour, Ihour, Cemail, Ctpte, Cadia20 and CsynErg accept NULL.
        MisCon.Execute("CREATE INDEX [IX_Com2] ON [Company]([Cepon]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' CompRest holds further per-company columns beside Company. Every column other than Ccode
        ' accepts NULL, and its text columns carry no COLLATE, so they take the database default
        ' collation rather than Greek_CI_AS. Ccode has the same char(10) width as Company.Ccode,
        ' but no foreign key links the two, so the database accepts a CompRest row without a
        ' matching company.
        MisCon.Execute("CREATE TABLE CompRest (Ccode char(10) NOT NULL,SepeUser char(30) NULL,SepePass char(30) Null,PtaxisCode char(20) NULL,PtaxisPass char(20) Null,CdoroCalc tinyint NULL,TrapPelCod char(120) NULL,TrapKxp char(20) NULL,TrapAa1 int NULL,TrapAa2 int NULL,TrapAa3 int NULL,TrapAa4 int NULL,Cid char(10) NULL,ClogTrap char(112) NULL,Camka char(11) NULL,CsynApo char(8) NULL,CsynEos char(8) NULL,Ctpte1 char(30) NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' The unique index allows one CompRest row per Ccode. The name Idx is used again for
        ' several other tables below; SQL Server scopes index names to their table, so the repeats
        ' do not collide.
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON CompRest (Ccode ASC) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Cetos is declared without NULL or NOT NULL, so whether it accepts NULL depends on the
        ' session's ANSI default. Ddats and Darth are fixed at 96 and 144 characters and come back
        ' padded to that length.
        MisCon.Execute("CREATE TABLE [ProsFor] ([Ccode] char(10) NOT NULL ,[Cetos] smallint,[Ctype] tinyint NOT NULL ,[Ddats] char(96) NOT NULL ,[Darth] char(144) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' At most one ProsFor row per company, Cetos and Ctype. If Cetos accepts NULL, the unique
        ' constraint treats NULLs as equal, so each company and Ctype can hold only one row with
        ' no year.
        MisCon.Execute("ALTER TABLE [ProsFor] WITH NOCHECK ADD CONSTRAINT [IX_ProsFor] UNIQUE CLUSTERED ([Ccode],[Cetos],[Ctype]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα αργιών..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Argies
        MisCon.Execute("CREATE TABLE [dbo].[Argies]([Ccode] [char](10) COLLATE Greek_CI_AS NOT NULL,[Cetos] [smallint] NOT NULL,[Cargies] [char](240) COLLATE Greek_CI_AS NOT NULL,[PelAm1] [int] NULL,[PelFo1] [int] NULL,[PelXa1] [int] NULL,[PelOg1] [int] NULL,[PelAm2] [int] NULL,[PelFo2] [int] NULL,[PelXa2] [int] NULL,[PelOg2] [int] NULL,[PelAm3] [int] NULL,[PelFo3] [int] NULL,[PelXa3] [int] NULL,[PelOg3] [int] NULL,[PelAm4] [int] NULL,[PelFo4] [int] NULL,[PelXa4] [int] NULL,[PelOg4] [int] NULL,[PelAm5] [int] NULL,[PelFo5] [int] NULL,[PelXa5] [int] NULL,[PelOg5] [int] NULL,[PelAm6] [int] NULL,[PelFo6] [int] NULL,[PelXa6] [int] NULL,[PelOg6] [int] NULL,[PtrAm1] [int] NULL,[PtrFo1] [int] NULL,[PtrXa1] [int] NULL,[PtrOg1] [int] NULL,[PtrAm2] [int] NULL,[PtrFo2] [int] NULL,[PtrXa2] [int] NULL,[PtrOg2] [int] NULL,[PtrAm3] [int] NULL,[PtrFo3] [int] NULL,[PtrXa3] [int] NULL,[PtrOg3] [int] NULL,[PtrAm4] [int] NULL,[PtrFo4] [int] NULL,[PtrXa4] [int] NULL,[PtrOg4] [int] NULL,[PtrAm5] [int] NULL,[PtrFo5] [int] NULL,[PtrXa5] [int] NULL,[PtrOg5] [int] NULL,[PtrAm6] [int] NULL,[PtrFo6] [int] NULL,[PtrXa6] [int] NULL,[PtrOg6] [int] NULL,[PemAm1] [int] NULL,[PemFo1] [int] NULL,[PemXa1] [int] NULL,[PemOg1] [int] NULL,[PemAm2] [int] NULL,[PemFo2] [int] NULL,[PemXa2] [int] NULL,[PemOg2] [int] NULL,[PemAm3] [int] NULL,[PemFo3] [int] NULL,[PemXa3] [int] NULL,[PemOg3] [int] NULL,[PemAm4] [int] NULL,[PemFo4] [int] NULL,[PemXa4] [int] NULL,[PemOg4] [int] NULL,[PemAm5] [int] NULL,[PemFo5] [int] NULL,[PemXa5] [int] NULL,[PemOg5] [int] NULL,[PemAm6] [int] NULL,[PemFo6] [int] NULL,[PemXa6] [int] NULL,[PemOg6] [int] NULL,[PypAm1] [int] NULL,[PypFo1] [int] NULL,[PypXa1] [int] NULL,[PypOg1] [int] NULL,[PypOgF1] [int] NULL,[PypAm2] [int] NULL,[PypFo2] [int] NULL,[PypXa2] [int] NULL,[PypOg2] [int] NULL,[PypOgF2] [int] NULL,[PypAm3] [int] NULL,[PypFo3] [int] NULL,[PypXa3] [int] NULL,[PypOg3] [int] NULL,[PypOgF3] [int] NULL,[PypAm4] [int] NULL,[PypFo4] [int] NULL,[PypXa4] [int] NULL,[PypOg4] [int] NULL,[PypOgF4] [int] NULL,[PypAm5] [int] NULL,[PypFo5] [int] NULL,[PypXa5] [int] NULL,[PypOg5] [int] NULL,[PypOgF5] [int] NULL,[PypAm6] [int] NULL,[PypFo6] [int] NULL,[PypXa6] [int] NULL,[PypOg6] [int] NULL,[PypOgF6] [int] NULL,[PypEisfAll1] [Int] NULL,[PypEisfAll2] [Int] NULL,[PypEisfAll3] [Int] NULL,[PypEisfAll4] [Int] NULL,[PypEisfAll5] [Int] NULL,[PypEisfAll6] [Int] NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Argies is created in the explicit dbo schema, while most other tables are created
        ' unqualified in the login's default schema. The unique clustered key allows one row per
        ' company per year. Apart from the key and Cargies, every column is a nullable int in the
        ' families Pel, Ptr, Pem and Pyp, each with Am, Fo, Xa and Og variants numbered 1 to 6,
        ' plus PypOgF and PypEisfAll for the same six slots.
        MisCon.Execute("ALTER TABLE [Argies] WITH NOCHECK ADD CONSTRAINT [IX_Arg] UNIQUE CLUSTERED ([Ccode],[Cetos]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα πινάκων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Codes
        MisCon.Execute("CREATE TABLE [Codes] ([Ccode] [char] (6) COLLATE Greek_CI_AS NOT NULL ,[Cline] [char] (70) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Codes.Ccode is char(6), narrower than the char(10) Ccode used for company codes in the
        ' other tables, so it does not hold the same key values. The unique clustered constraint
        ' allows one Cline text per code.
        MisCon.Execute("ALTER TABLE [Codes] WITH NOCHECK ADD CONSTRAINT [IX_Cod] UNIQUE CLUSTERED ([Ccode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα επιδομάτων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Epi
        MisCon.Execute("CREATE TABLE [Epi] ([Epcode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Epper] [char] (20) COLLATE Greek_CI_AS NULL ,[Epnomos] [char] (20) COLLATE Greek_CI_AS NULL ,[Epasf] [tinyint] NULL ,[Epfmy] [tinyint] NULL ,[Eptakt] [tinyint] NULL ,[Epefap] [tinyint] NULL ,[Epyper] [tinyint] NULL ,[Eptype] [tinyint] NULL ,[Epvar] [char] (10) COLLATE Greek_CI_AS NULL ,[Epepi] [char] (20) COLLATE Greek_CI_AS NULL ,[Epposo] [int] NULL ,[Eppos] [smallint] NULL ,[EpEidos] [tinyint] NULL,[EpAll] [tinyint] NULL,[EpMax] [tinyint] NULL,[EpBeb] [tinyint] NULL,[EpKae] [char] (6) COLLATE Greek_CI_AS NULL ,[EpCod] [char] (3) COLLATE Greek_CI_AS NULL,[EpThl] [tinyint] NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Epi allows one row per four-character Epcode. Every other column accepts NULL, so code
        ' reading a row must cope with NULL in any flag or amount column.
        MisCon.Execute("ALTER TABLE [Epi] WITH NOCHECK ADD CONSTRAINT [IX_Epi2] UNIQUE CLUSTERED ([Epcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Epper for lookups and ordering by that column; duplicate Epper
        ' values are allowed.
        MisCon.Execute("CREATE INDEX [IX_Epi1] ON [Epi]([Epper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα δανείων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' ErgDan
        MisCon.Execute("CREATE TABLE [ErgDan] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Daa] [smallint] NOT NULL ,[Dposo] [int] NOT NULL ,[Ddosh] [int] NOT NULL ,[DstEt] [smallint] NOT NULL ,[DendEt] [smallint] NOT NULL ,[DstMon] [tinyint] NOT NULL ,[DendMon] [tinyint] NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' ErgDan keys each row by company, employee and Daa, so one employee can hold several rows
        ' told apart by Daa, a smallint with an upper limit of 32767. Every column is NOT NULL, so
        ' an insert must give the start and end year and month along with Dposo and Ddosh.
        MisCon.Execute("ALTER TABLE [ErgDan] WITH NOCHECK ADD CONSTRAINT [IX_ErgDan] UNIQUE CLUSTERED ([Ccode],[Ecode],[Daa]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα ημερομηνιών..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' ErgDates
        MisCon.Execute("CREATE TABLE [ErgDates] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Dpros] [char] (8) COLLATE Greek_CI_AS NOT NULL ,[Dapol] [char] (8) COLLATE Greek_CI_AS NOT NULL ,[Dproyp] [char] (8) COLLATE Greek_CI_AS NOT NULL, [SymvDat] [char] (8) COLLATE Greek_CI_AS NOT NULL,[ApolTyp] [tinyint] NULL,[Sxol] [char] (50) COLLATE Greek_CI_AS NULL,[KatabApoz] [char] (8) COLLATE Greek_CI_AS NULL, [OmadApol] [tinyint] NULL,[ApolAit] [tinyint] NULL,[EpidDat] [char] (8) COLLATE Greek_CI_AS NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One ErgDates row per company, employee and Dpros. The date columns are char(8) text, not
        ' datetime, so ordering and range tests on them follow string comparison and the database
        ' does not check them as dates.
        MisCon.Execute("ALTER TABLE [ErgDates] WITH NOCHECK ADD CONSTRAINT [IX_ErgDates] UNIQUE CLUSTERED ([Ccode],[Ecode],[Dpros]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' ErgEnerg
        MisCon.Execute("CREATE TABLE [ErgEnerg] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Dapenerg] [char] (8) COLLATE Greek_CI_AS NOT NULL ,[Denerg] [char] (8) COLLATE Greek_CI_AS NOT NULL ,[DpDays] [tinyint] NOT NULL, [DxDays] [tinyint] NOT NULL,[DpHours] smallint NOT NULL,[DxHours] smallint NOT NULL,[Dtype] tinyint NULL,[Depan] tinyint NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' The index on company and employee is not unique, so an employee may have any number of
        ' ErgEnerg rows. DpDays and DxDays are tinyint and hold 0 to 255, while the hour columns
        ' are smallint.
        MisCon.Execute("CREATE INDEX Idx ON ErgEnerg (Ccode ASC,Ecode ASC) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' ErgRstAd
        MisCon.Execute("CREATE TABLE [ErgRstAd] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Eetos] [smallint] NOT NULL ,[AdDays] [int] ,[EaDays] [int] ,[AdHour] [int] ,[EaHour] [int]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Also non-unique: the database accepts several ErgRstAd rows for the same company,
        ' employee and Eetos. The four day and hour counters are declared without NULL or NOT
        ' NULL, so their nullability follows the session default.
        MisCon.Execute("CREATE INDEX Idx ON ErgRstAd (Ccode ASC,Ecode ASC,Eetos ASC) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα ιστορικών εργαζομένων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' ErgIst
        MisCon.Execute("CREATE TABLE [ErgIst] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ietos] [smallint] NOT NULL ,[Imon] [tinyint] NOT NULL ,[Iapod] [int] NOT NULL ,[Ihours] [int] NOT NULL ,[Isymb] [int] NOT NULL ,[Ittekm] [int] NOT NULL ,[Iatekm] [int] NOT NULL,[Iorario] [char] (4) NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' At most one ErgIst row per employee and month, keyed by company, employee, Ietos and
        ' Imon. Iorario is the only nullable column and has no COLLATE, unlike the Greek_CI_AS key
        ' columns.
        MisCon.Execute("ALTER TABLE [ErgIst] WITH NOCHECK ADD CONSTRAINT [IX_ErgIst] UNIQUE CLUSTERED ([Ccode],[Ecode],[Ietos],[Imon]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα εργαζομένων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Ergaz
        MisCon.Execute("CREATE TABLE [Ergaz] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Eepon] [char] (30) COLLATE Greek_CI_AS NULL ,[Eonoma] [char] (15) COLLATE Greek_CI_AS NULL ,[EeponPat] [char] (30) COLLATE Greek_CI_AS NULL ,[EonomPat] [char] (15) COLLATE Greek_CI_AS NULL ,[EeponMht] [char] (30) COLLATE Greek_CI_AS NULL ,[EonomMht] [char] (15) COLLATE Greek_CI_AS NULL ,[Etaft] [char] (10) COLLATE Greek_CI_AS NULL ,[EtoposGen] [char] (15) COLLATE Greek_CI_AS NULL ,[Eodos] [char] (25) COLLATE Greek_CI_AS NULL ,[Earithm] [char] (5) COLLATE Greek_CI_AS NULL ,[Epolh] [char] (15) COLLATE Greek_CI_AS NULL ,[Etk] [char] (5) COLLATE Greek_CI_AS NULL ,[Ethl1] [char] (15) COLLATE Greek_CI_AS NULL ,[Ethl2] [char] (15) COLLATE Greek_CI_AS NULL ,[EgramGnos] [char] (4) COLLATE Greek_CI_AS NULL ,[Eyphk] [char] (4) COLLATE Greek_CI_AS NULL ,[EhmGenDt] [char] (8) COLLATE Greek_CI_AS NULL ,[EoikoKat] [tinyint] NULL ,[Egenos] [tinyint] NULL ,[EcostCod] [char] (16) COLLATE Greek_CI_AS NULL ,[EcostPos1] [smallint] NULL ,[EcostPos2] [smallint] NULL ,[EcostPos3] [smallint] NULL ,[EcostPos4] [smallint] NULL ,[ElogPlhr] [char] (16) COLLATE Greek_CI_AS NULL ,[ElogProk] [char] (16) COLLATE Greek_CI_AS NULL ,[ElogDan] [char] (16) COLLATE Greek_CI_AS NULL ,[Esxolia] [varchar] (255) COLLATE Greek_CI_AS NULL ,[Ekathg] [char] (4) COLLATE Greek_CI_AS NULL ,[Etrap] [char] (4) COLLATE Greek_CI_AS NULL ,[EtrapLog] [char] (28) COLLATE Greek_CI_AS NULL ,[EtrapYpo] [char] (5) COLLATE Greek_CI_AS NULL ,[Ewarn] [varchar] (70) COLLATE Greek_CI_AS NULL ,[EwarnDt] [char] (8) COLLATE Greek_CI_AS NULL ,[EwarnMon] [varchar] (70) COLLATE Greek_CI_AS NULL ,[Eoikodom] [tinyint] NULL ,[Etriet] [tinyint] NULL ,[Ekyliom] [tinyint] NULL ,[Eypo] [char] (4) COLLATE Greek_CI_AS NULL ,[Efoto] [varchar] (50) COLLATE Greek_CI_AS NULL ,[Evitae] [varchar] (50) COLLATE Greek_CI_AS NULL ,[Eafm] [char] (14) COLLATE Greek_CI_AS NULL ,[Edoy] [char] (20) COLLATE Greek_CI_AS NULL ,[Etekna] [tinyint] NULL ,[EsyntFmy] [smallint] NULL ,[Echild] [tinyint] NULL ,[EaaOaed] [char] (10) COLLATE Greek_CI_AS NULL ,[EaaAnhl] [char] (10) COLLATE Greek_CI_AS NULL ,[EaaAlod] [char] (20) COLLATE Greek_CI_AS NULL ,[Eekath] [tinyint] NULL ,[EyperTekm] [smallint] NULL ,[EyperCalc] [tinyint] NULL ,[Eprokat] [int] NULL ,[Ekad] [char] (4) COLLATE Greek_CI_AS NULL ,[EkadEid] [char] (6) COLLATE Greek_CI_AS NULL ,[EasfHm] [tinyint] NULL ,[EypalOrom] [tinyint] NULL ,[Eepag] [char] (4) COLLATE Greek_CI_AS NULL ,[EtamCod] [char] (48) COLLATE Greek_CI_AS NULL ,[EariMhtr] [char] (120) COLLATE Greek_CI_AS NULL ,[Eamk] [char] (11) COLLATE Greek_CI_AS NULL ,[EeidAsf] [char] (2) COLLATE Greek_CI_AS NULL ,[Eperiod] [char] (17) COLLATE Greek_CI_AS NULL ,[Eorario] [char] (4) COLLATE Greek_CI_AS NULL ,[EorioAsf] [tinyint] NULL ,[EeisfTekm] [tinyint] NULL ,[EamoibTekm] [tinyint] NULL ,[EasfKlash] [tinyint] NULL ,[Eepox] [tinyint] NULL ,[Eeee] [tinyint] NULL ,[Emee] [tinyint] NULL ,[Eprosayx] [tinyint] NULL ,[EactSymb] [tinyint] NULL ,[Escode] [char] (4) COLLATE Greek_CI_AS NULL ,[Espin] [char] (2) COLLATE Greek_CI_AS NULL ,[Esepid] [char] (30) COLLATE Greek_CI_AS NULL ,[Esypol] [char] (30) COLLATE Greek_CI_AS NULL ,[Emk] [tinyint] NULL ,[EsymbStart] [char] (8) COLLATE Greek_CI_AS NULL ,[EepidCod] [char] (20) COLLATE Greek_CI_AS NULL ,[EepidPoso1] [int] NULL ,[EepidPoso2] [int] NULL ,[EepidPoso3] [int] NULL ,[EepidPoso4] [int] NULL ,[EepidPoso5] [int] NULL ,[Eplhres] [tinyint] NULL ,[Efull] [tinyint] NULL ,[Eweek] [tinyint] NULL ,[Ehours] [tinyint] NULL ,[EgenProyp] [smallint] NULL ,[EkladProyp] [smallint] NULL ,[EapolProyp] [smallint] NULL ,[EsumDays] [smallint] NULL ,[Eepid] [char] (4) COLLATE Greek_CI_AS NULL ,[EepidAxia] [smallint] NULL ,[Estet] [smallint] NULL ,[EendEt] [smallint] NULL ,[EstMhn] [tinyint] NULL ,[EendMhn] [tinyint] NULL ,[Emin] [tinyint] NULL ,[Emax] [tinyint] NULL ,[EcalcType] [tinyint] NULL ,[Pperiod] [char] (12) COLLATE Greek_CI_AS NULL ,[Phmeres] [smallint] NULL ,[Pdays] [tinyint] NULL ,[Phours01] [smallint] NULL ,[Phours02] [smallint] NULL ,[Phours03] [smallint] NULL ,[Phours04] [smallint] NULL ,[Phours05] [smallint] NULL ,[Phours06] [smallint] NULL ,[Phours07] [smallint] NULL ,[Phours08] [smallint] NULL ,[Phours09] [smallint] NULL ,[Phours10] [smallint] NULL ,[Phours11] [smallint] NULL ,[Phours12] [smallint] NULL ,[Ptakt] [char] (12) COLLATE Greek_CI_AS NULL ,[PhoursSyn1] [smallint] NULL ,[PhoursSyn2] [smallint] NULL ,[PhoursSyn3] [smallint] NULL ,[PhoursSyn4] [smallint] NULL ,[LastUpd] [datetime] NULL ,[Eeidik] [char] (4) COLLATE Greek_CI_AS NULL ,[Phour] [smallint] NULL ,[EapolTyp] [smallint] NULL ,[ExOraria] [char] (31) COLLATE Greek_CI_AS NULL ,[Eroloi] [char] (20) COLLATE Greek_CI_AS NULL ,[Eentoli] [char] (20) COLLATE Greek_CI_AS NULL ,[Etsmede] [tinyint] NULL ,[EdtAlod] [char] (8) COLLATE Greek_CI_AS NULL,[ErolCod] [char] (10) COLLATE Greek_CI_AS NULL,[Eapok] [tinyint] NULL,[Ebard] [char] (30) COLLATE Greek_CI_AS NULL,[EstProg] [char] (8) COLLATE Greek_CI_AS NULL,[EendProg] [char] (8) COLLATE Greek_CI_AS NULL,[Efmy] [tinyint] NULL,[Eapd] [tinyint] NULL,[Efor] [tinyint] NULL,[Eorism] [tinyint] NULL,[Efile1] [char] (25) COLLATE Greek_CI_AS NULL,[Efile2] [char] (25) COLLATE Greek_CI_AS NULL, [EeisfAll] [tinyint] NULL,[EorMhn] [tinyint] NULL,[EorEtos] [smallint] NULL,[Edaskal] [tinyint] NULL,[EergStart] [char] (8) COLLATE Greek_CI_AS NULL,[Eaitia] [tinyint] NULL,[Ewrkarg] [tinyint] NULL,EapodType [tinyint] NULL,Exart [tinyint] NULL,[E45] [tinyint] NULL ,[Eonoma1] [char] (10) COLLATE Greek_CI_AS NULL,[Tsmede01] [tinyint] NULL,[Tsmede02] [tinyint] NULL,[Tsmede03] [tinyint] NULL,[Tsmede04] [tinyint] NULL,[Tsmede05] [tinyint] NULL,[EariMhtr1] [char] (50) COLLATE Greek_CI_AS NULL,EapodType2 [tinyint] NULL,Egdbr [tinyint] NULL,E4690 [tinyint] NULL,EergTyp [tinyint] NULL,DkadEid [char](12) COLLATE Greek_CI_AS NULL,Eship [char](4) COLLATE Greek_CI_AS NULL,Exora [char](2) COLLATE Greek_CI_AS NULL,Emoto [char](7) COLLATE Greek_CI_AS NULL,Eown [tinyint] NULL,EsynErg [tinyint] NULL,[EtekaKad] [char] (10) COLLATE Greek_CI_AS NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Ergaz is keyed by company plus employee code, so the same Ecode may appear again under a
        ' different Ccode. Every column except those two accepts NULL, so inserting a new employee
        ' needs only the two key values, and code reading a row has to handle NULL in any other
        ' field.
        MisCon.Execute("ALTER TABLE [Ergaz] WITH NOCHECK ADD CONSTRAINT [IX_Ergaz1] UNIQUE CLUSTERED ([Ccode],[Ecode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Eepon alone, across all companies, for searching and sorting by that
        ' column.
        MisCon.Execute("CREATE INDEX [IX_Ergaz2] ON [Ergaz]([Eepon]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on company plus Eafm: two employees of one company may share an Eafm
        ' value, and a search by Eafm within one company can seek on this index instead of
        ' scanning the table.
        MisCon.Execute("CREATE INDEX [IX_Ergaz3] ON [Ergaz]([Ccode],[Eafm]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' ErgPlhr
        MisCon.Execute("CREATE TABLE [ErgPlhr] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL,[Petos] [smallint] NOT NULL ,[Pplhr] [int] NOT NULL ,[PproPlhr] [int] NOT NULL,[Pmon] [tinyint] NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' A unique index, rather than a constraint, gives one ErgPlhr row per company, employee,
        ' Petos and Pmon; duplicates are rejected the same way. Pmon is the last column declared
        ' in the table but is the fourth column of the key.
        MisCon.Execute("CREATE UNIQUE INDEX [IX_ErgPlhr] ON [ErgPlhr]([Ccode], [Ecode], [Petos], [Pmon]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα υποκαταστημάτων ΙΚΑ..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Ika
        MisCon.Execute("CREATE TABLE [Ika] ([Icode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Iper] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Iaddr] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Ipolh] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[Itk] [char] (5) COLLATE Greek_CI_AS NOT NULL ,[Ithl1] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[Ithl2] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[Iname1] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Iname2] [char] (30) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Ika allows one row per four-character Icode. Every column is NOT NULL, so unknown values
        ' have to be stored as blanks or some other placeholder rather than NULL.
        MisCon.Execute("ALTER TABLE [Ika] WITH NOCHECK ADD CONSTRAINT [IX_Ika1] UNIQUE CLUSTERED ([Icode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Iper.
        MisCon.Execute("CREATE INDEX [IX_Ika2] ON [Ika]([Iper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα Κ.Α.Δ...."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Kad
        MisCon.Execute("CREATE TABLE [Kad] ([KadCode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[KadPer] [varchar] (250) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One row per four-character KadCode. KadPer is varchar(250), so unlike the char columns
        ' it keeps its own length without trailing padding.
        MisCon.Execute("ALTER TABLE [Kad] WITH NOCHECK ADD CONSTRAINT [IX_Kad] UNIQUE CLUSTERED ([KadCode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα ειδικοτήτων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' KadEid
        MisCon.Execute("CREATE TABLE [KadEid] ([EidCode] [char] (6) COLLATE Greek_CI_AS NOT NULL ,[EidPer] [varchar] (200) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One row per six-character EidCode; the layout matches Kad, with a varchar(200)
        ' description.
        MisCon.Execute("ALTER TABLE [KadEid] WITH NOCHECK ADD CONSTRAINT [IX_KadEid] UNIQUE CLUSTERED ([EidCode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα Κ.Α.Δ.-Ειδικοτήτων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' KadEidRel
        MisCon.Execute("CREATE TABLE [KadEidRel] ([KadCode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[EidCode] [char] (6) COLLATE Greek_CI_AS NOT NULL ,[Paketo] [char] (4) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' The clustered index on KadCode and EidCode is not unique, so the same pair can appear
        ' more than once, each with its own Paketo. The code widths match Kad.KadCode (4) and
        ' KadEid.EidCode (6), but no foreign key is declared, so a pair naming a code absent from
        ' those tables is accepted.
        MisCon.Execute("CREATE CLUSTERED INDEX [IX_KadEidRel] ON [KadEidRel]([KadCode], [EidCode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα κινήσεων..."
        Lbl.Refresh()
        ' Kins below is the widest table in this method. Several numbered families are not
        ' declared in numeric order: KergazAx11 to 18 and KergodAx11 to 18 come early, while 19 to
        ' 112 of the same families are appended near the end, and Kaxia3 follows Kaxia12. Code
        ' that addresses columns by position must use the declared order, not the numbering.
        Progbar.Value = Progbar.Value + 1
        ' Kins
        MisCon.Execute("CREATE TABLE [Kins] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ketos] [smallint] NOT NULL ,[Kmonth] [tinyint] NOT NULL ,[Kapod] [tinyint] NOT NULL ,[Khmeres] [int] NULL ,[Khour] [int] NULL ,[Kdays] [smallint] NULL ,[Kkyriak] [tinyint] NULL ,[Khours01] [int] NULL ,[Khours02] [int] NULL ,[Khours03] [int] NULL ,[Khours04] [int] NULL ,[Khours05] [int] NULL ,[Khours06] [int] NULL ,[Khours07] [int] NULL ,[Khours08] [int] NULL ,[Khours09] [int] NULL ,[Khours10] [int] NULL ,[Khours11] [int] NULL ,[Khours12] [int] NULL ,[Ktakt] [char] (20) COLLATE Greek_CI_AS NULL ,[KhoursSyn1] [smallint] NULL ,[KhoursSyn2] [smallint] NULL ,[KhoursSyn3] [smallint] NULL ,[KhoursSyn4] [smallint] NULL ,[KepidCod] [char] (20) COLLATE Greek_CI_AS NULL ,[KtamCod] [char] (48) COLLATE Greek_CI_AS NULL ,[Kypo] [char] (4) COLLATE Greek_CI_AS NULL ,[Kepid] [char] (10) COLLATE Greek_CI_AS NULL ,[KepidAx] [int] NULL ,[Kscode] [char] (4) COLLATE Greek_CI_AS NULL ,[Kspin] [char] (2) COLLATE Greek_CI_AS NULL ,[Ksepid] [char] (30) COLLATE Greek_CI_AS NULL ,[Ksypol] [char] (30) COLLATE Greek_CI_AS NULL ,[Ksetos] [smallint] NULL ,[Ksmon] [tinyint] NULL ,[KdtAsth1] [smallint] NULL ,[KdtAsth2] [smallint] NULL ,[KdtAsth3] [smallint] NULL ,[KdtAsth4] [smallint] NULL ,[KdtAsth5] [smallint] NULL ,[KdtAsth6] [smallint] NULL ,[KhrAsth1] [int] NULL ,[KhrAsth2] [int] NULL ,[KhrAsth3] [int] NULL ,[KhrAsth4] [int] NULL ,[KhrAsth5] [int] NULL ,[KhrAsth6] [int] NULL ,[KprAsth1] [smallint] NULL ,[KprAsth2] [smallint] NULL ,[KprAsth3] [smallint] NULL ,[KprAsth4] [smallint] NULL ,[KprAsth5] [smallint] NULL ,[KprAsth6] [smallint] NULL ,[KasthDt1] [char] (16) COLLATE Greek_CI_AS NULL ,[KasthDt2] [char] (16) COLLATE Greek_CI_AS NULL ,[KasthDt3] [char] (16) COLLATE Greek_CI_AS NULL ,[KasthDt4] [char] (16) COLLATE Greek_CI_AS NULL ,[KasthDt5] [char] (16) COLLATE Greek_CI_AS NULL ,[KasthDt6] [char] (16) COLLATE Greek_CI_AS NULL ,[KflAsth] [char] (6) COLLATE Greek_CI_AS NULL ,[KeggHm] [smallint] NULL ,[KeggHours] [int] NULL ,[Khmerol] [char] (31) COLLATE Greek_CI_AS NULL ,[Kefap] [char] (16) COLLATE Greek_CI_AS NULL ,[Kparat] [varchar] (50) COLLATE Greek_CI_AS NULL ,[Kkyliom] [tinyint] NULL ,[Koikodom] [tinyint] NULL ,[Kflag] [tinyint] NULL ,[Kmisthos] [int] NULL ,[Kaxia01] [int] NULL ,[Kaxia02] [int] NULL ,[Kaxia03] [int] NULL ,[Kaxia04] [int] NULL ,[Kaxia05] [int] NULL ,[Kaxia06] [int] NULL ,[Kaxia07] [int] NULL ,[Kaxia08] [int] NULL ,[Kaxia09] [int] NULL ,[Kaxia10] [int] NULL ,[Kaxia11] [int] NULL ,[Kaxia12] [int] NULL ,[Kaxia3] [int] NULL ,[Kepidoma] [int] NULL ,[KepidAxia1] [int] NULL ,[KepidAxia2] [int] NULL ,[KepidAxia3] [int] NULL ,[KepidAxia4] [int] NULL ,[KepidAxia5] [int] NULL ,[Kprokat1] [int] NULL ,[Kprokat2] [int] NULL ,[Kprokat3] [int] NULL ,[Kprokat4] [int] NULL ,[Kanadrom] [int] NULL ,[KanNoEisf] [int] NULL ,[KanStEt] [smallint] NULL ,[KanEndEt] [smallint] NULL ,[KanStMon] [tinyint] NULL ,[KanEndMon] [tinyint] NULL ,[Kprim] [int] NULL ,[KprStEt] [smallint] NULL ,[KprEndEt] [smallint] NULL ,[KprStMon] [tinyint] NULL ,[KprEndMon] [tinyint] NULL ,[Kisol] [int] NULL ,[KisStEt] [smallint] NULL ,[KisEndEt] [smallint] NULL ,[KisStMon] [tinyint] NULL ,[KisEndMon] [tinyint] NULL ,[Kdaneio] [int] NULL ,[KprosDoro] [int] NULL ,[KergazAx11] [int] NULL ,[KergazAx12] [int] NULL ,[KergazAx13] [int] NULL ,[KergazAx14] [int] NULL ,[KergazAx15] [int] NULL ,[KergazAx16] [int] NULL ,[KergazAx17] [int] NULL ,[KergazAx18] [int] NULL ,[KergodAx11] [int] NULL ,[KergodAx12] [int] NULL ,[KergodAx13] [int] NULL ,[KergodAx14] [int] NULL ,[KergodAx15] [int] NULL ,[KergodAx16] [int] NULL ,[KergodAx17] [int] NULL ,[KergodAx18] [int] NULL ,[KergazAx21] [int] NULL ,[KergazAx22] [int] NULL ,[KergazAx23] [int] NULL ,[KergazAx24] [int] NULL ,[KergazAx25] [int] NULL ,[KergazAx26] [int] NULL ,[KergazAx27] [int] NULL ,[KergazAx28] [int] NULL ,[KergodAx21] [int] NULL ,[KergodAx22] [int] NULL ,[KergodAx23] [int] NULL ,[KergodAx24] [int] NULL ,[KergodAx25] [int] NULL ,[KergodAx26] [int] NULL ,[KergodAx27] [int] NULL ,[KergodAx28] [int] NULL ,[KergazXart] [int] NULL ,[KergodXart] [int] NULL ,[KergazOga] [int] NULL ,[KergodOga] [int] NULL ,[Kfmy1] [int] NULL ,[Kfmy2] [int] NULL ,[Keee] [int] NULL ,[Kmee1] [int] NULL ,[Kmee2] [int] NULL ,[Korom] [smallint] NULL ,[Kadeia1] [char] (16) COLLATE Greek_CI_AS NULL ,[Kadeia2] [char] (16) COLLATE Greek_CI_AS NULL ,[Kadeia3] [char] (16) COLLATE Greek_CI_AS NULL ,[KlockRec] [tinyint] NULL ,[KlockApd] [tinyint] NULL ,[Ksposo101] [int] NULL ,[Ksposo102] [int] NULL ,[Ksposo103] [int] NULL ,[Ksposo104] [int] NULL ,[Ksposo105] [int] NULL ,[Ksposo106] [int] NULL ,[Ksposo107] [int] NULL ,[Ksposo108] [int] NULL ,[Ksposo109] [int] NULL ,[Ksposo110] [int] NULL ,[Ksposo111] [int] NULL ,[Ksposo112] [int] NULL ,[Ksposo113] [int] NULL ,[Ksposo114] [int] NULL ,[Ksposo115] [int] NULL ,[Ksposo116] [int] NULL ,[Ksposo117] [int] NULL ,[Ksposo118] [int] NULL ,[Ksposo119] [int] NULL ,[Ksposo120] [int] NULL ,[Ksposo121] [int] NULL ,[Ksposo122] [int] NULL ,[Ksposo123] [int] NULL ,[Ksposo124] [int] NULL ,[Ksposo125] [int] NULL ,[Ksposo126] [int] NULL ,[Ksposo127] [int] NULL ,[Ksposo128] [int] NULL ,[Ksposo129] [int] NULL ,[Ksposo130] [int] NULL ,[Ksposo201] [int] NULL ,[Ksposo202] [int] NULL ,[Ksposo203] [int] NULL ,[Ksposo204] [int] NULL ,[Ksposo205] [int] NULL ,[Ksposo206] [int] NULL ,[Ksposo207] [int] NULL ,[Ksposo208] [int] NULL ,[Ksposo209] [int] NULL ,[Ksposo210] [int] NULL ,[Ksposo211] [int] NULL ,[Ksposo212] [int] NULL ,[Ksposo213] [int] NULL ,[Ksposo214] [int] NULL ,[Ksposo215] [int] NULL ,[Ksposo216] [int] NULL ,[Ksposo217] [int] NULL ,[Ksposo218] [int] NULL ,[Ksposo219] [int] NULL ,[Ksposo220] [int] NULL ,[Ksposo221] [int] NULL ,[Ksposo222] [int] NULL ,[Ksposo223] [int] NULL ,[Ksposo224] [int] NULL ,[Ksposo225] [int] NULL ,[Ksposo226] [int] NULL ,[Ksposo227] [int] NULL ,[Ksposo228] [int] NULL ,[Ksposo229] [int] NULL ,[Ksposo230] [int] NULL ,[LastUpd] [datetime] NULL ,[KdieHours] [int] NULL ,[KapodTakt] [int] NULL ,[KapodEk] [int] NULL ,[Ksyntax] [tinyint] NULL ,[KanaTyp] [tinyint] NULL ,[Kused] [tinyint] NULL ,[KergazAx19] [int] NULL ,[KergazAx110] [int] NULL ,[KergazAx111] [int] NULL ,[KergazAx112] [int] NULL ,[KergazAx29] [int] NULL ,[KergazAx210] [int] NULL ,[KergazAx211] [int] NULL ,[KergazAx212] [int] NULL ,[KergodAx19] [int] NULL ,[KergodAx110] [int] NULL ,[KergodAx111] [int] NULL ,[KergodAx112] [int] NULL ,[KergodAx29] [int] NULL ,[KergodAx210] [int] NULL ,[KergodAx211] [int] NULL ,[KergodAx212] [int] NULL ,[KepidT] [int] NULL ,[Ksympl] [tinyint] NULL,[Kpetos] [smallint] NULL ,[Kpmon] [tinyint] NULL, [KeisfAll] [int] NULL ,[KmoMisth] [int] NULL ,[OthPrg] [tinyint] NULL,[KposDec] [int] NULL,[KposMon] [int] NULL,[Kcovid] [char](3) COLLATE Greek_CI_AS NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Kins rows are unique per company, employee, Ketos, Kmonth and Kapod, so Kapod tells
        ' apart several rows for one employee in one month; as a tinyint it ranges from 0 to 255.
        ' The clustered order keeps all rows of one employee of one company together, sorted by
        ' year, then month.
        MisCon.Execute("ALTER TABLE [Kins] WITH NOCHECK ADD CONSTRAINT [IX_Kins1] UNIQUE CLUSTERED ([Ccode],[Ecode],[Ketos],[Kmonth],[Kapod]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' IX_Kins2 puts Ccode, Ketos and Kmonth first, so fetching every employee of one company
        ' for one month reads a single contiguous range. Example: Ccode C1, a given Ketos and
        ' Kmonth 3 select one run of this index covering all employees and all Kapod values,
        ' whereas the clustered key would scatter them by employee.
        MisCon.Execute("CREATE INDEX [IX_Kins2] ON [Kins]([Ccode],[Ketos],[Kmonth],[Ecode],[Kapod]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' IX_Kins3 leads with Ketos and Kmonth, so a query for one month across all companies can
        ' seek one range. All three Kins indexes carry the same five columns in different orders,
        ' so every insert or key change updates three copies of the key.
        MisCon.Execute("CREATE INDEX [IX_Kins3] ON [Kins]([Ketos],[Kmonth],[Ccode],[Ecode],[Kapod]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα αναδρομικών..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' KinsAna
        MisCon.Execute("CREATE TABLE [KinsAna] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Aetos] [smallint] NOT NULL ,[Amonth] [tinyint] NOT NULL ,[Atype] [tinyint] NOT NULL ,[Yapod] [tinyint] NOT NULL ,[Yetos] [smallint] NOT NULL ,[Ymonth] [tinyint] NOT NULL ,[Ymisthos] [int] NOT NULL ,[Yaxia01] [int] NOT NULL ,[Yaxia02] [int] NOT NULL ,[Yaxia03] [int] NOT NULL ,[Yaxia04] [int] NOT NULL ,[Yaxia05] [int] NOT NULL ,[Yaxia06] [int] NOT NULL ,[Yaxia07] [int] NOT NULL ,[Yaxia08] [int] NOT NULL ,[Yaxia09] [int] NOT NULL ,[Yaxia10] [int] NOT NULL ,[Yaxia11] [int] NOT NULL ,[Yaxia12] [int] NOT NULL ,[Yaxia3] [int] NOT NULL ,[YepidAxia1] [int] NOT NULL ,[YepidAxia2] [int] NOT NULL ,[YepidAxia3] [int] NOT NULL ,[YepidAxia4] [int] NOT NULL ,[YepidAxia5] [int] NOT NULL ,[YprosDoro] [int] NOT NULL ,[YergazAx1] [int] NOT NULL ,[YergazAx2] [int] NOT NULL ,[YergazAx3] [int] NOT NULL ,[YergazAx4] [int] NOT NULL ,[YergazAx5] [int] NOT NULL ,[YergazAx6] [int] NOT NULL ,[YergazAx7] [int] NOT NULL ,[YergazAx8] [int] NOT NULL ,[YergodAx1] [int] NOT NULL ,[YergodAx2] [int] NOT NULL ,[YergodAx3] [int] NOT NULL ,[YergodAx4] [int] NOT NULL ,[YergodAx5] [int] NOT NULL ,[YergodAx6] [int] NOT NULL ,[YergodAx7] [int] NOT NULL ,[YergodAx8] [int] NOT NULL ,[Yeee] [int] NOT NULL ,[Ysposo] [int] NOT NULL ,[Yfmy] [int] NOT NULL ,[YergazAx9] [int] NOT NULL ,[YergazAx10] [int] NOT NULL ,[YergazAx11] [int] NOT NULL ,[YergazAx12] [int] NOT NULL ,[YergodAx9] [int] NOT NULL ,[YergodAx10] [int] NOT NULL ,[YergodAx11] [int] NOT NULL ,[YergodAx12] [int] NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Every KinsAna column is NOT NULL, so an insert must give all of the Y amounts, zero
        ' where nothing applies. The index on company, employee, Aetos, Amonth and Atype is not
        ' unique, so several rows for the same month and type can coexist.
        MisCon.Execute("CREATE INDEX [IX_KinsAna] ON [KinsAna]([Ccode],[Ecode],[Aetos],[Amonth],[Atype]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα Α.Π.Δ...."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' KinsApd
        MisCon.Execute("CREATE TABLE [KinsApd] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Aetos] [smallint] NOT NULL ,[Amonth] [tinyint] NOT NULL ,[AapodType] [tinyint] NOT NULL ,[AapdType] [tinyint] NOT NULL ,[Adays] [tinyint] NOT NULL ,[Ahmer] [int] NOT NULL ,[Aapod] [int] NOT NULL ,[AergazAx] [int] NOT NULL ,[AergodAx] [int] NOT NULL ,[Aeee] [int] NOT NULL ,[Amee] [int] NOT NULL ,[Akyriak] [tinyint] NOT NULL ,[Apaket] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Aepik] [tinyint] NOT NULL ,[Aapo] [char] (8) COLLATE Greek_CI_AS NOT NULL ,[Aeos] [char] (8) COLLATE Greek_CI_AS NOT NULL, [Apos] [smallint] NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique six-column index, so one employee may have several KinsApd rows with the same
        ' Aetos, Amonth, AapodType and AapdType. Apos is the only nullable column. Ahmer is int
        ' here but smallint in OikApd, so a value copied from here to there must fit the smallint
        ' range.
        MisCon.Execute("CREATE INDEX [IX_KinsApd] ON [KinsApd]([Ccode], [Ecode], [Aetos], [Amonth], [AapodType], [AapdType]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα ιστορικών κινήσεων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' KinsIst
        MisCon.Execute("CREATE TABLE [KinsIst] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ietos] [smallint] NOT NULL ,[Imonth] [tinyint] NOT NULL ,[Iapod] [tinyint] NOT NULL ,[IasfKlash] [tinyint] NULL ,[Itekna] [tinyint] NULL ,[IsyntFmy] [smallint] NULL ,[Ichild] [tinyint] NULL ,[Iekath] [tinyint] NULL ,[IyperTekm] [smallint] NULL ,[IyperCalc] [tinyint] NULL ,[IasfHm] [tinyint] NULL ,[IypalOrom] [tinyint] NULL ,[IorioAsf] [tinyint] NULL ,[IeisfTekm] [tinyint] NULL ,[IamoibTekm] [tinyint] NULL ,[Iepox] [tinyint] NULL ,[Ieee] [tinyint] NULL ,[Imee] [tinyint] NULL ,[Iprosayx] [tinyint] NULL ,[IactSymb] [tinyint] NULL ,[IsymbStart] [char] (8) COLLATE Greek_CI_AS NULL ,[Iplhres] [tinyint] NULL ,[Ifull] [tinyint] NULL ,[Iweek] [tinyint] NULL ,[Ihours] [tinyint] NULL ,[IgenProyp] [smallint] NULL ,[IkladProyp] [smallint] NULL ,[IapolProyp] [smallint] NULL ,[IsumDays] [smallint] NULL ,[IcalcType] [tinyint] NULL ,[Imk] [tinyint] NULL ,[IepidCod] [char] (20) COLLATE Greek_CI_AS NULL ,[IepidAxia1] [int] NULL ,[IepidAxia2] [int] NULL ,[IepidAxia3] [int] NULL ,[IepidAxia4] [int] NULL ,[IepidAxia5] [int] NULL ,[Iorario] [char] (4) COLLATE Greek_CI_AS NULL ,[Iores] [char] (140) COLLATE Greek_CI_AS NULL ,[Ikad] [char] (4) COLLATE Greek_CI_AS NULL ,[IkadEid] [char] (6) COLLATE Greek_CI_AS NULL ,[IeidAsf] [char] (2) COLLATE Greek_CI_AS NULL ,[IergMonth] [tinyint] NULL ,[Iepag] [char] (4) COLLATE Greek_CI_AS NULL ,[Imka] [tinyint] NULL ,[Iklash] [smallint] NULL ,[IapolTyp] [smallint] NULL ,[Itsmede] [tinyint] NULL, [KposUsed1] [tinyint] NULL ,[KposUsed2] [tinyint] NULL, [KposAxia11] [int] NULL, [KposAxia12] [int] NULL, [KposAxia13] [int] NULL, [KposAxia14] [int] NULL, [KposAxia15] [int] NULL, [KposAxia16] [int] NULL, [KposAxia17] [int] NULL, [KposAxia18] [int] NULL, [KposAxia19] [int] NULL, [KposAxia110] [int] NULL, [KposAxia111] [int] NULL, [KposAxia112] [int] NULL,[KposAxia21] [int] NULL, [KposAxia22] [int] NULL, [KposAxia23] [int] NULL, [KposAxia24] [int] NULL, [KposAxia25] [int] NULL, [KposAxia26] [int] NULL, [KposAxia27] [int] NULL, [KposAxia28] [int] NULL, [KposAxia29] [int] NULL, [KposAxia210] [int] NULL, [KposAxia211] [int] NULL, [KposAxia212] [int] NULL, [KepidDays] [tinyint] NULL,[Ifor] [tinyint] NULL,[KhasEpid] [tinyint] NULL,[KuseSymb] [tinyint] NULL, [IeisfAll] [tinyint] NULL, [IorMhn] [tinyint] NULL, [IorEtos] [smallint] NULL,[Idaskal] [tinyint] NULL,[KhmerCh] [tinyint] NULL,[IwrkArg] [tinyint] NULL,[Ixart] [tinyint] NULL,[I45] [tinyint] NULL,[Exodo1] [int] NULL,[Exodo2] [int] NULL,[Exodo3] [int] NULL,[Exodo4] [int] NULL,[Exodo5] [int] NULL,[Daysyear01] [smallint] NULL,[Daysyear02] [smallint] NULL,[Daysyear03] [smallint] NULL,[Daysyear04] [smallint] NULL,[Daysyear05] [smallint] NULL,[Daysyear06] [smallint] NULL,[Daysyear07] [smallint] NULL,[Daysyear08] [smallint] NULL,[Daysyear09] [smallint] NULL,[Daysyear10] [smallint] NULL,[Daysyear11] [smallint] NULL,[Daysyear12] [smallint] NULL,[IadEidSk] [tinyint] NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' KinsIst uses the same five-part key shape as Kins: company, employee, year, month and
        ' Iapod, giving at most one KinsIst row for each such combination. Columns whose names
        ' start with K, such as KposUsed1 and KhasEpid, sit among the I-prefixed ones and belong
        ' to this table.
        MisCon.Execute("ALTER TABLE [KinsIst] WITH NOCHECK ADD CONSTRAINT [IX_KinsIst] UNIQUE CLUSTERED ([Ccode],[Ecode],[Ietos],[Imonth],[Iapod]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' KinsYper declares its columns without COLLATE, so its text takes the database default
        ' collation; every column is NOT NULL. The time-like columns are char(5) text.
        MisCon.Execute("CREATE TABLE KinsYper (Ccode Char(10) NOT NULL ,Ecode Char(10) NOT NULL,Yetos smallint NOT NULL,Ymonth tinyint NOT NULL,Yday tinyint NOT NULL,Ytype tinyint NOT NULL,Yapo Char(5) NOT NULL,Yeos Char(5) NOT NULL,Oapo Char(5) NOT NULL,Oeos Char(5) NOT NULL,Repo Char(8) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' The index reaches down to Yday but is not unique, so several KinsYper rows can exist for
        ' one employee and day, for instance with different Ytype values.
        MisCon.Execute("CREATE INDEX IX_KinsYper ON KinsYper(Ccode,Ecode,Yetos,Ymonth,Yday)", , ADODB.CommandTypeEnum.adCmdText)
        ' Holds one month's detail for an employee as fixed-width text: Xhmer is char(93) and the
        ' four Xores columns are char(155), plus two int totals. None of these has NOT NULL, so
        ' their nullability follows the session default.
        MisCon.Execute("CREATE TABLE KinsHmer (Ccode Char(10) NOT NULL ,Ecode Char(10) NOT NULL,Xetos smallint NOT NULL,Xmonth tinyint NOT NULL,Xhmer Char(93),Xores1 Char(155),Xores2 Char(155),Xores3 Char(155),Xores4 Char(155),Xmo int,XlstWeekHours int)", , ADODB.CommandTypeEnum.adCmdText)
        ' The unique index enforces one KinsHmer row per employee per month, so a writer must
        ' update an existing row instead of inserting a second.
        MisCon.Execute("CREATE Unique INDEX IX_KinsHmer ON KinsHmer(Ccode,Ecode,Xetos,Xmonth)", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα λογαριασμών..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Logs
        MisCon.Execute("CREATE TABLE [Logs] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[LtamCod] [char] (160) COLLATE Greek_CI_AS NOT NULL ,[LtamLogs1] [char] (160) COLLATE Greek_CI_AS NOT NULL ,[LtamLogs2] [char] (160) COLLATE Greek_CI_AS NOT NULL ,[LcostCod] [char] (80) COLLATE Greek_CI_AS NOT NULL ,[LcostLogs] [char] (40) COLLATE Greek_CI_AS NOT NULL ,[LepagCod] [char] (40) COLLATE Greek_CI_AS NOT NULL ,[LepagLogs1] [char] (160) COLLATE Greek_CI_AS NOT NULL ,[LepagLogs2] [char] (144) COLLATE Greek_CI_AS NOT NULL ,[LempLogs] [char] (176) COLLATE Greek_CI_AS NOT NULL ,[LtritLogs] [char] (160) COLLATE Greek_CI_AS NOT NULL ,[LhmLogs1] [char] (176) COLLATE Greek_CI_AS NOT NULL ,[LhmLogs2] [char] (176) COLLATE Greek_CI_AS NOT NULL ,[LypaLogs1] [char] (176) COLLATE Greek_CI_AS NOT NULL ,[LypaLogs2] [char] (176) COLLATE Greek_CI_AS NOT NULL ,[LtamLogs3] [char] (160) COLLATE Greek_CI_AS NOT NULL ,[LtamLogs4] [char] (160) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One Logs row per company. Every column is NOT NULL fixed-width text from 40 to 176
        ' characters, so a new company needs a full row with each column filled, even if only with
        ' spaces.
        MisCon.Execute("ALTER TABLE [Logs] WITH NOCHECK ADD CONSTRAINT [IX_Logs] UNIQUE CLUSTERED ([Ccode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Logs1 is a second one-row-per-company table holding only Lexodo.
        MisCon.Execute("CREATE TABLE [Logs1] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Lexodo] [char] (160) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Its key is a separate unique clustered constraint, so the database allows a company to
        ' have a Logs row without a Logs1 row and the reverse.
        MisCon.Execute("ALTER TABLE [Logs1] WITH NOCHECK ADD CONSTRAINT [IX_Logs1] UNIQUE CLUSTERED ([Ccode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα ωραρίων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Orario
        MisCon.Execute("CREATE TABLE [Orario] ([Ocode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Oper] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Oparat] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Odial] [char] (11) COLLATE Greek_CI_AS NOT NULL ,[Oores] [char] (140) COLLATE Greek_CI_AS NOT NULL ,[OdialOres] [char] (70) COLLATE Greek_CI_AS NOT NULL,[OdialIncl] [tinyint] NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One Orario row per four-character Ocode; every column is NOT NULL, including the tinyint
        ' OdialIncl.
        MisCon.Execute("ALTER TABLE [Orario] WITH NOCHECK ADD CONSTRAINT [IX_Orario1] UNIQUE CLUSTERED ([Ocode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Oper.
        MisCon.Execute("CREATE INDEX [IX_Orario2] ON [Orario]([Oper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα παραμέτρων ετών..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Params
        MisCon.Execute("CREATE TABLE [Params] ([Etos] [smallint] NOT NULL ,[Klimaka1] [int] NOT NULL ,[Klimaka2] [int] NOT NULL ,[Klimaka3] [int] NOT NULL ,[Klimaka4] [int] NOT NULL ,[Klimaka5] [int] NOT NULL ,[KlimSyn1] [smallint] NOT NULL ,[KlimSyn2] [smallint] NOT NULL ,[KlimSyn3] [smallint] NOT NULL ,[KlimSyn4] [smallint] NOT NULL ,[KlimSyn5] [smallint] NOT NULL ,[PosFor] [smallint] NOT NULL ,[PosEkp] [smallint] NOT NULL ,[HmAxia] [smallint] NOT NULL ,[HmPos] [smallint] NOT NULL ,[EEE1] [smallint] NOT NULL ,[EEE2] [smallint] NOT NULL ,[EEE3] [smallint] NOT NULL ,[RedEis] [smallint] NOT NULL ,[RedMisth] [int] NOT NULL ,[RedEtos] [smallint] NOT NULL ,[XarPos1] [smallint] NOT NULL ,[XarPos2] [smallint] NOT NULL ,[XarPos3] [smallint] NOT NULL ,[Tekna1] [int] NOT NULL ,[Tekna2] [int] NOT NULL ,[Tekna3] [int] NOT NULL ,[Tekna4] [int] NOT NULL ,[Locketos] [smallint] NOT NULL ,[LockMon] [tinyint] NOT NULL ,[Klash01] [smallint] NOT NULL ,[Klash02] [smallint] NOT NULL ,[Klash03] [smallint] NOT NULL ,[Klash04] [smallint] NOT NULL ,[Klash05] [smallint] NOT NULL ,[Klash06] [smallint] NOT NULL ,[Klash07] [smallint] NOT NULL ,[Klash08] [smallint] NOT NULL ,[Klash09] [smallint] NOT NULL ,[Klash10] [smallint] NOT NULL ,[Klash11] [smallint] NOT NULL ,[Klash12] [smallint] NOT NULL ,[Klash13] [smallint] NOT NULL ,[Klash14] [smallint] NOT NULL ,[Klash15] [smallint] NOT NULL ,[Klash16] [smallint] NOT NULL ,[Klash17] [smallint] NOT NULL ,[Klash18] [smallint] NOT NULL ,[Klash19] [smallint] NOT NULL ,[Klash20] [smallint] NOT NULL ,[Klash21] [smallint] NOT NULL ,[Klash22] [smallint] NOT NULL ,[Klash23] [smallint] NOT NULL ,[Klash24] [smallint] NOT NULL ,[Klash25] [smallint] NOT NULL ,[Klash26] [smallint] NOT NULL ,[Klash27] [smallint] NOT NULL ,[Klash28] [smallint] NOT NULL ,[Klash29] [smallint] NOT NULL ,[Klash30] [smallint] NOT NULL ,[ApalFor] [int] NOT NULL ,[Klash31] [smallint] NOT NULL ,[Klash32] [smallint] NOT NULL ,[Klash33] [smallint] NOT NULL ,[Klash34] [smallint] NOT NULL ,[Klash35] [smallint] NOT NULL ,[Klash36] [smallint] NOT NULL ,[Klash37] [smallint] NOT NULL ,[Klash38] [smallint] NOT NULL ,[Klash39] [smallint] NOT NULL ,[Klash40] [smallint] NOT NULL ,[Klash41] [smallint] NOT NULL ,[Klash42] [smallint] NOT NULL ,[Klash43] [smallint] NOT NULL ,[Klash44] [smallint] NOT NULL ,[Klash45] [smallint] NOT NULL ,[Klash46] [smallint] NOT NULL ,[Klash47] [smallint] NOT NULL ,[Klash48] [smallint] NOT NULL ,[Klash49] [smallint] NOT NULL ,[Klash50] [smallint] NOT NULL ,[Klash51] [smallint] NOT NULL ,[Klash52] [smallint] NOT NULL ,[Klash53] [smallint] NOT NULL ,[Klash54] [smallint] NOT NULL ,[Klash55] [smallint] NOT NULL ,[Klash56] [smallint] NOT NULL ,[Klash57] [smallint] NOT NULL ,[Klash58] [smallint] NOT NULL ,[Klash59] [smallint] NOT NULL ,[Klash60] [smallint] NOT NULL, [EEE4] [smallint] NOT NULL, [EEE5] [smallint] NOT NULL, [EEE6] [smallint] NOT NULL ,[EEEmon] [tinyint] NOT NULL ,[Klashmon] [tinyint] NOT NULL ,[Yper0] [smallint] NOT NULL ,[Yper1] [smallint] NOT NULL ,[Yper2] [smallint] NOT NULL ,[Yper3] [smallint] NOT NULL ,[Klimaka6] [int] NOT NULL ,[Klimaka7] [int] NOT NULL ,[Klimaka8] [int] NOT NULL ,[KlimSyn6] [smallint] NOT NULL ,[KlimSyn7] [smallint] NOT NULL ,[KlimSyn8] [smallint] NOT NULL ,[Klimaka9] [int] NOT NULL ,[Klimaka10] [int] NOT NULL ,[KlimSyn9] [smallint] NOT NULL ,[KlimSyn10] [smallint] NOT NULL,[ApalFor1] [int] NOT NULL ,[ApalFor2] [int] NOT NULL ,[ApalFor3] [int] NOT NULL ,[ApalPos] [smallint] NOT NULL,[ApalPos1] [smallint] NOT NULL,[ApalPos2] [smallint] NOT NULL,[ApalPos3] [smallint] NOT NULL,[EEE7] [smallint] NOT NULL, [EEE8] [smallint] NOT NULL, [EEE9] [smallint] NOT NULL, [EEE10] [smallint] NOT NULL, [EEE11] [smallint] NOT NULL, [EEE12] [smallint] NOT NULL,ExodLekt char(100) COLLATE Greek_CI_AS NULL,Smtp char(40) COLLATE Greek_CI_AS NULL,Uemail char(40) COLLATE Greek_CI_AS NULL,Usr char(40) COLLATE Greek_CI_AS NULL,Pws char(40) COLLATE Greek_CI_AS NULL,Port smallint NULL, Asfal char(3) NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Params keeps one row per year in Etos. Every column up to EEE12 is NOT NULL with no
        ' default, so adding a year means supplying every Klimaka, KlimSyn, Klash and EEE value;
        ' only the trailing columns from ExodLekt onward accept NULL. In the declared order,
        ' ApalFor sits between Klash30 and Klash31.
        MisCon.Execute("ALTER TABLE [Params] WITH NOCHECK ADD CONSTRAINT [IX_Params] UNIQUE CLUSTERED ([Etos]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα reports..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Report
        MisCon.Execute("CREATE TABLE [Report] ([Rcode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Rper] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Rtitle] [char] (50) COLLATE Greek_CI_AS NOT NULL ,[Rsort] [smallint] NOT NULL ,[Rflds] [char] (80) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One Report row per four-character Rcode; Rflds is fixed 80-character text.
        MisCon.Execute("ALTER TABLE [Report] WITH NOCHECK ADD CONSTRAINT [IX_Report1] UNIQUE CLUSTERED ([Rcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Rper.
        MisCon.Execute("CREATE INDEX [IX_Report2] ON [Report]([Rper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα τίτλων συμβάσεων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Symb
        MisCon.Execute("CREATE TABLE [Symb] ([Scode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Spin] [char] (2) COLLATE Greek_CI_AS NOT NULL ,[Setos] [smallint] NOT NULL ,[Smon] [tinyint] NOT NULL ,[Sper] [char] (70) COLLATE Greek_CI_AS NOT NULL ,[Stype] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Swelberex] [tinyint] NOT NULL ,[Sepid01] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid02] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid03] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid04] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid05] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid06] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid07] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid08] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid09] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid10] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid11] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid12] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid13] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid14] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid15] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid16] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid17] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid18] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid19] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid20] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid21] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid22] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid23] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid24] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid25] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid26] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid27] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid28] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid29] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sepid30] [char] (39) COLLATE Greek_CI_AS NOT NULL ,[Sver] [smallint] NOT NULL)ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Symb rows are unique per Scode, Spin, Setos and Smon, so one code and Spin can have a
        ' row for each year and month. Sepid01 to Sepid30 are thirty NOT NULL char(39) columns, so
        ' every insert writes all of them.
        MisCon.Execute("ALTER TABLE [Symb] WITH NOCHECK ADD CONSTRAINT [IX_Symb1] UNIQUE CLUSTERED ([Scode],[Spin],[Setos],[Smon]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Sper across all rows, for searching by that text.
        MisCon.Execute("CREATE INDEX [IX_Symb2] ON [Symb]([Sper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα συμβάσεων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' SymbRst
        MisCon.Execute("CREATE TABLE [SymbRst] ([Scode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Spin] [char] (2) COLLATE Greek_CI_AS NOT NULL ,[Setos] [smallint] NOT NULL ,[Smon] [tinyint] NOT NULL ,[Saxia01] [smallint] NOT NULL ,[Saxia02] [int] NOT NULL ,[Saxia03] [int] NOT NULL ,[Saxia04] [int] NOT NULL ,[Saxia05] [int] NOT NULL ,[Saxia06] [int] NOT NULL ,[Saxia07] [int] NOT NULL ,[Saxia08] [int] NOT NULL ,[Saxia09] [int] NOT NULL ,[Saxia10] [int] NOT NULL ,[Saxia11] [int] NOT NULL ,[Saxia12] [int] NOT NULL ,[Saxia13] [int] NOT NULL ,[Saxia14] [int] NOT NULL ,[Saxia15] [int] NOT NULL ,[Saxia16] [int] NOT NULL ,[Saxia17] [int] NOT NULL ,[Saxia18] [int] NOT NULL ,[Saxia19] [int] NOT NULL ,[Saxia20] [int] NOT NULL ,[Saxia21] [int] NOT NULL ,[Saxia22] [int] NOT NULL ,[Saxia23] [int] NOT NULL ,[Saxia24] [int] NOT NULL ,[Saxia25] [int] NOT NULL ,[Saxia26] [int] NOT NULL ,[Saxia27] [int] NOT NULL ,[Saxia28] [int] NOT NULL ,[Saxia29] [int] NOT NULL ,[Saxia30] [int] NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' SymbRst repeats Symb's four key columns and adds Saxia01 as a fifth, so one Symb key can
        ' own several SymbRst rows that differ in Saxia01. Saxia01 is smallint, ranging from
        ' -32768 to 32767, while Saxia02 to Saxia30 are int. No foreign key ties SymbRst to Symb.
        MisCon.Execute("ALTER TABLE [SymbRst] WITH NOCHECK ADD CONSTRAINT [IX_SymbRst] UNIQUE CLUSTERED ([Scode],[Spin],[Setos],[Smon],[Saxia01]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα ταμείων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Tam
        MisCon.Execute("CREATE TABLE [Tam] ([Tcode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Tper] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[TtamEpag] [tinyint] NOT NULL ,[Tbarea] [tinyint] NOT NULL ,[TtamEpik] [tinyint] NOT NULL ,[Ttameio] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[TallKin] [tinyint] NOT NULL ,[Tpaket] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Ttekm] [tinyint] NOT NULL ,[Tcalc] [tinyint] NOT NULL ,[Tplaf] [tinyint] NOT NULL ,[Tasf] [tinyint] NOT NULL,[KrKae] char(6) COLLATE Greek_CI_AS NULL,[KrCode] [int] NULL,[Dpaket] [char](4) NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One Tam row per four-character Tcode. The trailing KrKae, KrCode and Dpaket accept NULL;
        ' every other column is NOT NULL.
        MisCon.Execute("ALTER TABLE [Tam] WITH NOCHECK ADD CONSTRAINT [IX_Tam1] UNIQUE CLUSTERED ([Tcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Tper.
        MisCon.Execute("CREATE INDEX [IX_Tam2] ON [Tam]([Tper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα ιστορικών ταμείων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' TamIst
        MisCon.Execute("CREATE TABLE [TamIst] ([Icode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Ietos] [smallint] NOT NULL ,[Imonth] [tinyint] NOT NULL ,[Ieisf1] [int] NOT NULL ,[Ieisf2] [int] NOT NULL ,[Iconst1] [int] NOT NULL ,[Iconst2] [int] NOT NULL ,[Iplaf1] [int] NOT NULL ,[Iplaf2] [int] NOT NULL ,[Iposost1] [int] NOT NULL ,[Iposost2] [int] NOT NULL ,[Aeisf1] [int] NOT NULL ,[Aeisf2] [int] NOT NULL ,[Aconst1] [int] NOT NULL ,[Aconst2] [int] NOT NULL ,[Aplaf1] [int] NOT NULL ,[Aplaf2] [int] NOT NULL ,[Aposost1] [int] NOT NULL ,[Aposost2] [int] NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One TamIst row per Icode, year and month. Icode is char(4), the width of Tam.Tcode, and
        ' all sixteen amount columns are NOT NULL ints.
        MisCon.Execute("ALTER TABLE [TamIst] WITH NOCHECK ADD CONSTRAINT [IX_TamIst] UNIQUE CLUSTERED ([Icode],[Ietos],[Imonth]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα τραπεζών..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Trap
        MisCon.Execute("CREATE TABLE [Trap] ([Tcode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Tfile] [char] (20) COLLATE Greek_CI_AS NOT NULL ,[Taano] [smallint] NOT NULL ,[Tdec] [tinyint] NOT NULL ,[Tline11] [char] (240) COLLATE Greek_CI_AS NOT NULL ,[Tline12] [char] (240) COLLATE Greek_CI_AS NOT NULL ,[Tline21] [char] (240) COLLATE Greek_CI_AS NOT NULL ,[Tline22] [char] (240) COLLATE Greek_CI_AS NOT NULL ,[Tline31] [char] (240) COLLATE Greek_CI_AS NOT NULL,[Tline32] [char] (240) COLLATE Greek_CI_AS NOT NULL ,[Tline41] [char] (240) COLLATE Greek_CI_AS NOT NULL,[Tline42] [char] (240) COLLATE Greek_CI_AS NOT NULL,[Tline51] [char] (240) COLLATE Greek_CI_AS NOT NULL,[Tline52] [char] (240) COLLATE Greek_CI_AS NOT NULL,[Ttab] [tinyint] NOT NULL ,[Twin] [tinyint] NOT NULL ,[Tadd] [tinyint] NOT NULL,[TkryptExe] [char] (60) COLLATE Greek_CI_AS NOT NULL,) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One Trap row per Tcode. Every column is NOT NULL, and the Tline columns come in pairs
        ' numbered 11/12 through 51/52, each char(240).
        MisCon.Execute("ALTER TABLE [Trap] WITH NOCHECK ADD CONSTRAINT [IX_Trap] UNIQUE CLUSTERED ([Tcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Trap1 adds a third line for each of the five Tline pairs, Tline13 to Tline53, in a
        ' separate table keyed by the same Tcode; those columns have neither NOT NULL nor COLLATE.
        MisCon.Execute("CREATE TABLE Trap1 (Tcode char(4) NOT NULL,Tline13 char(240),Tline23 char(240),Tline33 char(240),Tline43 char(240),Tline53 char(240))", , ADODB.CommandTypeEnum.adCmdText)
        ' The unique index allows one Trap1 row per Tcode; nothing in the database requires a Trap
        ' row to have a Trap1 row.
        MisCon.Execute("CREATE UNIQUE INDEX IX_Trap1 ON Trap1(Tcode)", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα υποκαταστημάτων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Ypo
        MisCon.Execute("CREATE TABLE [Ypo] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ycode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Yaddr] [char] (30) COLLATE Greek_CI_AS NOT NULL ,[Ycity] [char] (15) COLLATE Greek_CI_AS NOT NULL ,[Ytk] [char] (5) COLLATE Greek_CI_AS NOT NULL ,[Ythl] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[Yika] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Ymain] [tinyint] NOT NULL ,[Ypar] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Ylog] [char] (2) COLLATE Greek_CI_AS NOT NULL,[Tepon] [char] (30) COLLATE Greek_CI_AS NOT NULL,[Todos] [char] (30) COLLATE Greek_CI_AS NOT NULL,[Tthlef] [char] (12) COLLATE Greek_CI_AS NOT NULL,[Tafm] [char] (14) COLLATE Greek_CI_AS NOT NULL,[Tmemo] [char] (30) COLLATE Greek_CI_AS NOT NULL,[Iepon] [char] (30) COLLATE Greek_CI_AS NOT NULL,[Iodos] [char] (30) COLLATE Greek_CI_AS NOT NULL,[Ithlef] [char] (12) COLLATE Greek_CI_AS NOT NULL,[Iafm] [char] (14) COLLATE Greek_CI_AS NOT NULL,[Imemo] [char] (30) COLLATE Greek_CI_AS NOT NULL,YkadEfor char(12)COLLATE Greek_CI_AS NOT NULL, Yenerg tinyint NOT NULL,[Tkepek] [char] (40) COLLATE Greek_CI_AS NOT NULL,[Ikepek] [char] (20) COLLATE Greek_CI_AS NOT NULL,[OaedCode] [char] (6) COLLATE Greek_CI_AS NOT NULL,[SepeCode] [char] (6) COLLATE Greek_CI_AS NOT NULL,[PerCode] [char] (4) COLLATE Greek_CI_AS NOT NULL,[KalCode] [char] (4) COLLATE Greek_CI_AS NOT NULL,[DimCode] [char] (4) COLLATE Greek_CI_AS NOT NULL,[KoinCode] [char] (8) COLLATE Greek_CI_AS NOT NULL,[Thour] [smallint] NULL,[Ihour] [smallint] NULL,[YprotPin] [char] (14) COLLATE Greek_CI_AS NULL,[YdatPin] [char] (8) COLLATE Greek_CI_AS NULL,[Ykad] [char] (8) COLLATE Greek_CI_AS NULL,[Tlhxh] [char] (8) COLLATE Greek_CI_AS NULL,[Ilhxh] [char] (8) COLLATE Greek_CI_AS NULL,[YweekAp] [tinyint] NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One Ypo row per company and Ycode. The columns up to KoinCode are NOT NULL and the eight
        ' from Thour onward accept NULL. YkadEfor is char(12), the width of KadEfor.KadCode, and
        ' PerCode, KalCode, DimCode and KoinCode have the widths of the Kal lookup keys created
        ' further down.
        MisCon.Execute("ALTER TABLE [Ypo] WITH NOCHECK ADD CONSTRAINT [IX_Ypo] UNIQUE CLUSTERED ([Ccode],[Ycode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα κινήσεων οικοδομικών έργων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Oik
        MisCon.Execute("CREATE TABLE [Oik] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Pcode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Jcode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Oetos] [smallint] NOT NULL ,[Omonth] [tinyint] NOT NULL ,[Oapod] [tinyint] NOT NULL ,[Odays] [smallint] NULL ,[Okyriak1] [tinyint] NULL ,[Okyriak2] [tinyint] NULL ,[Okyriak3] [tinyint] NULL ,[Okyriak4] [tinyint] NULL ,[Oapol1] [tinyint] NULL ,[Oapol2] [tinyint] NULL ,[Oapol3] [tinyint] NULL ,[Oapol4] [tinyint] NULL ,[Ohours01] [int] NULL ,[Ohours02] [int] NULL ,[Ohours03] [int] NULL ,[Ohours04] [int] NULL ,[Ohours05] [int] NULL ,[Ohours06] [int] NULL ,[Ohours07] [int] NULL ,[Ohours08] [int] NULL ,[Otakt] [char] (11) COLLATE Greek_CI_AS NULL ,[OepidCod] [char] (8) COLLATE Greek_CI_AS NULL ,[OtamCod] [char] (8) COLLATE Greek_CI_AS NULL ,[Oscode] [char] (4) COLLATE Greek_CI_AS NULL ,[Ospin] [char] (2) COLLATE Greek_CI_AS NULL ,[Osepid] [char] (30) COLLATE Greek_CI_AS NULL ,[Osypol] [char] (30) COLLATE Greek_CI_AS NULL ,[Osetos] [smallint] NULL ,[Osmon] [tinyint] NULL ,[OdtAsth1] [smallint] NULL ,[OdtAsth2] [smallint] NULL ,[OprAsth1] [smallint] NULL ,[OprAsth2] [smallint] NULL ,[OasthDt1] [char] (16) COLLATE Greek_CI_AS NULL ,[OasthDt2] [char] (16) COLLATE Greek_CI_AS NULL ,[Oflag] [tinyint] NULL ,[Omisthos] [int] NULL ,[Oaxia01] [int] NULL ,[Oaxia02] [int] NULL ,[Oaxia03] [int] NULL ,[Oaxia04] [int] NULL ,[Oaxia05] [int] NULL ,[Oaxia06] [int] NULL ,[Oaxia07] [int] NULL ,[Oaxia08] [int] NULL ,[Oaxia3] [int] NULL ,[Oepidoma] [int] NULL ,[OepidAxia1] [int] NULL ,[OepidAxia2] [int] NULL ,[Oanadrom] [int] NULL ,[OanStEt] [smallint] NULL ,[OanEndEt] [smallint] NULL ,[OanStMon] [tinyint] NULL ,[OanEndMon] [tinyint] NULL ,[OergazAx11] [int] NULL ,[OergazAx12] [int] NULL ,[OergodAx11] [int] NULL ,[OergodAx12] [int] NULL ,[OergazAx21] [int] NULL ,[OergazAx22] [int] NULL ,[OergodAx21] [int] NULL ,[OergodAx22] [int] NULL ,[OergazXart] [int] NULL ,[OergodXart] [int] NULL ,[OergazOga] [int] NULL ,[OergodOga] [int] NULL ,[Ofmy1] [int] NULL ,[Ofmy2] [int] NULL ,[Odiast1] [char] (16) COLLATE Greek_CI_AS NULL ,[Odiast2] [char] (16) COLLATE Greek_CI_AS NULL ,[Odiast3] [char] (16) COLLATE Greek_CI_AS NULL ,[Odiast4] [char] (16) COLLATE Greek_CI_AS NULL ,[Ohmeres1] [int] NULL ,[Ohmeres2] [int] NULL ,[Ohmeres3] [int] NULL ,[Ohmeres4] [int] NULL ,[OlockRec] [tinyint] NULL ,[OlockApd] [tinyint] NULL ,[Osposo101] [int] NULL ,[Osposo102] [int] NULL ,[Osposo103] [int] NULL ,[Osposo104] [int] NULL ,[Osposo105] [int] NULL ,[Osposo106] [int] NULL ,[Osposo107] [int] NULL ,[Osposo108] [int] NULL ,[Osposo109] [int] NULL ,[Osposo110] [int] NULL ,[Osposo111] [int] NULL ,[Osposo112] [int] NULL ,[Osposo113] [int] NULL ,[Osposo114] [int] NULL ,[Osposo115] [int] NULL ,[Osposo116] [int] NULL ,[Osposo117] [int] NULL ,[Osposo118] [int] NULL ,[Osposo119] [int] NULL ,[Osposo120] [int] NULL ,[Osposo121] [int] NULL ,[Osposo122] [int] NULL ,[Osposo123] [int] NULL ,[Osposo124] [int] NULL ,[Osposo125] [int] NULL ,[Osposo126] [int] NULL ,[Osposo127] [int] NULL ,[Osposo128] [int] NULL ,[Osposo129] [int] NULL ,[Osposo130] [int] NULL ,[Osposo201] [int] NULL ,[Osposo202] [int] NULL ,[Osposo203] [int] NULL ,[Osposo204] [int] NULL ,[Osposo205] [int] NULL ,[Osposo206] [int] NULL ,[Osposo207] [int] NULL ,[Osposo208] [int] NULL ,[Osposo209] [int] NULL ,[Osposo210] [int] NULL ,[Osposo211] [int] NULL ,[Osposo212] [int] NULL ,[Osposo213] [int] NULL ,[Osposo214] [int] NULL ,[Osposo215] [int] NULL ,[Osposo216] [int] NULL ,[Osposo217] [int] NULL ,[Osposo218] [int] NULL ,[Osposo219] [int] NULL ,[Osposo220] [int] NULL ,[Osposo221] [int] NULL ,[Osposo222] [int] NULL ,[Osposo223] [int] NULL ,[Osposo224] [int] NULL ,[Osposo225] [int] NULL ,[Osposo226] [int] NULL ,[Osposo227] [int] NULL ,[Osposo228] [int] NULL ,[Osposo229] [int] NULL ,[Osposo230] [int] NULL ,[OdieHours] [int] NULL ,[Otriet] [tinyint] NULL ,[OeidAsf] [char] (2) COLLATE Greek_CI_AS NULL ,[Okad] [char] (4) COLLATE Greek_CI_AS NULL ,[OkadEid] [char] (6) COLLATE Greek_CI_AS NULL ,[Oprokat1] [int] NULL ,[Oprokat2] [int] NULL ,[Oprokat3] [int] NULL ,[Oprokat4] [int] NULL ,[OprtPro] [char] (4) COLLATE Greek_CI_AS NULL ,[OflAsth] [char] (2) COLLATE Greek_CI_AS NULL,[OeisfAll] [int] NULL,Xhmer char(31) NULL,xores1 char(155) NULL,xores2 char(155) NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Oik rows are unique per company, Pcode, Jcode, employee, year, month and Oapod, so one
        ' employee can have separate monthly rows for each Pcode and Jcode pair. Clustering in
        ' this order keeps all rows of one Pcode of a company together.
        MisCon.Execute("ALTER TABLE [Oik] WITH NOCHECK ADD CONSTRAINT [IX_Oik] UNIQUE CLUSTERED ([Ccode],[Pcode],[Jcode],[Ecode],[Oetos],[Omonth],[Oapod]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα Α.Π.Δ οικοδομικών έργων...."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' OikApd
        MisCon.Execute("CREATE TABLE [OikApd] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char] (10) COLLATE Greek_CI_AS NOT NULL,[Pcode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Jcode] [char] (4) COLLATE Greek_CI_AS NOT NULL,[Aetos] [smallint] NOT NULL ,[Amonth] [tinyint] NOT NULL ,[AapodType] [tinyint] NOT NULL ,[AapdType] [tinyint] NOT NULL ,[Adays] [tinyint] NOT NULL ,[Ahmer] [smallint] NOT NULL ,[Aapod] [int] NOT NULL ,[AergazAx] [int] NOT NULL ,[AergodAx] [int] NOT NULL ,[Apaket] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Aapo] [char] (8) COLLATE Greek_CI_AS NOT NULL ,[Aeos] [char] (8) COLLATE Greek_CI_AS NOT NULL ,[Aika] [char] (4) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique eight-column index. The table declares Ecode before Pcode, but the index puts
        ' Pcode and Jcode before Ecode, the same order as the Oik key.
        MisCon.Execute("CREATE INDEX [IX_OikApd] ON [OikApd]([Ccode], [Pcode], [Jcode], [Ecode], [Aetos], [Amonth], [AapodType], [AapdType]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα οικοδομικών έργων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Project
        MisCon.Execute("CREATE TABLE [Project] ([Ccode] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[Pcode] [char] (10) COLLATE Greek_CI_AS NOT NULL,[Pper] [char] (50) COLLATE Greek_CI_AS NOT NULL,[Plog] [char] (4) COLLATE Greek_CI_AS,[PapdPer1] [char] (50) COLLATE Greek_CI_AS,[PapdPer2] [char] (50) COLLATE Greek_CI_AS,[Pamoe] [char] (10) COLLATE Greek_CI_AS,[Pika] [char] (4) COLLATE Greek_CI_AS,[Ppar] [char] (4) COLLATE Greek_CI_AS,[Podos] [char] (30) COLLATE Greek_CI_AS,[Ptk] [char] (5) COLLATE Greek_CI_AS,[Ppolh] [char] (15) COLLATE Greek_CI_AS,[Aepon] [char] (60) COLLATE Greek_CI_AS,[Aonoma] [char] (15) COLLATE Greek_CI_AS,[Apatera] [char] (15) COLLATE Greek_CI_AS,[Aodos] [char] (30) COLLATE Greek_CI_AS,[Atk] [char] (5) COLLATE Greek_CI_AS,[Apolh] [char] (15) COLLATE Greek_CI_AS,[Amhtroo] [char] (10) COLLATE Greek_CI_AS,[Aafm] [char] (14) COLLATE Greek_CI_AS,[Faseis] [char] (40) COLLATE Greek_CI_AS,[Fensima0] [int] NULL,[Fensima1] [int] NULL,[Fensima2] [int] NULL,[Fensima3] [int] NULL,[Fensima4] [int] NULL,[Fensima5] [int] NULL,[Fensima6] [int] NULL,[Fensima7] [int] NULL,[Fensima8] [int] NULL,[Fensima9] [int] NULL,[PikaCode] [char] (20) COLLATE Greek_CI_AS,[PikaPass] [char] (12) COLLATE Greek_CI_AS) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One Project row per company and Pcode. Columns after Pper are declared without NOT NULL,
        ' so the text ones follow the session default for nullability, while Fensima0 to Fensima9
        ' are explicitly nullable ints.
        MisCon.Execute("ALTER TABLE [Project] WITH NOCHECK ADD CONSTRAINT [IX_Project] UNIQUE CLUSTERED ([Ccode],[Pcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Pper across all companies.
        MisCon.Execute("CREATE INDEX [IX_Project2] ON [Project]([Pper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακα φάσεων οικοδομικών έργων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' Jobs
        MisCon.Execute("CREATE TABLE [Jobs] ([Jcode] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Jper] [char] (40) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' One Jobs row per four-character Jcode, the width of Oik.Jcode and OikApd.Jcode.
        MisCon.Execute("ALTER TABLE [Jobs] WITH NOCHECK ADD CONSTRAINT [IX_Jobs] UNIQUE CLUSTERED ([Jcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on Jper.
        MisCon.Execute("CREATE INDEX [IX_Jobs2] ON [Jobs]([Jper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Rep has no status text or progress step of its own; it and the report, filter, IkaSpec
        ' and Import tables after it are all counted in the Jobs step. Rep keeps one row per
        ' five-character Rcode, and every column is NOT NULL.
        MisCon.Execute("CREATE TABLE [Rep] ([Rcode] [char](5) COLLATE Greek_CI_AS NOT NULL,[Rper] [char](30) COLLATE Greek_CI_AS NOT NULL,[Rfile] [tinyint] NOT NULL,[Rtit] [char](50) COLLATE Greek_CI_AS NOT NULL,[Rfilt] [char](5) COLLATE Greek_CI_AS NOT NULL,[IdxNo] [tinyint] NOT NULL,[IdxYpo] [tinyint] NOT NULL,[OrdFl1] [tinyint] NOT NULL,[OrdFld1] [tinyint] NOT NULL,[OrdFl2] [tinyint] NOT NULL,[OrdFld2] [tinyint] NOT NULL,[OrdFl3] [tinyint] NOT NULL,[OrdFld3] [tinyint] NOT NULL,[OrdYpo] [tinyint] NOT NULL,[OrdType] [tinyint] NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' The unique clustered constraint stores Rep rows in Rcode order.
        MisCon.Execute("ALTER TABLE [Rep] WITH NOCHECK ADD CONSTRAINT [IX_Rep] UNIQUE CLUSTERED ([Rcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' IX_Rep2 is created here on Rep and again on RepFilt and RepPars; index names need only
        ' be unique within a table, so the three coexist.
        MisCon.Execute("CREATE INDEX [IX_Rep2] ON [Rep]([Rper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' RepDet holds the lines of a report: Rcode has the char(5) width of Rep.Rcode, and Rline
        ' is tinyint, so one report can number at most 256 lines, 0 to 255. RfldFilt and RfldPars
        ' are char(5), the width of RepFilt.Fcode and RepPars.Pcode.
        MisCon.Execute("CREATE TABLE [RepDet] ([Rcode] [char](5) COLLATE Greek_CI_AS NOT NULL,[Rline] [tinyint] NOT NULL,[RfileNo] [tinyint] NOT NULL,[RfldNo] [tinyint] NOT NULL,[RfldTit] [char](20) COLLATE Greek_CI_AS NOT NULL,[RfldLen] [tinyint] NOT NULL,[RfldDec] [tinyint] NOT NULL,[RflRep] [tinyint] NOT NULL,[RflTot] [tinyint] NOT NULL,[RfldFilt] [char](5) COLLATE Greek_CI_AS NOT NULL,[RfldPars] [char](5) COLLATE Greek_CI_AS NOT NULL,[RflAttr] [tinyint] NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' Unique per Rcode and Rline; no foreign key ties RepDet to Rep, so deleting a report
        ' leaves its lines unless code removes them.
        MisCon.Execute("ALTER TABLE [RepDet] WITH NOCHECK ADD CONSTRAINT [IX_RepDet] UNIQUE CLUSTERED ([Rcode],[Rline]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' RepFilt and RepPars share one shape: a five-character code, a 30-character description,
        ' a tinyint file number and five char(64) type columns, all NOT NULL.
        MisCon.Execute("CREATE TABLE [RepFilt] ([Fcode] [char](5) COLLATE Greek_CI_AS NOT NULL,[Fper] [char](30) COLLATE Greek_CI_AS NOT NULL,[Ffile] [tinyint] NOT NULL,[Ftype1] [char](64) COLLATE Greek_CI_AS NOT NULL,[Ftype2] [char](64) COLLATE Greek_CI_AS NOT NULL,[Ftype3] [char](64) COLLATE Greek_CI_AS NOT NULL,[Ftype4] [char](64) COLLATE Greek_CI_AS NOT NULL,[Ftype5] [char](64) COLLATE Greek_CI_AS NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' One RepFilt row per Fcode.
        MisCon.Execute("ALTER TABLE [RepFilt] WITH NOCHECK ADD CONSTRAINT [IX_RepFilt] UNIQUE CLUSTERED ([Fcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE INDEX [IX_Rep2] ON [RepFilt]([Fper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE TABLE [RepPars] ([Pcode] [char](5) COLLATE Greek_CI_AS NOT NULL,[Pper] [char](30) COLLATE Greek_CI_AS NOT NULL,[Pfile] [tinyint] NOT NULL,[Ptype1] [char](64) COLLATE Greek_CI_AS NOT NULL,[Ptype2] [char](64) COLLATE Greek_CI_AS NOT NULL,[Ptype3] [char](64) COLLATE Greek_CI_AS NOT NULL,[Ptype4] [char](64) COLLATE Greek_CI_AS NOT NULL,[Ptype5] [char](64) COLLATE Greek_CI_AS NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' One RepPars row per Pcode.
        MisCon.Execute("ALTER TABLE [RepPars] WITH NOCHECK ADD CONSTRAINT [IX_RepPars] UNIQUE CLUSTERED ([Pcode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE INDEX [IX_Rep2] ON [RepPars]([Pper]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' IkaSpec maps an EidAsf and Opaket pair to an Npaket; EidAsf is char(2), the width of
        ' Ergaz.EeidAsf and KinsIst.IeidAsf.
        MisCon.Execute("CREATE TABLE [IkaSpec] ([EidAsf] [char] (2) COLLATE Greek_CI_AS NOT NULL ,[Opaket] [char] (4) COLLATE Greek_CI_AS NOT NULL ,[Npaket] [char] (4) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' The clustered index is not unique, so the database allows the same EidAsf and Opaket
        ' pair to appear with different Npaket values; a reader expecting one match gets every
        ' such row.
        MisCon.Execute("CREATE CLUSTERED INDEX [IX_IkaSpec] ON [IkaSpec]([EidAsf], [Opaket]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Import is created in the dbo schema, and every column accepts NULL.
        MisCon.Execute("CREATE TABLE [dbo].[Import] ([Iaa] [tinyint] NULL ,[Idate] [tinyint] NULL ,[Itime] [tinyint] NULL ,[Iname] [char] (30) COLLATE Greek_CI_AS NULL ,[Istart01] [smallint] NULL ,[Istart02] [smallint] NULL ,[Istart03] [smallint] NULL ,[Ilen01] [tinyint] NULL ,[Ilen02] [tinyint] NULL ,[Ilen03] [tinyint] NULL ,[I12Hour] [tinyint] NULL ,[Idelim] [tinyint] NULL ,[IempLn] [tinyint] NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' The unique index on Iaa, a tinyint, allows at most 256 rows with a non-NULL Iaa plus one
        ' row with NULL, since SQL Server unique indexes treat NULLs as equal.
        MisCon.Execute("CREATE UNIQUE INDEX [IX_Import] ON [dbo].[Import]([Iaa]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        Lbl.Text = "Πίνακες τμημάτων κυλιομένων ωραρίων..."
        Lbl.Refresh()
        ' This is step 31 of 32. The Tmima, TmimaDet, Kyliom and Quanetia tables below share this
        ' single step.
        Progbar.Value = Progbar.Value + 1
        ' Tmima and the tables up to Quanetia declare neither NULL nor NOT NULL and no COLLATE. Their
        ' nullability therefore follows the session's ANSI default settings, and their text
        ' columns use the database default collation.
        MisCon.Execute("CREATE TABLE [Tmima] ([Ccode] [char](10), [TmCod] [char](4), [TmPer] [char](20), [TmcDays] [tinyint], [TmeDays] [tinyint], [TmBard] [tinyint], [TmEpil] [tinyint], [TmaOra1] [char](5), [TmaOra2] [char](5), [TmaOra3] [char](5), [TmaOra4] [char](5), [TmaOra5] [char](5), [TmeOra1] [char](5), [TmeOra2] [char](5), [TmeOra3] [char](5), [TmeOra4] [char](5), [TmeOra5] [char](5), [TmAuto] [tinyint], [TmEnhm] [tinyint], [TmdCom] [char](7), [TmdErg] [char](7), [TmEnerg] [tinyint])", , ADODB.CommandTypeEnum.adCmdText)
        ' Unique per company and TmCod. If these columns accept NULL, only one row with a NULL
        ' TmCod can exist per Ccode, because NULLs compare equal in a unique index.
        MisCon.Execute("CREATE UNIQUE INDEX [Ix_Tmima] ON [Tmima] ([Ccode], [TmCod]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' TmimaDet lists employees under a company, TmCod and TmBardNo slot, and has no other
        ' columns.
        MisCon.Execute("CREATE TABLE [TmimaDet] ([Ccode] [char](10), [TmCod] [char](4), [TmBardNo] [tinyint], [Ecode] [char](10))", , ADODB.CommandTypeEnum.adCmdText)
        ' Every column is in the unique key, so each row is a membership entry that cannot be
        ' repeated; moving an employee means changing key columns or deleting and inserting.
        MisCon.Execute("CREATE UNIQUE INDEX [Ix_TmimaDet] ON [TmimaDet] ([Ccode], [TmCod], [TmBardNo], [Ecode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Kyliom1 records a five-character Kprg for each company, TmCod and eight-character Kdate.
        MisCon.Execute("CREATE TABLE [Kyliom1] ([Ccode] [char](10), [TmCod] [char](4), [Kdate] [char](8), [Kprg] [char](5))", , ADODB.CommandTypeEnum.adCmdText)
        ' One Kyliom1 row per company, TmCod and Kdate.
        MisCon.Execute("CREATE UNIQUE INDEX [Ix_Kyliom1] ON [Kyliom1] ([Ccode], [TmCod], [Kdate]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Kyliom2 keeps one year per employee in twelve char(31) columns, Kprg01 to Kprg12.
        MisCon.Execute("CREATE TABLE Kyliom2 (Ccode [char](10), TmCod [char](4), Ecode [char](10), Kyear smallint, Kprg01 [char](31), Kprg02 [char](31), Kprg03 [char](31), Kprg04 [char](31), Kprg05 [char](31), Kprg06 [char](31), Kprg07 [char](31), Kprg08 [char](31), Kprg09 [char](31), Kprg10 [char](31), Kprg11 [char](31), Kprg12 [char](31))", , ADODB.CommandTypeEnum.adCmdText)
        ' Kyear comes before Ecode in the unique key, so all employees of one company, TmCod and
        ' year sit next to each other in the index, still with one row per employee per year.
        MisCon.Execute("CREATE UNIQUE INDEX [Ix_Kyliom2] ON [Kyliom2] ([Ccode], [TmCod], [Kyear], [Ecode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Quanetia stores eight char(62) lines, L1 to L8, for an employee and month.
        MisCon.Execute("CREATE TABLE Quanetia ([Ccode] [char](10), [Ecode] [char](10), [Dyear] [smallint], [Dmon] [tinyint], [L1] [char](62), [L2] [char](62), [L3] [char](62), [L4] [char](62), [L5] [char](62), [L6] [char](62), [L7] [char](62), [L8] [char](62))", , ADODB.CommandTypeEnum.adCmdText)
        ' Dyear and Dmon come before Ecode in this key. The index allows one Quanetia row per employee
        ' per month and keeps one company's month together.
        MisCon.Execute("CREATE UNIQUE INDEX [Ix_Quanetia] ON [Quanetia] ([Ccode], [Dyear], [Dmon], [Ecode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' This is the 32nd and last progress step: every remaining table down to IkaPak is created
        ' within it, so the bar is already full while they and the Load calls run.
        Lbl.Text = "Πίνακες αυτοκινήτων εργαζομενων..."
        Lbl.Refresh()
        Progbar.Value = Progbar.Value + 1
        ' ErgAuto, ErgAdia ,
        MisCon.Execute("CREATE TABLE [ErgAuto] ([Ccode] [char](10) COLLATE Greek_CI_AS NOT NULL,[Ecode] [char](10) COLLATE Greek_CI_AS NOT NULL,[AutPer] [char](30) COLLATE Greek_CI_AS NOT NULL,[AutDat1] [char](8) NOT NULL,[AutDat2] [char](8) NOT NULL,[AutAxia] [int] NOT NULL,[AutEisod] [int] NOT NULL,[AutFrst] [char](8) NOT NULL,[AutKlm] [int] NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' The index on company and employee is not unique, so an employee may have several ErgAuto
        ' rows. AutDat1, AutDat2 and AutFrst are char(8) with no COLLATE, unlike AutPer.
        MisCon.Execute("CREATE INDEX [IX_Aut] ON [ErgAuto]([Ccode],[Ecode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Ccode and Ecode are NOT NULL; AdType, Adate, Edate and Days accept NULL.
        MisCon.Execute("CREATE TABLE ErgAdia ([Ccode] [char](10) COLLATE Greek_CI_AS NOT NULL ,[Ecode] [char](10) COLLATE Greek_CI_AS NOT NULL, AdType tinyint NULL ,Adate char(8) NULL,Edate char(8) NULL, Days smallint NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' Unique per company, employee and Adate. Adate is nullable and the index treats NULLs as
        ' equal, so each employee can have only one row without an Adate.
        MisCon.Execute("CREATE UNIQUE INDEX [IX_ErgAdia] On [ErgAdia] (Ccode,Ecode,Adate) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' KadEfor.KadCode is char(12), while Kad.KadCode is char(4), so the two tables do not hold
        ' codes of the same width.
        MisCon.Execute("CREATE TABLE [KadEfor] ([KadCode] [char] (12) COLLATE Greek_CI_AS NOT NULL ,[KadPer1] [char] (10) COLLATE Greek_CI_AS NOT NULL ,[KadPer2] [varchar] (190) COLLATE Greek_CI_AS NOT NULL) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' UNIQUE without CLUSTERED creates a nonclustered unique index, so KadEfor rows are not
        ' stored in KadCode order.
        MisCon.Execute("ALTER TABLE [KadEfor] WITH NOCHECK ADD CONSTRAINT [IX_KadEfor1] UNIQUE ([KadCode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Non-unique index on KadPer1, a ten-character code.
        MisCon.Execute("CREATE INDEX [IX_KadEfor2] ON [Kadefor] ([KadPer1]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' ErgRest holds further per-employee columns beside Ergaz; apart from Ccode and Ecode, no
        ' column is NOT NULL. PerCode, KalCode, DimCode and KoinCode with their Alli variants,
        ' OaedCode, ProgCode, EidCode and Nation have the widths of the lookup keys created below.
        MisCon.Execute("CREATE TABLE ErgRest (Ccode char(10) COLLATE Greek_CI_AS NOT NULL ,Ecode char(10) COLLATE Greek_CI_AS NOT NULL ,Eflags char(21) COLLATE Greek_CI_AS ,EekdArxi char(20) COLLATE Greek_CI_AS ,EekdDat char(8) COLLATE Greek_CI_AS ,ElhxhDat char(10) COLLATE Greek_CI_AS ,EadDiamNumEgr char(20) COLLATE Greek_CI_AS ,EadDiamDatEgr char(8) COLLATE Greek_CI_AS ,EadVisaNum char(20) COLLATE Greek_CI_AS ,EadVisaApo char(8) COLLATE Greek_CI_AS ,EadVisaEos char(8) COLLATE Greek_CI_AS ,EanergNum char(20) COLLATE Greek_CI_AS ,Efax char(12) COLLATE Greek_CI_AS ,Eemail char(40) COLLATE Greek_CI_AS ,EantKat char(30) COLLATE Greek_CI_AS ,EantKatApo char(8) COLLATE Greek_CI_AS ,EantKatEos char(8) COLLATE Greek_CI_AS ,EantKatHour int ,EantKatEtos smallint ,Eallo char(30) COLLATE Greek_CI_AS ,EadDiamNum char(20) COLLATE Greek_CI_AS ,EadDiamDat char(8) COLLATE Greek_CI_AS, Especial tinyint,PerCode char(4) COLLATE Greek_CI_AS,KalCode char(4) COLLATE Greek_CI_AS,DimCode char(4) COLLATE Greek_CI_AS,KoinCode char(8) COLLATE Greek_CI_AS,Yphk char(4) COLLATE Greek_CI_AS,Nation char(4) COLLATE Greek_CI_AS,PerCodeAlli char(4) COLLATE Greek_CI_AS,KalCodeAlli char(4) COLLATE Greek_CI_AS,DimCodeAlli char(4) COLLATE Greek_CI_AS,KoinCodeAlli char(8) COLLATE Greek_CI_AS,OaedCode char(6) COLLATE Greek_CI_AS,Xen1 char(4) COLLATE Greek_CI_AS,Xen2 char(4) COLLATE Greek_CI_AS,ProgCode char(10) COLLATE Greek_CI_AS,FlNameAn char(50) COLLATE Greek_CI_AS,FlNameAp char(50) COLLATE Greek_CI_AS,FlNameTr char(50) COLLATE Greek_CI_AS,FlNameNe char(50) COLLATE Greek_CI_AS,EidCode char(6) COLLATE Greek_CI_AS,EantCode Char(10) COLLATE Greek_CI_AS NULL,ThCodProg char(20) COLLATE Greek_CI_AS,ThCodForea char(20) COLLATE Greek_CI_AS,ThFlags char(7) COLLATE Greek_CI_AS,ThKayas char(40) COLLATE Greek_CI_AS,ThAntikEkp char(50) COLLATE Greek_CI_AS,ThHmLixiEkp char(8) COLLATE Greek_CI_AS,ThMhnAnerg smallint,ThEpon char(40) COLLATE Greek_CI_AS,ThAfm char(14) COLLATE Greek_CI_AS,ThOdos char(30) COLLATE Greek_CI_AS,ThTk char(5) COLLATE Greek_CI_AS,ThThlef char(12) COLLATE Greek_CI_AS,ThEmail char(30) COLLATE Greek_CI_AS,ThStart char(8) COLLATE Greek_CI_AS,ThEnd char(8) COLLATE Greek_CI_AS,ThIka char(10) COLLATE Greek_CI_AS,ThOres smallint NULL,ThDays smallint NULL,ThOres1 smallint NULL,AmKae char(186) COLLATE Greek_CI_AS NULL,Ekat char(6) COLLATE Greek_CI_AS NULL,Ebathmos char(6) COLLATE Greek_CI_AS NULL,Ebic char(8) COLLATE Greek_CI_AS NULL,Esymb tinyint NULL,AmCode char(93) COLLATE Greek_CI_AS NULL,EtopErg char(50) COLLATE Greek_CI_AS NULL,PrXora char(4) COLLATE Greek_CI_AS NULL,PrSxOnom char(30) COLLATE Greek_CI_AS NULL,PrSxoli char(30) COLLATE Greek_CI_AS NULL,PrTmhma char(30) COLLATE Greek_CI_AS NULL,PrEggr char(20) COLLATE Greek_CI_AS NULL,Enflags char(3) COLLATE Greek_CI_AS NULL,EprosTm tinyint NULL,EsymbOr tinyint NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' One ErgRest row per company and employee, the same key as Ergaz, but no foreign key
        ' links the two tables.
        MisCon.Execute("CREATE Unique INDEX Idx_ErgRest ON ErgRest (Ccode,Ecode) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Hmerol stores a comment per four-character Hdate, four-character Hetos and company;
        ' Hdate and Hetos are text without COLLATE, so they sort as strings in the database
        ' default collation.
        MisCon.Execute("CREATE TABLE Hmerol (Hdate char(4) Not Null,Hetos Char(4) Not Null,Ccode Char(10) COLLATE Greek_CI_AS Not Null,Hsxol char(80) COLLATE Greek_CI_AS)", , ADODB.CommandTypeEnum.adCmdText)
        ' The key leads with Hdate and Hetos and ends with Ccode, so one date can hold a row for
        ' each company, and a search by company alone cannot seek on this index.
        MisCon.Execute("CREATE UNIQUE INDEX [IX_Hmerol] ON [Hmerol]([Hdate],[Hetos],[Ccode]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' Ypoxr rows carry twelve amounts, Yposo and Yposo2 to Yposo12, and no text column has a
        ' COLLATE.
        MisCon.Execute("CREATE TABLE Ypoxr (Ccode char(10) NOT NULL ,Yafm char(14) NOT NULL ,Yepon char(30) NOT NULL ,Ytekna tinyint ,Yamka char(11) ,YeidApod tinyint ,Yposo int,Yposo2 int,Yposo3 int,Yposo4 int,Yposo5 int,Yposo6 int,Yposo7 int,Yposo8 int,Yposo9 int,Yposo10 int,Yposo11 int,Yposo12 int ,YeidApod2 tinyint,YxoraNo smallint,YxoraStr char(2),Yfmy int,YeidApod3 tinyint)", , ADODB.CommandTypeEnum.adCmdText)
        ' One Ypoxr row per company and Yafm.
        MisCon.Execute("CREATE UNIQUE INDEX [IX_Ypoxr] On [Ypoxr] (Ccode,Yafm) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' KalPer through EidYEKA are code lookup tables with a NOT NULL code and description, plus
        ' a four-character Synd column in KalPerEnot, KalDimos and KalKoin.
        MisCon.Execute("CREATE TABLE KalPer (PerCode char(4) NOT NULL ,PerPer char(30) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' Each lookup table gets a unique index named Idx on its code column, so a duplicate code
        ' is rejected on insert; the shared name is allowed because index names are per table.
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalPer (PerCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE TABLE KalPerEnot (KalCode char(4) NOT NULL ,KalPer char(30) NOT NULL ,KalSynd char(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalPerEnot (KalCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE TABLE KalDimos (DimCode char(4) NOT NULL ,DimPer char(40) NOT NULL ,DimSynd char(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalDimos (DimCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        ' KoinCode is char(8), twice the width of the other Kal codes, and KoinPer allows 140
        ' characters.
        MisCon.Execute("CREATE TABLE KalKoin (KoinCode char(8) NOT NULL ,KoinPer char(140) NOT NULL ,KoinSynd char(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON KalKoin (KoinCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE TABLE Lang (LanCode char(4) NOT NULL ,LanPer char(40) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON Lang (LanCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE TABLE Nationals (NatCode char(4) NOT NULL ,NatPer char(40) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON Nationals (NatCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        ' ProgCode is char(10), the width of ErgRest.ProgCode.
        MisCon.Execute("CREATE TABLE ProgOaed (ProgCode char(10) NOT NULL ,ProgPer char(200) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON ProgOaed (ProgCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        ' OaedCode and SepeCode are char(6), the widths of the Ypo and ErgRest columns of the same
        ' names.
        MisCon.Execute("CREATE TABLE YpOaed (OaedCode char(6) NOT NULL ,OaedPer char(30) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON YpOaed (OaedCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE TABLE YpSepe (SepeCode char(6) NOT NULL ,SepePer char(50) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON YpSepe (SepeCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        ' EidCode is char(6) like KadEid.EidCode, but EidYEKA is a separate table with a
        ' 180-character description.
        MisCon.Execute("CREATE TABLE EidYEKA (EidCode char(6) NOT NULL ,EidPer char(180) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("CREATE UNIQUE INDEX Idx ON EidYEKA (EidCode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        ' GenParam has no key or index, so the database accepts any number of rows; all three
        ' columns are NOT NULL.
        MisCon.Execute("CREATE TABLE GenParam (EsoAppl Char(50) NOT NULL,DbVer char(4) NOT NULL,PrSerNo char(5) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' MisEso has no index, so lookups read the whole table and duplicate rows are accepted.
        MisCon.Execute("CREATE TABLE MisEso (Ccode1 Char(10) NOT NULL ,Ccode2 Char(10) NOT NULL,Pcode Char(10) NOT NULL,ParCod Char(2) NOT NULL,MisYpo char(40) NULL,EsoYpo char(40) NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' Keimena holds five char(220) text blocks per four-character Kcode; every column is NOT
        ' NULL.
        MisCon.Execute("CREATE TABLE Keimena (Kcode char(4) NOT NULL ,Ktitle char(20) NOT NULL,K1 char(220) NOT NULL,K2 char(220) NOT NULL,K3 char(220) NOT NULL,K4 char(220) NOT NULL,K5 char(220) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' One Keimena row per Kcode, stored in Kcode order.
        MisCon.Execute("ALTER TABLE Keimena WITH NOCHECK ADD CONSTRAINT [IX_Keimena] UNIQUE CLUSTERED (Kcode) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        ' IkaPak pairs a FullPak with a DecPak code, both char(4), with no index; it is the last
        ' DDL statement before loading starts.
        MisCon.Execute("CREATE TABLE IkaPak (FullPak Char(4) NOT NULL ,DecPak Char(4) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
        ' The Load calls run only when every statement above has succeeded, in this fixed order,
        ' with LoadCon still open. An error that escapes any of them goes to ErrHandler and skips
        ' the calls after it.
        LoadErgazTbl()
        LoadKinsTbl()
        LoadCompTbl()
        LoadKyliomTbl()
        LoadOikTbl()
        LoadRest()
        LoadYEKA()
        ' Jumps over ErrHandler so a successful build shows no error dialog and goes straight to
        ' cleanup.
        GoTo EndTag
ErrHandler:
        ' The message gives only Err.Description; it does not say which table or step failed,
        ' though Lbl still shows the text of the group that was running.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Δημιουργία βάσης δεδομένων")
        ' Resume EndTag clears the error and continues at the cleanup, so the failure and success
        ' paths share the same closing steps.
        Resume EndTag
EndTag:
        ' State is checked because calling Close on a connection that never opened raises an
        ' error, as happens when Open itself failed.
        If LoadCon.State = ADODB.ObjectStateEnum.adStateOpen Then LoadCon.Close()
        ' Dropping the reference means LoadCon cannot be used again by this form after the build.
        LoadCon = Nothing
        ' Turns off error trapping before the form is disposed, so an error from here on is raised
        ' to the caller instead of jumping back into ErrHandler.
        On Error GoTo 0
        ' Disposing ends the form whether the build succeeded or failed. Activated fires every
        ' time the form is activated, and the handler detaches itself on entry so the build does
        ' not run a second time.
        MyBase.Dispose()
    End Sub

End Class
