Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Splits rows 0–3 and 5–8 of the two-dimensional totals into a kept part (row M) and a moved
    ''' part (row M+12), using fractions A(0)–A(3) computed from Kprog(0)..Kprog(1) against the
    ''' record's Kmonth/Ketos. Oposite selects whether the row is the first or second index, and
    ''' Teisf only grows in the non-Oposite layout.
    ''' </summary>
    Private Sub CatKin1(ByRef Prtkin As Lbprog.Kinrec, ByRef Days(,) As Short, ByRef Apods(,) As Integer, ByRef Eisf(,,) As Integer, ByRef Teisf As Integer, ByVal Oposite As Boolean)
        Dim MyTeleut As Date
        Dim MyDay As Byte
        ' A(0) drives rows 0 and 5–8, and A(1)..A(3) drive rows 1..3. All start at 0, so a record
        ' whose ProgCode is not "0001" moves nothing but still overwrites rows M+12 with the
        ' rounded product of 0.
        Dim A(3) As Single

        A(0) = 0
        A(1) = 0
        A(2) = 0
        A(3) = 0
        ' The start day of Kprog(0) is capped at GetMaxMonthDay's value for the record's year and
        ' month before it is used to build a date in that month.
        MyDay = DatePart(DateInterval.Day, Prtkin.Kprog(0))
        If MyDay > GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth) Then MyDay = GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)

        'Diorthosi gia tic prostheces meres

        MyTeleut = CDate(MyDay & "/" & Prtkin.Kmonth & "/" & Prtkin.Ketos)
        ' MyTeleut is parsed from a day-first string by CDate, so this relies on a day/month/year
        ' culture. A(0) is only set when that date lies between Kprog(0) and one day after
        ' Kprog(1).
        If Prtkin.ProgCode = "0001" And MyTeleut >= Prtkin.Kprog(0) And MyTeleut.AddDays(-1) <= Prtkin.Kprog(1) Then
            If Prtkin.Kmonth = DatePart(DateInterval.Month, Prtkin.Kprog(1)) And Prtkin.Ketos = DatePart(DateInterval.Year, Prtkin.Kprog(1)) Then

                If DatePart(DateInterval.Day, Prtkin.Kprog(1)) <> 1 Then
                    ' In the month where Kprog(1) falls, the share is AsfHm of the previous day
                    ' divided by 25. When Kprog(1) is the 1st, the fixed 0.04 (one twenty-fifth)
                    ' is used instead.
                    A(0) = AsfHm(DatePart(DateInterval.Day, Prtkin.Kprog(1).AddDays(-1))) / 25
                Else
                    A(0) = 0.04
                End If
                ' Snaps the fraction to whole days of Kdays: with Kdays 25 and A(0) 0.37,
                ' RoundNum(9.25, 0) gives 9, so A(0) becomes 9/25 = 0.36.
                A(0) = RoundNum(Prtkin.Kdays * A(0), 0) / Prtkin.Kdays

            Else

                ' Any month in the range other than the one holding Kprog(1) moves the whole row.
                A(0) = 1
            End If
        End If

        'Diorthosi gia tis Arganes 

        If Prtkin.ProgCode = "0001" And MyTeleut >= Prtkin.Kprog(0) And (Prtkin.Ketos = DatePart(DateInterval.Year, Prtkin.Kprog(0)) Or Prtkin.Ketos = DatePart(DateInterval.Year, Prtkin.Kprog(1))) Then
            ' When the range began in an earlier year, A(1) is the part of January–April covered
            ' up to Kprog(1), counted as 30-day months over 4.
            If DatePart(DateInterval.Year, Prtkin.Kprog(0)) < Prtkin.Ketos Then
                If DatePart(DateInterval.Month, Prtkin.Kprog(1)) > 4 Then
                    A(1) = 1
                Else
                    ' Example: Kprog(1) on 31 March leaves 30 days to 30 April, so A(1) = 1 -
                    ' 30/30/4 = 0.75.
                    A(1) = 1 - (CDate("30/04/" & DatePart(DateInterval.Year, Prtkin.Kprog(1))).ToOADate - (Prtkin.Kprog(1).ToOADate)) / 30 / 4
                End If
            Else
                ' For a range starting in Ketos, CatKin1 moves all of row 1 only if the range
                ' spans April. CatKin2 uses a partial fraction here instead.
                If DatePart(DateInterval.Month, Prtkin.Kprog(0)) <= 4 And DatePart(DateInterval.Month, Prtkin.Kprog(1)) >= 4 Then
                    A(1) = 1
                Else : A(1) = 0
                End If
            End If

            If DatePart(DateInterval.Year, Prtkin.Kprog(0)) < Prtkin.Ketos Then
                If DatePart(DateInterval.Month, Prtkin.Kprog(1)) < 5 Then
                    A(2) = 0
                Else
                    ' The May–December share uses 8 months of 30 days: a range ending 30 June is
                    ' 60 days after 1 May, giving 60/240 = 0.25.
                    A(2) = (Prtkin.Kprog(1).ToOADate - CDate("01/05/" & DatePart(DateInterval.Year, Prtkin.Kprog(1))).ToOADate) / 30 / 8
                End If
            Else
                If DatePart(DateInterval.Month, Prtkin.Kprog(0)) < 5 Then
                    If DatePart(DateInterval.Year, Prtkin.Kprog(1)) > Prtkin.Ketos Then
                        ' A range running past Ketos covers all of May–December.
                        A(2) = 1
                    ElseIf DatePart(DateInterval.Month, Prtkin.Kprog(1)) < 5 Then
                        A(2) = 0
                    Else
                        A(2) = (Prtkin.Kprog(1).ToOADate - CDate("01/05/" & DatePart(DateInterval.Year, Prtkin.Kprog(1))).ToOADate) / 30 / 8
                    End If
                Else
                    ' Starting in May or later, the share is the span length itself over 240 days.
                    A(2) = (Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 8
                End If
            End If
            If DatePart(DateInterval.Year, Prtkin.Kprog(0)) < Prtkin.Ketos Then
                ' Counts elapsed months plus the day fraction of Kprog(1), doubled over 12.5. For
                ' example, 15 March gives 2*(2 + 0.5)/12.5 = 0.4.
                A(3) = 2 * ((DatePart(DateInterval.Month, Prtkin.Kprog(1)) - 1) + DatePart(DateInterval.Day, Prtkin.Kprog(1)) / 30) / 12.5
            Else
                If DatePart(DateInterval.Year, Prtkin.Kprog(1)) > Prtkin.Ketos Then
                    A(3) = 1
                Else
                    ' Same formula over the span length in 30-day months, when the range starts
                    ' and ends in Ketos.
                    A(3) = 2 * ((Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 12.5)
                End If
            End If

        End If
        'diotthosi sto Mijws(K,M) gia thn this esoter dierepsi sto teleftaio fKtel
        If Not Oposite Then
            ' Rows are the first index here: Days(M, I2), with I2 covering columns 0 and 1.
            For I2 As Integer = 0 To 1 Step 1

                For M As Byte = 0 To 11 Step 1

                    ' Rows 0, 5, 6, 7 and 8 use A(0), and rows 4 and 9–11 are never touched. Row
                    ' M+12 is assigned, not added to, and row M keeps the remainder, so the pair
                    ' always sums to the old row M.
                    If M <> 1 And M <> 2 And M <> 3 And M <> 4 And _
                        M <> 9 And M <> 10 And M <> 11 Then
                        Days(M + 12, I2) = RoundNum(Days(M, I2) * A(0), 0)
                        Days(M, I2) = Days(M, I2) - Days(M + 12, I2)
                        Apods(M + 12, I2) = RoundNum(Apods(M, I2) * A(0), 0)
                        Apods(M, I2) = Apods(M, I2) - Apods(M + 12, I2)
                        Eisf(M + 12, 0, I2) = RoundNum(Eisf(M, 0, I2) * A(0), 0)
                        Eisf(M, 0, I2) = Eisf(M, 0, I2) - Eisf(M + 12, 0, I2)
                        Eisf(M + 12, 1, I2) = RoundNum(Eisf(M, 1, I2) * A(0), 0)
                        Eisf(M, 1, I2) = Eisf(M, 1, I2) - Eisf(M + 12, 1, I2)
                        ' Teisf collects the kept contributions of both Eisf columns after the
                        ' split. It is not updated in the Oposite branch.
                        Teisf = Teisf + (Eisf(M, 0, I2)) + (Eisf(M, 1, I2))
                    End If

                    If M = 1 Or M = 2 Or M = 3 Then
                        ' Rows 1, 2 and 3 take A(1), A(2) and A(3) by the same index.
                        Days(M + 12, I2) = RoundNum(Days(M, I2) * A(M), 0)
                        Days(M, I2) = Days(M, I2) - Days(M + 12, I2)
                        Apods(M + 12, I2) = RoundNum(Apods(M, I2) * A(M), 0)
                        Apods(M, I2) = Apods(M, I2) - Apods(M + 12, I2)
                        Eisf(M + 12, 0, I2) = RoundNum(Eisf(M, 0, I2) * A(M), 0)
                        Eisf(M, 0, I2) = Eisf(M, 0, I2) - Eisf(M + 12, 0, I2)
                        Eisf(M + 12, 1, I2) = RoundNum(Eisf(M, 1, I2) * A(M), 0)
                        Eisf(M, 1, I2) = Eisf(M, 1, I2) - Eisf(M + 12, 1, I2)
                        Teisf = Teisf + (Eisf(M, 0, I2)) + (Eisf(M, 1, I2))
                    End If
                Next 'mine
            Next 'j(0 ,1)
        Else
            'Diorthosi apla to Mijws(M,K) stin idia periptosi
            For I2 As Integer = 0 To 1 Step 1
                ' Same split with rows as the second index (Days(I2, M)). Teisf is left unchanged
                ' here.
                For M As Byte = 0 To 11 Step 1
                    If M <> 1 And M <> 2 And M <> 3 And M <> 4 And _
                        M <> 9 And M <> 10 And M <> 11 Then
                        Days(I2, M + 12) = RoundNum(Days(I2, M) * A(0), 0)
                        Days(I2, M) = Days(I2, M) - Days(I2, M + 12)
                        Apods(I2, M + 12) = RoundNum(Apods(I2, M) * A(0), 0)
                        Apods(I2, M) = Apods(I2, M) - Apods(I2, M + 12)
                        Eisf(I2, M + 12, 0) = RoundNum(Eisf(I2, M, 0) * A(0), 0)
                        Eisf(I2, M, 0) = Eisf(I2, M, 0) - Eisf(I2, M + 12, 0)
                        Eisf(I2, M + 12, 1) = RoundNum(Eisf(I2, M, 1) * A(0), 0)
                        Eisf(I2, M, 1) = Eisf(I2, M, 1) - Eisf(I2, M + 12, 1)
                    End If
                    If M = 1 Or M = 2 Or M = 3 Then
                        Days(I2, M + 12) = RoundNum(Days(I2, M) * A(M), 0)
                        Days(I2, M) = Days(I2, M) - Days(I2, M + 12)
                        Apods(I2, M + 12) = RoundNum(Apods(I2, M) * A(M), 0)
                        Apods(I2, M) = Apods(I2, M) - Apods(I2, M + 12)
                        Eisf(I2, M + 12, 0) = RoundNum(Eisf(I2, M, 0) * A(M), 0)
                        Eisf(I2, M, 0) = Eisf(I2, M, 0) - Eisf(I2, M + 12, 0)
                        Eisf(I2, M + 12, 1) = RoundNum(Eisf(I2, M, 1) * A(M), 0)
                        Eisf(I2, M, 1) = Eisf(I2, M, 1) - Eisf(I2, M + 12, 1)
                    End If

                Next 'mine
            Next 'i 
        End If
    End Sub


    ''' <summary>
    ''' One-dimensional counterpart of CatKin1 for Days and Apods only. It uses the same fractions
    ''' except the same-year April case, and maps rows 2–4 to the fractions differently.
    ''' </summary>
    Private Sub CatKin2(ByRef Prtkin As Lbprog.Kinrec, ByRef Days() As Short, ByRef Apods() As Integer)
        Dim MyTeleut As Date
        Dim MyDay As Byte
        Dim A(3) As Single
        A(0) = 0
        A(1) = 0
        A(2) = 0
        A(3) = 0
        MyDay = DatePart(DateInterval.Day, Prtkin.Kprog(0))
        If MyDay > GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth) Then MyDay = GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)

        'Diorthosi gia tic prostheces meres

        MyTeleut = CDate(MyDay & "/" & Prtkin.Kmonth & "/" & Prtkin.Ketos)
        If Prtkin.ProgCode = "0001" And MyTeleut >= Prtkin.Kprog(0) And MyTeleut.AddDays(-1) <= Prtkin.Kprog(1) Then
            If Prtkin.Kmonth = DatePart(DateInterval.Month, Prtkin.Kprog(1)) And Prtkin.Ketos = DatePart(DateInterval.Year, Prtkin.Kprog(1)) Then
                If DatePart(DateInterval.Day, Prtkin.Kprog(1)) <> 1 Then
                    A(0) = AsfHm(DatePart(DateInterval.Day, Prtkin.Kprog(1).AddDays(-1))) / 25
                Else
                    A(0) = 0.04
                End If
                A(0) = (RoundNum(Prtkin.Kdays * A(0), 0)) / Prtkin.Kdays

            Else
                A(0) = 1
            End If
        End If

        'Diorthosi gia tis Arganes 

        If Prtkin.ProgCode = "0001" And MyTeleut >= Prtkin.Kprog(0) And (Prtkin.Ketos = DatePart(DateInterval.Year, Prtkin.Kprog(0)) Or Prtkin.Ketos = DatePart(DateInterval.Year, Prtkin.Kprog(1))) Then
            If DatePart(DateInterval.Year, Prtkin.Kprog(0)) < Prtkin.Ketos Then
                If DatePart(DateInterval.Month, Prtkin.Kprog(1)) > 4 Then
                    A(1) = 1
                Else
                    A(1) = 1 - (CDate("30/04/" & DatePart(DateInterval.Year, Prtkin.Kprog(1))).ToOADate - (Prtkin.Kprog(1)).ToOADate) / 30 / 4
                End If
            Else
                If DatePart(DateInterval.Month, Prtkin.Kprog(0)) <= 4 And DatePart(DateInterval.Month, Prtkin.Kprog(1)) >= 4 Then
                    ' Unlike CatKin1, a range starting in Ketos that spans April gets the part
                    ' from Kprog(0) to 30 April over 4 months of 30 days. For example, a start on
                    ' 31 March gives 30/120 = 0.25.
                    A(1) = ((CDate("30/04/" & DatePart(DateInterval.Year, Prtkin.Kprog(0))).ToOADate - (Prtkin.Kprog(0).ToOADate)) / 30) / 4
                Else : A(1) = 0
                End If

            End If

            If DatePart(DateInterval.Year, Prtkin.Kprog(0)) < Prtkin.Ketos Then
                If DatePart(DateInterval.Month, Prtkin.Kprog(1)) < 5 Then
                    A(2) = 0
                Else
                    A(2) = ((Prtkin.Kprog(1).ToOADate - CDate("01/05/" & DatePart(DateInterval.Year, Prtkin.Kprog(1))).ToOADate) / 30) / 8
                End If
            Else
                If DatePart(DateInterval.Month, Prtkin.Kprog(0)) < 5 Then
                    If DatePart(DateInterval.Year, Prtkin.Kprog(1)) > Prtkin.Ketos Then
                        A(2) = 1
                    ElseIf DatePart(DateInterval.Month, Prtkin.Kprog(1)) < 5 Then
                        A(2) = 0
                    Else
                        A(2) = ((Prtkin.Kprog(1).ToOADate - CDate("01/05/" & DatePart(DateInterval.Year, Prtkin.Kprog(1))).ToOADate) / 30) / 8
                    End If
                Else
                    A(2) = ((Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30) / 8
                End If
            End If
            If DatePart(DateInterval.Year, Prtkin.Kprog(0)) < Prtkin.Ketos Then
                A(3) = 2 * ((DatePart(DateInterval.Month, Prtkin.Kprog(1)) - 1) + DatePart(DateInterval.Day, Prtkin.Kprog(1)) / 30) / 12.5
            Else
                If DatePart(DateInterval.Year, Prtkin.Kprog(1)) > Prtkin.Ketos Then
                    A(3) = 1
                Else
                    A(3) = 2 * ((Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 12.5)
                End If
            End If

        End If
        'Diorthosi apla to Mijws(M,K) stin idia periptosi
        For M As Byte = 0 To 11 Step 1
            ' Rows 0 and 5–8 use A(0). Rows 9–11 and row 1 are left as they are, because no branch
            ' below handles M = 1.
            If M <> 1 And M <> 2 And M <> 3 And M <> 4 And _
                M <> 9 And M <> 10 And M <> 11 Then
                Days(M + 12) = RoundNum(Days(M) * A(0), 0)
                Days(M) = Days(M) - Days(M + 12)
                Apods(M + 12) = RoundNum(Apods(M) * A(0), 0)
                Apods(M) = Apods(M) - Apods(M + 12)

            End If
            If M = 2 Then
                ' Row 2 uses A(2), the May–December share.
                Days(M + 12) = RoundNum(Days(M) * A(2), 0)
                Days(M) = Days(M) - Days(M + 12)
                Apods(M + 12) = RoundNum(Apods(M) * A(2), 0)
                Apods(M) = Apods(M) - Apods(M + 12)
            End If
            If M = 3 Then
                ' Row 3 uses A(1), the January–April share, unlike CatKin1 where row 3 uses A(3).
                Days(M + 12) = RoundNum(Days(M) * A(1), 0)
                Days(M) = Days(M) - Days(M + 12)
                Apods(M + 12) = RoundNum(Apods(M) * A(1), 0)
                Apods(M) = Apods(M) - Apods(M + 12)
            End If

            If M = 4 Then
                ' Row 4 uses A(3), while CatKin1 never splits row 4.
                Days(M + 12) = RoundNum(Days(M) * A(3), 0)
                Days(M) = Days(M) - Days(M + 12)
                Apods(M + 12) = RoundNum(Apods(M) * A(3), 0)
                Apods(M) = Apods(M) - Apods(M + 12)
            End If
        Next 'mine
    End Sub


    ''' <summary>
    ''' Adds one record into column Thesh of the totals. It picks row K from Kapod, and for any
    ''' Kapod other than 8 it also builds Y and YPol from the record's amounts and books parts of
    ''' them into rows 5–8. Kapod 8 instead overwrites row 4 with the record's own values.
    ''' </summary>
    Private Sub SumOne_WrtNewEDOEAP(ByRef Thesh As Byte, ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, _
         ByRef TamFnd As Boolean, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef Days(,) As Short, _
          ByRef M As Byte, ByRef Tdays As Integer, ByRef Tapod As Integer, ByRef Teisf As Integer, _
            ByRef Apods(,) As Integer, ByRef Eisf(,,) As Integer, _
            ByRef PrimDats As String, ByRef AsthDats As String, _
            ByRef AnaDats As String, ByRef ApenDats As String, _
            ByRef PosMon() As Long, ByVal PosDec() As Long)


        Dim Y As Integer
        Dim YPol As Integer


        ' The three flags are set to True on every call, whatever the record holds.
        RowFnd = True

        ComFnd = True
        TamFnd = True

        ' Any Kapod value not listed leaves K at whatever the caller passed in, since K is ByRef
        ' and not reset.
        Select Case Prtkin.Kapod

            Case 0, 6
                K = 0

                ' PosDec is passed ByVal, but it is an array reference, so these element writes
                ' still reach the caller's array.
                PosDec(K) = Prtkin.KposDec
                PosMon(K) = Prtkin.KposMon

            Case 1 'arr
                K = 1
                PosDec(K) = Prtkin.KposDec
                PosMon(K) = Prtkin.KposMon
            Case 2 'yperar
                K = 2
                PosDec(K) = Prtkin.KposDec
                PosMon(K) = Prtkin.KposMon
            Case 3 'Thrsk
                K = 3
                PosDec(K) = Prtkin.KposDec
                PosMon(K) = Prtkin.KposMon
            Case 8 'anadrom
                K = 4
            Case 9, 10, 11 'APen El-Bulg-Russ
                K = Prtkin.Kapod
        End Select

        Y = 0

        YPol = 0

        If Prtkin.Kapod <> 8 Then

            ' Only K = 9 (Kapod 9) fills ApenDats; Kapod 10 and 11 do not.
            If K = 9 Then
                ApenDats = Prtkin.Iapenerg & Prtkin.Ienerg

            End If
            ' Day counts are only added for rows 0 and 9.
            If K = 0 Or K = 9 Then Days(K, Thesh) = Days(K, Thesh) + Prtkin.Kdays


            Y = Y + Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kprim + Prtkin.Kisol


            ' M is a ByRef parameter reused as the loop counter, so the caller sees its final
            ' value. Ksposo pairs are skipped when the character at position M+2 of Kstype is the
            ' Greek capital Alpha literal. When Kstype is too short, Mid returns an empty string
            ' and the pair is added.
            For M = 0 To 28
                'prwta apo oti mono(to kanena)h nosilia tin periorizoyme se ksehxvristi seira meta thn eorthastikh adeia
                'Giati sth Perivallontikh den exei Eortastikh
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then
                    Y = Y + Prtkin.Ksposo(M, 0) + Prtkin.Ksposo(M, 1)
                End If

                If M <= 11 Then
                    Y = Y + Prtkin.Kaxia(M)
                End If


                ' And binds tighter than Or, so YPol sums Kaxia for M 1–4 and 8–11; those amounts
                ' are already inside Y.
                If M >= 1 And M <= 4 Or M >= 8 And M <= 11 Then _
                YPol = YPol + Prtkin.Kaxia(M)

                If M <= 4 Then
                    If Prtkin.KepAsf(M) = 1 Then
                        Y = Y + Prtkin.KepidAxia(M)
                    End If
                End If

            Next



            If K = 0 Or K = 9 Then Tdays = Tdays + Prtkin.Kdays
            ' Tapod also gets Kaxia3 and Kepidoma, which are not part of Y and so never reach row
            ' K.
            Tapod = Tapod + Y + Prtkin.Kaxia3 + Prtkin.Kepidoma


            If K = 0 And Prtkin.Kapod = 0 Then
                ' Row 8 gets Kdays*100S/(Khmeres+100S), where S is the sum of KdtAsth(0..5). For
                ' example, Kdays 25, S 2 and Khmeres 300 give 25*200/500 = 10 days. This row is
                ' assigned, while Apods and Eisf row 8 accumulate.
                Days(8, Thesh) = RoundNum(Prtkin.Kdays * ((Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + _
                        Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) / 10) / _
                         ((Prtkin.Khmeres + (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + _
                        Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + _
                        Prtkin.KdtAsth(5)) * 100) / 1000), 0)

                ' Row 0 keeps the days that are not in row 8, floored at 0.
                If Days(0, Thesh) < Days(8, Thesh) Then
                    Days(0, Thesh) = 0
                Else
                    Days(0, Thesh) = Days(0, Thesh) - Days(8, Thesh)
                End If
                Apods(8, Thesh) = Apods(8, Thesh) + Prtkin.Kaxia3 + Prtkin.Kepidoma

                ' Row 8 contributions come from column 1 of KergazAx/KergodAx, while every other
                ' row uses column 0.
                Eisf(8, 0, Thesh) = Eisf(8, 0, Thesh) + Prtkin.KergazAx(I, 1)
                Eisf(8, 1, Thesh) = Eisf(8, 1, Thesh) + Prtkin.KergodAx(I, 1)


                ' AsthDats takes the first KasthDt pair (0/1, 2/3 … 10/11) that is not blank after
                ' trimming.
                For M = 0 To 10 Step 2
                    If Trim(Prtkin.KasthDt(M) + Prtkin.KasthDt(M + 1)) <> "" Then
                        AsthDats = Prtkin.KasthDt(M) & Prtkin.KasthDt(M + 1)
                        Exit For
                    End If

                Next

            End If

            ' Row 5–7 totals before this record, so the later subtraction from row 0 removes only
            ' what this call added.
            Dim PrevApod As Integer = Apods(5, Thesh) + Apods(6, Thesh) + Apods(7, Thesh)
            Dim PrevEisf0 As Integer = Eisf(5, 0, Thesh) + Eisf(6, 0, Thesh) + Eisf(7, 0, Thesh)
            Dim PrevEisf1 As Integer = Eisf(5, 1, Thesh) + Eisf(6, 1, Thesh) + Eisf(7, 1, Thesh)
            If Prtkin.Kprim <> 0 Then
                Apods(5, Thesh) = Apods(5, Thesh) + Prtkin.Kprim
                ' The contribution is split in proportion to the amount. For example, KergazAx
                ' 1000 with Kprim 200 out of Y 800 books 250 into row 5.
                Eisf(5, 0, Thesh) = Eisf(5, 0, Thesh) + RoundNum(Prtkin.KergazAx(I, 0) * (Prtkin.Kprim / Y), 0)
                Eisf(5, 1, Thesh) = Eisf(5, 1, Thesh) + RoundNum(Prtkin.KergodAx(I, 0) * (Prtkin.Kprim / Y), 0)

                ' Builds day 01, a two-digit KprMon(0) and KprEt(0), then day 30, a two-digit
                ' KprMon(1) and KprEt(1). A month of 3 is written as "03".
                PrimDats = "01" & IIf(Prtkin.KprMon(0) <= 9, "0" & Prtkin.KprMon(0), Prtkin.KprMon(0)) & _
                Prtkin.KprEt(0) & "30" & _
                IIf(Prtkin.KprMon(1) <= 9, "0" & Prtkin.KprMon(1), Prtkin.KprMon(1)) & Prtkin.KprEt(1)


            End If
            If Prtkin.Kisol <> 0 Then
                Apods(6, Thesh) = Apods(6, Thesh) + Prtkin.Kisol
                ' Row 6 contributions are the sum of 18 entries of YergazAx/YergodAx, indexed (M,
                ' I), the reverse of the KergazAx order.
                For M = 0 To 17 Step 1
                    Eisf(6, 0, Thesh) = Eisf(6, 0, Thesh) + Prtkin.YergazAx(M, I)
                    Eisf(6, 1, Thesh) = Eisf(6, 1, Thesh) + Prtkin.YergodAx(M, I)
                Next
            End If

            'Zama
            If YPol <> 0 Then
                Apods(7, Thesh) = Apods(7, Thesh) + YPol
                ' Same proportional split as row 5, using YPol out of Y.
                Eisf(7, 0, Thesh) = Eisf(7, 0, Thesh) + RoundNum(Prtkin.KergazAx(I, 0) * (YPol / Y), 0)
                Eisf(7, 1, Thesh) = Eisf(7, 1, Thesh) + RoundNum(Prtkin.KergodAx(I, 0) * (YPol / Y), 0)

            End If

            ' For row 0, the amounts this record booked in rows 5, 6 and 7 are taken out so they are
            ' not counted twice.
            Apods(K, Thesh) = CInt((Apods(K, Thesh) + Y) - (IIf(K = 0, Apods(5, Thesh) + Apods(6, Thesh) + Apods(7, Thesh) - PrevApod, 0)))


            ' For rows other than 0, the full column-0 contribution is added to row K.
            Eisf(K, 0, Thesh) = CInt(Eisf(K, 0, Thesh) + Prtkin.KergazAx(I, 0) - (IIf(K = 0, Eisf(5, 0, Thesh) + Eisf(6, 0, Thesh) + Eisf(7, 0, Thesh) - PrevEisf0, 0)))


            Eisf(K, 1, Thesh) = CInt(Eisf(K, 1, Thesh) + Prtkin.KergodAx(I, 0) - (IIf(K = 0, Eisf(5, 1, Thesh) + Eisf(6, 1, Thesh) + Eisf(7, 1, Thesh) - PrevEisf1, 0)))


        Else
            ' Anadrom records (Kapod 8, row 4) replace the row's amount and both contributions
            ' instead of adding to them. Days, Tdays and Tapod are not changed in this branch.
            Apods(K, Thesh) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0, Thesh) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1, Thesh) = Prtkin.KergodAx(I, 0)


            ' Same date-string layout as PrimDats, built from KanMon and KanEt.
            AnaDats = "01" & IIf(Prtkin.KanMon(0) <= 9, "0" & Prtkin.KanMon(0), Prtkin.KanMon(0)) & _
            Prtkin.KanEt(0) & "30" & _
            IIf(Prtkin.KanMon(1) <= 9, "0" & Prtkin.KanMon(1), Prtkin.KanMon(1)) & Prtkin.KanEt(1)

        End If


    End Sub


End Class
