' Fills one Kinrec in place with a worker's month record for a given company code, worker code,
' year, month and payment kind, reading several tables through the shared MisCon connection. Kins
' joined to Ergaz supplies the monthly movement, Ergaz the worker-level settings and KinsIst the
' month's insurance and schedule parameters. On request, KinsApd, KinsHmer, KinsAna and KinsYper
' add detail rows, and ErgRest is read at the end. After each group of fields is stored, helper
' loaders such as LoadKinYpo, LoadKinEpi, LoadKinTam, LoadKinSymb and LoadKinOrario run, so they
' work on the values just read. The boolean arguments choose the optional tables and whether sums
' and day counts are computed at the end.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module Lbprog

    ''' <summary>
    ''' The query keys Ccode, Ecode, Ketos, Kmonth and Kapod are read from Kin when each SQL string
    ''' is built. Zero runs ZeroKinRec first. Reload together with ErgKlash lets the worker-level
    ''' insurance class replace the month's. ReadAll loads the per-payment, calendar and analysis
    ''' rows and then CalcKinSums. ReadRest, LoadYper and LoadCalc add further steps, and
    ''' LoadAllEnerg is only passed on to LoadKinRest.
    ''' </summary>
    Public Sub LoadKinKin(ByRef Kin As Kinrec, ByVal Reload As Boolean, ByVal ReadAll As Boolean, ByVal Zero As Boolean, Optional ByVal ReadRest As Boolean = False, Optional ByVal ErgKlash As Boolean = False, Optional ByVal LoadYper As Boolean = False, Optional ByVal LoadCalc As Boolean = False, Optional ByVal LoadAllEnerg As Boolean = False)
        ' One recordset serves every query in turn; each Open is matched by a Close before the
        ' next Open, since ADO refuses to open a recordset that is already open.
        Dim Rs As Recordset
        Dim j, m As Integer
        ' i is the index for every fixed-size array loop below.
        Dim i As Short
        ' Apd is the write slot in the detail loops; the KinsApd and KinsYper loops stop after
        ' slot 59, so at most 60 rows are taken.
        Dim Apd As Byte
        ' ApdType chooses which KinsAna rows are read; it stays 0 unless one of the checks after
        ' the month loop sets it.
        Dim ApdType As Short
        ' Holds the worker-level insurance class only when Reload and ErgKlash are both set; 0
        ' means the KinsIst value is kept.
        Dim KlashType As Byte
        ' Keeps the raw EhmGenDt text from the joined Ergaz row for the 25-year test in the
        ' KinsIst block.
        Dim YperVers As String
        Rs = New Recordset
        KlashType = 0
        ' Runs before any read, so every value loaded below overwrites what ZeroKinRec set.
        If Zero Then
            ZeroKinRec(Kin, True)
        End If
        ' Kins columns are read by position, so the column order of the Kins table is part of this
        ' code's contract. The three Ergaz columns follow Kins.* and are read from the end. Quotes
        ' in the codes are doubled before they go into the SQL text. A keyset cursor is asked for
        ' so that RecordCount gives the real row count.
        Rs.Open("Select Kins.*,EapodType2,EergTyp,EhmGenDt From Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And " & "Kins.Ecode=Ergaz.Ecode Where Kins.Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Kins.Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And " & "Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=" & Kin.Kapod, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' With no matching month row, the Else branch sets Ketos and Kmonth to 0. That skips
        ' LoadKinErgApod and LoadKinRest, and the later month queries then look for year 0, month
        ' 0.
        If Rs.RecordCount > 0 Then
            Kin.Khmeres = Rs.Fields(5).Value
            Kin.Khour = Rs.Fields(6).Value
            Kin.Kdays = Rs.Fields(7).Value
            Kin.Kkyriak = Rs.Fields(8).Value
            Kin.Kypo = Rs.Fields(28).Value
            ' Called right after Kypo is stored, so the loader works on the value just read.
            LoadKinYpo(Kin, False)
            Kin.Kpetos = Rs.Fields(244).Value
            Kin.Kpmon = Rs.Fields(245).Value
            Kin.KeisfAll = Rs.Fields(246).Value
            'ΕΡΓΑΖΟΜΕΝΟΣ
            Kin.Kepid = Trim(Rs.Fields(29).Value)      'ΕΠΙΘΕΤΟ
            Kin.KepidAx = Rs.Fields(30).Value            'ΑΜΟΙΒ ΕΠΙΘΕΤΟΥ
            Kin.Kscode = Trim(Rs.Fields(31).Value)       'ΣΧΕΣΗ ΕΡΓΑΖΕΤΑΙ
            Kin.Kspin = Trim(Rs.Fields(32).Value)        'ΑΡΙΘΜΟΣ ΕΡΓΑΖΕΤΑΙ
            Kin.Ksepid = Rs.Fields(33).Value      'ΕΠΙΘΕΤΟ ΕΡΓΑΖΕΤΑΙ
            Kin.Ksypol = Rs.Fields(34).Value              'ΣΥΓΗΘΕΙΣ ΤΟ ΙΔΙΟ ΕΠΙΘΕΤΟ
            Kin.Ksetos = Rs.Fields(35).Value      'ΕΤΟΣ ΣΥΜΦΩΝΗΤΙΚΟΥ
            Kin.Ksmon = Rs.Fields(36).Value
            Kin.KeggHm = Rs.Fields(62).Value       'ΣΥΝΟΛΙΚΟ ΚΑΘΑΡΟ Υ/Ε/Κ ΕΤΟΥΣ
            Kin.KeggHours = Rs.Fields(63).Value      'ΣΥΝΟΛΙΚΟ ΜΕΙΚΤΟ Υ/Ε/Ημέρες Κ ΕΤΟΥΣ
            ' Field 65 holds two 8-character parts: characters 1 to 8 go to Kefap(0) and
            ' characters 9 to 16 go to Kefap(1).
            Kin.Kefap(0) = Mid(Rs.Fields(65).Value, 1, 8)    'ΕΤΟΣ ΕΦΑΠΑΞ
            Kin.Kefap(1) = Mid(Rs.Fields(65).Value, 9, 8)     'ΜΗΝΑΣ ΕΦΑΠΑΞ
            Kin.Kparat = Trim(Rs.Fields(66).Value)        'ΠΑΡΑΤΗΡΗΣΕΙΣ ΜΗΝΑ
            Kin.Kkyliom = Rs.Fields(67).Value              'ΚΥΛΙΟΜΕΝΟΣ ΜΗΝΑΣ
            Kin.Koikodom = Rs.Fields(68).Value     'ΟΙΚΟΔΟΜΙΚΗ
            Kin.Kflag = Rs.Fields(69).Value                'ΦΛΑΓ
            Kin.Kmisthos = Rs.Fields(70).Value     'ΜΕΙΚΤΟ ΜΙΣΘΟΛΟΓΙΟ ΜΗΝΑ
            Kin.Kaxia3 = Rs.Fields(83).Value               'ΑΞΙΑ ΜΕΙΚΤΩΝ ΑΠΟΔΟΧΩΝ
            Kin.Kepidoma = Rs.Fields(84).Value         'ΕΠΙΔΟΜΑ ΚΑΤΑΡΤΙΣΗΣ
            Kin.Kanadrom = Rs.Fields(94).Value       'Ανταποδοτικό ροή μήνα
            Kin.KanNoEisf = Rs.Fields(95).Value     'άνευ εισφορών ανταπ
            Kin.KanEt(0) = Rs.Fields(96).Value               'ΕΤΟΣ ΠΡΩΤΟΥ ΜΙΚΤΟΥ ΑΝΑΔΡΟΜΙΚΟΥ
            Kin.KanEt(1) = Rs.Fields(97).Value               'ΕΤΟΣ ΔΕΥΤΕΡΟΥ ΜΙΚΤΟΥ ΑΝΑΔΡΟΜΙΚΟΥ
            Kin.KanMon(0) = Rs.Fields(98).Value   'ΜΗΝΑΣ ΜΙΚΤΟΥ ΑΝΑΔΡΟΜΙΚΟΥ 1
            Kin.KanMon(1) = Rs.Fields(99).Value  'ΜΗΝΑΣ ΜΙΚΤΟΥ ΑΝΑΔΡΟΜΙΚΟΥ 2
            Kin.Kprim = Rs.Fields(100).Value       'ΑΞΙΑ ΜΙΚΤΩΝ ΑΠΟΔΟΧΩΝ
            Kin.KprEt(0) = Rs.Fields(101).Value      'ΕΤΟΣ ΠΡΩΤΟΥ ΜΙΚΤΟΥ ΠΡΙΜ
            Kin.KprEt(1) = Rs.Fields(102).Value      'ΕΤΟΣ ΔΕΥΤΕΡΟΥ ΜΙΚΤΟΥ ΠΡΙΜ
            Kin.KprMon(0) = Rs.Fields(103).Value    'ΜΗΝΑΣ ΜΙΚΤΟΥ ΠΡΩΤΟΥ ΜΙΚΤΟΥ ΠΡΙΜ
            Kin.KprMon(1) = Rs.Fields(104).Value   'ΜΗΝΑΣ ΜΙΚΤΟΥ ΠΡΙΜ 2
            Kin.Kisol = Rs.Fields(105).Value       'ΑΞΙΑ ΜΙΚΤΩΝ ΑΠΟΔΟΧΩΝ
            Kin.KisEt(0) = Rs.Fields(106).Value      'ΕΤΟΣ ΠΡΩΤΟΥ ΜΙΚΤΟΥ ΙΣΟΛ
            Kin.KisEt(1) = Rs.Fields(107).Value      'ΕΤΟΣ ΔΕΥΤΕΡΟΥ ΜΙΚΤΟΥ ΙΣΟΛ
            Kin.KisMon(0) = Rs.Fields(108).Value    'ΜΗΝΑΣ ΜΙΚΤΟΥ ΠΡΩΤΟΥ ΜΙΚΤΟΥ ΙΣΟΛ
            Kin.KisMon(1) = Rs.Fields(109).Value    'ΜΗΝΑΣ ΜΙΚΤΟΥ ΙΣΟΛ 2
            Kin.Kdaneio = Rs.Fields(110).Value      'ΔΑΝΕΙΑ ΚΑΤΑΡΤ
            Kin.KprosDoro = Rs.Fields(111).Value       'ΠΡΟΣΑΥΞΗΣΗ ΔΩΡΟΥ
            Kin.KergazXart = Rs.Fields(144).Value 'Μήνας ΠΡΩΤΗΣ ΠΡΟΣΛΗΨΗΣ
            Kin.KergodXart = Rs.Fields(145).Value   'Μήνας ΤΕΛΕΥΤΑΙΑΣ ΑΠΟΛΥΣΗΣ
            Kin.KergazOga = Rs.Fields(146).Value  'ΕΤΟΣ ΠΡΩΤΗΣ ΠΡΟΣΛΗΨΗΣ Ο.Γ.Α. ΛΕΠΤΟΜΕΡ.
            Kin.KergodOga = Rs.Fields(147).Value 'ΕΤΟΣ ΤΕΛΕΥΤΑΙΑΣ ΑΠΟΛΥΣΗΣ Ο.Γ.Α. ΛΕΠΤΟΜΕΡΩΣ
            Kin.Kfmy(0) = Rs.Fields(148).Value           'ΦΟΡΤΟΘΕΣΙΑ ΦΜΥ
            Kin.Kfmy(1) = Rs.Fields(149).Value           'ΦΟΡΤΟΘΕΣΙΑ ΦΜΥ-το μήνα
            Kin.Keee = Rs.Fields(150).Value      'ΕΝΤΑΞΗ ΕΕΕ
            Kin.Kmee(0) = Rs.Fields(151).Value           'ΜΗΝΑΣ ΕΝΤΑΞΗΣ ΕΕΕ
            Kin.Kmee(1) = Rs.Fields(152).Value           'ΜΗΝΑΣ ΕΞΑΙΡΕΣΗΣ ΕΕΕ
            Kin.Korom = Rs.Fields(153).Value       'ΑΡ.ΒΙΒΛΙΟΥ ΕΡΓΑΖΟΜΕΝΟΥ
            Kin.KmoMisth = Rs.Fields(247).Value       'ΜΟ ΣΥΝΤΑΞΗ
            Kin.Klockrec = Rs.Fields(157).Value  'Κλειδωμένο Ρεκόρ
            Kin.KlockApd = Rs.Fields(158).Value 'Αποδέσμευση κλειδώματος για χρήση άλλου προγράμματος
            Kin.LastUpd = Rs.Fields(219).Value  'ημερομηνία τελευταίας ενημέρωσης
            Kin.KdieHours = Rs.Fields(220).Value  'Ώρες διετίας για παράσταση
            Kin.KapodTakt = Rs.Fields(221).Value  'Ώρες διετίας για παράσταση via Code page
            Kin.KapodEk = Rs.Fields(222).Value  'Ώρες διετίας για παράσταση Εκ Παραλλήλου Απασχόληση
            Kin.Ksyntax = Rs.Fields(223).Value  'Συντάξιμος χρόνος
            Kin.KanaTyp = Rs.Fields(224).Value
            Kin.KepidT = Rs.Fields(242).Value  'Τρέχον Επίδομα
            Kin.Ksympl = Rs.Fields(243).Value  'Συμπλήρωμα
            Kin.OthPrg = Rs.Fields(248).Value    'από άλλο πρόγραμμα
            Kin.KposDec = Rs.Fields(249).Value
            Kin.KposMon = Rs.Fields(250).Value
            ' Counted from the end of the field list: Count-1 is EhmGenDt, Count-2 is EergTyp and
            ' Count-3 is EapodType2. These reads stay correct however many columns Kins has.
            Kin.EergTyp = Rs.Fields(Rs.Fields.Count - 2).Value
            ' True only when EapodType2 equals 2.
            Kin.IsPractice = Rs.Fields(Rs.Fields.Count - 3).Value = 2
            ' One loop from 0 to 30 fills arrays of different lengths. Each If bound is the last
            ' index of its arrays: 11 for the 12 hour and value slots, 19 for the 20 Ktakt digits,
            ' and 30 only for the two calendars.
            For i = 0 To 30      'ΑΝΑΛΥΣΗ ΜΗΝΑ
                If i <= 11 Then
                    ' Hours come from fields 9 to 20 and values from fields 71 to 82.
                    Kin.Khours(i) = Rs.Fields(i + 9).Value    'ΩΡΕΣ ΑΝΑ ΑΠΑΣΧΟΛΗΣΗ ΤΑΚΤΗ
                    Kin.Kaxia(i) = Rs.Fields(i + 71).Value       'Αξία ανά απασχόληση
                End If
                ' Field 251 holds one digit per flag, and i=1 reads character 2. Val turns a
                ' non-digit into 0.
                If i <= 2 Then Kin.Kcovid(i) = Val(Mid(Rs.Fields(251).Value, i + 1, 1))      'Covid, κλπ
                ' Field 21 is read one character at a time as 20 single digits.
                If i <= 19 Then Kin.Ktakt(i) = Val(Mid(Rs.Fields(21).Value, i + 1, 1))       'Συσσωρευμένες Ώρες Διετίας
                If i <= 3 Then
                    Kin.KhoursSyn(i) = Rs.Fields(i + 22).Value       'Ώρες Διετίας συνταξης
                    Kin.Kprokat(i) = Rs.Fields(i + 90).Value
                End If
                If i <= 4 Then
                    ' Field 26 packs five 4-character codes; for i=2, Mid takes characters 9 to
                    ' 12, which are then trimmed.
                    Kin.KepidCod(i) = Trim(Mid(Rs.Fields(26).Value, i * 4 + 1, 4))   'ΚΩΔΙΚΟΙ ΕΠΙΔΟΜΑΤΩΝ ΤΑΚΤΗ
                    ' Runs for slot i once KepidCod(i) is set; the same loader is called again
                    ' later with True, for the KinsIst codes in IepidCod.
                    LoadKinEpi(Kin, i, False)
                    Kin.KepidAxia(i) = Rs.Fields(i + 85).Value       'Άξια Επιδομάτων Σχέσηςσης εργασίας
                End If
                If i <= 11 Then
                    ' Field 27 packs twelve 4-character fund codes, in the same layout as field
                    ' 26.
                    Kin.KtamCod(i) = Trim(Mid(Rs.Fields(27).Value, i * 4 + 1, 4))   'ΚΩΔΙΚΟΙ ΤΑΜΕΙΟΥ ΤΑΚΤΗ
                    LoadKinTam(Kin, i)
                End If
                If i <= 7 Then
                    ' Rows 0 to 7 come from fields 112-119 and 128-135 for KergazAx, and from
                    ' fields 120-127 and 136-143 for KergodAx.
                    Kin.KergazAx(i, 0) = Rs.Fields(i + 112).Value                   'ΕΡΓΑΣΙΑΚΑ ΕΤΗ ΑΠΟΔΥΜ ΠΑΡΑΜΕΤΡΟΙ
                    Kin.KergazAx(i, 1) = Rs.Fields(i + 128).Value  'ΕΡΓ ΕΤΗ ΑΠΟΔΥΜ ΠΑΡΑΜ ΦΟΡ 2
                    Kin.KergodAx(i, 0) = Rs.Fields(i + 120).Value                  'ΜΗΝΕΣ ΑΠΟΔΥΜ ΠΑΡΑΜΕΤΡΟΙ
                    Kin.KergodAx(i, 1) = Rs.Fields(i + 136).Value   'ΜΗΝΕΣ ΑΠΟΔΥΜ ΠΑΡΑΜΕΤΡΟΙ ΦΟΡ 2
                End If
                ' Rows 8 to 11 of the same arrays come from fields 226 to 241, so twelve rows are
                ' filled from two separate column ranges.
                If i <= 3 Then  'Δεύτερο περιοριστικό
                    Kin.KergazAx(i + 8, 0) = Rs.Fields(i + 226).Value   'ΕΡΓΑΣΙΑΚΑ ΕΤΗ
                    Kin.KergazAx(i + 8, 1) = Rs.Fields(i + 230).Value '    ΕΡΓΑΖΟΜΕΝΟΥ
                    Kin.KergodAx(i + 8, 0) = Rs.Fields(i + 234).Value   'ΜΗΝΕΣ
                    Kin.KergodAx(i + 8, 1) = Rs.Fields(i + 238).Value '    ΕΡΓΑΖΟΜΕΝΟΥ
                End If
                If i <= 5 Then
                    Kin.KdtAsth(i) = Rs.Fields(i + 37).Value      'ΑΝΑΛΥΣΗ ΑΣΘΕΝ Α'ΘΜΙΑΣ
                    Kin.KhrAsth(i) = Rs.Fields(i + 43).Value      'ΑΝΑΛΥΣΗ ΑΣΘΕΝ Α'ΘΜΙΑΣ
                    Kin.KprAsth(i) = Rs.Fields(i + 49).Value      'ΑΝΑΛΥΣΗ ΑΣΘΕΝ Α'ΘΜΙΑΣ
                    ' Each of fields 55 to 60 carries two 8-character parts, so six fields fill
                    ' twelve KasthDt entries; for i=2, field 57 fills entries 4 and 5.
                    Kin.KasthDt(i * 2) = Mid(Rs.Fields(i + 55).Value, 1, 8)    'ΑΣΘΕΝ Α'ΘΜΙΑΣ ΕΤΟΣ Μφ / ΜΗΝΑΣ
                    Kin.KasthDt(i * 2 + 1) = Mid(Rs.Fields(i + 55).Value, 9, 8)                 'Μ ΑΣΘΕΝΕΙΑΣ
                    Kin.KflAsth(i) = Val(Mid(Rs.Fields(61).Value, i + 1, 1))
                End If
                If i <= 2 Then
                    ' Fields 154 to 156 each give two trimmed 8-character parts, filling Kadeia 0
                    ' to 5.
                    Kin.Kadeia(i * 2) = Trim(Mid(Rs.Fields(i + 154).Value, 1, 8))    'ΑΔΕΙΑ / ΜΕ ΑΠΟΔΟΧΕΣ ΕΤΟΣ / ΕΤΟΣ
                    Kin.Kadeia(i * 2 + 1) = Trim(Mid(Rs.Fields(i + 154).Value, 9, 8))  'ΑΔΕΙΑ / ΜΕ ΑΠΟΔΟΧΕΣ ΕΤΟΣ / ΜΗΝΑΣ
                End If
                If i <= 29 Then
                    ' Thirty slots per column: fields 159 to 188 fill column 0 and fields 189 to
                    ' 218 fill column 1.
                    Kin.Ksposo(i, 0) = Rs.Fields(i + 159).Value       'ΑΝΑΛΥΣΗ ΣΠΟΥΔΩΝ ΤΑΚΤΗ ΣΥΝΤΑΞΙΜΑ
                    Kin.Ksposo(i, 1) = Rs.Fields(i + 189).Value      'ΑΝΑΛΥΣΗ ΣΠΟΥΔΩΝ ΤΑΚΤΗ ΜΗ ΣΥΝΤΑΞΙΜΑ
                End If
                ' Field 64 holds one digit per day. Khmerol and Ohmerol get the same 31 values, so
                ' Ohmerol holds a copy of the calendar as loaded.
                Kin.Khmerol(i) = Val(Mid(Rs.Fields(64).Value, i + 1, 1))
                Kin.Ohmerol(i) = Val(Mid(Rs.Fields(64).Value, i + 1, 1))
            Next
            ' The checks run in order and a later match wins. With Kapod=8 and Kisol<>0 the result
            ' is 3; if none is true, ApdType stays 0.
            If Kin.Kapod = 8 Then
                ApdType = 1
            End If
            If Kin.Kprim <> 0 Then
                ApdType = 2
            End If
            If Kin.Kisol <> 0 Then
                ApdType = 3
            End If
            ' Read again below with Mid at positions 3-4 and 5-8 for the 25-year test.
            YperVers = Rs.Fields(Rs.Fields.Count - 1).Value
        Else
            ' Zeroing year and month marks the record as not found for the checks further down.
            Kin.Ketos = 0 : Kin.Kmonth = 0
            YperVers = ""
        End If
        Rs.Close()
        ' LoadKinErgApod runs only when year and month are both non-zero.
        If Kin.Ketos <> 0 And Kin.Kmonth <> 0 Then
            LoadKinErgApod(Kin)
        End If
        ' Worker-level settings are read even when the month row is missing.
        Rs.Open("Select EasfKlash,Eperiod,EhmGenDt,Eorism,EgramGnos From Ergaz Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            ' Field 2 is rearranged by position as characters 5-8, then 3-4, then 1-2, so
            ' "15032001" becomes "20010315".
            Kin.EhmGenDt = Mid(Rs.Fields(2).Value, 5, 4) & Mid(Rs.Fields(2).Value, 3, 2) & Mid(Rs.Fields(2).Value, 1, 2)
            ' The Ergaz class is taken only when both flags are set; otherwise KlashType stays 0.
            If Reload And ErgKlash Then
                KlashType = Rs.Fields(0).Value  'ΟΜΑΔΑ ΕΡΓΑΖΟΜΕΝΟΥ
            End If
            Kin.Period = Rs.Fields(1).Value          'Περίοδος
            Kin.Orism = Rs.Fields(3).Value
            ' Only the first character of EgramGnos is used, through Val.
            Kin.IuseKlash = Val(Mid(Rs.Fields(4).Value, 1, 1))  'ΟΜΑΔΑ Γνώσης στο παρόν πρόγραμμα
        End If
        Rs.Close()
        ' Ietos and Imonth use Kin's year and month as they stand now, including the zeros set
        ' when no Kins row was found.
        Rs.Open("Select * From KinsIst Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ietos=" & Kin.Ketos & " And Imonth=" & Kin.Kmonth & " And Iapod=" & Kin.Kapod, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            ' The override needs both ErgKlash and a non-zero class; otherwise field 5 of KinsIst
            ' is used.
            If ErgKlash And KlashType <> 0 Then
                Kin.IasfKlash = KlashType
            Else
                Kin.IasfKlash = Rs.Fields(5).Value    'ΑΣΦΑΛ ΤΑΞΗ
            End If
            Kin.Iklash = Rs.Fields(47).Value     'ΚΛΑΔΟΣ ΕΡΓΑΖΟΜΕΝΟΥ
            ' Fields 48 and 49 are read only when the table has that many columns, so the code
            ' also runs against a KinsIst table without them.
            If Rs.Fields.Count > 48 Then Kin.IapolTyp = Rs.Fields(48).Value    'ΑΠΟΛΟΓΙΣΤΙΚΗ ΜΟΝΑΔΑ ΤΥΠΟΣ
            If Rs.Fields.Count > 49 Then Kin.Itsmede = Rs.Fields(49).Value       'ΕΠΙΔΟΜΑ ΜΕΤΑΚΕΝΩΣΗΣ
            Kin.Ifor = Rs.Fields(77).Value                'ΦΟΡΕΑΣ ΤΗΣ ΙΔΙΑΙΤΕΡΗΣ ΜΑΣ ΠΑΤΡΙΔΑΣ
            Kin.Itekna = Rs.Fields(6).Value      'ΠΑΙΔΙΑ
            Kin.IsyntFmy = Rs.Fields(7).Value '  ΣΥΝΤΕΛΕΣΤΗΣ ΦΟΡΤΟΘΕΣΙΑΣ
            Kin.Ichild = Rs.Fields(8).Value      'ΣΥΖΥΓΟΣ
            Kin.Iekath = Rs.Fields(9).Value      'ΕΚΑΘΕ ΦΟΙΤΗΤΗΣ
            Kin.IyperTekm = Rs.Fields(10).Value   'ΣΥΝΤΕΛΕΣΤΗΣ ΥΠΕΡΑΝΤΙΚΟΥ ΤΕΚΜΗΡΙΩΣΗΣ
            Kin.IyperCalc = Rs.Fields(11).Value   'ΥΠΕΡΑΝΤΙΚΟΣ ΥΠΟΛΟΓΙΣΜΟΣ
            Kin.IasfHm = Rs.Fields(12).Value      'ΑΣΦΑΛ ΕΙΣΦΟΡ ΕΡΓΑΖΟΜΕΝΟΥ
            Kin.IypalOrom = Rs.Fields(13).Value   'ΓΙΑ ΥΠΑΛΛΗΛΟΥΣ ΟΡΟΜΙΣΘΙΟΥΣ
            Kin.IadEidSk = Rs.Fields(105).Value   '-ΕΙΔΙΚΟΤΗΤΑ Υ.ΕΚΤ.
            ' YperVers gives the month at characters 3-4 and the year at 5-8. The test is true
            ' when year+25 is later than Ketos, or equals it with that month at or after Kmonth.
            ' It also needs IypalOrom to be at most 2, or exactly 4. For "15032001" and Ketos
            ' 2026, Kmonth 3 gives true and Kmonth 4 gives false. Computed only when a KinsIst row
            ' exists.
            Kin.Is25Year = ((Val(Mid(YperVers, 3, 2)) >= Kin.Kmonth And Val(Mid(YperVers, 5, 4)) + 25 = Kin.Ketos) Or Val(Mid(YperVers, 5, 4)) + 25 > Kin.Ketos) And (Kin.IypalOrom <= 2 Or Kin.IypalOrom = 4)
            Kin.IorioAsf = Rs.Fields(14).Value  'ΟΡΙΟ ΑΣΦΑΛ ΕΙΣΦ
            Kin.IeisfTekm = Rs.Fields(15).Value       'ΕΙΣΦΟΡΑ ΤΕΚΜΗΡΙΩΣΗΣ
            Kin.IamoibTekm = Rs.Fields(16).Value      'ΑΜΟΙΒΗ ΤΕΚΜΗΡΙΩΣΗΣ
            ' Max4d40hDays serves as a column index here and in the KinsApd loop, and as a slot
            ' number in the KinsAna loop, so changing it moves all three.
            Kin.Iepox = Rs.Fields(Max4d40hDays).Value        'ΕΠΟΧΙΚΟΤΗΤΑ 40/4
            Kin.Ieee = Rs.Fields(18).Value          'ΕΝΤΑΞΗ ΕΕΕ
            Kin.Imee = Rs.Fields(19).Value         'ΕΞΑΙΡΕΣΗ ΕΕΕ
            Kin.Iprosayx = Rs.Fields(20).Value    'ΠΡΟΣΟΧΗ ΑΥΞ
            Kin.IactSymb = Rs.Fields(21).Value
            Kin.IsymbStart = Rs.Fields(22).Value
            Kin.Iplhres = Rs.Fields(23).Value     '     ΠΛΗΡΗΣ ΑΠΑΣΧΟΛΗΣΗ
            Kin.Ifull = Rs.Fields(24).Value     '     ΠΛΗΡΗΣ ΕΡΓΑΣΙΑ
            Kin.Iweek = Rs.Fields(25).Value       '     ΟΛΟΝΥΧΤΕΡΕΥΣΗ
            Kin.Ihours = Rs.Fields(26).Value       '     ΩΡΑΡΙΟ
            Kin.I45 = Rs.Fields(87).Value          'ΠΕΝΘΗΜΕΡΗ ΑΠ
            Kin.IgenProyp = Rs.Fields(27).Value   'ΓΕΝΙΚΑ ΠΡΟΗΓΟΥΜΕΝΑ
            Kin.IkladProyp = Rs.Fields(28).Value  'ΠΡΟΗΓΟΥΜΕΝΑ ΣΤΟΝ ΤΟΜΕΑ
            Kin.IapolProyp = Rs.Fields(29).Value  'ΑΠΟΛΥΤΟ ΠΡΟΗΓΟΥΜΕΝΑ
            Kin.IsumDays = Rs.Fields(30).Value      'ΣΥΝΟΛΟ ΗΜΕΡΩΝ ΓΙΑ ΤΙΣ Α'ΟΜΑΔΕΣ ΤΙΜΟΔΙΑΤΑΞΕΩΝ
            Kin.IcalcType = Rs.Fields(31).Value   'ΣΥΝΤΕΛΕΣΤΗΣ ΥΠΟΛΟΓΙΣΜΟΥ
            ' Imk(0) and Imk(1) come from fields 32 and 46, which are not neighbouring columns.
            Kin.Imk(0) = Rs.Fields(32).Value      'ΕΡΓ ΜΗΝΕΣ ΚΕΝΟΥΡΙΟΥ ΤΑΚΤ ΚΑΙ ΤΕΛΕΥΤΑΙΟΥ    'Μ.Κ Μ.Κ+2
            Kin.Imk(1) = Rs.Fields(46).Value      'ΕΡΓ ΜΗΝΕΣ ΚΕΝΟΥΡΙΟΥ ΤΑΚΤ ΚΑΙ ΤΕΛΕΥΤΑΙΟΥ    'Μ.Κ+1 Μ.Κ+3
            ' The first and last flags are true when Reload is set or IactSymb is 0. The call
            ' comes after IactSymb is read and before Iorario is loaded.
            LoadKinSymb(Kin, Reload Or Kin.IactSymb = 0, False, True, Reload Or Kin.IactSymb = 0)
            Kin.Iorario = Rs.Fields(39).Value    'ΕΒΔΟΜΑΔΙΑΙΟ ΩΡΑΡΙΟ
            ' Called right after Iorario is stored.
            LoadKinOrario(Kin, False)
            Kin.Ikad = Rs.Fields(41).Value        'ΩΡΕΣ ΚΑΘΗΚΟΝΤΟΣ
            Kin.IkadEid = Rs.Fields(42).Value    'ΕΙΔΙΚΟΤ ΩΡΕΣ ΚΑΘΗΚΟΝΤΟΣ
            ' Called after both Ikad and IkadEid are stored.
            LoadKinKadEid(Kin)
            Kin.IeidAsf = Rs.Fields(43).Value   'ΕΙΔ ΙΚΟΤΗΤΑ ΥΕΚΤ
            Kin.IergMonth = Rs.Fields(44).Value       'ΑΝΑΓΩΓΗ ΜΗΝΩΝ ΣΕ ΕΤΗ
            Kin.Iepag = Rs.Fields(45).Value      'ΕΠΑΓΓ
            Kin.KposUsed(0) = Rs.Fields(50).Value    'ΜΗΝΑΣ ΠΟΝΤΟΥ ΤΕΛΕΥΤΑΙΟΥΑΤΜΕΝΟΥ
            Kin.KposUsed(1) = Rs.Fields(51).Value    'ΜΗΝΑΣ ΠΟΝΤΟΥ ΤΕΛΕΥΤΑΙΟΥΑΤΜΕΝΟΥ -το ιστορικό
            Kin.KepidDays = Rs.Fields(76).Value    'ΗΜΕΡΕΣ ΤΥΠΟΥ ΣΤΟ ΦΥΛΑΡΙΟ ΕΠΙΔΟΜΑΤΩΝ
            Kin.KhasEpid = Rs.Fields(78).Value    'ΗΜΕΡΕΣ ΤΥΠΟΥ ΣΤΟ ΦΥΛΑΡΙΟ ΕΠΙΔΟΜΑΤΩΝ
            Kin.KuseSymb = Rs.Fields(79).Value    'Χρησιμοποιεί Ενημέρωση Συμβασιούχου
            Kin.IeisfAll = Rs.Fields(80).Value   'ΕΙΣΦΟΡΕΣ Α'ΜΕΤΑΒΑΤΙΚΗ
            Kin.IorMhn = Rs.Fields(81).Value   'ΟΡΑΡΙΟΣ ΜΗΝΑΣ
            Kin.IorEtos = Rs.Fields(82).Value    'ΟΡΑΡΙΟΣ ΕΤΟΣ
            Kin.Idaskal = Rs.Fields(83).Value     'ΔΑΣΚΑΛΟΣ
            Kin.KhmerCh = Rs.Fields(84).Value   'ΗΜΕΡΕΣ ΧΩΡΙΣ ΑΠΟΔΟΧΕΣ
            Kin.IwrkArg = Rs.Fields(85).Value   'ΣΤΙΒΑΜΜΕΝΗ ΕΡΓΑΣΙΑ
            Kin.Ixart = Rs.Fields(86).Value   'ΚΕΝΟΥΡΙΟ ΤΕΛΕΥΤΑΙΟ for Year Exit
            ' The second loop fills epidoma slots 0 to 4, Iores rows 0 to 6, and KposAxia and
            ' DaysYear 0 to 11.
            For i = 0 To 11
                If i <= 4 Then
                    'ΑΝΑΛΥΣΗ ΕΠΙΔΟΜΑΤΩΝ ΚΑΙ ΤΑΜΕΙΟΥ
                    Kin.IepidCod(i) = Trim(Mid(Rs.Fields(33).Value, i * 4 + 1, 4))
                    ' The same loader as in the month loop, now with True, for the KinsIst codes
                    ' packed in field 33 in 4-character steps.
                    LoadKinEpi(Kin, i, True)
                    Kin.IepidAxia(i) = Rs.Fields(i + 34).Value       'ΑΞΙΑ ΕΠΙΔΟΜΑΤΩΝ
                    Kin.Kexodo(i) = Rs.Fields(i + 88).Value            'Expense Epidomatos
                End If
                If i <= 6 Then
                    ' Field 40 holds two 70-character blocks, and row i takes two 5-character
                    ' parts from each. For i=1, Iores reads characters 11-15 and 16-20 from the
                    ' first block and 81-85 and 86-90 from the second.
                    Kin.Iores(i, 0) = Mid(Rs.Fields(40).Value, i * 10 + 1, 5) 'ΝΟΜ ΣΤΑΘ 
                    Kin.Iores(i, 1) = Mid(Rs.Fields(40).Value, i * 10 + 6, 5) 'ΤΕΛΕΥ ΣΤΑΘΕΡΟΠ
                    Kin.Iores(i, 2) = Mid(Rs.Fields(40).Value, i * 10 + 71, 5) 'Εκ παραλλήλου εξοφλήσεις
                    Kin.Iores(i, 3) = Mid(Rs.Fields(40).Value, i * 10 + 76, 5) 'Εκ παραλλήλου εξοφλήσεις    τελ ρυθμ
                End If
                ' KposAxia columns come from fields 52-63 and 64-75, and DaysYear from fields
                ' 93-104.
                Kin.KposAxia(i, 0) = Rs.Fields(i + 52).Value  'ΕΙΔΙΚ ΕΚΠΑΙΔ, ΑΝΑΡΙΘΜΗΤ
                Kin.KposAxia(i, 1) = Rs.Fields(i + 64).Value    'ΕΙΔ ΕΚΠΑΙΔ, ΑΝΑΡΙΘΜΗΤ
                Kin.DaysYear(i) = Rs.Fields(i + 93).Value
            Next i
        End If
        Rs.Close()
        ' Runs after KinsIst is closed, whether or not a KinsIst row was found.
        LoadKinEpid(Kin)
        If ReadAll Then
            ' Ordered by AapdType, so the slots fill in that order.
            Rs.Open("Select * From KinsApd Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Aetos=" & Kin.Ketos & " And Amonth=" & Kin.Kmonth & " And AapodType=" & Kin.Kapod & " Order By Ccode,Ecode,Aetos,Amonth,AapodType,AapdType", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                ' Rows fill slots from 0 upward; after 60 rows the loop stops and any further rows
                ' are ignored.
                Apd = 0
                Rs.MoveFirst()
                Do
                    Kin.Atype(Apd) = Rs.Fields(5).Value
                    Kin.Adays(Apd) = Rs.Fields(6).Value
                    Kin.Ahmer(Apd) = Rs.Fields(7).Value
                    Kin.Aapod(Apd) = Rs.Fields(8).Value
                    Kin.AergazAx(Apd) = Rs.Fields(9).Value
                    Kin.AergodAx(Apd) = Rs.Fields(10).Value
                    Kin.Aeee(Apd) = Rs.Fields(11).Value
                    Kin.Amee(Apd) = Rs.Fields(12).Value
                    Kin.Akyriak(Apd) = Rs.Fields(13).Value
                    Kin.Apaket(Apd) = Rs.Fields(14).Value
                    Kin.Aepik(Apd) = Rs.Fields(15).Value
                    Kin.Aapo(Apd) = Rs.Fields(16).Value
                    Kin.Aeos(Apd) = Rs.Fields(Max4d40hDays).Value
                    Kin.Apos(Apd) = Rs.Fields(18).Value
                    Rs.MoveNext()
                    Apd = Apd + 1
                    If Apd > 59 Then Exit Do
                Loop Until Rs.EOF
            End If
            Rs.Close()
            ' Calendar data from KinsHmer is read only for Kapod 0.
            If Kin.Kapod = 0 Then
                ' The previous month's last-week hours go into XlstWeekHours(0). For January the
                ' query wraps to December of the previous year, so Ketos 2024 with Kmonth 1 reads
                ' year 2023, month 12.
                If Kin.Kmonth > 1 Then
                    Rs.Open("Select XlstWeekHours From KinsHmer Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And " & "Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth - 1, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    Rs.Open("Select XlstWeekHours From KinsHmer Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And " & "Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Xetos=" & Kin.Ketos - 1 & " And Xmonth=12", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If
                If Rs.RecordCount > 0 Then Kin.XlstWeekHours(0) = Rs.Fields(0).Value
                Rs.Close()
                Rs.Open("Select Xhmer,Xores1,Xores2,Xores3,Xores4,Xmo,XlstWeekHours From KinsHmer Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    ' Field 0 holds three 31-character day strings back to back, at characters
                    ' 1-31, 32-62 and 63-93.
                    Kin.Xhmer = Mid(Rs.Fields(0).Value, 1, 31)    'ΗΜΕΡΟΛΟΓΙΟ
                    Kin.Xadia = Mid(Rs.Fields(0).Value, 32, 31)    'ΗΜΕΡΟΤΑΞΗ Adeia
                    Kin.Xasth = Mid(Rs.Fields(0).Value, 63, 31)    'ΗΜΕΡΟΛΟΓΙΟ  ΑΣΘΕΝΕΙΩΝ
                    For i = 0 To 30
                        ' Each of the four hour fields packs 31 entries of 5 characters; day index
                        ' i starts at character i*5+1, so index 2 starts at character 11.
                        Kin.Xores(i, 0) = Mid(Rs.Fields(1).Value, i * 5 + 1, 5)
                        Kin.Xores(i, 1) = Mid(Rs.Fields(2).Value, i * 5 + 1, 5)
                        Kin.Xores(i, 2) = Mid(Rs.Fields(3).Value, i * 5 + 1, 5)
                        Kin.Xores(i, 3) = Mid(Rs.Fields(4).Value, i * 5 + 1, 5)
                    Next i
                    Kin.Xmo = Rs.Fields(5).Value   'ΩΡΑΡΙΟ ΑΝΑ ΑΔΕΙΑ
                    ' This month's value goes into slot 1, beside the previous month's value in
                    ' slot 0.
                    Kin.XlstWeekHours(1) = Rs.Fields(6).Value
                End If
                Rs.Close()
            End If
            ' ApdType selects one analysis set; when no check set it, rows with Atype 0 are read.
            Rs.Open("Select * From KinsAna Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Aetos=" & Kin.Ketos & " And Amonth=" & Kin.Kmonth & " And Atype=" & ApdType, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                Do
                    ' The slot depends on field 5. Types 0 and 6 go to their month minus 1, so
                    ' month 5 goes to slot 4; types 1 to 5 go to slots 12 to 16, so type 3 goes to
                    ' slot 14; type 7 goes to slot Max4d40hDays.
                    Select Case Rs.Fields(5).Value
                        Case 0, 6
                            Apd = Rs.Fields(7).Value - 1
                        Case 1, 2, 3, 4, 5
                            Apd = 11 + Rs.Fields(5).Value
                        Case 7
                            Apd = Max4d40hDays
                    End Select
                    Kin.Yapod(Apd) = Rs.Fields(5).Value
                    Kin.Yetos(Apd) = Rs.Fields(6).Value
                    Kin.Ymonth(Apd) = Rs.Fields(7).Value
                    Kin.Ymisthos(Apd) = Rs.Fields(8).Value
                    Kin.Yaxia3(Apd) = Rs.Fields(21).Value
                    Kin.YprosDoro(Apd) = Rs.Fields(27).Value
                    Kin.Yeee(Apd) = Rs.Fields(44).Value
                    Kin.Ysposo(Apd) = Rs.Fields(45).Value
                    Kin.Yfmy(Apd) = Rs.Fields(46).Value
                    ' For each row, 12 values come from fields 9-20 and 5 from fields 22-26.
                    ' Twelve year and month parameters are split between fields 28-43 and fields
                    ' 47-54.
                    For i = 0 To 11
                        Kin.Yaxia(Apd, i) = Rs.Fields(i + 9).Value
                        If i <= 4 Then Kin.YepidAxia(Apd, i) = Rs.Fields(i + 22).Value
                        If i <= 7 Then
                            Kin.YergazAx(Apd, i) = Rs.Fields(i + 28).Value
                            Kin.YergodAx(Apd, i) = Rs.Fields(i + 36).Value
                        End If
                        If i <= 3 Then
                            Kin.YergazAx(Apd, i + 8) = Rs.Fields(i + 47).Value
                            Kin.YergodAx(Apd, i + 8) = Rs.Fields(i + 51).Value
                        End If
                    Next i
                    Rs.MoveNext()
                Loop Until Rs.EOF
            End If
            Rs.Close()
        End If
        ' Computed on every call from the values loaded above. True when Ifull=1, Iplhres=1 and
        ' Ergasimes is at most 5, or when Ifull=0, Iplhres=1 and Iweek is at least 3. Never true
        ' when IypalOrom is 2.
        Kin.Ipenth = ((Kin.Ifull = 1 And Kin.Iplhres = 1 And Ergasimes(Kin) <= 5) Or (Kin.Ifull = 0 And Kin.Iplhres = 1 And Kin.Iweek >= 3)) And Not (Kin.IypalOrom = 2)
        ' The remaining data loads only for a found month, and FixHmerol runs after LoadKinRest.
        If ReadRest And Kin.Ketos <> 0 And Kin.Kmonth <> 0 Then
            LoadKinRest(Kin, False, False, True, LoadAllEnerg)
            FixHmerol(Kin)
        End If
        ' CalcKinSums runs after the ReadAll arrays are filled, and after LoadKinRest and
        ' FixHmerol when those ran.
        If ReadAll Then CalcKinSums(Kin)
        If LoadYper Then
            ' Rows come in day order and fill slots 0 up to 59; the text columns are trimmed.
            Rs.Open("Select Yday,Ytype,Yapo,Yeos,Oapo,Oeos,Repo From KinsYper Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Yetos=" & Kin.Ketos & " And Ymonth=" & Kin.Kmonth & " Order By Ccode,Ecode,Yetos,Ymonth,Yday", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                Apd = 0
                Do
                    Kin.Yday(Apd) = Rs.Fields(0).Value
                    Kin.Ytypes(Apd) = Rs.Fields(1).Value
                    Kin.Yapo(Apd) = Trim(Rs.Fields(2).Value)
                    Kin.Yeos(Apd) = Trim(Rs.Fields(3).Value)
                    Kin.Oapo(Apd) = Trim(Rs.Fields(4).Value)
                    Kin.Oeos(Apd) = Trim(Rs.Fields(5).Value)
                    Kin.Repo(Apd) = Trim(Rs.Fields(6).Value)
                    Rs.MoveNext()
                    Apd = Apd + 1
                    If Apd > 59 Then Exit Do
                Loop Until Rs.EOF
            End If
            Rs.Close()
        End If
        ' VB's And binds tighter than Or, so the IypalOrom <= 2 test applies only to Kapod 7;
        ' kinds 1, 2, 3, 4 and 6 qualify on the LoadCalc flag alone.
        If LoadCalc And (Kin.Kapod = 1 Or Kin.Kapod = 2 Or Kin.Kapod = 3 Or Kin.Kapod = 4 Or Kin.Kapod = 6 Or Kin.Kapod = 7 And Kin.IypalOrom <= 2) Then
            CalcDays(Kin, j, m, False, False, True, True, False, False, False, False)
        End If
        ' ProgCode is set only when an ErgRest row exists; otherwise Kin keeps whatever value it
        ' already held.
        Rs.Open("Select ProgCode From ErgRest Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then Kin.ProgCode = Trim(Rs.Fields(0).Value)
        Rs.Close()
        ' Drops the recordset reference after its last Close.
        Rs = Nothing
    End Sub
End Module
