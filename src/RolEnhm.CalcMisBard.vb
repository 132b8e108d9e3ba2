Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class RolEnhm
	Inherits System.Windows.Forms.Form
	Private Sub CalcMisBard()
		'Καθε φορα που βγηκε το εργαζομενο(+ κενό + κωδικός + μεγαλύτερο του 000 και μικρότερο από 2000) :
		If Not ErgOk() Then Exit Sub
		' Καθε φορα που  βγηκε το εργαζομενο οι θερμιδες αετετιθενται στο 0 (0 μηνος(31 ημερες)+0 συνολο)
		ApokTm = Val(XrApok.Text)
		' A nonzero field 134 replaces the tolerance typed in the form. ApokTm is a Byte, so a
		' value above 255 throws OverflowException.
		If RstRslt.Fields(134).Value <> 0 Then ApokTm = RstRslt.Fields(134).Value
		' Φτειαχνουμε τον διναμικο πινακα ωστε να υπολογιζονται οι μερες τις επιλεγμενης του προγρ. εργαζ. χρονου.
		For I = 0 To 30
			Dyper(I, 0) = 0
			Dyper(I, 1) = 0
			Dyper(I, 2) = 0
			Dyper(I, 3) = 0
			Dyper(I, 4) = 0
			Dyper(I, 5) = 0
			Dyper(I, 6) = 0
			DapTm(I) = 0
		Next 
		Eyper(0) = 0
		Eyper(1) = 0
		Eyper(2) = 0
		Eyper(3) = 0
		Eyper(4) = 0
		Eyper(5) = 0
		Eyper(6) = 0
		EapTm = 0
		' One character per day of the month, all "0" at first. Each day with an even number of
		' punches is set to "1".
		EdayWrk = New String("0", GetMaxMonthDay(CShort(Val(Etos.Text)), CShort(Val(Mon.Text))))
		Dim Logik As Boolean
		Dim Bard As Byte
		' Recs must be sorted by code and then date. The loop stops at the first record with a
		' different code.
		I = ErgPos - 1
		Do
			' Ψαχνουμε το πεδίο kwd  στο dataset για να δούμε αν είναι ένα από τα πεδία του πίνακα ergaz.
			' αν βρεθεί το εργαζόμενο τότε η μεταβλητή logik γίνεται true. και εκτελούνται οι εντολές του if μέχρι το end if.
			'Αν η συνθήκη για το if είναι false τότε βγαίνει από το rolhour.
			If Trim(Recs(I).Code) <> Trim(RstRslt.Fields(133).Value) Then Exit Do
			' κανει αλμα στα επόμενα rec που ειναι μεγαλύτερα απο το rec 10000 = 0000+ εργαζ. κωδ.(π.χ 10001) του εργαζ.
			' ωστε να βρει το καταχωρείμενο ωράριο του ιδιου εργαζ. αν υπάρχει για την ιδια μέρα πχ θα γίνει αύξηση του πινακα κατα 1 λογο κωδ εργαζ. που θα υπάρχει ποπαν
			' μεσα στον πινακα τοτε η μεταβλητή CntKin δήλωνει το πόσα φορά κατάχωρείθηκε ωράριο σε μια μέρα για τον κωδικο που βρήκαμε στο πινακα ergaz.
			CntKin = 0
			' This counts the consecutive records for the same code and date. CntKin is a Byte, so
			' more than 255 punches on one day overflow.
			For J = I To TotRecs
                ' κανει αλμα στα επόμενα rec που ειναι μεγαλύτερα απο το rec 10000 = 0000+ εργαζ. κωδ.(π.χ 10001) του εργαζ.
                'ωστε να βρει το καταχωρείμενο ωράριο του ιδιου εργαζ. αν υπάρχει για την ιδια μέρα πχ θα γίνει αύξηση του πινακα κατα 1 λογο κωδ εργαζ. που θα υπάρχει πολλες φορες
                ' μεσα στον πινακα τοτε η μεταβλητή STkin δήλωνει. το πόσα φορά κατάχωρείθηκε ωράριο σε μια μέρα για τον κωδικο που βρήκαμε στο πινακα ergaz.
                If Trim(Recs(J).Code) <> Trim(RstRslt.Fields(133).Value) Or Recs(I).Idate <> Recs(J).Idate Then Exit For
				CntKin = CntKin + 1
			Next J
			'CntKin = Number of rec στην ημέρα
			If CntKin Mod 2 = 0 Then
				' κανει αλμα στα επόμενα rec που ειναι μεγαλύτερα απο το rec 10000 = 0000+ εργαζ. κωδ.(π.χ 10001) του εργαζ.
				ReDim DayHrs(-1 + CntKin \ 2)
				K = 0
				Hr30 = False
				For J = I To I + CntKin - 1 Step 2
                    ' Itime holds HHMM. Records are paired in order, so each even position is a
                    ' clock-in and the next one is its clock-out.
                    DayHrs(K).InHr = Val(Mid(Recs(J).Itime, 1, 2))
                    DayHrs(K).InMin = Val(Mid(Recs(J).Itime, 3, 2))
                    DayHrs(K).OutHr = Val(Mid(Recs(J + 1).Itime, 1, 2))
                    DayHrs(K).OutMin = Val(Mid(Recs(J + 1).Itime, 3, 2))
                    'Αν το ωράριο του εργαζόμενου που Διαβάζετε έιναι πχ  Απο 20:00 έως ανεπομένης στις 08:00
                    'Πρέπει να αλλάξει σε απο 16:30 εως 8:00 ,για να δούλεφουν αντίστοιχα ο αλγόριθμος.
                    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    If (DayHrs(K).OutHr - DayHrs(K).InHr) < 15 Then GoTo Ton
                    ' A pair whose out hour is 15 or more above its in hour is swapped, with the
                    ' earlier time moved forward 24 hours, so 06:00 and 22:00 become 22:00 to
                    ' 30:00. Hr30 then tells the night checks to treat hours below 30 as night.
                    Hr30 = True
                    Whrs = DayHrs(K)
                    DayHrs(K).InHr = Whrs.OutHr
                    DayHrs(K).InMin = Whrs.OutMin
                    DayHrs(K).OutHr = Whrs.InHr + 24
                    DayHrs(K).OutMin = Whrs.InMin
                    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
Ton:
					K = K + 1
				Next J
                'Προγραμματισμένο Ωράριο (Πρωί-απόγευμα-βραδυ)
                'οι μεταβλητές For a = 0 t0 2 etc.. ανήκουν στον πίνακα Oores(0 to 2,0 to 1,0 to 1)
                'Στο πίνακα αυτό εγγράφεται το Ωράριο ,δηλαδή η αρχή και το τέλος του πρωινού,απογευματινού, βραδυνού ωραρίου
                'π.χ Oores(0,0,0) = αρχή του πρωινού, οres(0,1,0) = ώρα τέλους πρωινού. Επίσης Oores(0,0,1) = λεπτό εναρξης πρωινου Oores(0,1,1) λεπτό τέλους πρωινου
                ' με J>0 εντοπίζεται αρχικά ο άξονας  του Ωρολογίου και το πλήθος των ελέγχων(δυο ή ανα εβδομαδα),ενώ με J <2 εντοπιζεται
                ' ο αριθμός του εργαζομένου στον άξονα αυτό.
                For J = 0 To 2
                    ' The shift is picked from the midpoint hour of the first pair only, so 08:00
                    ' to 16:00 gives 12. If no shift contains it, Bard keeps the previous day's
                    ' value, or 0 on the first day.
                    If (DayHrs(0).OutHr + DayHrs(0).InHr) / 2 >= Oores(J, 0, 0) And (DayHrs(0).OutHr + DayHrs(0).InHr) / 2 <= Oores(J, 1, 0) Then
                        ' Αν το J επαληθευει την συνθήκη το προγρ. ωραριο η λουπα δεν συνεχίζει Αυτό που εντοπίζει είναι περιπτωσεις π.χ προγρ.ωραριο 12.00 , 16.00 , 20.00
                        '  η πρωτη περιπτωση το πρωινό  η δευτερη το απογευματινο κ.ο.κ της προγς. βάρδιας , που αφορα τον
                        ' αριθμο που πηχαίνει αυτο το καταχωρημένο wrario στον πίνακα oores().
                        Bard = J
                        ' με το exit εντοπίζεται ο άξονας  του Ωρολογίου του Εργαζομένου στo οποιο επερε την κίνησή του(πρωί,απόγευμα,βράδυ)
                        Exit For
                    End If
                    ' Στον πίνακα Oyper εγγραφονται σε ώρες και λεπτά το ωράριο που αντιστοιχεί σε μια μέρα(πρώτη , δεύτερη , μέσα στο μήνα)
                    ' J πρωινο ή απογευματινό ή βραδυνό.
                Next 'J
                ArgDay = False
                ' Idate is YYYYMMDD, and it is compared as DDMM with the first four characters of
                ' each holiday entry. Entries 20 to 29 are checked only when field 147 is 1.
                For J = 0 To 19 + IIf(RstRslt.Fields(147).Value = 1, 10, 0)
                    ' αν το αργιο ειναι αργια  το αρχειο δραμ που ειναι κωδδικοποιμενο σύμφωνα με τον ημερ. μηνα
                    ' Αρχικά ο πίνακας Cargies() στον προγραμμα CompIn διαβάζεται απο το αρχειο Kath.dat(=onom10),
                    ' οπου εντοπίζονται ανα έτος οι αργίες. Το αρχείο αυτο Μπορει να τροποποιείται .
                    ' Στο J=20 εντοπίζεται η Κυριακή, σύμφωνα με τον πίνακα CargiesMera και τις ώρες που καταχωρέιται στο CompIn form
                    ' αρα αν το αρχειο είναι κυριακή τότε εάν εκεί εργαστεί ομάς το Flex μετατρεπεται σε overFLx με ανάλογη διαγραφή του Flxt
                    ' με την συνθήκη gloval.Cargiesmera=true.
                    If Mid(Recs(I).Idate, 7, 2) & Mid(Recs(I).Idate, 5, 2) = Mid(GlComp.Cargies(J), 1, 4) Then ArgDay = True : Exit For ' αρχικότ. ArgDayargies = False
                Next 'J
                ' The date string is built as day/month/year, so CDate relies on the current
                ' culture reading that order. Weekday counted from Monday gives 7 only for Sunday.
                ArgDay = ArgDay Or Weekday(CDate(Mid(Recs(I).Idate, 7, 2) & "/" & Mid(Recs(I).Idate, 5, 2) & "/" & Mid(Recs(I).Idate, 1, 4)), vbMonday) = 7 ' Ολα τα Σαββατοκυριακα
                ' Τώρα από τα ωράρια που καταχωρήθηκαν στο πρόγραμμα CompIn στο πεδίο drama του αρχείου Ergas.btr
                ' Αλλάζει το πεδίο της φύλλο απουσιών,πχ αν Εχει κάνει βραδυνό ωράριο σημαίνει ότι και δουλεύει και το Σαββατοκύριακό
                ' Αναλαμβάνει 1 βάρδια , αντίθετα αν εχει πρωί , απόγευμα  δεν δουλεύει αναγκαστικά 's Saturday' Σαββατό αυτά τροποποιούνται αν
                ' Παρύχονται θετικές  ή αρνητικές απουσίες.
                Mid(EdayWrk, Val(Mid(Recs(I).Idate, 7, 2)), 1) = "1" ' Καταχώρετε το Σαββατόκυριακο και τις αργίες στον πίνακα με Σαββατοκ.-Αργίες
                ' Arrival, leaving and gap checks run only when one of characters 2 to 5 of field
                ' 129 is "1".
                If Mid(RstRslt.Fields(129).Value, 2, 1) = "1" Or Mid(RstRslt.Fields(129).Value, 3, 1) = "1" Or Mid(RstRslt.Fields(129).Value, 4, 1) = "1" Or Mid(RstRslt.Fields(129).Value, 5, 1) = "1" Then 'Flex(Πρωι-Απογευμα-(Βράδυ,Σαββατο-Κυρ.-Αργία))
                    Logik = True
                    For J = 0 To -1 + CntKin \ 2
                        If (DayHrs(J).InHr < Oores(Bard, 0, 0) Or (DayHrs(J).InHr >= Oores(Bard, 0, 0) And DayHrs(J).InHr <= Oores(Bard, 1, 0))) And (DayHrs(J).OutHr > Oores(Bard, 1, 0) Or (DayHrs(J).OutHr >= Oores(Bard, 0, 0) And DayHrs(J).OutHr <= Oores(Bard, 1, 0))) Then
                            If Logik Then 'END EDΩ ΚΑΝΕΙ ΤΟ ΑΡΧΙΚΟ ΔΙΑΦΟΡΑ ΠΧ ΑΡΧΗ ΤΟ ΕΛΕΓΧΩ ΑΥΤΟ ΕΙΝΑΙ ΚΟΜΛΕΕ
                                ' A positive result means the employee arrived before the shift
                                ' start. For example, a shift starting at 08:00 and clocking in at
                                ' 07:40 gives 20. This is checked only for the first pair that
                                ' overlaps the shift.
                                DiffTm = (Oores(Bard, 0, 0) - DayHrs(J).InHr) * 60 + Oores(Bard, 0, 1) - DayHrs(J).InMin  '&&& Chk telos prwiniou an einai anamesa sto prog.wrario
                                ' Only differences beyond the tolerance are counted. With a
                                ' tolerance of 10, arriving 25 minutes early counts as 15.
                                If Math.Abs(DiffTm) > ApokTm Then CntNyxt1(Oores(Bard, 0, 0), Oores(Bard, 0, 1), DayHrs(J).InHr, DayHrs(J).InMin, True)
                            End If 'End edw einai to END END
                            If J + 1 <= (CntKin \ 2) - 1 Then
                                If DayHrs(J + 1).InHr >= Oores(Bard, 0, 0) And DayHrs(J + 1).InHr <= Oores(Bard, 1, 0) Then
                                    ' A gap between two pairs inside the shift counts as missing
                                    ' time. 14:00 to 15:30 followed by 16:00 to 17:30 gives 30.
                                    DiffTm = (DayHrs(J + 1).InHr - DayHrs(J).OutHr) * 60 + DayHrs(J + 1).InMin - DayHrs(J).OutMin  'Αν εχει ημερησια αραια βυζι p = π.χ 14-15.30 , 16-17.30 p = υπολ
                                    EapTm = EapTm + DiffTm
                                    DapTm(Val(Mid(Recs(I).Idate, 7, 2)) - 1) = DapTm(Val(Mid(Recs(I).Idate, 7, 2)) - 1) + DiffTm
                                End If
                            Else
                                ' For the last pair, a positive result means the employee left
                                ' after the shift end.
                                DiffTm = (DayHrs(J).OutHr - Oores(Bard, 1, 0)) * 60 + DayHrs(J).OutMin - Oores(Bard, 1, 1) '&&& Chk arxh deyterou apoceuris
                                If Math.Abs(DiffTm) > ApokTm Then CntNyxt1(Oores(Bard, 1, 0), Oores(Bard, 1, 1), DayHrs(J).OutHr, DayHrs(J).OutMin, False)
                            End If
                            Logik = False
                        End If
                        ' A pair lying wholly before or after the shift counts in full as extra
                        ' time.
                        If (DayHrs(J).InHr < Oores(Bard, 0, 0) And DayHrs(J).OutHr < Oores(Bard, 0, 0)) Or (DayHrs(J).InHr > Oores(Bard, 1, 0) And DayHrs(J).OutHr > Oores(Bard, 1, 0)) Then
                            DiffTm = (DayHrs(J).OutHr - DayHrs(J).InHr) * 60 + DayHrs(J).OutMin - DayHrs(J).InMin  'Απο υπολογισμός για εγραφή εκτος ωραρίου εργασίας
                            Eyper(0) = Eyper(0) + DiffTm
                            Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 0) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 0) + DiffTm
                            ' CntNyxt2 reads DiffTm, so DiffTm must be set first.
                            CntNyxt2(DayHrs(J).OutHr, DayHrs(J).OutMin, DayHrs(J).InHr, DayHrs(J).InMin)
                            If Not ArgDay Then
                                Eyper(4) = Eyper(4) + DiffNyxt
                                Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 4) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 4) + DiffNyxt
                            Else
                                Eyper(6) = Eyper(6) + DiffNyxt
                                Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 6) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 6) + DiffNyxt
                                Eyper(5) = Eyper(5) + DiffTm - DiffNyxt
                                Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 5) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 5) + DiffTm - DiffNyxt
                            End If
                        End If
                    Next
                    If ArgDay Then
                        ' Oyper values are multiplied by 6 before being added to the minute
                        ' totals, so 80 adds 480.
                        Eyper(3) = Eyper(3) + (Oyper(Bard, 0) + Oyper(Bard, 1)) * 60 / 10  'oyper 0 = proinwn + apogeumatinwn ora χωρις αλμα
                        Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 3) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 3) + (Oyper(Bard, 0) + Oyper(Bard, 1)) * 60 / 10 'Γιαυτό και λεγετε και δευτερο πρωινο
                        Eyper(2) = Eyper(2) + Oyper(Bard, 2) * 60 / 10 'Γιαυτό και λεγετε και δευτερο απογευμα
                        Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 2) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 2) + Oyper(Bard, 2) * 60 / 10
                    Else
                        Eyper(1) = Eyper(1) + (Oyper(Bard, 0) + Oyper(Bard, 1)) * 60 / 10   'οτι ωρες πρεπει να δουλεψει
                        Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 1) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 1) + (Oyper(Bard, 0) + Oyper(Bard, 1)) * 60 / 10   'π.χ πρεπει να δουλεψει 01.30 - 05.30 , 06,00 - 10.00 , 10:30 - 14:00 αντιστοιχα
                    End If
                End If ' If φ30(wra) << > 1"
                Erase DayHrs
            End If ' End of the If φιλτρο αρτιοτητας Kinisheon
            I = I + CntKin
        Loop Until I > TotRecs
        ' Each total is in minutes and is multiplied by 100/60 to give hundredths of an hour,
        ' rounded to a whole number; 90 minutes becomes 150 and 45 becomes 75.
        EapTm = RoundNum(EapTm * 1.6666666666666667, 0) 'Μετατροπή απο ώρες 60 λεπτών ,σε ώρες 100 λεπτών
		For I = 0 To 6
			Eyper(I) = RoundNum(Eyper(I) * 1.6666666666666667, 0)
		Next 
		For I = 0 To 30
			DapTm(I) = RoundNum(DapTm(I) * 1.6666666666666667, 0)
			For J = 0 To 6
				Dyper(I, J) = RoundNum(Dyper(I, J) * 1.6666666666666667, 0)
			Next 
		Next 
    End Sub

    ''' <summary>
    ''' DiffTm comes in signed. Its sign is saved in Logik before it is made absolute. A positive
    ''' difference goes to extra time and a negative one to missing time, both after the tolerance
    ''' is taken off. Night means 22:00 to 06:00, or up to 30 when Hr30 is set.
    ''' </summary>
    Private Sub CntNyxt1(ByVal OrHr As Byte, ByVal OrMin As Byte, ByVal RolHr As Byte, ByVal RolMin As Byte, ByVal InHr As Boolean)
        Dim Logik As Short
        Logik = 1
        If DiffTm < 0 Then Logik = -1
        DiffNyxt = 0 '  πρεπει να δουλεψει απο την αρχι εως την ωρα που την υπηρξε;"
        ' The whole difference counts as night only when both times fall on the same side of a
        ' night boundary. The later checks replace this when the boundary lies between them.
        If OrHr >= 22 And RolHr >= 22 Or OrHr < 6 And RolHr < 6 Or OrHr < 30 And RolHr < 30 And Hr30 Then
            DiffNyxt = Math.Abs(DiffTm)
        End If
        If (InHr And DiffTm > 0) Or (Not InHr And DiffTm < 0) Then
            If DiffTm < 0 Then DiffTm = DiffTm * -1
            ' Only the part on the night side of 22:00 counts. A shift start of 23:00 and a clock
            ' time of 21:30 give 60 night minutes.
            If OrHr >= 22 And RolHr < 22 Then DiffNyxt = (OrHr - 22) * 60 + OrMin
            If OrHr >= 6 And RolHr < 6 Then DiffNyxt = (6 - RolHr) * 60 - RolMin
            If OrHr >= 30 And RolHr < 30 Then DiffNyxt = (30 - RolHr) * 60 - RolMin
        End If
        If (InHr And DiffTm < 0) Or (Not InHr And DiffTm > 0) Then
            If DiffTm < 0 Then DiffTm = DiffTm * -1
            If OrHr < 22 And RolHr >= 22 Then DiffNyxt = (RolHr - 22) * 60 + RolMin
            If OrHr < 6 And RolHr >= 6 Then DiffNyxt = (6 - OrHr) * 60 - OrMin
            If OrHr < 30 And RolHr >= 30 Then DiffNyxt = (30 - OrHr) * 60 - OrMin
        End If
        ' The tolerance is taken off only after the night part is worked out, so DiffNyxt is still
        ' based on the full difference.
        DiffTm = DiffTm - ApokTm
        If Logik > 0 Then
            Eyper(0) = Eyper(0) + DiffTm
            Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 0) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 0) + DiffTm
        Else
            EapTm = EapTm + DiffTm  'Ο funkc CntNyxt δουλευει χρησιμοποιώντας και τις 30 θέσεις του contrikin η θέση 30 είναι η συγκέντρωτική (το bytes έχει 31 θέσεις)
            DapTm(Val(Mid(Recs(I).Idate, 7, 2)) - 1) = DapTm(Val(Mid(Recs(I).Idate, 7, 2)) - 1) + DiffTm  ' Πόσο ειναι εκτός ωρών για το συγκεκριμένο εργαζ για το συγκεκριμένο μήνα
        End If
        If Not ArgDay Then
            ' On ordinary days the signed night minutes go to slot 1. On holidays they go to slot
            ' 3, and the rest of the difference goes to slot 2.
            Eyper(1) = Eyper(1) + DiffNyxt * Logik
            Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 1) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 1) + DiffNyxt * Logik
        Else
            Eyper(3) = Eyper(3) + DiffNyxt * Logik
            Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 3) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 3) + DiffNyxt * Logik
            Eyper(2) = Eyper(2) + (DiffTm - DiffNyxt) * Logik
            Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 2) = Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 2) + (DiffTm - DiffNyxt) * Logik
        End If
    End Sub
    Private Sub CntNyxt2(ByVal OutHr As Byte, ByVal OutMin As Byte, ByVal InHr As Byte, ByVal InMin As Byte)
        'Η μετλητή Diffyhxt χρησ. για να βρεθεί αν και πόσο μετρά το εκτος ωραρίου οταν είναι εκτός προγρ ωραριό ενός εργαζ. εκτός ωραριού πρωινού,
        'απογευματινού, βραδυνού.
        DiffNyxt = 0 '  πρεπει εκτος προγρ. ωραριου πρωινου/Απογεμ/βραδ να δουλεψει απο την αρχι εως την ωρα που την υπηρξε;"
        If InHr >= 22 And OutHr >= 22 Or InHr < 6 And OutHr < 6 Or InHr < 30 And OutHr < 30 And Hr30 Then
            DiffNyxt = DiffTm
        End If
        ' These checks run in order, so a later match replaces an earlier one. Clocking in at
        ' 20:00 and out at 23:30 gives 90 night minutes.
        If InHr < 22 And OutHr >= 22 Then DiffNyxt = (OutHr - 22) * 60 + OutMin   'Υπολογισμός εκτα χροαρίου βραδυνών ωρών
        If InHr < 6 And OutHr >= 6 Then DiffNyxt = (6 - InHr) * 60 - InMin 'Υπολογισμός εκτα χροαρίου Απογευματινών ωρών
        If InHr < 30 And OutHr >= 30 Then DiffNyxt = (30 - InHr) * 60 - InMin 'Υπολογισμός εκτα χροαρίου πρωινών ωρών
    End Sub 'Function CntNyxt2

End Class
