' Builds fixed-width text records from per-row working days, amounts and two contribution columns,
' and writes them to file number 1. WrtOne_WrtTAPIT handles one person: it shares row 0
' contributions across rows 6 to 9, recomputes amounts from the combined rate, and calls CatKin to
' move part of each row into rows 14 to 24. It then writes one "1" record per nonzero row, adds
' the row into the running totals passed in by reference, and zeroes the arrays. WrtSums_WrtTAPIT
' turns those totals into a "2" record and resets them, and Transfer_WrtTAPIT closes file 1.
Imports ADODB

Partial Public Class PrtTapit
    Inherits System.Windows.Forms.Form

    Public WithEvents Prog100 As System.Windows.Forms.CheckBox

    Private Sub WrtOne_WrtTAPIT(ByRef Prtkin As Kinrec, ByRef RstRslt As Recordset, ByRef Posost() As Integer, _
ByRef ArMhtrErg As String, ByRef Days() As Short, ByRef Apods() As Integer, ByRef ArMhtrCom As String, ByRef Sdays As Integer, _
ByRef Sapods As Integer, ByRef Seisf() As Integer, ByRef Eisf(,) As Integer)
        Dim Aprint, S1 As String

        Dim S As Integer
        Dim Npens, Spens As Integer
        'Εισφορές ειδικού και τακτικού ασφαλ. ιδρύματος

        Npens = Apods(0) + Apods(6) + Apods(7) + Apods(8) + Apods(9)
        If Npens <> 0 Then
            For S = 6 To 9 Step 1
                If Apods(S) <> 0 Then
                    'Εισφορές είδικού ασφαλ. ιδρύματος
                    Eisf(S, 0) = RoundNum(Eisf(0, 0) * (Apods(S) / Npens), 0)
                    'Εισφορές τακτικού ασφαλ. ιδρύματος
                    Eisf(S, 1) = RoundNum(Eisf(0, 1) * (Apods(S) / Npens), 0)
                End If
            Next S

            ' Row 0 keeps whatever rows 6 to 9 did not take, so the pool total is unchanged apart
            ' from rounding. Rows with a zero amount are skipped above, so they are still zero
            ' from the reset at the end of the previous call.
            Eisf(0, 0) = Eisf(0, 0) - Eisf(6, 0) - Eisf(7, 0) - Eisf(8, 0) - Eisf(9, 0)
            Eisf(0, 1) = Eisf(0, 1) - Eisf(6, 1) - Eisf(7, 1) - Eisf(8, 1) - Eisf(9, 1)
        End If

        'Μετατροπή ποσοστού απόδοσης επί 1000000
        If Posost(0) + Posost(1) <> 0 Then
            ' Rates are held scaled by 1,000,000, so each amount is its contributions divided by
            ' the combined rate. For example, contributions 200 and Posost(0)+Posost(1)=200000
            ' give 200*1000000/200000=1000. If the rates sum to zero, the amounts are left as
            ' passed.
            For S = 0 To 24 Step 1
                Apods(S) = RoundNum((Eisf(S, 0) + Eisf(S, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
            Next S
        End If
        ' Spens is the pool total that the loop below hands back out, row by row.
        Spens = Eisf(0, 0) + Eisf(0, 1) + Eisf(6, 0) + Eisf(6, 1) + Eisf(7, 0) + Eisf(7, 1) + Eisf(8, 0) + Eisf(8, 1) + Eisf(9, 0) + Eisf(9, 1)

        ' Rows 0, 6, 7, 8 and 9 get contributions recomputed from amount times rate and use up
        ' Spens. The first row whose share would exceed what remains gets only the remainder, and
        ' the loop then stops.
        For S = 0 To 9 Step 1
            If Apods(S) <> 0 And (S = 0 Or S >= 6) Then
                If Apods(S) * ((Posost(0) + Posost(1)) / 1000000) > Spens Then
                    Apods(S) = RoundNum(Spens * (1000000 / (Posost(0) + Posost(1))), 0)
                    Eisf(S, 0) = RoundNum(Apods(S) * (Posost(0) / 1000000), 0)
                    Eisf(S, 1) = RoundNum(Apods(S) * (Posost(1) / 1000000), 0)
                    Exit For
                Else
                    Eisf(S, 0) = RoundNum(Apods(S) * (Posost(0) / 1000000), 0)
                    Eisf(S, 1) = RoundNum(Apods(S) * (Posost(1) / 1000000), 0)
                    Spens = Spens - Eisf(S, 0) - Eisf(S, 1)
                End If
            End If
        Next S

        ' Must run after the recalculation above, because CatKin splits the final days, amounts
        ' and contributions.
        CatKin(Prtkin, Days, Apods, Eisf)

        Aprint = ""

        ' An unchecked Prog100 prints rows 0 to 13 (0 to 24-11), and a checked one prints rows 14
        ' to 24, which are the rows CatKin fills.
        For S = 0 + IIf(Prog100.CheckState = CheckState.Unchecked, 0, 14) To 24 - IIf(Prog100.CheckState = CheckState.Unchecked, 11, 0) Step 1
            If Eisf(S, 0) + Eisf(S, 1) <> 0 Then
                ' Record type "1", the ArMhtrCom value, nine zeros, the ArMhtrErg value, the year
                ' and a two-digit month. For example, Mon "3" or "03" both give "03".
                Aprint = "1" & ArMhtrCom & "000000000" & ArMhtrErg & _
                    Etos.Text & IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), Mon.Text)

                ' Two-digit code for the row. Rows 11 to 13 share "18", rows 14 and 24 share "50",
                ' and each row that CatKin fills has its own code here.
                Select Case S
                    Case 0
                        Aprint = Aprint & "01"
                    Case 1
                        Aprint = Aprint & "02"
                    Case 2
                        Aprint = Aprint & "03"
                    Case 3
                        Aprint = Aprint & "04"
                    Case 4
                        Aprint = Aprint & "05"
                    Case 5
                        Aprint = Aprint & "07"
                    Case 6
                        Aprint = Aprint & "08"
                    Case 7
                        Aprint = Aprint & "09"
                    Case 8
                        Aprint = Aprint & "10"
                    Case 9
                        Aprint = Aprint & "11"
                    Case 10
                        Aprint = Aprint & "15"
                    Case 11 To 13
                        Aprint = Aprint & "18"
                    Case 14
                        Aprint = Aprint & "50"
                    Case 16
                        Aprint = Aprint & "63"
                    Case 17
                        Aprint = Aprint & "64"
                    Case 18
                        Aprint = Aprint & "65"
                    Case 19
                        Aprint = Aprint & "67"
                    Case 20
                        Aprint = Aprint & "61"
                    Case 21
                        Aprint = Aprint & "62"
                    Case 24
                        Aprint = Aprint & "50"
                End Select
                Aprint = Aprint & "2"
                ' Only row 1 carries a period: start year, month and day 01, then end year, month
                ' and the day from GetMaxMonthDay, padded to two digits. Other rows put 16 zeros
                ' in the same place.
                If S = 1 Then
                    Aprint = Aprint & Prtkin.KanEt(0) & IIf(Prtkin.KanMon(0) <= 9, "0" & CStr(Prtkin.KanMon(0)), CStr(Prtkin.KanMon(0))) & "01"
                    Aprint = Aprint & Prtkin.KanEt(1) & IIf(Prtkin.KanMon(1) <= 9, "0" & CStr(Prtkin.KanMon(1)), CStr(Prtkin.KanMon(1)))
                    S1 = GetMaxMonthDay(Prtkin.KanEt(1), Prtkin.KanMon(1))
                    Aprint = Aprint & New String("0", 2 - Len(S1)) & S1
                Else
                    Aprint = Aprint & New String("0", 16)
                End If
                ' "01" only when both flags equal 1; any other combination gives "02".
                If Prtkin.Iplhres = 1 And Prtkin.Ifull = 1 Then
                    Aprint = Aprint & "01"
                Else
                    Aprint = Aprint & "02"
                End If
                If Prtkin.Kbarea(I) = 1 Then
                    Aprint = Aprint & "2"
                Else
                    Aprint = Aprint & "1"
                End If
                ' Days are padded with zeros to 3 digits (25 becomes "025"), the amount to 9
                ' digits, and each contribution column to 8 digits.
                S1 = Format(Days(S), "##0")
                If Len(S1) < 3 Then S1 = New String("0", 3 - Len(S1)) & S1
                Aprint = Aprint & S1
                S1 = Format(Apods(S), "########0")
                If Len(S1) < 9 Then S1 = New String("0", 9 - Len(S1)) & S1
                Aprint = Aprint & S1
                S1 = Format(Eisf(S, 0), "########0")
                If Len(S1) < 8 Then S1 = New String("0", 8 - Len(S1)) & S1
                Aprint = Aprint & S1
                S1 = Format(Eisf(S, 1), "########0")
                If Len(S1) < 8 Then S1 = New String("0", 8 - Len(S1)) & S1
                Aprint = Aprint & S1

                ' 72 zeros of filler, then one flag digit that is "1" only when IorioAsf is 0.
                Aprint = Aprint & New String("0", 72)
                If Prtkin.IorioAsf = 0 Then
                    Aprint = Aprint & "1"
                Else
                    Aprint = Aprint & "0"
                End If

                Aprint = Aprint & New String("0", 9)

                ' The two text fields are taken from the fourth- and third-from-last recordset
                ' columns and space-padded to 30 and 20 characters. Adding columns after them in
                ' the query would shift which fields these are. Each value must fit its width,
                ' since a negative padding count raises an error.
                Aprint = Aprint & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & _
      New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value))

                Aprint = Aprint & RstRslt.Fields(RstRslt.Fields.Count - 3).Value & _
                  New String(" ", 20 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))

                ' File number 1 must already be open. Transfer_WrtTAPIT closes it.
                PrintLine(1, Aprint)

                ' These totals are passed by reference and keep growing across calls until
                ' WrtSums_WrtTAPIT writes and resets them.
                Sdays = Sdays + Days(S)
                Sapods = Sapods + Apods(S)
                Seisf(0) = Seisf(0) + Eisf(S, 0)
                Seisf(1) = Seisf(1) + Eisf(S, 1)
            End If
        Next S

        ' Clears all 25 rows so the next person starts from zero; the row 6 to 9 sharing above
        ' relies on this.
        For S = 0 To 24 Step 1
            Days(S) = 0
            Apods(S) = 0
            Eisf(S, 0) = 0
            Eisf(S, 1) = 0
        Next S

    End Sub

    ''' <summary>
    ''' Writes the totals of the detail records written since the last reset. The counts are
    ''' zero-padded to 6, 11, 10 and 10 digits, followed by 90 zeros, Sdate as yyyyMMdd and 53
    ''' spaces.
    ''' </summary>
    Private Sub WrtSums_WrtTAPIT(ByRef ArMhtrCom As String, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef Seisf() As Integer, _
    ByRef ApodTyp As String)
        Dim Aprint, S1 As String

        Aprint = "2" & ArMhtrCom & "000000000" & Etos.Text & IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), Mon.Text) & ApodTyp & "2"

        S1 = Format(Sdays, "#####0")
        If Len(S1) < 6 Then S1 = New String("0", 6 - Len(S1)) & S1
        Aprint = Aprint & S1
        S1 = Format(Sapods, "##########0")
        If Len(S1) < 11 Then S1 = New String("0", 11 - Len(S1)) & S1
        Aprint = Aprint & S1
        S1 = Format(Seisf(0), "#########0")
        If Len(S1) < 10 Then S1 = New String("0", 10 - Len(S1)) & S1
        Aprint = Aprint & S1
        S1 = Format(Seisf(1), "#########0")
        If Len(S1) < 10 Then S1 = New String("0", 10 - Len(S1)) & S1
        Aprint = Aprint & S1 & New String("0", 90) & Format(Sdate, "yyyyMMdd") & New String(" ", 53)

        PrintLine(1, Aprint)

        ' Resetting here lets the next group of WrtOne_WrtTAPIT calls start its totals from zero.
        Sdays = 0
        Sapods = 0
        Seisf(0) = 0
        Seisf(1) = 0
    End Sub

    ''' <summary>
    ''' Ends the output: closes file 1, shows message 43 and clears ComFnd for the caller.
    ''' </summary>
    Private Sub Transfer_WrtTAPIT(ByRef ComFnd As Boolean)

        FileClose(1)

        ErrMess(43, "", "", 0)

        ComFnd = False
    End Sub

    ''' <summary>
    ''' Works out four fractions in asfpos and moves that fraction of rows 0, 5, 6, 7 and 10 (using
    ''' asfpos(0)) and of rows 2 to 4 (using asfpos(1) to asfpos(3)) into the row 14 places higher.
    ''' Rows 1, 8 and 9 are not split.
    ''' </summary>
    Private Sub CatKin(ByRef Prtkin As Kinrec, ByRef Days() As Short, ByRef Apods() As Integer, ByRef Eisf(,) As Integer)
        Dim asfpos(3) As Single
        Dim D As Date
        Dim Dys As Byte
        Dim S As Byte

        asfpos(0) = 0
        asfpos(1) = 0
        asfpos(2) = 0
        asfpos(3) = 0
        ' D is the start day of Kprog(0) placed in the settlement month, clamped to that month's
        ' length. For example, a start on 31 Jan with month 2 of 2023 gives day 28. The string is
        ' in day/month/year order, so its conversion follows the current culture.
        Dys = Microsoft.VisualBasic.DateAndTime.Day(Prtkin.Kprog(0))
        If Dys > GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth) Then Dys = GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
        D = CStr(Dys) & "/" & CStr(Prtkin.Kmonth) & "/" & CStr(Prtkin.Ketos)
        ' The first fraction applies only for ProgCode "0001" while the settlement date falls
        ' inside Kprog(0) to Kprog(1)+1 day. A leaving date equal to the end date gives the full
        ' fraction 1.
        If Prtkin.ProgCode = "0001" And D >= Prtkin.Kprog(0) And D.AddDays(-1) <= Prtkin.Kprog(1) Then
            'Αν έγινε αποχώρηση
            If Prtkin.Iapoxorisi(0) = Format(Prtkin.Kprog(1), "yyyyMMdd") Then
                'Πλήρης επέκταση της ασφάλισης
                asfpos(0) = 1
            Else
                ' In the end month, the fraction comes from AsfHm of the day before the end, over
                ' 25, or 0.04 when the end is on day 1. It is then rounded to whole days of Kdays.
                ' For example, Kdays 26 at 0.4 gives 10.4, then 10 days, then 10/26.
                If Prtkin.Kmonth = Month(Prtkin.Kprog(1)) And Prtkin.Ketos = Year(Prtkin.Kprog(1)) Then
                    'Αν η εκκαθάριση αφορά τον μήνα λήξης του προγράμματος.
                    If Microsoft.VisualBasic.DateAndTime.Day(Prtkin.Kprog(1)) = 1 Then asfpos(0) = 0.04 Else asfpos(0) = AsfHm(Microsoft.VisualBasic.DateAndTime.Day(Prtkin.Kprog(1).AddDays(-1))) / 25
                    'Ποσοστό ημερών ασφάλισης για την τρέχουσα εκκαθάριση
                    asfpos(0) = RoundNum(Prtkin.Kdays * asfpos(0), 0) / Prtkin.Kdays
                Else
                    'Πλήρης επέκταση της ασφάλισης
                    asfpos(0) = 1
                End If
            End If
        End If

        ' The fractions 1 to 3 are set only when the settlement year is the start year or the end
        ' year; otherwise they stay zero.
        If Prtkin.ProgCode = "0001" And D >= Prtkin.Kprog(0) And _
            (Prtkin.Ketos = Microsoft.VisualBasic.DateAndTime.Year(Prtkin.Kprog(0)) Or Prtkin.Ketos = Microsoft.VisualBasic.DateAndTime.Year(Prtkin.Kprog(1))) Then
            'Εκκαθάριση στα πλαίσια του προγράμματος μετάβασης

            'Ποσοστά συμμετοχής κ.λπ.
            If Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                'Αν η ισχύς του προγράμματος αρχίζει πριν το έτος της εκκαθάρισης
                If Month(Prtkin.Kprog(1)) > 4 Or Prtkin.Iapoxorisi(0) = Format(Prtkin.Kprog(1), "yyyyMMdd") Then   'μετά τον Απρίλιο ή αν υπάρχει αποχώρηση
                    'Πλήρης προσαύξηση της ασφάλισης
                    asfpos(2) = 1
                Else
                    'Ποσοστό προσαύξησης του ασφαλίσματος για την τρέχουσα εκκαθάριση 
                    asfpos(2) = 1 - (CDate("30/04/" & Year(Prtkin.Kprog(1))).ToOADate - Prtkin.Kprog(1).ToOADate) / 30 / 4
                End If
            Else
                'Αν η ισχύς του προγράμματος αρχίζει μέσα στο έτος της εκκαθάρισης 
                If Month(Prtkin.Kprog(0)) <= 4 And Month(Prtkin.Kprog(1)) >= 4 Then
                    'Πλήρης προσαύξηση της ασφάλισης
                    asfpos(2) = 1
                Else
                    'Χωρίς προσαύξηση της ασφάλισης
                    asfpos(2) = 0
                End If
            End If

            ' This share counts days from 1 May, or from a start after April, over 240. For
            ' example, an end on 31 Aug is 122 days after 1 May, giving about 0.51.
            If Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                'Αν η ισχύς του προγράμματος αρχίζει πριν το έτος της εκκαθάρισης
                If Month(Prtkin.Kprog(1)) < 5 Then   'πριν τον Μάιο
                    'Χωρίς προσαύξηση της ασφάλισης
                    asfpos(1) = 0
                Else
                    If Prtkin.Iapoxorisi(0) = Format(Prtkin.Kprog(1), "yyyyMMdd") Then   'αν υπάρχει αποχώρηση
                        'Πλήρης προσαύξηση της ασφάλισης
                        asfpos(1) = 1
                    Else
                        'Ποσοστό προσαύξησης του ασφαλίσματος για την τρέχουσα εκκαθάριση
                        asfpos(1) = (Prtkin.Kprog(1).ToOADate - CDate("01/05/" & Year(Prtkin.Kprog(1))).ToOADate) / 30 / 8
                    End If
                End If
            Else
                If Month(Prtkin.Kprog(0)) < 5 Then     'Αν η ισχύς του προγράμματος αρχίζει μέσα στο έτος της εκκαθάρισης, πριν τον Μάιο
                    If Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                        asfpos(1) = 1
                    ElseIf Month(Prtkin.Kprog(1)) < 5 Then
                        asfpos(1) = 0
                    Else
                        'Ποσοστό προσαύξησης του ασφαλίσματος για την τρέχουσα εκκαθάριση
                        asfpos(1) = (Prtkin.Kprog(1).ToOADate - CDate("01/05/" & Year(Prtkin.Kprog(1))).ToOADate) / 30 / 8
                    End If
                Else
                    If Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                        asfpos(1) = 1
                    Else
                        'Ποσοστό προσαύξησης του ασφαλίσματος για την τρέχουσα εκκαθάριση
                        asfpos(1) = (Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 8
                    End If
                End If
            End If

            ' With a start in an earlier year, this share is twice the months elapsed up to the
            ' end date, over 12.5. For example, an end on 15 March gives 2*(2+15/30)/12.5=0.4.
            ' Within one year, it is twice the days between start and end over 30, over 12.5.
            If Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                'Αν η ισχύς του προγράμματος αρχίζει πριν το έτος της εκκαθάρισης
                If Prtkin.Iapoxorisi(0) = Format(Prtkin.Kprog(1), "yyyyMMdd") Then
                    'Πλήρης επέκταση της ασφάλισης
                    asfpos(3) = 1
                Else
                    'Ποσοστό επέκτασης της ασφάλισης για την τρέχουσα εκκαθάριση
                    asfpos(3) = 2 * ((Month(Prtkin.Kprog(1)) - 1) + (Microsoft.VisualBasic.Day(Prtkin.Kprog(1)) / 30)) / 12.5
                End If
            Else
                If Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                    asfpos(3) = 1
                Else
                    'Ποσοστό επέκτασης της ασφάλισης για την τρέχουσα εκκαθάριση
                    asfpos(3) = 2 * (Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 12.5
                End If
            End If
        End If

        ' Each split rounds the moved part and leaves the rest in the source row, so the two rows
        ' always add back to the original. For example, Days(0)=25 at 0.4 gives Days(14)=10 and
        ' Days(0)=15.
        For S = 0 To 10
            If S = 1 Or S = 2 Or S = 3 Or S = 4 Or S = 8 Or S = 9 Then
            Else
                'Ποσοστό απόδοσης
                Days(S + 14) = RoundNum(Days(S) * asfpos(0), 0)
                Days(S) = CShort(Days(S) - Days(S + 14))

                Apods(S + 14) = RoundNum(Apods(S) * asfpos(0), 0)
                Apods(S) = Apods(S) - Apods(S + 14)

                'Εισφορές
                'Ειδικού ασφαλιστικού ιδρύματος
                Eisf(S + 14, 0) = RoundNum(Eisf(S, 0) * asfpos(0), 0)
                Eisf(S, 0) = Eisf(S, 0) - Eisf(S + 14, 0)
                'Τακτικού ασφαλιστικού ιδρύματος
                Eisf(S + 14, 1) = RoundNum(Eisf(S, 1) * asfpos(0), 0)
                Eisf(S, 1) = Eisf(S, 1) - Eisf(S + 14, 1)
            End If
            ' Rows 2, 3 and 4 use asfpos(1), asfpos(2) and asfpos(3) respectively, through the
            ' index S-1.
            If S = 2 Or S = 3 Or S = 4 Then
                'Ποσοστό απόδοσης
                Days(S + 14) = RoundNum(Days(S) * asfpos(S - 1), 0)
                Days(S) = CShort(Days(S) - Days(S + 14))

                Apods(S + 14) = RoundNum(Apods(S) * asfpos(S - 1), 0)
                Apods(S) = Apods(S) - Apods(S + 14)

                'Εισφορές
                'Ειδικού ασφαλιστικού ιδρύματος
                Eisf(S + 14, 0) = RoundNum(Eisf(S, 0) * asfpos(S - 1), 0)
                Eisf(S, 0) = Eisf(S, 0) - Eisf(S + 14, 0)
                'Τακτικού ασφαλιστικού ιδρύματος
                Eisf(S + 14, 1) = RoundNum(Eisf(S, 1) * asfpos(S - 1), 0)
                Eisf(S, 1) = Eisf(S, 1) - Eisf(S + 14, 1)
            End If

        Next S

    End Sub

End Class
