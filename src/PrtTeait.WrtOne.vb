' Writes fixed-width text lines to file number 1. WrtOne turns one group of per-slot figures into
' detail lines that start with "1". Transfer ends the file with a "2" summary line from WrtSums
' and then closes it. Inside WrtOne, slot 0's Eisf amounts are first shared out to slots 6–9,
' Apods is rebuilt from Eisf scaled by Posost, and CatKin then moves date-based fractions of slots
' 0, 2–7 and 10 into slots 14–24. The ByRef totals Sdays, Sapods and Seisf build up across WrtOne
' calls and are reset only by Transfer, so file 1 must be open before the first WrtOne and
' Transfer must run last.
Imports System.IO
Imports VB = Microsoft.VisualBasic

Partial Public Class PrtTeait
    Inherits System.Windows.Forms.Form

    '========================================================================================
    Private Sub WrtOne(ByRef Posost() As Integer, ByRef RstRslt As ADODB.Recordset, ByRef Apods() As Integer, _
          ByRef Eisf(,) As Integer, ByRef CarMhtr As String, ByRef EarMhtr As String, ByRef Prtkin As Kinrec, _
           ByRef Days() As Short, ByRef Barea As Byte, ByRef Seisf() As Integer, ByRef Sapods As Integer, _
           ByRef Sdays As Integer, ByVal Prog() As String)
        'emfanizei ta sidekastika stoixeia kai mnimi gia na epistrepsei 1 epan8ma etc stin prospelasi
        'pou 8a akoloou8isei. Synarisi auti 8a klith epan8etika epomena einai pithano na parousiazei
        'kapia omoi8eia me tin WrtNxt, genikeuseis, ti na kanei basika.
        Dim Temp As String
        Dim Strin As String
        Dim apil, apl2 As Integer
        Dim Aa As Byte
        ' Steps the recordset back one row so the Fields read below come from the row just passed,
        ' or from the last row once EOF is reached; the MoveNext at the end restores the position.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()

        'ROUND IF
        apil = Apods(0) + Apods(6) + Apods(7) + Apods(8) + Apods(9)
        ' Shares slot 0's two Eisf amounts among slots 6–9 in proportion to their Apods against
        ' apil, then leaves only the remainder in slot 0. For example, with Eisf(0,0)=1000,
        ' Apods(0)=30, Apods(6)=10 and the rest 0, apil=40, so Eisf(6,0)=250 and Eisf(0,0) drops
        ' to 750.
        If apil <> 0 Then
            For Aa = 6 To 9
                If Apods(Aa) <> 0 Then
                    Eisf(Aa, 0) = RoundNum(Eisf(0, 0) * (Apods(Aa) / apil), 0)
                    Eisf(Aa, 1) = RoundNum(Eisf(0, 1) * (Apods(Aa) / apil), 0)
                End If
            Next
            ' Subtracting the rounded shares, not recomputing slot 0's share, keeps slot 0 plus
            ' slots 6–9 equal to the original total despite rounding.
            Eisf(0, 0) = Eisf(0, 0) - Eisf(6, 0) - Eisf(7, 0) - Eisf(8, 0) - Eisf(9, 0)
            Eisf(0, 1) = Eisf(0, 1) - Eisf(6, 1) - Eisf(7, 1) - Eisf(8, 1) - Eisf(9, 1)
        End If

        'uperframa safseis
        apl2 = Posost(0) + Posost(1)
        ' Rebuilds Apods for slots 0–13 from the summed Eisf of each slot times 1000000/apl2. For
        ' example, an Eisf sum of 500 with apl2=25000 gives 500*40=20000. Slots 14–24 are left
        ' alone here because CatKin fills them next.
        If apl2 <> 0 Then
            For Aa = 0 To 13
                Apods(Aa) = RoundNum((Eisf(Aa, 0) + Eisf(Aa, 1)) * (1000000 / apl2), 0)
            Next
        End If
        'end roundif

        'prwta kataxorisi kinhsewn
        CatKin(Prtkin, Days, Apods, Eisf)

        'roundif
        Strin = ""

        ' Only slots whose two Eisf amounts do not sum to zero produce a line. The VB If treats
        ' any nonzero Integer as True.
        For Aa = 0 To 24

            '=============== lines =================
            If (Eisf(Aa, 0) + Eisf(Aa, 1)) Then
                Strin = "1" & CarMhtr & "000000000" & EarMhtr
                Strin = Strin & Etos.Text
                ' Pads a single-digit month with a leading zero, for example "3" becomes "03".
                Strin = Strin & IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), Val(Mon.Text))

                ' Maps each slot index to its two-character code. Slots 14 and 24 share "50", and
                ' slots 11–13 share "18".
                Select Case Aa
                    Case 0
                        Strin = Strin & "01"
                    Case 1
                        ' Slot 1 gets "02" when it has an Apods value and "19" when it does not.
                        If Apods(Aa) Then
                            Strin = Strin & "02"
                        Else
                            Strin = Strin & "19"
                        End If
                    Case 2
                        Strin = Strin & "03"
                    Case 3
                        Strin = Strin & "04"
                    Case 4
                        Strin = Strin & "05"
                    Case 5
                        Strin = Strin & "07"
                    Case 6
                        Strin = Strin & "08"
                    Case 7
                        Strin = Strin & "09"
                    Case 8
                        Strin = Strin & "10"
                    Case 9
                        Strin = Strin & "11"
                    Case 10
                        Strin = Strin & "15"
                    Case 11, 12, 13
                        Strin = Strin & "18"
                    Case 14
                        Strin = Strin & "50"
                    Case 16
                        Strin = Strin & "63"
                    Case 17
                        Strin = Strin & "64"
                    Case 18
                        Strin = Strin & "65"
                    Case 19
                        Strin = Strin & "67"
                    Case 20
                        Strin = Strin & "61"
                    Case 21
                        Strin = Strin & "62"
                    Case 24
                        Strin = Strin & "50"
                End Select

                Strin = Strin & "1"
                ' Every slot except 1 gets a 16-digit zero period. Slot 1 gets a start date on day
                ' 01 of KanEt(0)/KanMon(0) and an end date on the last day of KanEt(1)/KanMon(1),
                ' each as yyyyMMdd.
                If Aa <> 1 Then
                    Strin = Strin & "0000000000000000"
                Else
                    Strin = Strin & Prtkin.KanEt(0) & IIf(Prtkin.KanMon(0) <= 9, "0" & Prtkin.KanMon(0), Prtkin.KanMon(0)) & "01"
                    Strin = Strin & Prtkin.KanEt(1) & IIf(Prtkin.KanMon(1) <= 9, "0" & Prtkin.KanMon(1), Prtkin.KanMon(1)) & GetMaxMonthDay(Prtkin.KanEt(1), Prtkin.KanMon(1))
                End If
                ' Takes the last two characters of the second-to-last recordset field of the row
                ' positioned above.
                Strin = Strin & VB.Right(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 2)
                ' + binds tighter than &, so Barea+1 is computed as a number first and then
                ' appended as text.
                Strin = Strin & Barea + 1

                ' Days, Apods and the two Eisf values are left-padded with zeros to widths 3, 9, 8
                ' and 8. For example, Days=7 formats as "7" and becomes "007".
                Temp = Format(Days(Aa), "##0")
                If Len(Temp) < 3 Then Temp = StrDup(3 - Len(Temp), "0") & Temp
                Strin = Strin & Temp
                Temp = Format(Apods(Aa), "########0")
                If Len(Temp) < 9 Then Temp = StrDup(9 - Len(Temp), "0") & Temp
                Strin = Strin & Temp
                Temp = Format(Eisf(Aa, 0), "########0")
                If Len(Temp) < 8 Then Temp = StrDup(8 - Len(Temp), "0") & Temp
                Strin = Strin & Temp
                Temp = Format(Eisf(Aa, 1), "########0")
                If Len(Temp) < 8 Then Temp = StrDup(8 - Len(Temp), "0") & Temp
                Strin = Strin & Temp

                Strin = Strin & "000000000000000000000000000000000000000000000000000000000000000000000000"

                ' The flag character is "0" when IorioAsf is 1 and "1" for any other value.
                If Prtkin.IorioAsf = 1 Then
                    Strin = Strin & "0"
                Else
                    Strin = Strin & "1"
                End If

                Strin = Strin & "000000000"
                ' The fifth- and fourth-from-last fields are padded with spaces to 30 and 20
                ' characters so the line stays fixed-width.
                Strin = Strin & RstRslt.Fields(RstRslt.Fields.Count - 5).Value & StrDup(30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value), " ")
                Strin = Strin & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & StrDup(20 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value), " ")
                PrintLine(1, Strin)
            End If

        Next

        ' Adds this group's figures, after splitting, to the running ByRef totals that WrtSums
        ' later writes.
        For Aa = 0 To 24
            Sdays = Sdays + Days(Aa)
            Sapods = Sapods + Apods(Aa)
            Seisf(0) = Seisf(0) + Eisf(Aa, 0)
            Seisf(1) = Seisf(1) + Eisf(Aa, 1)
        Next
        'sminksab
        For Aa = 0 To 24
            ' Clears all 25 slots so the caller's arrays start empty for the next group.
            Days(Aa) = 0
            Apods(Aa) = 0
            Eisf(Aa, 0) = 0
            Eisf(Aa, 1) = 0
        Next

        RstRslt.MoveNext()
    End Sub
    '=============================
    Private Sub WrtSums(ByRef CarMhtr As String, ByRef Oapod As Short, ByRef Sdays As Integer, _
               ByRef Sapods As Integer, ByRef Seisf() As Integer)
        Dim Strin As String
        Dim Temp As String

        ' The summary line reuses the detail-line prefix layout but starts with "2" and has no
        ' EarMhtr part.
        Strin = "2" & CarMhtr & "000000000"
        Strin = Strin & Etos.Text
        Strin = Strin & IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), Val(Mon.Text))
        ' Oapod values 0, 1, 2, 3, 6 and 8 map to a code. Any other value appends nothing.
        Select Case Oapod
            Case 0
                Strin = Strin & "01"
            Case 1
                Strin = Strin & "04"
            Case 2
                Strin = Strin & "03"
            Case 3
                Strin = Strin & "05"
            Case 6
                Strin = Strin & "15"
            Case 8
                Strin = Strin & "02"
        End Select
        Strin = Strin & "1" '  1
        ' The totals are zero-padded to widths 6, 11, 10 and 10, which are wider than the
        ' detail-line fields so that the sums fit.
        Temp = Format(Sdays, "#####0")
        If Len(Temp) < 6 Then Temp = StrDup(6 - Len(Temp), "0") & Temp
        Strin = Strin & Temp
        Temp = Format(Sapods, "##########0")
        If Len(Temp) < 11 Then Temp = StrDup(11 - Len(Temp), "0") & Temp
        Strin = Strin & Temp
        Temp = Format(Seisf(0), "#########0")
        If Len(Temp) < 10 Then Temp = StrDup(10 - Len(Temp), "0") & Temp
        Strin = Strin & Temp
        Temp = Format(Seisf(1), "#########0")
        If Len(Temp) < 10 Then Temp = StrDup(10 - Len(Temp), "0") & Temp
        Strin = Strin & Temp
        Strin = Strin & "000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000"
        ' Ends the line with Sdate as yyyyMMdd and 53 trailing spaces.
        Strin = Strin & Format(Sdate, "yyyyMMdd") & New String(" "c, 53)
        PrintLine(1, Strin)
    End Sub
    '==========================
    Private Sub Transfer(ByRef Sapods As Integer, ByRef Seisf() As Integer, ByRef ComFnd As Boolean, _
            ByRef Sdays As Integer, ByRef CarMhtr As String, ByRef Oapod As Short)
        'kanei mia kinisi klasiki kinisi. 8a tin perdepsoume o8onis...taxeia
        WrtSums(CarMhtr, Oapod, Sdays, Sapods, Seisf)
        ' Closing file 1 here means any later WrtOne or WrtSums call needs the file reopened
        ' first.
        FileClose(1)
        ComFnd = False
        ' Message 43 reports that the file was created.
        ErrMess(43, "", "", 0) 'file dimiourgi8ike
        ' Resetting the ByRef totals lets the caller start a new file without carrying over the
        ' previous sums.
        Sdays = 0
        Sapods = 0
        Seisf(0) = 0
        Seisf(1) = 0


    End Sub
    '==================================================================
    Private Sub CatKin(ByRef Prtkin As Kinrec, ByRef Days() As Short, ByRef Apods() As Integer, ByRef Eisf(,) As Integer)
        'vazei ston kanoniko kini sis8. oiallaji
        Dim date1 As Date
        ' Holds four fractions. Element 0 applies to slots 0, 5, 6, 7 and 10, and elements 1–3
        ' apply to slots 2, 3 and 4. Each is 0 unless ProgCode is "0001" and the date tests below
        ' pass.
        Dim oiallimeres(3) As Single
        Dim oiallimero, Aa As Byte


        oiallimeres(0) = 0
        oiallimeres(1) = 0
        oiallimeres(2) = 0
        oiallimeres(3) = 0
        'ROUND IF update
        oiallimero = Microsoft.VisualBasic.Day(Prtkin.Kprog(0))
        ' Clamps the start date's day to the length of the Kmonth/Ketos month, so a start on the
        ' 31st still gives a valid date in a 30-day month.
        If oiallimero > GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth) Then
            oiallimero = GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
        End If
        ' Builds the date from a day/month/year string through CDate, so the result depends on the
        ' culture's date order.
        date1 = CDate(oiallimero & "/" & Prtkin.Kmonth & "/" & Prtkin.Ketos)
        '========================== prospelasi gia 1i ioynioy, dn ipologizontai basika mines.
        If Prtkin.ProgCode = "0001" And (DateTime.Compare(date1, Prtkin.Kprog(0)) >= 0) And _
                                               (DateTime.Compare(date1.AddDays(-1), Prtkin.Kprog(1)) <= 0) Then
            ' Fraction 0 is 1 when Iapoxorisi(0) matches the end date as yyyyMMdd, or when the end
            ' date falls outside Kmonth/Ketos.
            If Prtkin.Iapoxorisi(0) = Format(Prtkin.Kprog(1), "yyyyMMdd") Then
                oiallimeres(0) = 1
            Else
                If Prtkin.Kmonth = Microsoft.VisualBasic.Month(Prtkin.Kprog(1)) And Prtkin.Ketos = Microsoft.VisualBasic.Year(Prtkin.Kprog(1)) Then
                    If Microsoft.VisualBasic.Day(Prtkin.Kprog(1)) <> 1 Then
                        ' In the end month, the fraction is AsfHm for the day before the end date
                        ' divided by 25. An end on day 1 uses 1/25.
                        oiallimeres(0) = AsfHm(Microsoft.VisualBasic.Day(Prtkin.Kprog(1).AddDays(-1))) / 25
                    Else
                        oiallimeres(0) = 0.04
                    End If
                    ' Snaps the fraction so that Kdays times it is whole. For example, Kdays=25
                    ' and 0.41 give RoundNum(10.25)=10, so 10/25=0.4.
                    oiallimeres(0) = RoundNum(Prtkin.Kdays * oiallimeres(0), 0) / Prtkin.Kdays
                Else
                    oiallimeres(0) = 1
                End If
            End If
        End If
        ' Fractions 1–3 are computed only when Ketos is the start year or the end year of Kprog.
        If Prtkin.ProgCode = "0001" And (DateTime.Compare(date1, Prtkin.Kprog(0)) >= 0) And _
                    (Prtkin.Ketos = Microsoft.VisualBasic.Year(Prtkin.Kprog(0)) Or _
                   Prtkin.Ketos = Microsoft.VisualBasic.Year(Prtkin.Kprog(1))) Then

            If Microsoft.VisualBasic.Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                If Microsoft.VisualBasic.Month(Prtkin.Kprog(1)) > 4 Or Prtkin.Iapoxorisi(0) = Format(Prtkin.Kprog(1), "yyyyMMdd") Then
                    oiallimeres(2) = 1
                Else
                    ' When the period started in an earlier year and ends by April, the fraction
                    ' drops by the days short of 30 April over 120. For example, an end on 31
                    ' March is 30 days short, giving 1-30/120=0.75.
                    oiallimeres(2) = 1 - (CDate("30/04/" & Microsoft.VisualBasic.Year(Prtkin.Kprog(1))).ToOADate - Prtkin.Kprog(1).ToOADate) / 30 / 4
                End If
            Else
                If Microsoft.VisualBasic.Month(Prtkin.Kprog(0)) <= 4 And _
                Microsoft.VisualBasic.Month(Prtkin.Kprog(1)) >= 4 Then
                    oiallimeres(2) = 1
                Else
                    oiallimeres(2) = 0
                End If
            End If
            '===================   IOY/AYGOYSTOS (5M)
            If Microsoft.VisualBasic.Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                If Microsoft.VisualBasic.Month(Prtkin.Kprog(1)) < 5 Then
                    oiallimeres(1) = 0
                ElseIf Prtkin.Iapoxorisi(0) = Format(Prtkin.Kprog(1), "yyyyMMdd") Then
                    oiallimeres(1) = 1
                Else
                    ' Counts days from 1 May to the end date over 240. For example, an end on 31
                    ' August gives 122/240, about 0.51.
                    oiallimeres(1) = (Prtkin.Kprog(1).ToOADate - CDate("01/05/" & Microsoft.VisualBasic.Year(Prtkin.Kprog(1))).ToOADate) / 30 / 8
                End If
            Else
                If Microsoft.VisualBasic.Month(Prtkin.Kprog(0)) < 5 Then
                    If Microsoft.VisualBasic.Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                        oiallimeres(1) = 1
                    ElseIf Microsoft.VisualBasic.Month(Prtkin.Kprog(1)) < 5 Then
                        oiallimeres(1) = 0
                    Else
                        oiallimeres(1) = (Prtkin.Kprog(1).ToOADate - CDate("01/05/" & Microsoft.VisualBasic.Year(Prtkin.Kprog(1))).ToOADate) / 30 / 8
                    End If
                Else
                    If Microsoft.VisualBasic.Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                        oiallimeres(1) = 1
                    Else
                        oiallimeres(1) = (Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 8
                    End If
                End If
            End If

            If Microsoft.VisualBasic.Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                If Prtkin.Iapoxorisi(0) = Format(Prtkin.Kprog(1), "yyyyMMdd") Then
                    oiallimeres(3) = 1
                Else
                    ' Uses months and days elapsed in the end year, doubled and divided by 12.5.
                    ' For example, an end on 15 June gives 2*(5+15/30)/12.5=0.88.
                    oiallimeres(3) = (2 * ((Microsoft.VisualBasic.Month(Prtkin.Kprog(1)) - 1) + Microsoft.VisualBasic.Day(Prtkin.Kprog(1)) / 30)) / 12.5
                End If
            Else
                If Microsoft.VisualBasic.Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                    oiallimeres(3) = 1
                Else
                    ' For a period inside Ketos, uses the day count from start to end in 30-day
                    ' months, doubled and divided by 12.5.
                    oiallimeres(3) = (2 * (Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30) / 12.5
                End If
            End If
        End If
        ' Each split moves the rounded share into slot Aa+14 and leaves the remainder in slot Aa,
        ' so the two slots still add up to the original. Slots 1, 8 and 9 are not split.
        For Aa = 0 To 10
            If Aa <> 1 And Aa <> 2 And Aa <> 3 And Aa <> 4 And Aa <> 8 And Aa <> 9 Then
                Days(Aa + 14) = RoundNum(Days(Aa) * oiallimeres(0), 0)
                Days(Aa) = Days(Aa) - Days(Aa + 14)
                Apods(Aa + 14) = RoundNum(Apods(Aa) * oiallimeres(0), 0)
                Apods(Aa) = Apods(Aa) - Apods(Aa + 14)
                Eisf(Aa + 14, 0) = RoundNum(Eisf(Aa, 0) * oiallimeres(0), 0)
                Eisf(Aa, 0) = Eisf(Aa, 0) - Eisf(Aa + 14, 0)
                Eisf(Aa + 14, 1) = RoundNum(Eisf(Aa, 1) * oiallimeres(0), 0)
                Eisf(Aa, 1) = Eisf(Aa, 1) - Eisf(Aa + 14, 1)
            End If
            If Aa = 2 Or Aa = 3 Or Aa = 4 Then
                ' Slots 2, 3 and 4 use fractions 1, 2 and 3 and fill slots 16, 17 and 18.
                Days(Aa + 14) = RoundNum(Days(Aa) * oiallimeres(Aa - 1), 0)
                Days(Aa) = Days(Aa) - Days(Aa + 14)
                Apods(Aa + 14) = RoundNum(Apods(Aa) * oiallimeres(Aa - 1), 0)
                Apods(Aa) = Apods(Aa) - Apods(Aa + 14)
                Eisf(Aa + 14, 0) = RoundNum(Eisf(Aa, 0) * oiallimeres(Aa - 1), 0)
                Eisf(Aa, 0) = Eisf(Aa, 0) - Eisf(Aa + 14, 0)
                Eisf(Aa + 14, 1) = RoundNum(Eisf(Aa, 1) * oiallimeres(Aa - 1), 0)
                Eisf(Aa, 1) = Eisf(Aa, 1) - Eisf(Aa + 14, 1)
            End If
        Next
        'end round
    End Sub
    '=======================



End Class
