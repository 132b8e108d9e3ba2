' Gathers the stored monthly records of one Ccode/Ecode pair that fall inside a requested period
' and recalculates each one with CalcMis. It adds each into a numbered slot of Api and the Kin.Y*
' arrays through AddAPIkin, then passes the totals to CalcAnadr or CalcEpimer and finally to
' LoadResults. CalcApdTekm fills one Apd row, selected by the module-level Deikt, from a Kinrec
' and splits sickness parts into rows 7 to 12. CheckYpolEisf caps the contributions of one Apd
' row. The code shares module state (Apd, Api, Deikt, KinDays, Plafon, PosTam, Sasth2, Sdates,
' MisCon), so callers must set it before calling.
Imports ADODB
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Imports ADODB.FieldAttributeEnum
Imports ADODB.ObjectStateEnum
Imports ADODB.ParameterAttributesEnum
Imports ADODB.ParameterDirectionEnum
Imports ADODB.FieldStatusEnum
Imports ADODB.RecordStatusEnum
Imports Microsoft.VisualBasic
Imports System.IO.IsolatedStorage
Imports System.Data.OleDb

Partial Module LbCalcMis

    ''' <summary>
    ''' Caps the two contribution columns of Apd row Cnt against the running remainders YpolEisf0
    ''' and YpolEisf1, and lowers those remainders by what it assigns. Example: Plafon 1000, Kdays
    ''' 25, Sdays 0 gives a base of 1000. With Apod 800 the base drops to 800. A rate of 160000
    ''' gives 128; with a remainder of 100 the column is set to 100 and the remainder becomes 0.
    ''' </summary>
    Private Sub CheckYpolEisf(ByRef Kin As Kinrec, ByRef YpolEisf0 As Integer,
                              ByRef YpolEisf1 As Integer, ByVal Cnt As Byte, ByVal Kdays As Integer,
                              ByRef Sdays As Integer, ByVal Index As Byte)
        ' The base is the ceiling scaled by the unused share of a 25-day unit. Sdays is passed
        ' ByRef but is only read here.
        Dim Ypoleipo As Integer = RoundNum(Plafon * ((Kdays - Sdays) / 25), 0)
        ' The row's own pay replaces the base when it is lower, or when the scaled ceiling rounds
        ' to zero.
        If Apd.Apod(Cnt) < Ypoleipo Or Ypoleipo = 0 Then Ypoleipo = Apd.Apod(Cnt)
        ' A column whose remainder is already zero is left untouched. Once a remainder is used up,
        ' later calls skip that column.
        If YpolEisf0 <> 0 Then
            Apd.Eisf(Cnt, 0) = RoundNum(Ypoleipo * (Kin.Kposost(Index, 0) / 1000000), 0)
            If Apd.Eisf(Cnt, 0) < YpolEisf0 Then
                YpolEisf0 = YpolEisf0 - Apd.Eisf(Cnt, 0)
            Else
                Apd.Eisf(Cnt, 0) = YpolEisf0
                YpolEisf0 = 0
            End If
        End If
        If YpolEisf1 <> 0 Then
            Apd.Eisf(Cnt, 1) = RoundNum(Ypoleipo * (Kin.Kposost(Index, 1) / 1000000), 0)
            If Apd.Eisf(Cnt, 1) < YpolEisf1 Then
                YpolEisf1 = YpolEisf1 - Apd.Eisf(Cnt, 1)
            Else
                Apd.Eisf(Cnt, 1) = YpolEisf1
                YpolEisf1 = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds Apd row Deikt from one Kinrec for the rate set at Index. In every branch, pay is
    ''' recovered from the two contribution amounts by dividing them by the combined rate. The
    ''' branch is chosen by Kapod.
    ''' </summary>
    Private Sub CalcApdTekm(ByRef Kin As Kinrec, ByVal Index As Byte)
        'Auto Fill Apod
        'Ypologismos imeron apodoxis
        If Kin.Kdays = 0 Then
            ' When no day count is stored, the day count is rebuilt from Khmeres (scaled by 1000)
            ' plus the six sickness day fields (each scaled by 10). The result is used below as
            ' the divisor for the Eee split.
            KinDays = Math.Round(Kin.Khmeres / 1000, 5) + (Kin.KdtAsth(0) / 10) + (Kin.KdtAsth(1) / 10) + (Kin.KdtAsth(2) / 10) + (Kin.KdtAsth(3) / 10) + (Kin.KdtAsth(4) / 10) + (Kin.KdtAsth(5) / 10)
        Else
            KinDays = Kin.Kdays
        End If
        ' Value 8 gets its own period dates. Values 1, 2, 3, 10 and 11 only copy amounts. All
        ' other values go through the day, sickness and date handling.
        Select Case Kin.Kapod
            Case 8
                Apd.Types(Deikt) = 7
                ' For year 2016 month 6 the pay is not recomputed, so Apod keeps whatever value
                ' the row already held.
                If Kin.Ketos <> 2016 Or Kin.Kmonth <> 6 Then
                    ' Example: contributions 160 + 80 and rates 160000 + 80000 give 240 × 1000000
                    ' / 240000 = 1000. A zero combined rate leaves Apod unchanged rather than
                    ' dividing by zero.
                    If Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1) <> 0 Then _
                        Apd.Apod(Deikt) = RoundNum((Kin.KergazAx(Index, 0) + Kin.KergodAx(Index, 0)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
                End If
                Apd.Eisf(Deikt, 0) = Kin.KergazAx(Index, 0)
                Apd.Eisf(Deikt, 1) = Kin.KergodAx(Index, 0)
                ' This is a string comparison, so Kpaket codes "023" through "042" get no Eee.
                If Not (Kin.Kpaket(Index) >= "023" And Kin.Kpaket(Index) <= "042") Then Apd.Eee(Deikt) = Kin.Keee
                Apd.Mee(Deikt) = RoundNum(Kin.Kmee(0) * PosTam, 0)
                ' Dates are built as DDMMYYYY strings. The start date is day "01" of the start
                ' month, zero-padded; the end date uses the last day of the end month from
                ' GetMaxMonthDay.
                Apd.Adate(Deikt) = "01" & IIf(Kin.KanMon(0) < 10, "0" & CStr(Kin.KanMon(0)), CStr(Kin.KanMon(0))) & CStr(Kin.KanEt(0))
                Apd.Edate(Deikt) = CStr(GetMaxMonthDay(Kin.KanEt(1), Kin.KanMon(1))) & IIf(Kin.KanMon(1) < 10, "0" & CStr(Kin.KanMon(1)), CStr(Kin.KanMon(1))) & CStr(Kin.KanEt(1))
            ' Values 10 and 11 map to types 1 and 2; values 1 to 3 keep their own number.
            Case 1, 2, 3, 10, 11
                'ΑΠΛΗ+ΤΑΚΤΙΚΗ ΑΠΟΧΗ ΑΠΟΦ+ΔΩΡΩΝ 
                Apd.Types(Deikt) = IIf(Kin.Kapod >= 9, Kin.Kapod - 9, Kin.Kapod)
                If Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1) <> 0 Then _
                    Apd.Apod(Deikt) = RoundNum((Kin.KergazAx(Index, 0) + Kin.KergodAx(Index, 0)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
                Apd.Eisf(Deikt, 0) = Kin.KergazAx(Index, 0)
                Apd.Eisf(Deikt, 1) = Kin.KergodAx(Index, 0)
                If Not (Kin.Kpaket(Index) >= "023" And Kin.Kpaket(Index) <= "042") Then Apd.Eee(Deikt) = Kin.Keee
                Apd.Mee(Deikt) = RoundNum(Kin.Kmee(0) * PosTam, 0)
            Case Else
                ' Kapod 0 and 9, and Kapod 6 with IergMonth above 100, get type 10, or type 0 when
                ' Paketo(0) falls between "216" and "223" as strings. Kapod 6 with IergMonth at
                ' most 100 gets type 5.
                If Kin.Kapod = 0 Or Kin.Kapod = 9 Or Kin.Kapod = 6 Then
                    'ΥΓΙΗΣ ΠΕΡΙΟΔΟΣ,POTE,ΑΠΕΡΓΙΑ
                    Apd.Days(Deikt) = CByte(Kin.Kdays)
                    If Kin.Kapod = 0 Or Kin.Kapod = 9 Then
                        If Apd.Paketo(0) < "216" Or Apd.Paketo(0) > "223" Then
                            Apd.Types(Deikt) = 10
                        Else
                            Apd.Types(Deikt) = 0
                        End If
                    Else
                        If Kin.IergMonth <= 100 Then
                            Apd.Types(Deikt) = 5
                        Else
                            'BREISHDELTION
                            If Apd.Paketo(0) < "216" Or Apd.Paketo(0) > "223" Then
                                Apd.Types(Deikt) = 10
                            Else
                                Apd.Types(Deikt) = 0
                            End If
                        End If
                    End If
                End If
                If Sasth2 Then
                    For I = 0 To 5
                        If Kin.KdtAsth(I) Then
                            Apd.Types(I + 7) = 6
                            ' The days are Kdays times this field's day share of Sdates (scaled by
                            ' 1000). The same number is then subtracted from the main row's Days.
                            Apd.Days(I + 7) = RoundNum(Kin.Kdays * ((Kin.KdtAsth(I) / 10) / (Sdates / 1000)), 0)
                            Apd.Days(Deikt) = Apd.Days(Deikt) - Apd.Days(I + 7)
                            ' Mee and both contributions are shared by KprAsth(I) / Sasth2. They
                            ' use column 1 of Kmee and of the contribution arrays, while the main
                            ' row uses column 0.
                            Apd.Mee(I + 7) = RoundNum(RoundNum(Kin.Kmee(1) * PosTam, 0) * (Kin.KprAsth(I) / Sasth2), 0)
                            Apd.Eisf(I + 7, 0) = RoundNum(Kin.KergazAx(Index, 1) * (Kin.KprAsth(I) / Sasth2), 0)
                            Apd.Eisf(I + 7, 1) = RoundNum(Kin.KergodAx(Index, 1) * (Kin.KprAsth(I) / Sasth2), 0)
                            ' The row's pay is recovered from its own split contributions, by the
                            ' same division used for the main row.
                            If Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1) <> 0 Then _
                                Apd.Apod(I + 7) = RoundNum((Apd.Eisf(I + 7, 0) + Apd.Eisf(I + 7, 1)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
                            ' The Eee share is the rounded sickness days over KinDays, for example
                            ' 5 of 25 days times 500 gives 100. The subtraction here and the
                            ' addition of Keee below together leave the main row holding the
                            ' remainder.
                            If KinDays <> 0 And Not (Kin.Kpaket(Index) >= "023" And Kin.Kpaket(Index) <= "042") Then
                                Apd.Eee(I + 7) = RoundNum(Kin.Keee * (RoundNum(Kin.KdtAsth(I) / 10, 0) / KinDays), 0)
                                Apd.Eee(Deikt) = Apd.Eee(Deikt) - Apd.Eee(I + 7)
                            End If
                            ' KasthDt stores start and end dates in consecutive pairs: element 2I
                            ' is the start and element 2I + 1 is the end.
                            Apd.Adate(I + 7) = Kin.KasthDt(I * 2)
                            Apd.Edate(I + 7) = Kin.KasthDt(I * 2 + 1)
                            ' A daily amount is stored only when IypalOrom is not 1 and the row
                            ' has days, which avoids a division by zero.
                            If Kin.IypalOrom <> 1 And Apd.Days(I + 7) <> 0 Then Apd.Hmer(I + 7) = RoundNum(Apd.Apod(I + 7) / Apd.Days(I + 7), 0)
                        End If
                    Next
                End If

                'dates apo to pedio asthenias ana perioxis
                If Kin.Kapod = 0 Or Kin.Kapod = 9 Or (Kin.IergMonth > 100 And Kin.Kapod = 6) Then
                    'ΥΓΙΗΣ ΠΕΡΙΟΔΟΣ,ΠΟΤΕ,ΑΠΕΡΓΙΑ,BREISDELT
                    If Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos Then
                        ' Iproslipsi(0) is read as YYYYMMDD. When it falls in the record's own
                        ' month, it becomes the start date in DDMMYYYY form. Iapoxorisi(0) sets
                        ' the end date the same way.
                        Apd.Adate(Deikt) = Mid(Kin.Iproslipsi(0), 7, 2) & Mid(Kin.Iproslipsi(0), 5, 2) & Mid(Kin.Iproslipsi(0), 1, 4)
                    End If
                    If Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos Then
                        Apd.Edate(Deikt) = Mid(Kin.Iapoxorisi(0), 7, 2) & Mid(Kin.Iapoxorisi(0), 5, 2) & Mid(Kin.Iapoxorisi(0), 1, 4)
                    End If
                End If
                'dates apo to pedio asthenias apo energa meli
                If Kin.Kapod = 9 Then
                    ' For Kapod 9, Iapenerg and Ienerg override any start and end date set just
                    ' above.
                    If Val(Mid(Kin.Iapenerg, 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iapenerg, 1, 4)) = Kin.Ketos Then
                        Apd.Adate(Deikt) = Mid(Kin.Iapenerg, 7, 2) & Mid(Kin.Iapenerg, 5, 2) & Mid(Kin.Iapenerg, 1, 4)
                    End If
                    If Val(Mid(Kin.Ienerg, 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Ienerg, 1, 4)) = Kin.Ketos Then
                        Apd.Edate(Deikt) = Mid(Kin.Ienerg, 7, 2) & Mid(Kin.Ienerg, 5, 2) & Mid(Kin.Ienerg, 1, 4)
                    End If
                End If
                If Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1) <> 0 Then _
                    Apd.Apod(Deikt) = RoundNum((Kin.KergazAx(Index, 0) + Kin.KergodAx(Index, 0)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
                Apd.Eisf(Deikt, 0) = Kin.KergazAx(Index, 0)
                Apd.Eisf(Deikt, 1) = Kin.KergodAx(Index, 0)
                ' Eee is added here with +=, unlike the plain assignment in the other branches, so
                ' the sickness shares subtracted earlier stay deducted.
                If Not (Kin.Kpaket(Index) >= "023" And Kin.Kpaket(Index) <= "042") Then Apd.Eee(Deikt) += Kin.Keee
                Apd.Mee(Deikt) = RoundNum(Kin.Kmee(0) * PosTam, 0)
                ' Only rows 0, 5 and 16 get a daily amount from this branch.
                If Kin.IypalOrom <> 1 And (Deikt = 0 Or Deikt = 5 Or Deikt = 16) And Apd.Days(Deikt) <> 0 Then _
                    Apd.Hmer(Deikt) = RoundNum(Apd.Apod(Deikt) / Apd.Days(Deikt), 0)
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the period summary for Kin. Kin is overwritten month by month during the loop, so
    ''' the caller's record is kept in AplKin and copied back at the end. ErgKlash is only passed on
    ''' to CalcAnadr, and AnadrXeir changes both slot numbering and the final routine.
    ''' </summary>
    Public Sub CalcAPI(ByRef Kin As Kinrec, ByVal ShowMess As Boolean, ByVal ErgKlash As Boolean, AnadrXeir As Boolean)
        Dim AplKin As Kinrec
        Dim Ar, Ar1, Ar2 As Byte
        Dim An1, An2 As Short
        Dim AplId As Byte
        Dim Rs As New ADODB.Recordset
        Dim Rs1 As New ADODB.Recordset
        Dim PrimIse(1) As Integer
        On Error GoTo ApimError
        AplKin.Initialize()
        Api.Initialize()
        Dim sSql As String
        Dim RecCnt As Short = 0
        ' Clears 18 slot rows of the Kin.Y* arrays and 12 rows of KinKrat, so that AddAPIkin
        ' accumulates from zero.
        For I = 0 To 17
            Kin.Yetos(I) = 0
            Kin.Ymonth(I) = 0
            Kin.Yapod(I) = 0
            Kin.Ymisthos(I) = 0
            Kin.Yeee(I) = 0
            Kin.Yfmy(I) = 0
            Kin.Yaxia3(I) = 0
            Kin.YprosDoro(I) = 0
            Kin.Ysposo(I) = 0
            If I <= 11 Then
                KinKrat(I, 0) = 0
                KinKrat(I, 1) = 0

            End If
            For J = 0 To 29
                If J <= 11 Then Kin.Yaxia(I, J) = 0
                If J <= 4 Then Kin.YepidAxia(I, J) = 0
                If J <= 11 Then
                    Kin.YergazAx(I, J) = 0
                    Kin.YergodAx(I, J) = 0
                End If
            Next
        Next
        ' Api is reset the same way. The Prog entries are set to a fixed placeholder date string,
        ' not zero.
        For I = 0 To 17
            Api.Etos(I) = 0
            Api.Month(I) = 0
            Api.Hmeres(I) = 0
            Api.Days(I) = 0
            Api.Hour(I) = 0
            Api.DtAsth(I) = 0
            Api.Misthos(I) = 0
            Api.Axia3(I) = 0
            If I <= 17 Then
                Api.Anadrom(I) = 0
                Api.Prim(I) = 0
                Api.Isol(I) = 0
            End If
            Api.ProsDoro(I) = 0
            Api.Eee(I) = 0
            Api.Fmy(I) = 0
            Api.ApiAxia(I) = 0
            Api.PosUsed(I, 0) = 0
            Api.PosUsed(I, 1) = 0
            Api.Prog(I, 0) = "01/01/1900"
            Api.Prog(I, 1) = "01/01/1900"
            For J = 0 To 29
                If J <= 11 Then
                    Api.Axia(I, J) = 0
                    Api.PosAxia(I, J, 0) = 0
                    Api.PosAxia(I, J, 1) = 0
                End If
                If J <= 4 Then Api.EpidAxia(I, J) = 0
                If J <= 11 Then
                    Api.ErgazAx(I, J, 0) = 0 'Misthos
                    Api.ErgazAx(I, J, 1) = 0 'Sposo
                    Api.ErgodAx(I, J, 0) = 0
                    Api.ErgodAx(I, J, 1) = 0
                End If
                Api.Sposo(I, J, 0) = 0 'Misthos Holokl
                Api.Sposo(I, J, 1) = 0 'Sposo Holokl
            Next
        Next
        ' AplKin keeps the caller's values, which the loop below reads for period bounds and
        ' comparisons.
        CopyKinData(Kin, AplKin)
        ' Each active period may cover at most 12 months, measured as a month difference of at
        ' most 11. Example: January to December of one year gives 11 and passes; January to
        ' January of the next year gives 12 and raises error 21.
        If (AplKin.KanEt(1) - AplKin.KanEt(0)) * 12 + AplKin.KanMon(1) - AplKin.KanMon(0) > 11 And AplKin.Kapod = 8 Or _
            (AplKin.KprEt(1) - AplKin.KprEt(0)) * 12 + AplKin.KprMon(1) - AplKin.KprMon(0) > 11 And AplKin.Kprim <> 0 Or _
            (AplKin.KisEt(1) - AplKin.KisEt(0)) * 12 + AplKin.KisMon(1) - AplKin.KisMon(0) > 11 And AplKin.Kisol <> 0 Then
            'Πολύ μεγάλη απόσταση
            ErrMess(21, AplKin.Ccode, AplKin.Ecode, 0)
            Exit Sub
        End If
        If AplKin.Kapod = 8 Then
            An1 = AplKin.KanEt(0)
            An2 = AplKin.KanEt(1)
            Ar1 = AplKin.KanMon(0)
            ' Kapod 8 extends the end by one month, so the query also reads the month after the
            ' period; the end month can therefore reach 13.
            Ar2 = AplKin.KanMon(1) + 1
        End If

#Region "Assign Start date and End date"
        ' When both are set, the Kisol period assigned next wins over Kprim, and either one
        ' replaces the Kapod 8 range.
        If AplKin.Kprim Then
            An1 = AplKin.KprEt(0)
            An2 = AplKin.KprEt(1)
            Ar1 = AplKin.KprMon(0)
            Ar2 = AplKin.KprMon(1)
        End If
        If AplKin.Kisol Then
            An1 = AplKin.KisEt(0)
            An2 = AplKin.KisEt(1)
            Ar1 = AplKin.KisMon(0)
            Ar2 = AplKin.KisMon(1)
        End If
        ' If no bound was set, the sub returns without querying and without error or result.
        If (An1 = 0 Or An2 = 0 Or Ar1 = 0 Or Ar2 = 0) Then Exit Sub
#End Region
        ' The range test compares year first, then month, so a period can span a year boundary.
        ' Quotes in both codes are doubled before insertion into the SQL text.
        sSql = "Select Ketos,Kmonth,Kapod,Korom" & _
                " From Kins" & _
                " Where OthPrg=0 And Ccode='" & Replace(AplKin.Ccode, "'", "''") & "' And Ecode='" & Replace(AplKin.Ecode, "'", "''") & "'" & _
                " And (Ketos>" & An1 & " Or (Ketos=" & An1 & " And Kmonth>=" & Ar1 & "))" & _
                " And (Ketos<" & An2 & " Or (Ketos=" & An2 & " And Kmonth<=" & Ar2 & "))"
        ' Every Kapod value this filter admits has a slot in the Select Case below, so AplId is
        ' always assigned.
        If AplKin.Kapod <> 8 Then
            sSql += " And Kapod In (0,6,8)"
        Else
            sSql += " And Kapod In (0,1,2,3,4,5,6,7,8)"
        End If
        sSql += " Order By Ccode,Ecode,Ketos,Kmonth,Kapod"
        Rs.Open(sSql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            RecCnt = CShort(Rs.RecordCount)
            Rs.MoveFirst()
AxiaLoop:
            ' The current record (same year, month and Kapod) is skipped. When the caller's Kapod
            ' is 8, rows with nonzero Korom are skipped too. RecCnt still counts skipped rows.
            If (Rs.Fields(3).Value = 0 Or AplKin.Kapod <> 8) And _
               (Rs.Fields(0).Value <> AplKin.Ketos Or Rs.Fields(1).Value <> AplKin.Kmonth Or _
               Rs.Fields(2).Value <> AplKin.Kapod) Then
                ' Slot mapping: Kapod 0 and 8 use month − 1 (0 to 11). Kapod 6 uses the same
                ' slots, shifted by 18 unless AnadrXeir is set. Kapod 1 to 5 use slots 12 to 16,
                ' and Kapod 7 uses slot 17.
                Select Case Rs.Fields(2).Value
                    Case 0, 8
                        AplId = CByte(Rs.Fields(1).Value - 1)
                    Case 6
                        AplId = CByte(Rs.Fields(1).Value - 1 + IIf(AnadrXeir, 0, 18))
                    Case 1, 2, 3, 4, 5
                        AplId = CByte(11 + Rs.Fields(2).Value)
                    Case 7
                        AplId = 17
                End Select
                ' Kin is repointed to the fetched month, and its employee data and stored amounts
                ' are reloaded before recalculation.
                Kin.Ketos = CShort(Rs.Fields(0).Value)
                Kin.Kmonth = CByte(Rs.Fields(1).Value)
                Kin.Kapod = CByte(Rs.Fields(2).Value)
                Rs1.Open("Select * From Ergaz Where Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ccode='" & Replace(Kin.Ccode, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then LoadKinErg(Kin, Rs1, False, False, False, False, False)
                Rs1.Close()
                LoadKinKin(Kin, False, False, False, True, False, False, False, True)
                ' Prim and Isol flags are cleared only for the CalcMis call and then restored, so
                ' the monthly figures are computed without them.
                If Kin.Kprim Or Kin.Kisol Then
                    PrimIse(0) = Kin.Kprim
                    PrimIse(1) = Kin.Kisol
                    Kin.Kprim = 0
                    Kin.Kisol = 0
                    CalcMis(Kin, 0, False, False, False)
                    Kin.Kprim = PrimIse(0)
                    Kin.Kisol = PrimIse(1)
                End If
                ' Adds the recalculated month into slot AplId, with AplKin as the reference
                ' record.
                AddAPIkin(Kin, AplKin, CByte(AplId))
            End If
            Rs.MoveNext()
            If Not Rs.EOF Then GoTo AxiaLoop
        End If
        ' When the caller's own month ends the Prim/Isol period, it is calculated from the saved
        ' copy and added as well, because the loop skipped it. The result is copied back into
        ' AplKin.
        If (AplKin.Kprim <> 0 Or AplKin.Kisol <> 0) And AplKin.Ketos = An2 And AplKin.Kmonth = Ar2 Then
            RecCnt += 1
            CopyKinData(AplKin, Kin)
            CalcMis(Kin, 1, False, False, False)
            PrimIse(0) = Kin.Kprim
            PrimIse(1) = Kin.Kisol
            Kin.Kprim = 0
            Kin.Kisol = 0
            AplId = CByte(Kin.Kmonth - 1)
            AddAPIkin(Kin, AplKin, CByte(AplId))
            Kin.Kprim = PrimIse(0)
            Kin.Kisol = PrimIse(1)
            CopyKinData(Kin, AplKin)
        End If
        ' Kapod 8 without AnadrXeir goes to CalcAnadr; all other cases go to CalcEpimer. If the
        ' query found no rows and no own month was added, only message 18 is shown, and only when
        ' ShowMess is set.
        If RecCnt Then
            AddExisting(AplKin, ShowMess, AnadrXeir)
            If AplKin.Kapod = 8 And AnadrXeir = False Then
                CalcAnadr(Kin, AplKin, ErgKlash)
            Else
                CalcEpimer(Kin, AplKin, AnadrXeir)
            End If
        Else
            If ShowMess Then ErrMess(18, "", "", 0)
        End If
        ' Restores the caller's record before LoadResults totals the slots into it.
        CopyKinData(AplKin, Kin)
        LoadResults(Kin)
        Rs.Close()
        Rs = Nothing
        Rs1 = Nothing
        On Error GoTo 0
        Exit Sub
ApimError:
        ' After showing the error, execution continues at the statement following the failing one,
        ' so the rest of the sub still runs.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next

    End Sub
    ''' <summary>
    ''' Recomputes both contribution columns of slots 0 to 14 from each slot's total pay, using rate
    ''' columns 2 and 3 of Kposost for all 12 rate sets. Slots 15 to 17 (Kapod 4, 5 and 7 in
    ''' CalcAPI's mapping) and empty slots keep their values.
    ''' </summary>
    Public Sub FixEisfAnadr(ByRef Kin As Kinrec)
        For I = 0 To 14
            If Kin.Yetos(I) Then
                ' A slot's pay is its Misthos, Axia3, ProsDoro and Sposo plus 12 Yaxia values and
                ' 5 YepidAxia values. LoadResults uses the same sum.
                Dim Apod As Integer = Kin.Ymisthos(I) + Kin.Yaxia3(I) + Kin.YprosDoro(I) + Kin.Ysposo(I)
                For J = 0 To 11
                    Apod += Kin.Yaxia(I, J)
                    If J <= 4 Then Apod += Kin.YepidAxia(I, J)
                Next
                For J = 0 To 11
                    ' Rates are in millionths; for example, pay 1000 at rate 160000 gives 160.
                    Kin.YergazAx(I, J) = RoundNum(Apod * (Kin.Kposost(J, 2) / 1000000), 0)
                    Kin.YergodAx(I, J) = RoundNum(Apod * (Kin.Kposost(J, 3) / 1000000), 0)
                Next
            End If
        Next
        LoadResults(Kin)
    End Sub
    ''' <summary>
    ''' For Kapod 8, totals every nonempty slot into Kanadrom, and also puts slots 15 to 17 into
    ''' KanNoEisf. Then it runs CalcMis in the mode that matches Kapod.
    ''' </summary>
    Public Sub LoadResults(ByRef Kin As Kinrec)
        Kin.Kanadrom = 0
        Kin.KanNoEisf = 0
        If Kin.Kapod = 8 Then
            For I = 0 To 17
                If Kin.Yetos(I) Then
                    Kin.Kanadrom += Kin.Ymisthos(I) + Kin.Yaxia3(I) + Kin.YprosDoro(I) + Kin.Ysposo(I)

                    ' Slots 15 to 17 are the ones FixEisfAnadr does not recompute, so their pay is
                    ' also summed separately here.
                    If I >= 15 Then Kin.KanNoEisf += (Kin.Ymisthos(I) + Kin.Yaxia3(I) + Kin.YprosDoro(I) + Kin.Ysposo(I))
                    For J = 0 To 11
                        Kin.Kanadrom += Kin.Yaxia(I, J)
                        If J <= 4 Then Kin.Kanadrom += Kin.YepidAxia(I, J)
                        If I >= 15 Then
                            Kin.KanNoEisf += (Kin.Yaxia(I, J))
                            If J <= 4 Then Kin.KanNoEisf += (Kin.YepidAxia(I, J))
                        End If
                    Next
                    ' Kfmy(0) is not cleared here, so each call adds the slot Yfmy values on top
                    ' of what it already holds.
                    Kin.Kfmy(0) += Kin.Yfmy(I)
                End If
            Next
        End If
        If Kin.Kapod = 8 Then 'Anadromikes
            CalcMis(Kin, 2, False, False, False)
        Else
            CalcMis(Kin, 1, False, True, False)  'Den Ypologizei isol/Prim
        End If
    End Sub
End Module
