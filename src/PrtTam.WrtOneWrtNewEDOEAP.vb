' Writes fixed-width text records to file number 1. WrtOne_WrtNewEDOEAP writes a type-2 line that
' identifies the entry in the current recordset row. It then has CatKin1 fill the Days, Apods and
' Eisf arrays, writes a type-3 line for each nonzero row of either column, zeroes the arrays and
' advances the recordset. PutOne builds one type-3 line from summary arrays indexed by K, with its
' category code chosen from M and K. Both builders share the same leading layout and the same
' numeric tail widths, so a layout change must be made in both, and file 1 must already be open
' for output.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub PutOne(ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef SynDates() As Date,
                       ByRef K As Byte, ByRef M As Byte, ByRef Pos As Byte, ByRef Days(,) As Short, ByRef SynDays() As Byte,
                       ByRef SynApod() As Integer, ByRef SynErgaz() As Integer, ByRef SynErgod() As Integer,
                       ByRef SynEee() As Integer, ByRef SynMee() As Integer, ByRef SynPos() As Integer)
        Dim LrecT As String
        Dim WstrT As String
        ' The record starts with "3", where the type-2 line starts with "2", followed by "0000"
        ' and Kad.Text.
        LrecT = "30000" & Kad.Text
        ' Fields are read by offset from the end of the field list, so adding a column at the end
        ' of the query shifts every one of them; Mid(…, 2, 6) keeps characters 2 to 7.
        LrecT = LrecT & CStr(RstRslt.Fields(RstRslt.Fields.Count - 21).Value) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 22).Value) & "0" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 2, 6) & "00"
        LrecT = LrecT & Prtkin.Kpaket(Pos)
        ' The month is zero-padded to two digits (Mon "3" gives "03") and followed by the year
        ' text.
        LrecT = LrecT & IIf(Val(Mon.Item(0).Text) <= 9, "0" & Trim(Mon.Item(0).Text), Mon.Item(0).Text) & Etos.Text
        ' Start date for K = 0: SynDates(2) when set (FromOADate(0) marks unset); else the first
        ' of the selected month when SynDates(0) is not a first; else eight blanks.
        If K = 0 Then                           'ATON
            If SynDates(2) <> Date.FromOADate(0) Then
                LrecT = LrecT & Format(SynDates(2), "ddMMyyyy")
            Else
                If Microsoft.VisualBasic.Day(SynDates(0)) <> 1 Then
                    ' For example, Mon "3" and Etos "2021" give "01032021".
                    LrecT = LrecT & "01" & IIf(Val(Mon.Item(0).Text) <= 9, "0" & Val(Mon.Item(0).Text), Val(Mon.Item(0).Text)) & Etos.Text
                Else
                    LrecT = LrecT & Space(8)
                End If
            End If
        Else                                    'ΔΑΕ
            ' For other K, SynDates(2) is used only when it is set and later than SynDates(0);
            ' otherwise SynDates(0), or eight blanks if that is unset too.
            If (SynDates(2) <> Date.FromOADate(0) And SynDates(2) > SynDates(0)) Then
                LrecT = LrecT & Format(SynDates(2), "ddMMyyyy")
            Else
                If SynDates(0) <> Date.FromOADate(0) Then
                    LrecT = LrecT & Format(SynDates(0), "ddMMyyyy")
                Else
                    LrecT = LrecT & Space(8)
                End If
            End If
        End If
        ' End date for K = 0: when SynDates(0) is not a first and SynDates(1) is set, the day
        ' before SynDates(0) is written, so 15/03/2021 gives "14032021"; otherwise SynDates(3) or
        ' blanks.
        If K = 0 Then                           'ΛΟΥΚ
            If Microsoft.VisualBasic.Day(SynDates(0)) <> 1 And SynDates(1) <> Date.FromOADate(0) Then
                LrecT = LrecT & Format(SynDates(0).AddDays(-1), "ddMMyyyy")
            Else
                If SynDates(3) <> Date.FromOADate(0) Then
                    LrecT = LrecT & Format(SynDates(3), "ddMMyyyy")
                Else
                    LrecT = LrecT & Space(8)
                End If
            End If
        Else
            ' For other K, SynDates(3) is used only when set and earlier than SynDates(1);
            ' otherwise SynDates(1), or blanks.
            If (SynDates(3) <> Date.FromOADate(0) And SynDates(3) < SynDates(1)) Then
                LrecT = LrecT & Format(SynDates(3), "ddMMyyyy")
            Else
                If SynDates(1) <> Date.FromOADate(0) Then
                    LrecT = LrecT & Format(SynDates(1), "ddMMyyyy")
                Else
                    LrecT = LrecT & Space(8)
                End If
            End If
        End If
        ' The three-digit category code comes from M (0–3) and K (0–2), e.g. M = 2 and K = 1 give
        ' "114"; any other pair appends nothing, which shifts every later field left by three.
        If M = 0 Then
            If K = 0 Then
                LrecT = LrecT & "001"
            ElseIf K = 1 Then
                LrecT = LrecT & "068"
            ElseIf K = 2 Then
                LrecT = LrecT & "069"
            End If
        End If
        If M = 1 Then
            If K = 0 Then
                LrecT = LrecT & "004"
            ElseIf K = 1 Then
                LrecT = LrecT & "119"
            ElseIf K = 2 Then
                LrecT = LrecT & "120"
            End If
        End If
        If M = 2 Then
            If K = 0 Then
                LrecT = LrecT & "003"
            ElseIf K = 1 Then
                LrecT = LrecT & "114"
            ElseIf K = 2 Then
                LrecT = LrecT & "115"
            End If
        End If
        If M = 3 Then
            If K = 0 Then
                LrecT = LrecT & "005"
            ElseIf K = 1 Then
                LrecT = LrecT & "070"
            ElseIf K = 2 Then
                LrecT = LrecT & "071"
            End If
        End If
        ' The day count takes three digits, e.g. 25 becomes "025".
        WstrT = SynDays(K)
        LrecT = LrecT & New String("0", 3 - Len(WstrT)) & WstrT
        ' When SynDays(K) is 0, WstrT still holds "0" from the day count, so the average field
        ' becomes ten zeros and no division happens; 1500 / 25 gives 60, written "0000000060".
        If SynDays(K) <> 0 Then
            WstrT = RoundNum(SynApod(K) / SynDays(K), 0)
        End If
        ' Each numeric field is left-padded with zeros to a fixed width; a value longer than its
        ' width gives New String a negative count, which throws ArgumentOutOfRangeException.
        LrecT = LrecT & New String("0", 10 - Len(WstrT)) & WstrT
        WstrT = SynApod(K)
        LrecT = LrecT & New String("0", 10 - Len(WstrT)) & WstrT
        WstrT = SynErgaz(K)
        LrecT = LrecT & New String("0", 10 - Len(WstrT)) & WstrT
        WstrT = SynErgod(K)
        LrecT = LrecT & New String("0", 10 - Len(WstrT)) & WstrT
        ' The 11-digit total is SynErgaz plus SynErgod.
        WstrT = SynErgaz(K) + SynErgod(K)
        LrecT = LrecT & New String("0", 11 - Len(WstrT)) & WstrT
        WstrT = SynEee(K)
        LrecT = LrecT & New String("0", 10 - Len(WstrT)) & WstrT
        ' SynPos is scaled by 100 into five digits, e.g. 7 becomes "00700".
        WstrT = SynPos(K) * 100
        LrecT = LrecT & New String("0", 5 - Len(WstrT)) & WstrT
        WstrT = SynMee(K)
        LrecT = LrecT & New String("0", 10 - Len(WstrT)) & WstrT
        ' The last field is SynErgaz + SynErgod − SynEee − SynMee, in 11 digits.
        WstrT = SynErgaz(K) + SynErgod(K) - SynEee(K) - SynMee(K)
        LrecT = LrecT & New String("0", 11 - Len(WstrT)) & WstrT
        PrintLine(1, LrecT)
    End Sub

    Private Sub WrtOne_WrtNewEDOEAP(ByRef Days(,) As Short, ByRef Apods(,) As Integer, ByRef Eisf(,,) As Integer,
                               ByRef PrimDats As String, ByRef RstRslt As ADODB.Recordset,
                               ByRef Prtkin As Lbprog.Kinrec, ByRef M As Byte, ByRef Pos As Byte,
                               ByRef AsthDats As String, ByRef AnaDats As String, ByRef ApenDats As String,
                               ByVal Teisf As Integer)
        ' The type-2 header line is built from fields counted back from the end of the current
        ' row.
        Lin = "2"
        ' Field Count-3 packs 10-character slots and Pos picks one, e.g. Pos = 2 reads characters
        ' 21 to 29; the result is trimmed and zero-padded to nine.
        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, Pos * 10 + 1, 9))
        Lin = Lin & New String("0", 9 - Len(Wstr)) & Wstr
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 17).Value)
        Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr
        ' Text fields are space-padded on the right to 50, 30, 30 and 30 characters; a longer
        ' value makes New String throw.
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 6).Value & New String(" ", 50 - Len(RstRslt.Fields(RstRslt.Fields.Count - 6).Value))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 5).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 18).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 18).Value))
        ' A blank value becomes eight spaces; otherwise the value is written as stored, without
        ' padding.
        Lin = Lin & IIf(Trim(RstRslt.Fields(RstRslt.Fields.Count - 19).Value) = "", Space(8), RstRslt.Fields(RstRslt.Fields.Count - 19).Value)
        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 20).Value, 1, 9))
        Lin = Lin & New String("0", 9 - Len(Wstr)) & Wstr
        PrintLine(1, Lin)
        ' CatKin1 is followed by reads of Days(M, J), Apods(M, J) and Eisf(M, 0/1, J) for 24 rows
        ' and two columns.
        CatKin1(Prtkin, Days, Apods, Eisf, Teisf, False)
        For J As Integer = 0 To 1
            ' M is the ByRef parameter, so the loop overwrites the caller's variable and leaves it
            ' at 24; a line is written only when Apods or the sum of the two Eisf amounts is
            ' nonzero.
            For M = 0 To 23                          'EDOEAP ΝΕΟΠΟΙΗΜΕΝΗ
                If Apods(M, J) <> 0 Or Eisf(M, 0, J) + Eisf(M, 1, J) <> 0 Then
                    Lin = "30000" & Kad.Text
                    Lin = Lin & CStr(RstRslt.Fields(RstRslt.Fields.Count - 21).Value) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 22).Value) & "0" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 2, 6) & "00"
                    Lin = Lin & Prtkin.Kpaket(Pos)
                    Lin = Lin & IIf(Val(Mon.Item(0).Text) <= 9, "0" & Trim(Mon.Item(0).Text), Mon.Item(0).Text) & Etos.Text
                    ' Outside rows 4, 5, 8, 9, 10 and 11, the yyyyMMdd dates from Prtkin are kept
                    ' only when they fall in the row's year (Fields(2)) and month (Fields(3));
                    ' "20210315" with 2021 and 3 matches "202103" and becomes "15032021".
                    If M <> 4 And M <> 5 And M <> 8 And M <> 9 And M <> 10 And M <> 11 Then         'ΑΝΕΠΑΡΚΕΙΑ ΣΥΝΤΑΞ
                        If Microsoft.VisualBasic.Left(Prtkin.Iproslipsi(0), 6) = CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) Then
                            Lin = Lin & Mid(Prtkin.Iproslipsi(0), 7, 2) & Mid(Prtkin.Iproslipsi(0), 5, 2) & Mid(Prtkin.Iproslipsi(0), 1, 4)
                        Else
                            Lin = Lin & Space(8)
                        End If
                        If Microsoft.VisualBasic.Left(Prtkin.Iapoxorisi(0), 6) = CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) Then
                            Lin = Lin & Mid(Prtkin.Iapoxorisi(0), 7, 2) & Mid(Prtkin.Iapoxorisi(0), 5, 2) & Mid(Prtkin.Iapoxorisi(0), 1, 4)
                        Else
                            Lin = Lin & Space(8)
                        End If
                    End If
                    ' Rows 9–11 take the two yyyyMMdd dates packed in ApenDats (characters 1–8 and
                    ' 9–16), each kept only if it lies in the Etos/Mon month and reordered to
                    ' ddMMyyyy.
                    If M >= 9 And M <= 11 Then
                        If Microsoft.VisualBasic.Left(ApenDats, 6) = Etos.Text & IIf(Val(Mon.Item(0).Text) <= 9, "0" & Mon.Item(0).Text, Mon.Item(0).Text) Then
                            Lin = Lin & Mid(ApenDats, 7, 2) & Mid(ApenDats, 5, 2) & Mid(ApenDats, 1, 4)
                        Else
                            Lin = Lin & Space(8)
                        End If
                        If Mid(ApenDats, 9, 6) = Etos.Text & IIf(Val(Mon.Item(0).Text) <= 9, "0" & Mon.Item(0).Text, Mon.Item(0).Text) Then
                            Lin = Lin & Mid(ApenDats, 15, 2) & Mid(ApenDats, 13, 2) & Mid(ApenDats, 9, 4)
                        Else
                            Lin = Lin & Space(8)
                        End If
                    End If
                    ' Rows 4, 5 and 8 append caller-prepared date strings unchanged in place of
                    ' the dates above.
                    If M = 4 Then Lin = Lin & AnaDats
                    If M = 5 Then Lin = Lin & PrimDats
                    If M = 8 Then Lin = Lin & AsthDats
                    ' Each row maps to a code; rows 16, 21, 22 and 23 have no Case, so no code is
                    ' written, and row 10's code depends on whether Fields(2) is 2020.
                    Select Case M
                        Case 0
                            Lin = Lin & "001"
                        Case 1
                            Lin = Lin & "004"
                        Case 2
                            Lin = Lin & "003"
                        Case 3
                            Lin = Lin & "005"
                        Case 4
                            Lin = Lin & "009"
                        Case 5
                            Lin = Lin & "010"
                        Case 6
                            Lin = Lin & "006"
                        Case 7
                            Lin = Lin & "011"
                        Case 8
                            Lin = Lin & "008"
                        Case 9
                            Lin = Lin & "018"
                        Case 10
                            If RstRslt.Fields(2).Value = 2020 Then Lin = Lin & "019" Else Lin = Lin & "123"
                        Case 11
                            Lin = Lin & "116"
                        Case 12
                            Lin = Lin & "901"
                        Case 13
                            Lin = Lin & "903"
                        Case 14
                            Lin = Lin & "902"
                        Case 15
                            Lin = Lin & "904"
                        Case 17
                            Lin = Lin & "909"
                        Case 18
                            Lin = Lin & "905"
                        Case 19
                            Lin = Lin & "910"
                        Case 20
                            Lin = Lin & "907"
                    End Select
                    ' The tail up to the total matches PutOne, and Wstr is reset to "0" so that
                    ' zero days give a ten-zero average.
                    Wstr = Days(M, J)
                    Lin = Lin & New String("0", 3 - Len(Wstr)) & Wstr
                    Wstr = "0"
                    If Days(M, J) <> 0 Then Wstr = RoundNum(Apods(M, J) / Days(M, J), 0)
                    Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr
                    Wstr = Apods(M, J)
                    Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr
                    Wstr = Eisf(M, 0, J)                                 'Ασφ/σμενες αποδοχες
                    Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr
                    Wstr = Eisf(M, 1, J)                                 'Εισφ/σμοι εργοδοτου
                    Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr
                    Wstr = Eisf(M, 0, J) + Eisf(M, 1, J)                 'Ασφαλιστικες εισφορες
                    Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr
                    ' The last 36 characters fill PutOne's final four fields (widths 10, 5, 10,
                    ' 11): rows 0–11 zero the first three and repeat the total as the last; later
                    ' rows write "10000" in the five-wide field (what PutOne writes for SynPos
                    ' 100) and the total in the following ten-wide field.
                    If M <= 11 Then
                        Lin = Lin & "0000000000000000000000000"
                        Wstr = Eisf(M, 0, J) + Eisf(M, 1, J)             'Ασφαλιστικες εισφορες
                        Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr
                    Else
                        Lin = Lin & "000000000010000"
                        Wstr = Eisf(M, 0, J) + Eisf(M, 1, J)             'Ασφαλιστικες εισφορες
                        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr
                        Lin = Lin & "00000000000"
                    End If
                    PrintLine(1, Lin)
                End If
            Next
        Next
        ' All 24 rows of both columns are zeroed so the arrays start empty when the caller passes
        ' them again.
        For I = 0 To 23
            Days(I, 0) = 0 : Apods(I, 0) = 0 : Eisf(I, 0, 0) = 0 : Eisf(I, 1, 0) = 0
            Days(I, 1) = 0 : Apods(I, 1) = 0 : Eisf(I, 0, 1) = 0 : Eisf(I, 1, 1) = 0
        Next
        ' Moving to the next row here means a caller that also calls MoveNext would skip a row.
        RstRslt.MoveNext()
    End Sub

End Class
