' Writes one person's part of a fixed-width text export to the file opened as number 1, then
' clears the caller's accumulators and moves to the next recordset row. WrtOneSyn first writes a
' single "2" header line built from the current row of RstRslt, taking fields by their offset from
' the last field. It then walks rows 0-23 of the Days, Apods and Eisf tables for each column J.
' Rows 4-23 with any amount are written directly as "3" lines. Rows 0-3 are split into up to three
' parts by basis-point shares, and each non-zero part is handed to PutOne.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub WrtOneSyn(ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef SynDates() As Date, ByRef Days(,) As Short, ByRef Eisf(,,) As Integer, ByRef Pos As Byte, ByRef Apods(,) As Integer, ByRef PrimDats As String, ByRef AsthDats As String, ByRef SynDays() As Byte, ByRef SynApod() As Integer, ByRef SynErgaz() As Integer, ByRef SynErgod() As Integer, ByRef SynEee() As Integer, ByRef SynMee() As Integer, ByRef SynPos() As Integer, ByRef EaPosMon As Integer, ByRef AnaDats As String, ByRef ApenDats As String, ByRef PosMon() As Long, ByRef PosDec() As Long)

        Dim b As Integer

        Lin = "2"
        ' The field holds 10-character slots, and Pos picks one of them; for example Pos = 2 reads
        ' characters 21-29. The value is trimmed and then left-padded with zeros to 9 characters.
        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, (Pos * 10) + 1, 9))
        Lin = Lin & New String("0", 9 - Len(Wstr)) & Wstr
        ' The trimmed value must be at most 11 characters, because a longer one gives New String a
        ' negative count and makes it throw.
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 17).Value)
        Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr
        ' Text fields are right-padded with spaces to fixed widths of 50, 30, 30 and 30, so each
        ' value must fit its width.
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 6).Value & New String(" ", 50 - Len(RstRslt.Fields(RstRslt.Fields.Count - 6).Value))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 5).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 18).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 18).Value))
        ' An empty value becomes 8 spaces. A non-empty value is written as it stands, so its width
        ' is not enforced here.
        Lin = Lin & IIf(Trim(RstRslt.Fields(RstRslt.Fields.Count - 19).Value) = "", New String(" ", 8), RstRslt.Fields(RstRslt.Fields.Count - 19).Value)

        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 20).Value, 1, 9))
        Lin = Lin & New String("0", 9 - Len(Wstr)) & Wstr
        PrintLine(1, Lin)

        ' J picks one of the two columns of each table, and the loop runs the full row scan once
        ' per column.
        For J As Integer = 0 To 1
            For I As Integer = 0 To 23
                ' Only rows 4-23 take this branch. They are written here directly, and Continue
                ' For keeps them out of the splitting code below.
                If I <> 0 And I <> 1 And I <> 2 And I <> 3 Then
                    ' A row with no Apods and a zero Eisf total produces no line at all.
                    If Apods(I, J) <> 0 Or Eisf(I, 0, J) + Eisf(I, 1, J) <> 0 Then
                        ' Each "3" line starts with the record type "30000" followed by the Kad
                        ' text.
                        Lin = "30000" & Kad.Text
                        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 21).Value & RstRslt.Fields(RstRslt.Fields.Count - 22).Value & "0" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 2, 6) & "00"

                        Lin = Lin & Prtkin.Kpaket(Pos)

                        ' The month is padded to two digits and followed by the Etos text.
                        Lin = Lin & IIf(Val(Mon(0).Text) <= 9, "0" & Trim(Mon(0).Text), Mon(0).Text) & Etos.Text
                        ' Of the two rows tested here, only row 7 can reach this point, since row
                        ' 0 never enters this branch.
                        If I = 0 Or I = 7 Then
                            ' The first six characters are compared with the row's field 2
                            ' followed by field 3 padded to two digits. On a match, the first
                            ' eight characters are reordered from positions 1-4, 5-6, 7-8 into
                            ' 7-8, 5-6, 1-4, so "20210315" becomes "15032021". On no match, 8
                            ' spaces are written instead.
                            If Microsoft.VisualBasic.Left(Prtkin.Iproslipsi(0), 6) = RstRslt.Fields(2).Value & IIf(RstRslt.Fields(3).Value <= 9, "0" & RstRslt.Fields(3).Value, RstRslt.Fields(3).Value) Then
                                Lin = Lin & Mid(Prtkin.Iproslipsi(0), 7, 2) & Mid(Prtkin.Iproslipsi(0), 5, 2) & Mid(Prtkin.Iproslipsi(0), 1, 4)
                            Else
                                Lin = Lin & New String(" ", 8)
                            End If
                            If Microsoft.VisualBasic.Left(Prtkin.Iapoxorisi(0), 6) = RstRslt.Fields(2).Value & IIf(RstRslt.Fields(3).Value <= 9, "0" & RstRslt.Fields(3).Value, RstRslt.Fields(3).Value) Then
                                Lin = Lin & Mid(Prtkin.Iapoxorisi(0), 7, 2) & Mid(Prtkin.Iapoxorisi(0), 5, 2) & Mid(Prtkin.Iapoxorisi(0), 1, 4)
                            Else
                                Lin = Lin & New String(" ", 8)
                            End If
                        End If
                        If I >= 9 And I <= 11 Then
                            ' ApenDats holds two 8-character values at positions 1 and 9. Each
                            ' value is matched against Etos plus the two-digit month and reordered
                            ' the same way as above, or replaced by 8 spaces.
                            If Microsoft.VisualBasic.Left(ApenDats, 6) = Etos.Text & IIf(Val(Mon(0).Text) <= 9, "0" & Mon(0).Text, Mon(0).Text) Then
                                Lin = Lin & Mid(ApenDats, 7, 2) & Mid(ApenDats, 5, 2) & Mid(ApenDats, 1, 4)
                            Else
                                Lin = Lin & New String(" ", 8)
                            End If
                            If Mid(ApenDats, 9, 6) = Etos.Text & IIf(Val(Mon(0).Text) <= 9, "0" & Mon(0).Text, Mon(0).Text) Then
                                Lin = Lin & Mid(ApenDats, 15, 2) & Mid(ApenDats, 13, 2) & Mid(ApenDats, 9, 4)
                            Else
                                Lin = Lin & New String(" ", 8)
                            End If
                        End If
                        ' Rows 4, 5 and 8 append strings that the caller built beforehand, as they
                        ' are.
                        If I = 4 Then Lin = Lin & AnaDats
                        If I = 5 Then Lin = Lin & PrimDats
                        If I = 8 Then Lin = Lin & AsthDats

                        ' Each row gets a three-digit code. Rows 12-23 match no case, so their
                        ' lines carry no code. For row 10 the code depends on whether field 2
                        ' equals 2020.
                        Select Case I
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
                                If RstRslt.Fields(2).Value = 2020 Then
                                    Lin = Lin & "019"
                                Else
                                    Lin = Lin & "123"
                                End If
                            Case 11
                                Lin = Lin & "116"
                        End Select

                        Wstr = Days(I, J)
                        Lin = Lin & New String("0", 3 - Len(Wstr)) & Wstr

                        Wstr = "0"
                        ' The per-day amount is Apods divided by Days and rounded by RoundNum. For
                        ' example, 1000 over 25 gives 40. When Days is zero the value is "0", so
                        ' no division happens.
                        If Days(I, J) <> 0 Then Wstr = RoundNum(Apods(I, J) / Days(I, J), 0)
                        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr

                        Wstr = Apods(I, J)
                        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr

                        Wstr = Eisf(I, 0, J)
                        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr

                        Wstr = Eisf(I, 1, J)
                        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr

                        ' The two Eisf parts are added and written as an 11-digit total.
                        Wstr = Eisf(I, 0, J) + Eisf(I, 1, J)
                        Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr

                        ' A filler of 25 zeros comes next, followed by the same total again.
                        Lin = Lin & "0000000000000000000000000"
                        Wstr = Eisf(I, 0, J) + Eisf(I, 1, J)
                        Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr

                        PrintLine(1, Lin)
                    End If

                    Continue For
                End If

                ' Rows 0-3 are split into up to three parts, with PosMon and PosDec given in basis
                ' points out of 10000. Part 0 takes the share not covered by PosMon. Part 1 takes
                ' the share of the rest not covered by PosDec. Part 2 is whatever is left, so the
                ' three parts always add up to the original. For example, Apods = 1000, PosMon =
                ' 2500 and PosDec = 4000 give 750, 150 and 100.
                If I = 0 And Apods(0, J) <> 0 Then '---Mikapa
                    SynDays(0) = RoundNum(Days(I, J) * ((10000 - PosMon(I)) / 10000), 0)
                    ' SynDays has only two parts, and the second is the remainder. For example,
                    ' Days = 20 with PosMon = 2500 gives 15 and 5.
                    SynDays(1) = Days(I, J) - SynDays(0)
                    SynApod(0) = RoundNum(Apods(I, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynApod(1) = RoundNum((Apods(I, J) - SynApod(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynApod(2) = Apods(I, J) - SynApod(0) - SynApod(1)

                    SynErgaz(0) = RoundNum(Eisf(I, 0, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynErgaz(1) = RoundNum((Eisf(I, 0, J) - SynErgaz(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynErgaz(2) = Eisf(I, 0, J) - SynErgaz(0) - SynErgaz(1)

                    SynErgod(0) = RoundNum(Eisf(I, 1, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynErgod(1) = RoundNum((Eisf(I, 1, J) - SynErgod(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynErgod(2) = Eisf(I, 1, J) - SynErgod(0) - SynErgod(1)

                    ' For month 6 of 2020 only, part 2 gets a rate of 60, and its SynMee is 60% of
                    ' SynErgod(2) alone. SynErgaz(2) is left out of it.
                    If Prtkin.Kmonth = 6 And Prtkin.Ketos = 2020 Then
                        SynPos(2) = 60
                        SynMee(2) = RoundNum(SynErgod(2) * 0.6, 0)
                    Else
                        SynPos(2) = 100
                        SynMee(2) = SynErgaz(2) + SynErgod(2)
                    End If
                    ' PutOne is called once for each part with a non-zero amount, and b tells it
                    ' which part to write. The Syn arrays are passed in again, so each call sees
                    ' the values computed just above.
                    For b = 0 To 2
                        If SynApod(b) <> 0 Then
                            PutOne(Prtkin, RstRslt, SynDates, b, I, Pos, Days, SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee, SynPos)
                        End If
                    Next
                End If

                If I = 1 And Apods(1, J) <> 0 Then '---Mikapa
                    SynDays(0) = RoundNum(Days(I, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynDays(1) = Days(I, J) - SynDays(0)

                    SynApod(0) = RoundNum(Apods(I, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynApod(1) = RoundNum((Apods(I, J) - SynApod(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynApod(2) = Apods(I, J) - SynApod(0) - SynApod(1)

                    SynErgaz(0) = RoundNum(Eisf(I, 0, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynErgaz(1) = RoundNum((Eisf(I, 0, J) - SynErgaz(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynErgaz(2) = Eisf(I, 0, J) - SynErgaz(0) - SynErgaz(1)

                    SynErgod(0) = RoundNum(Eisf(I, 1, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynErgod(1) = RoundNum((Eisf(I, 1, J) - SynErgod(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynErgod(2) = Eisf(I, 1, J) - SynErgod(0) - SynErgod(1)

                    ' Rows 1 and 2 split the same way as row 0 but never use the 2020 rule, so
                    ' part 2 always takes rate 100.
                    SynPos(2) = 100
                    SynMee(2) = SynErgaz(2) + SynErgod(2)
                    For b = 0 To 2
                        If SynApod(b) <> 0 Then
                            PutOne(Prtkin, RstRslt, SynDates, b, I, Pos, Days, SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee, SynPos)
                        End If
                    Next
                End If

                If I = 2 And Apods(2, J) <> 0 Then '---Mikapa
                    SynDays(0) = RoundNum(Days(I, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynDays(1) = Days(I, J) - SynDays(0)

                    SynApod(0) = RoundNum(Apods(I, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynApod(1) = RoundNum((Apods(I, J) - SynApod(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynApod(2) = Apods(I, J) - SynApod(0) - SynApod(1)

                    SynErgaz(0) = RoundNum(Eisf(I, 0, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynErgaz(1) = RoundNum((Eisf(I, 0, J) - SynErgaz(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynErgaz(2) = Eisf(I, 0, J) - SynErgaz(0) - SynErgaz(1)

                    SynErgod(0) = RoundNum(Eisf(I, 1, J) * ((10000 - PosMon(I)) / 10000), 0)
                    SynErgod(1) = RoundNum((Eisf(I, 1, J) - SynErgod(0)) * ((10000 - PosDec(I)) / 10000), 0)
                    SynErgod(2) = Eisf(I, 1, J) - SynErgod(0) - SynErgod(1)
                    SynPos(2) = 100
                    SynMee(2) = SynErgaz(2) + SynErgod(2)
                    For b = 0 To 2
                        If SynApod(b) <> 0 Then
                            PutOne(Prtkin, RstRslt, SynDates, b, I, Pos, Days, SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee, SynPos)
                        End If
                    Next
                End If

                If I = 3 And Apods(3, J) <> 0 Then '---Mikapa
                    ' For row 3, EaPosMon is used directly as the share for part 0, not its
                    ' complement. From year 2021 on it is first set to 10000 minus PosMon(3).
                    ' Because it is passed ByRef, the new value stays with the caller after this
                    ' call.
                    If Val(Etos.Text) >= 2021 Then EaPosMon = 10000 - PosMon(3)
                    SynDays(0) = RoundNum(Days(I, J) * (EaPosMon / 10000), 0)
                    SynDays(1) = Days(I, J) - SynDays(0)

                    SynApod(0) = RoundNum(Apods(I, J) * (EaPosMon / 10000), 0)
                    ' Row 3 takes its second-stage share from Prtkin.KposDec instead of PosDec(3).
                    SynApod(1) = RoundNum((Apods(I, J) - SynApod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                    SynApod(2) = Apods(I, J) - SynApod(0) - SynApod(1)

                    SynErgaz(0) = RoundNum(Eisf(I, 0, J) * (EaPosMon / 10000), 0)
                    SynErgaz(1) = RoundNum((Eisf(I, 0, J) - SynErgaz(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                    SynErgaz(2) = Eisf(I, 0, J) - SynErgaz(0) - SynErgaz(1)

                    SynErgod(0) = RoundNum(Eisf(I, 1, J) * (EaPosMon / 10000), 0)
                    SynErgod(1) = RoundNum((Eisf(I, 1, J) - SynErgod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
                    SynErgod(2) = Eisf(I, 1, J) - SynErgod(0) - SynErgod(1)

                    SynMee(2) = SynErgaz(2) + SynErgod(2)
                    SynPos(2) = 100
                    For b = 0 To 2
                        If SynApod(b) <> 0 Then
                            PutOne(Prtkin, RstRslt, SynDates, b, I, Pos, Days, SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee, SynPos)
                        End If
                    Next
                End If
            Next
        Next

        ' Every row of both columns is reset to zero. The caller builds up these tables per
        ' recordset row, and without this reset the amounts would carry over into the next
        ' person's lines.
        For I = 0 To 23
            Days(I, 0) = 0
            Apods(I, 0) = 0
            Eisf(I, 0, 0) = 0
            Eisf(I, 1, 0) = 0

            Days(I, 1) = 0
            Apods(I, 1) = 0
            Eisf(I, 0, 1) = 0
            Eisf(I, 1, 1) = 0
        Next

        ' The recordset is moved forward here, so the caller must not also call MoveNext after
        ' this method, or it would skip a row.
        RstRslt.MoveNext()
    End Sub

End Class
