' Module-level shared state for the program: the parameter record GlParam, the company record
' GlComp, a grid of form positions, and many screen-selection and worker-day arrays that other
' code reads and writes directly. InitWinPos clears the position grid and load flags, and
' FindNextWind then hands out free slots from it, so InitWinPos must run first for Top = 0 to mean
' a free slot. LoadParam fills GlParam from the latest Params row up to a given year. LoadFrmComp
' fills GlComp for one company code. Both read through the shared MisCon connection and depend on
' the column order of their queries.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module Lbprog
    Public Const MaxPros As Short = 10
    ''' <summary>
    ''' Its value 17 is used below both as the code passed to ErrMess when no parameter row exists
    ''' and as the column index of Cadia20 in LoadFrmComp's select list.
    ''' </summary>
    Public Const Max4d40hDays As Integer = 17
    Public Const GrdLines As Short = 14
    Public GlParam As GlParamRec 'Παράμετροι Προγράμματος
    Public GlComp As GlCompRec 'Στοιχεία Εταιρίας
    ''' <summary>
    ''' 47 entries (0 to 46), all emptied by InitWinPos.
    ''' </summary>
    Public Gcode(46) As String 'Κωδικοί Εταιριών
    Public Mload(30) As Boolean 'Αν ένα μενού έχει φορτωθεί
    Public Ergasia(33) As Byte 'Κωδικοί εργασίας
    Public Wores(41, 3) As String 'Κινήσεις εργασίας
    ''' <summary>
    ''' Row 0 holds the left column of forms and row 1 the right column, with seven slots each; a
    ''' slot whose Top is 0 counts as free in FindNextWind.
    ''' </summary>
    Public WinPos(1, 6) As WinPosTp 'Πίνακας θέσης φορμών
    Public MnuDezine As Boolean 'Αν ζητήθηκε μενού Design
    Public EpiLoaded As Boolean 'Αν έχει φορτωθεί λίστα επιλογής
    Public CompSel As Boolean 'Προσθήκη ή Αλλαγή
    Public ErgEpi As Byte ' Για να σημανει αν επεστρεψε πισω απο εργασία επιλογής 
    Public SymbSel As Byte 'Επαναυπολογισμός απο κινήσεις
    Public Wdate As String 'Ημερομηνία Εργασίας
    Public ScrSel As Short 'Επιλογή Οθόνης Απο Master
    Public ScrStr As String 'Επιλογή Οθόνης Απο Master
    Public ApdSel As Byte
    Public ApdOikSel As Byte
    Public OristikSel As Byte
    Public Oiksel As Byte
    Public CheckSel As Byte
    Public OristSel As Byte
    Public TrapSel As Byte
    Public TamSel As Byte
    Public EntPar(4) As String 'Παράμετροι οθόνης
    Public EntProst(1) As Integer 'Φίλτρα Οθονης
    Public EntSel As Byte
    Public EntTeka As Boolean
    Public EntAnt As Byte 'Τρόπος εμφάνισης
    Public EntEmail As Byte
    Public EntShow As Boolean
    Public EntPdf As Boolean
    Public EntDik As Boolean
    Public EntCrypt As Boolean
    Public EntParat As Boolean
    Public EntProkat As Boolean 'Αν να κάνει προκαταβολή
    Public EntDates(3) As String 'Ημερομηνίες επιλογής
    Public EntApo As Byte
    Public EntEos As Byte '1 εώς πόση ημερομηνία αφορά
    Public EntProNo As Byte 'Αριθμός Προκαταβολής
    Public EntJpg As Boolean
    Public EntRec As String
    Public EntRst As String
    Public EntYpo As String
    Public EntPrtGen As Boolean
    Public EntPageNo As Short
    Public EntEle As Boolean
    Public EntEmp As Boolean
    Public EntEtos(1) As Short 'Έτη Επιλογής
    Public EntKK As String 'Κωδικοί κινήσεων σε LIKE
    Public EntEteam As Byte 'Απο ποιό Εταίρο
    Public EntTam As String 'Απο ποιό Eταίρο
    Public ErgKin As Kinrec
    Public EntKin As Byte '0-Ημερήσια άδεια 1-Ωριαία άδεια δικά του 2-Ωριαία άδεια δικά της 3-Ημερήσια άδεια δικά τους 4-Ωριαία άδεια δικά του
    Public EntNayt As Boolean 'Αν θέλει να κάνει πρόσθεση
    Public SelOikodom As Boolean
    Public EntApod As Byte
    Public EntAday As Byte
    Public EntEday As Byte
    Public EntApodEpil As String
    Public EntTaxin As Byte
    Public EntBebTyp As Byte
    Public Duplex As Byte
    Public EntA3 As Boolean
    Public KylBard As Byte
    Public KylLock As Boolean
    Public Kyliom(4, 99) As KylRec
    Public EntOikodom As Boolean 'Αν είναι οικοδομή το φύλλο εργασίας
    Public Wtypes(59) As Byte ' Τύπος ημέρας
    Public Wday(59) As Byte
    Public Wyapo(59) As String 'Είσοδος Υπερωρίας
    Public Wyeos(59) As String 'Έξοδος Υπερωρίας
    Public Woapo(59) As String
    Public Woeos(59) As String
    Public Wrepo(59) As String 'Διάρκεια Διαλλειμάτων
    Public Wexodo(4) As Int64 'Εξοδα εργατη
    Public Wproslipsi(9) As String
    Public Wapoxorisi(9) As String
    Public EntAnal As Boolean 'Εμφάνιση ανά εργάτη ή εργολάβο
    Public EntChgPg As Boolean 'Αλλαγή σελίδας για κενό καθαρισμού
    Public EntApodoxes As Boolean 'Αν είναι για προσωπικό
    Public EntRedSymb As Boolean 'ΕΑν εμφανίζονται μόνο με τις τελ συμφ εργάτες
    Public Wlins(30) As String 'Περιγραφή μήνα
    Public Whours(41) As Single
    Public AutoRent As Boolean 'Αυτόματα Rentαρισμένα
    Public WopenWin As Boolean
    Public WallNew As Boolean 'Αν συμμετέχουν και οι ΝΕΟΙ όλα τα άτομα στους υπολογισμούς
    Public Wafm As String 'Αριθμός Μητρώου
    Public Whmer As String 'Ημερομηνία Εργασίας
    Public Wadia As String 'Αριθμός Αδειας Εργασίας
    Public Wasth As String 'Αριθμός Ασφάλισης
    Public W45 As Byte 'Για τα διαφορετικά είδη
    Public Wmo As Single
    Public Wergdays As Byte
    Public Wweek As Byte
    Public WlstWeekHours(1) As Integer 'Πε-^ριτη Εβδομαδα 1=Σαββατο 0=Οχι Σαββατο
    ''' <summary>
    ''' Puts every slot back to Top = 0 and Left = 0 so FindNextWind sees all fourteen as free, and
    ''' clears the flags that force lists, companies and menus to be rebuilt.
    ''' </summary>
    Public Sub InitWinPos() 'Αρχικοποίηση ή κατουστόρφωση Θέσης Φορμών
        'Τοποθέτηση Φορμών εκτός οθόνης για αρχιικοποίηση ή καταστροφή
        Dim I, J As Byte
        For I = 0 To 1
            For J = 0 To 6
                WinPos(I, J).Top = 0
                WinPos(I, J).Left = 0
            Next J
        Next I
        EpiLoaded = False 'Για να επαναλάβει λίστα επιλογής
        CompSel = True  'Για να κάνει νέα εταιρία
        ' A single loop covers three arrays of different lengths: Gcode has 47 entries, Ergasia 34
        ' (hence I < 34) and Mload 31 (hence I < 31).
        For I = 0 To 46
            Gcode(I) = ""
            If I < 34 Then
                Ergasia(I) = 0
                If I < 31 Then Mload(I) = False
            End If
        Next I
        MnuDezine = False 'Για να κάνει μενού design
        Scomp = ""
        Sproj = ""
    End Sub
    ''' <summary>
    ''' Srch = True searches the left row and False the right row; Pos returns the first free slot,
    ''' or 255 when all seven are taken, and that slot is marked used by giving it a nonzero Top.
    ''' </summary>
    Public Sub FindNextWind(ByVal Srch As Boolean, ByRef Pos As Byte) 'Για την εύρεση της Δεξιάς ευθυγράμμισης
        Dim I As Byte
        Pos = 255
        If Srch = True Then 'Για φόρμες στα αριστερά
            For I = 0 To 6
                If WinPos(0, I).Top = 0 Then
                    Pos = I
                    ' Each slot is placed 950 lower and 100 further right than the one before;
                    ' e.g. left slot 2 gets Top 150 + 1900 = 2050 and Left 160 + 200 = 360.
                    WinPos(0, I).Top = 150 + (I * 950) 'Τοποθέτηση
                    WinPos(0, I).Left = 160 + (I * 100)
                    Exit For
                End If
            Next I
        Else 'Για φόρμες στα δεξιά
            For I = 0 To 6
                If WinPos(1, I).Top = 0 Then
                    Pos = I
                    WinPos(1, I).Top = 150 + (I * 950) 'Τοποθέτηση
                    ' The right row uses the same vertical step but starts Left at 1000, so right
                    ' slot 2 gets Left 1200.
                    WinPos(1, I).Left = 1000 + (I * 100)
                    Exit For
                End If
            Next I
        End If
    End Sub
    ''' <summary>
    ''' The query returns every Params row with Etos at or below the requested year in ascending
    ''' order, and MoveLast picks the newest one. Asking for a year with no exact row therefore uses
    ''' the latest earlier year.
    ''' </summary>
    Public Sub LoadParam(ByVal Etos As Short) 'Φορτώνει τις παραμέτρους απο την τελ εγγραφή
        Dim Reca As Recordset 'Ρεκορd
        Dim I As Byte
        Reca = New Recordset
        ' Errors resume at the next statement, so a failing field read leaves that GlParam member
        ' at its Initialize value and the rest still load.
        On Error GoTo Erri
        With GlParam
            .Initialize()
            Reca.Open("Select * From Params Where Etos<=" & Etos & " Order By Etos", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Reca.RecordCount > 0 Then
                Reca.MoveLast() 'Μετακίνηση στο τέλος του αρχείου
                .Etos = Reca.Fields(0).Value
                ' Klash has two rows: position 0 is forced to 0, position 30 comes from field 30
                ' or 61, and positions 1 to 29 come from fields 31 to 59 and 62 to 90 in the loop
                ' below.
                .Klash(0, 0) = 0
                .Klash(0, 30) = Reca.Fields(30).Value
                .Klash(1, 0) = 0
                .Klash(1, 30) = Reca.Fields(61).Value
                ' One loop fills arrays of different sizes by guarding on I: Klimaka and KlimSyn
                ' take fields 1 to 5 and 6 to 10, Eee rows 0 to 3 take fields 15 to 17, 91 to 93,
                ' 117 to 119 and 120 to 122, XarPos fields 21 to 23, and Tekna fields 24 to 27.
                For I = 0 To 28
                    If I < 5 Then
                        .Klimaka(I) = Reca.Fields(I + 1).Value
                        .KlimSyn(I) = Reca.Fields(I + 6).Value
                    End If
                    If I < 3 Then
                        .Eee(0, I) = Reca.Fields(I + 15).Value
                        .Eee(1, I) = Reca.Fields(I + 91).Value
                        .XarPos(I) = Reca.Fields(I + 21).Value
                        .Eee(2, I) = Reca.Fields(I + 117).Value
                        .Eee(3, I) = Reca.Fields(I + 120).Value
                    End If
                    If I < 4 Then
                        .Tekna(I) = Reca.Fields(I + 24).Value
                    End If
                    .Klash(0, I + 1) = Reca.Fields(I + 31).Value
                    .Klash(1, I + 1) = Reca.Fields(I + 62).Value
                Next I
                ' Klimaka and KlimSyn continue at positions 5 to 7 from fields 100 to 102 and 103
                ' to 105, then positions 8 to 9 from fields 106 to 107 and 108 to 109, giving ten
                ' entries each.
                For I = 0 To 2
                    .Klimaka(I + 5) = Reca.Fields(I + 100).Value
                    .KlimSyn(I + 5) = Reca.Fields(I + 103).Value
                Next I
                For I = 0 To 1
                    .Klimaka(I + 8) = Reca.Fields(I + 106).Value
                    .KlimSyn(I + 8) = Reca.Fields(I + 108).Value
                Next I
                .PosFor = Reca.Fields(11).Value
                .PosEkp = Reca.Fields(12).Value
                .HmAxia = Reca.Fields(13).Value
                .HmPos = Reca.Fields(14).Value
                .RedEis = Reca.Fields(18).Value
                .RedMisth = Reca.Fields(19).Value
                .RedEtos = Reca.Fields(20).Value
                .LockEtos = Reca.Fields(28).Value
                .LockMon = Reca.Fields(29).Value
                .EEEmon = Reca.Fields(94).Value
                .Klashmon = Reca.Fields(95).Value
                ' Stored values are scaled by 10 on load; e.g. a stored 2.5 becomes 25.
                .Yper(0) = Reca.Fields(96).Value * 10
                .Yper(1) = Reca.Fields(97).Value * 10
                .Yper(2) = Reca.Fields(98).Value * 10
                .Yper(3) = Reca.Fields(99).Value * 10
                .ApalFor(0) = Reca.Fields(60).Value
                .ApalFor(1) = Reca.Fields(110).Value
                .ApalFor(2) = Reca.Fields(111).Value
                .ApalFor(3) = Reca.Fields(112).Value
                .ApalPos(0) = Reca.Fields(113).Value
                .ApalPos(1) = Reca.Fields(114).Value
                .ApalPos(2) = Reca.Fields(115).Value
                .ApalPos(3) = Reca.Fields(116).Value
                ' Field 123 packs five 20-character slots; slot k starts at character 20k + 1, so
                ' slot 3 is characters 61 to 80, with padding trimmed.
                .Exoda(0) = Trim(Mid(Reca.Fields(123).Value, 1, 20))
                .Exoda(1) = Trim(Mid(Reca.Fields(123).Value, 21, 20))
                .Exoda(2) = Trim(Mid(Reca.Fields(123).Value, 41, 20))
                .Exoda(3) = Trim(Mid(Reca.Fields(123).Value, 61, 20))
                .Exoda(4) = Trim(Mid(Reca.Fields(123).Value, 81, 20))
                .Smtp = Trim(Reca.Fields(124).Value)
                .Uemail = Trim(Reca.Fields(125).Value)
                .Usr = Trim(Reca.Fields(126).Value)
                .Pws = Trim(Reca.Fields(127).Value)
                .Port = Reca.Fields(128).Value
                .Asfal = Reca.Fields(129).Value
            Else
                ' When no row exists for any year up to Etos, GlParam keeps only what Initialize
                ' set.
                ErrMess(Max4d40hDays, "", "", 0)
            End If
            Reca.Close()
        End With
        ' Jumps over the handler label so normal completion does not enter Resume Next without an
        ' active error.
        GoTo Telos
Erri:
        Resume Next
Telos:
        On Error GoTo 0
        Reca = Nothing
    End Sub 'LoadParam
    ''' <summary>
    ''' Cepon returns the value of the first select column, and Ccode is cleared on return when the
    ''' code is not found, so the caller can tell a rejected code from an accepted one.
    ''' </summary>
    Public Sub LoadFrmComp(ByRef Frm As Form, ByRef Ccode As String, ByRef Cepon As String)
        Dim RecCom As Recordset 'Ρεκορδ
        Dim CmdCom As Command
        Dim I As Byte
        RecCom = New Recordset
        GlComp.Initialize()
        With GlComp
            ' A blank code returns right away with GlComp freshly initialized and Cepon emptied,
            ' and no query runs.
            If Trim(Ccode) = "" Then
                Cepon = ""
                Exit Sub
            End If
            CmdCom = New Command
            CmdCom.ActiveConnection = MisCon
            ' The code goes in as a parameter, but the year of Sdate is concatenated into the
            ' subquery, so Cargies reflects that year only. The left outer join keeps the company
            ' row even without a CompRest row, which is why some columns are tested for DBNull
            ' below.
            CmdCom.CommandText = "Select Cepon,Coikodom,CaytoDays,CypolYper,(Select Cargies From Argies Where Argies.Ccode=Company.Ccode And Cetos=" & Year(Sdate) & "),CxarOga,Cstrogg,ClockEtos,ClockMon,Cactive,CuseKlash,CorMhn,CorEtos,Ckad,CdoroCalc,CsynApo,CsynEos,Cadia20,CnomMorf From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Company.Ccode=?"
            CmdCom.Parameters.Append(CmdCom.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Len(Ccode), Ccode))
            RecCom.Open(CmdCom, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RecCom.RecordCount > 0 Then 'Eυρεση Κωδικού στο αρχείο εταιρίας
                Cepon = RecCom.Fields(0).Value
                .Coikodom = RecCom.Fields(1).Value
                .CaytoDays = RecCom.Fields(2).Value
                .CypolYper = RecCom.Fields(3).Value
                .Cxaroga = RecCom.Fields(5).Value
                .Cstrogg = RecCom.Fields(6).Value
                .ClockEtos = RecCom.Fields(7).Value
                .ClockMon = RecCom.Fields(8).Value
                .Cactive = RecCom.Fields(9).Value
                .CuseKlash = RecCom.Fields(10).Value
                .CorMhn = RecCom.Fields(11).Value
                .CorEtos = RecCom.Fields(12).Value
                .Ckad(0) = Trim(Mid(RecCom.Fields(13).Value, 1, 4))
                .Ckad(1) = Trim(Mid(RecCom.Fields(13).Value, 5, 4))
                .CdoroCalc = RecCom.Fields(14).Value
                ' Max4d40hDays is 17, which matches the position of Cadia20 in the select list.
                .Cadia20 = RecCom.Fields(Max4d40hDays).Value
                .CnomMorf = RecCom.Fields(18).Value
                ' The zero OLE Automation date is the value left in place when the stored text is
                ' null or blank.
                .CsynApo = Date.FromOADate(0)
                .CsynEos = Date.FromOADate(0)

                If Not IsDBNull(RecCom.Fields(15).Value) Then
                    If Trim(RecCom.Fields(15).Value) <> "" Then
                        ' The stored text is read as two digits, two digits and four digits joined
                        ' with slashes; e.g. "15032020" becomes "15/03/2020". CDate then parses it
                        ' by the current culture's date order.
                        .CsynApo = CDate(Mid(RecCom.Fields(15).Value, 1, 2) & "/" & Mid(RecCom.Fields(15).Value, 3, 2) & "/" & Mid(RecCom.Fields(15).Value, 5, 4))
                    End If
                End If
                If Not IsDBNull(RecCom.Fields(16).Value) Then
                    If Trim(RecCom.Fields(16).Value) <> "" Then
                        .CsynEos = CDate(Mid(RecCom.Fields(16).Value, 1, 2) & "/" & Mid(RecCom.Fields(16).Value, 3, 2) & "/" & Mid(RecCom.Fields(16).Value, 5, 4))
                    End If
                End If
                If Not IsDBNull(RecCom.Fields(4).Value) Then
                    For I = 0 To 29
                        .Cargies(I) = Trim(Mid(RecCom.Fields(4).Value, (I * 8) + 1, 8))
                    Next I
                End If
            Else 'Απαντηση Οχι
                Ccode = ""
                Cepon = ""
                .Coikodom = 0
                .CaytoDays = 0
                .CypolYper = 0
                .ClockEtos = 0
                .ClockMon = 0
                .Cactive = 0
                .CuseKlash = 0
                .CorMhn = 0
                .CorEtos = 0
                .Ckad(0) = ""
                .Ckad(1) = ""
                .CdoroCalc = 0
                ' Unlike the other members, which are reset to 0 or empty, Cadia20 defaults to 1.
                ' Cxaroga, Cstrogg, CnomMorf and the two dates are not touched here and keep their
                ' Initialize values.
                .Cadia20 = 1
                For I = 0 To 29
                    .Cargies(I) = ""
                Next I
            End If
            RecCom.Close()
            RecCom = Nothing
        End With
    End Sub 'LoadFrmComp
End Module
