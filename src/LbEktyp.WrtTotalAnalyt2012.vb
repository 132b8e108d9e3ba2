' Writes fixed-width 120-character lines to file number 1 from ADODB recordset rows and
' accumulated integer sums. SumOne_Analyt2012 adds one Prtkin record into Esums (and optionally
' OrDim), FixTotal_Analyt2012 rolls Esums into Tsums and OrSum, and WrtTotal_Analyt2012 writes
' header, identity and totals lines and then clears Tsums. The routines that read the recordset
' first step back one row (MoveLast at EOF, otherwise MovePrevious) to reach the row just
' consumed, then MoveNext, so the caller's position is unchanged. They share module-level Lin(0),
' Wstr, I, J, OrDim and OrSum.
Option Strict Off
Option Explicit On

Partial Module LbEktyp
    ''' <summary>
    ''' Builds a line starting with "3". Text fields are cut and space-padded to fixed widths, field
    ''' 5 is zero-padded to 2, and Esums(1,0) is zero-padded to 10, written twice around nine zeros,
    ''' then followed by 27 zeros; for example 1234 gives "0000001234".
    ''' </summary>
    Private Sub WrtRstErg_Analyt2012(ByRef RstErg As ADODB.Recordset, ByRef ApodTyp As String, ByRef Esums(,) As Integer)
        Lin(0) = "3" & Mid(RstErg.Fields(6).Value, 1, 9) & Space(9 - Len(Mid(RstErg.Fields(6).Value, 1, 9))) & " "
        Lin(0) = Lin(0) & Mid(RstErg.Fields(1).Value, 1, 18) & Space(18 - Len(Mid(RstErg.Fields(1).Value, 1, 18)))
        Lin(0) = Lin(0) & Mid(RstErg.Fields(2).Value, 1, 9) & Space(9 - Len(Mid(RstErg.Fields(2).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstErg.Fields(3).Value, 1, 3) & Space(3 - Len(Mid(RstErg.Fields(3).Value, 1, 3)))
        ' Field 4 is space-padded to 11 but, unlike the other fields, not cut to length.
        Lin(0) = Lin(0) & RstErg.Fields(4).Value & Space(11 - Len(RstErg.Fields(4).Value))
        Lin(0) = Lin(0) & New String("0", 2 - Len(RstErg.Fields(5).Value)) & RstErg.Fields(5).Value & ApodTyp
        Wstr = Format(Esums(1, 0), "#########0")
        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & New String("0", 9) & Wstr
        Lin(0) = Lin(0) & New String("0", 27)
        Lin(0) = Lin(0) & Space(120 - Len(Lin(0)))
        PrintLine(1, Lin(0))
    End Sub
    ''' <summary>
    ''' Same layout as WrtRstErg_Analyt2012, but fields are addressed from the end of the row, the
    ''' type code is the literal "16", and the amount is ApalFor.
    ''' </summary>
    Private Sub WrtApalForErg_Analyt2012(ByRef RstRslt As ADODB.Recordset, ByRef ApalFor As Integer)
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & Space(9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & " "
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18) & Space(18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9) & Space(9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3) & Space(3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3)))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & Space(11 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
        Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & "16"
        Wstr = Format(ApalFor, "#########0")
        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & New String("0", 9) & Wstr
        Lin(0) = Lin(0) & New String("0", 27)
        Lin(0) = Lin(0) & Space(120 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        RstRslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Column 0 of Esums collects normal amounts. When ErgEpil is 2 and both Kfmy values sum to
    ''' zero, only Sapod and KeisfAll go into column 1 and straight into Tsums, since
    ''' FixTotal_Analyt2012 copies only column 0 into Tsums.
    ''' </summary>
    Private Sub SumOne_Analyt2012(ByRef RstRslt As ADODB.Recordset, ByRef ApalFor As Integer, ByRef Prtkin As Lbprog.Kinrec, ByRef Esums(,) As Integer, ByVal Dosum As Boolean, ByRef Tsums() As Integer, ByVal ErgEpil As Byte)
        If ErgEpil <> 2 Or (Prtkin.Kfmy(0) + Prtkin.Kfmy(1)) <> 0 Then
            ' Days are counted only for Kapod 0 or 6.
            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Esums(0, 0) = Esums(0, 0) + Prtkin.Kdays
            Esums(1, 0) = Esums(1, 0) + Prtkin.Sapod
            ' For the first five slots with KepFmy 0, KepidAxia moves from Esums(1,0) into
            ' ApalFor, so their combined change equals Sapod. For example, Sapod 1000 with
            ' KepidAxia(0)=200 adds 800 and 200.
            For I = 0 To 11
                If I <= 4 Then
                    If Prtkin.KepFmy(I) = 0 Then
                        Esums(1, 0) = Esums(1, 0) - Prtkin.KepidAxia(I)
                        ApalFor = ApalFor + Prtkin.KepidAxia(I)
                    End If
                End If
                ' KergazAx is summed for all 12 slots except those whose KtamEpag is 1.
                If Prtkin.KtamEpag(I) <> 1 Then Esums(2, 0) = Esums(2, 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
            Next
            Esums(2, 0) = Esums(2, 0) + Prtkin.KergazXart + Prtkin.KergazOga
            ' Kmee is subtracted only when Itsmede is 1.
            Esums(2, 0) = Esums(2, 0) - Prtkin.Keee - IIf(Prtkin.Itsmede = 1, Prtkin.Kmee(0) + Prtkin.Kmee(1), 0)
            Esums(4, 0) = Esums(4, 0) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
            Esums(5, 0) = Esums(5, 0) + Prtkin.KeisfAll
        Else
            Esums(1, 1) = Esums(1, 1) + Prtkin.Sapod
            Esums(5, 1) = Esums(5, 1) + Prtkin.KeisfAll

            Tsums(1) = Tsums(1) + Prtkin.Sapod
            Tsums(5) = Tsums(5) + Prtkin.KeisfAll
        End If

        If Dosum And Lbprog.OristSel = 3 Then
            J = RstRslt.Fields(3).Value - 1
            OrDim(J, 0) = OrDim(J, 0) + Prtkin.Sapod
            For I = 0 To 4
                If Prtkin.KepFmy(I) = 0 Then OrDim(J, 0) = OrDim(J, 0) - Prtkin.KepidAxia(I)
            Next
            OrDim(J, 1) = OrDim(J, 1) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
            OrDim(J, 4) = OrDim(J, 4) + Prtkin.KeisfAll
        End If
    End Sub
    ''' <summary>
    ''' Rolls one group's Esums into Tsums and, when requested, into OrSum, then optionally resets
    ''' the group.
    ''' </summary>
    Private Sub FixTotal_Analyt2012(ByRef RstRslt As ADODB.Recordset, ByRef Esums(,) As Integer, ByRef Tsums() As Integer, ByVal Dosum As Boolean, ByVal DoZero As Boolean, ByRef ErgType As Byte, ByRef ApalFor As Integer, ByRef XarPos() As Integer, ByRef PosEkp As Integer, ByVal ErgEpil As Byte)
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' Outside ErgEpil 1, row 3 mirrors the Kfmy total in row 4.
        If ErgEpil <> 1 Then Esums(3, 0) = Esums(4, 0)
        ' OrSum is updated only for OristSel 3 and only when the group has a column-0 amount, or a
        ' column-1 amount outside ErgEpil 1.
        If Dosum And Lbprog.OristSel = 3 And (Esums(1, 0) <> 0 Or (Esums(1, 1) <> 0 And ErgEpil <> 1)) Then
            ' With ErgEpil 1, the field seven from the end picks OrSum row 0 when it equals 1, and
            ' row 1 otherwise; all other cases use row 0.
            If ErgEpil = 1 Then
                If RstRslt.Fields(RstRslt.Fields.Count - 7).Value = 1 Then
                    ErgType = 0
                Else
                    ErgType = 1
                End If
            Else
                ErgType = 0
            End If
            OrSum(ErgType, 0) = OrSum(ErgType, 0) + 1
            OrSum(ErgType, 1) = OrSum(ErgType, 1) + Esums(1, 0) + IIf(ErgEpil <> 1, Esums(1, 1), 0)
            OrSum(ErgType, 2) = OrSum(ErgType, 2) + Esums(2, 0)
            OrSum(ErgType, 3) = OrSum(ErgType, 3) + Esums(3, 0)
            OrSum(ErgType, 4) = OrSum(ErgType, 4) + Esums(4, 0)
            OrSum(ErgType, 7) = OrSum(ErgType, 7) + Esums(5, 0)
        End If
        ' Only column 0 is added here; column-1 amounts already reached Tsums in
        ' SumOne_Analyt2012.
        For I = 0 To 5
            Tsums(I) = Tsums(I) + Esums(I, 0)
            If DoZero Then
                Esums(I, 0) = 0
                Esums(I, 1) = 0
                ApalFor = 0
            End If
        Next
        RstRslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Writes a "0" header with Sdate as yyyyMMdd and Etos, then the "1" and "2" lines, then clears
    ''' Tsums for the next group.
    ''' </summary>
    Private Sub WrtTotal_Analyt2012(ByRef RstRslt As ADODB.Recordset, ByRef Tsums() As Integer, ByVal Etos As Short)
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        Lin(0) = "0JL10    " & Format(Sdate, "yyyyMMdd") & Etos
        Lin(0) = Lin(0) & Space(120 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        Lin(0) = "1" & Etos
        ' A blank field 14-from-end writes the whole name (18), 12 spaces and "0". Otherwise the
        ' name is split at its last space, and "1" follows the 3-character field.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 14).Value) = "" Then
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18) & Space(18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18))) _
                                  & Space(12) & "0"
        Else
            Dim Lenl As Short = Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 15).Value))
            I = Lenl
            Do While I >= 1
                ' The scan looks at the trimmed name but slices the raw value. For "ABC DEF", I=4,
                ' so "ABC " fills 18 and "DEF" fills 9.
                If Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 15).Value), I, 1) = " " Then
                    If I < 18 Then
                        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, I) _
                                 & Space(18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, I)))
                    Else
                        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18)
                    End If
                    Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, I + 1, 9) _
                                     & Space(9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, I + 1, 9)))
                    Exit Do
                End If
                I = I - 1
            Loop
            If I = 0 Then Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18) & Space(18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18))) & Space(9)
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 3) _
                       & Space(3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 3))) _
                       & "1"
        End If
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 13).Value, 1, 9) & Space(9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 13).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 1, 16) & Space(16 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 1, 16)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, 1, 10) & Space(10 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, 1, 10)))
        Wstr = ""
        Dim Lenl2 As Short = Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value))
        I = Lenl2
        Do While I >= 1
            If Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) >= "0" And Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) <= "9" Then
                Wstr = Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) & Wstr
            Else
                If I > 16 Then
                    Lin(0) = Lin(0) & Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), 1, 16)
                Else
                    Lin(0) = Lin(0) & Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), 1, I) & Space(16 - I)
                End If
                Exit Do
            End If
            I = I - 1
        Loop
        If I = 0 Then Lin(0) = Lin(0) & Space(16)
        Lin(0) = Lin(0) & Wstr & Space(5 - Len(Wstr))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 9).Value & Space(5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 9).Value))
        Lin(0) = Lin(0) & Space(120 - Len(Lin(0)))
        PrintLine(1, Lin(0))

        ' The "2" line holds Tsums(1), Tsums(2) and their difference at width 15, then Tsums(3) to
        ' Tsums(5) at width 14. For example, 5000 and 1200 give a difference of 3800, written as
        ' "000000000003800".
        Lin(0) = "2"
        Wstr = Format(Tsums(1), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr

        Wstr = Format(Tsums(2), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr

        Wstr = Format(Tsums(1) - Tsums(2), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr

        Wstr = Format(Tsums(3), "#############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr

        Wstr = Format(Tsums(4), "#############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr

        Wstr = Format(Tsums(5), "#############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr

        Lin(0) = Lin(0) & Space(120 - Len(Lin(0)))
        PrintLine(1, Lin(0))

        RstRslt.MoveNext()
        ' Tsums(0) is cleared with the others, although no line written here includes it.
        For I = 0 To 5
            Tsums(I) = 0
        Next
    End Sub
    ''' <summary>
    ''' Replaces Esums(1,0) with the year's AutEisod total for this row's code and the first 9
    ''' characters of the field 3 from the end. Nothing is written when that total is zero.
    ''' </summary>
    Private Sub GetAuto_Analyt2012(ByRef RstRslt As ADODB.Recordset, ByRef ApodTyp As String, ByRef Esums(,) As Integer, ByRef Tsums() As Integer, ByVal Dosum As Boolean, ByVal DoZero As Boolean, ByRef ErgType As Byte, ByRef ApalFor As Integer, ByRef XarPos() As Integer, ByRef PosEkp As Integer, ByVal Etos As Short, ByRef Sums() As Integer, ByVal ErgEpil As Byte)
        Dim Rstrl2 As New ADODB.Recordset
        Esums(1, 0) = 0
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' Single quotes are doubled before being placed in the SQL text; AutDat1's last four
        ' characters must equal Etos.
        Rstrl2.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And Right(AutDat1,4)=" & Etos & " And Rtrim(AutPer)<>''" _
                    & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value, "'", "''") & "' And Left(Eafm,9)='" _
                    & Replace(Microsoft.VisualBasic.Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' A null sum, meaning no matching rows, leaves Esums(1,0) at 0.
        If Not IsDBNull(Rstrl2.Fields(0).Value) Then If Rstrl2.Fields(0).Value <> 0 Then Esums(1, 0) = Rstrl2.Fields(0).Value
        ' Moves forward again before calling FixTotal_Analyt2012, because that routine steps back
        ' one row itself.
        RstRslt.MoveNext()
        If Esums(1, 0) <> 0 Then
            FixTotal_Analyt2012(RstRslt, Esums, Tsums, Dosum, DoZero, ErgType, ApalFor, XarPos, PosEkp, ErgEpil)
            WrtErg_Analyt2012(RstRslt, ApalFor, ApodTyp, Esums, Sums, ErgEpil)
        End If
        Rstrl2.Close()
        Rstrl2 = Nothing
    End Sub
End Module
