' Prints the closing part of one report section and loads the yearly parameters for such reports.
' When PrtNoAd is set, PrtSum_Bibl first lists the Ergaz rows of one company and branch that have
' no Kins record of kind 3, 4, 6 or 7 for the year. It works out their days through LoadKinErg,
' SumDays and CalcDays and prints one fixed-width line for each row with nonzero Shmeres. It then
' prints the totals held in Sums and resets Sums and the running number Aa for the next section.
' LoadParams returns PosEkp and three XarPos values for a year.
Imports ADODB

Partial Module LbEktyp

    Private Sub PrtSum_Bibl(ByRef Prt As Lbprint, ByRef Prtkin() As Lbprog.Kinrec, ByRef Sums() As Integer, ByRef Lin As String, ByVal Etos As Short, ByVal PrtNoAd As Boolean, ByRef Shmeres As Integer, ByRef Shour As Integer, ByRef Aa As Short, ByVal Ocomp As String, ByVal Oypo As String)
        Dim Upd As New ADODB.Recordset

        If PrtNoAd Then
            ' Quotes in the two codes are doubled, so the values stay inside their string
            ' literals. Field indexes used below follow this column order. Counting back from the
            ' end, Count - 11 is the Eidik lookup column.
            Upd.Open("Select Ergaz.*,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,'','',0,0,0,'',Company.Cepon,Company.Ceidcomp,Ypo.Yaddr,Ypo.Ycity" &
                     " From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode" &
                     " Where Ergaz.Eoikodom=0 And Ergaz.EypalOrom<=2 And Ergaz.Ccode='" & Replace(Ocomp, "'", "''") & "' And Ergaz.Eypo='" & Replace(Oypo, "'", "''") & "'" &
                     " And Not Exists (Select Ccode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode" &
                                                             " And Kins.Kapod In (3,4,6,7) And Kins.Ketos=" & Etos & ")" &
                     " Order By Eepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

            ' The Do...Loop Until form would touch a row before testing EOF, so the loop only runs
            ' when the recordset is not empty.
            If Upd.RecordCount > 0 Then
                Upd.MoveFirst()
                Do
                    LoadKinErg(Prtkin(1), Upd, True, False, True, False, False)
                    ' Reset for each row so that one row's counts do not carry into the next.
                    Shmeres = 0
                    Shour = 0
                    ' Dates are strings whose first four characters are the year. With Etos 2020
                    ' and Iproslipsi "20180315", "2018" <= "2020" holds. A row with no Iapoxorisi,
                    ' or one whose year is 2020 or later, is included.
                    If (Prtkin(1).Iapoxorisi(0) = "" Or Mid(Prtkin(1).Iapoxorisi(0), 1, 4) >= CStr(Etos)) And Mid(Prtkin(1).Iproslipsi(0), 1, 4) <= CStr(Etos) Then
                        ' The record is set to month 12 and kind 6 before SumDays and CalcDays use
                        ' it.
                        Prtkin(1).Ketos = Etos
                        Prtkin(1).Kmonth = 12
                        Prtkin(1).Kapod = 6
                        Prtkin(1).IsumDays = Upd.Fields(94).Value + SumDays(Prtkin(1).Ccode, Prtkin(1).Ecode, Prtkin(1).Iproslipsi(0), Prtkin(1).IsymbStart, Prtkin(1).Ketos, Prtkin(1).Kmonth, False, False, False, 0, 0, False)
                        CalcDays(Prtkin(1), Shmeres, Shour, False, True, False, False, False, False, False, False)
                        If Shmeres <> 0 Then
                            Aa = Aa + 1
                            ' The running number is right-aligned in four columns.
                            Lin = Space(4 - Len(CStr(Aa))) & Aa & " "
                            Wstr = Mid(Trim(Upd.Fields(2).Value) & " " & Trim(Upd.Fields(3).Value), 1, 24)
                            Lin = Lin & Wstr & Space(25 - Len(Wstr))
                            Lin = Lin & Trim(Upd.Fields(Upd.Fields.Count - 11).Value) & Space(21 - Len(Trim(Upd.Fields(Upd.Fields.Count - 11).Value)))
                            Lin = Lin & Mid(Upd.Fields(18).Value, 5, 4) & " "
                            ' The yyyymmdd string "20180315" prints as "15/03/18".
                            Lin = Lin & Mid(Prtkin(1).Iproslipsi(0), 7, 2) & "/" & Mid(Prtkin(1).Iproslipsi(0), 5, 2) & "/" & Mid(Prtkin(1).Iproslipsi(0), 3, 2) & " "
                            ' The total days are divided by 300 and truncated, so 1250 gives 4.
                            ' More than three digits prints "***".
                            Wstr = Format(Int((Prtkin(1).IgenProyp + Prtkin(1).IsumDays) / 300), "##0")
                            If Len(Wstr) > 3 Then
                                Wstr = New String("*", 3)
                            End If
                            Wstr = Space(3 - Len(Wstr)) & Wstr
                            Lin = Lin & Wstr & " "
                            ' Shmeres is divided by 1000, so 25000 prints as 25.
                            Wstr = Format(Shmeres / 1000, "###0")
                            If Len(Wstr) > 3 Then
                                Wstr = New String("*", 3)
                            End If
                            Wstr = Space(3 - Len(Wstr)) & Wstr
                            Lin = Lin & Wstr
                            ' The line is padded to 149 columns so that the marker after it always
                            ' starts at the same column.
                            Lin = Lin & Space(149 - Len(Lin))
                            Prt.PutLine(Lin & "5    ", Upd.Fields(0).Value & Space(47 - Len(Upd.Fields(0).Value)) & Upd.Fields(0).Value & Space(10 - Len(Upd.Fields(0).Value)) & Upd.Fields(40).Value & Space(10 - Len(Upd.Fields(40).Value)) & Space(47 - Len(Upd.Fields(0).Value & Space(10 - Len(Upd.Fields(0).Value)) & Upd.Fields(40).Value & Space(10 - Len(Upd.Fields(40).Value)))) & Upd.Fields(0).Value & Space(10 - Len(Upd.Fields(0).Value)) & Upd.Fields(1).Value & Space(10 - Len(Upd.Fields(1).Value)))
                        End If
                    End If
                    Upd.MoveNext()
                Loop Until Upd.EOF
            End If
            Upd.Close()
            Upd = Nothing
        End If

        Prt.PutLine(Space(149) & "2^   ", "")
        Lin = Space(90)

        ' Sums hold hundredths, so 123456 prints as "1,234.56", right-aligned in nine columns that
        ' start after 90 spaces. A wider value prints as nine asterisks.
        Wstr = Format(Sums(0) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then
            Wstr = New String("*", 9)
        End If
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(1) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then
            Wstr = New String("*", 9)
        End If
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(2) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then
            Wstr = New String("*", 9)
        End If
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Wstr = Format(Sums(3) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then
            Wstr = New String("*", 9)
        End If
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr
        Lin = Lin & Space(149 - Len(Lin))
        Prt.PutLine(Lin & "3#   ", "")
        ' Sums and Aa are ByRef, so clearing them here starts the caller's next section from zero.
        Sums(0) = 0
        Sums(1) = 0
        Sums(2) = 0
        Sums(3) = 0
        Aa = 0
    End Sub

    Private Sub LoadParams(ByVal Etos As Short, ByRef PosEkp As Integer, ByRef XarPos() As Integer)
        Dim Pa As New ADODB.Recordset

        ' These zeros remain when no Params row qualifies.
        PosEkp = 0
        XarPos(0) = 0
        XarPos(1) = 0
        XarPos(2) = 0
        If GlParam.Etos <> Etos Then
            ' The rows are sorted by ascending year, so MoveLast picks the latest year not after
            ' Etos. With rows for 2018 and 2021 and Etos 2020, the 2018 values are used.
            Pa.Open("Select PosEkp,XarPos1,XarPos2,XarPos3 From Params Where Etos<=" & Etos & " Order By Etos", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Pa.RecordCount > 0 Then
                Pa.MoveLast()
                PosEkp = Pa.Fields(0).Value
                XarPos(0) = Pa.Fields(1).Value
                XarPos(1) = Pa.Fields(2).Value
                XarPos(2) = Pa.Fields(3).Value
            End If
            Pa.Close()
        Else
            ' When GlParam already holds this year, its cached values are used without a query.
            PosEkp = GlParam.PosEkp
            XarPos(0) = GlParam.XarPos(0)
            XarPos(1) = GlParam.XarPos(1)
            XarPos(2) = GlParam.XarPos(2)
        End If
        Pa = Nothing
    End Sub

End Module
