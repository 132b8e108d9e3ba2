' Adds one record's amounts into the running totals of a LogArth accumulator, scaling each amount
' by Pos1/100 and rounding it with RoundNum to zero decimals. The record's IypalOrom code picks
' the target: codes 0, 2 and 6 feed DhmAxia, code 1 feeds DypaAxia through the same steps, code 3
' feeds DepagAxia1 and DepagAxia2, code 4 feeds DempAxia and code 5 feeds DtritAxia. Any other
' code adds nothing. Callers build totals by calling this repeatedly with the same Arth. The
' DhmAxia and DypaAxia paths also lower the record's Splhr and overwrite Wlong, and the caller
' sees both changes through ByRef.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Module LbEktyp
	
	
	''' <summary>
	''' When OnePage is True every per-page row index becomes 0; otherwise Wapod picks the row, so
	''' Wapod must lie within the first dimension of each table used. EpagFnd is written only on the
	''' code-3 path. RstRslt1 is read only by field position counted from its last field, so the
	''' order of its trailing columns must stay fixed.
	''' </summary>
	Private Sub SumOneKin(ByRef Prtkin As Lbprog.Kinrec, ByRef Arth As LogArth, ByRef Wapod As Byte, ByRef Pos1 As Single, ByRef Wlong() As Integer, ByRef EpagFnd As Boolean, ByRef RstRslt1 As Recordset, ByVal PrtProk As Boolean, ByVal OnePage As Boolean, ByVal InperD As Boolean)
		Dim Psot As Boolean
		' Holds TamSynErg's answer for the current fund entry and is set again for each non-blank
		' entry before it is read.
		Dim ObjTam As Boolean
		' Each branch rounds every contribution separately, so a total can differ by rounding from
		' scaling the summed amounts once.
		Select Case Prtkin.IypalOrom
			Case 0, 2, 6 
                ' Example: with Pos1 = 50 and the nine fields summing to 2000, 2000 * 0.5 = 1000
                ' is added to column 0 of the chosen row. Pos1 = 100 adds the full amount, and
                ' Pos1 = 0 adds nothing.
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) + RoundNum((Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kaxia(0) + Prtkin.Kaxia(1) + Prtkin.Kaxia(5) + Prtkin.Kaxia(6) + Prtkin.Kaxia(7) + Prtkin.Kanadrom + Prtkin.Kisol) * (Pos1 / 100), 0)
                ' Row 9 is addressed directly rather than through OnePage and Wapod, so Kaxia3
                ' from every call collects in this single cell.
                Arth.DhmAxia(9, 0) = Arth.DhmAxia(9, 0) + RoundNum((Prtkin.Kaxia3 * (Pos1 / 100)), 0)
                ' Wlong serves as scratch space: both slots are zeroed here, so whatever the
                ' caller had in them is discarded.
                Wlong(0) = 0
                Wlong(1) = 0
                For I = 0 To 29
                    Wlong(0) = Wlong(0) + Prtkin.Ksposo(I, 0)
                    Wlong(1) = Wlong(1) + Prtkin.Ksposo(I, 1)
                Next I
                ' The 30 Ksposo entries are summed first and scaled once, so they are rounded once
                ' rather than per entry.
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) + RoundNum(Wlong(0) * (Pos1 / 100), 0)
                Arth.DhmAxia(9, 0) = Arth.DhmAxia(9, 0) + RoundNum(Wlong(1) * (Pos1 / 100), 0)
                ' Kaxia slots 2 to 4 and 8 to 11 go to the fixed row 8, column 0, unlike the Kaxia
                ' slots that went to the page row above.
                Arth.DhmAxia(8, 0) = Arth.DhmAxia(8, 0) + RoundNum((Prtkin.Kaxia(2) + Prtkin.Kaxia(3) + Prtkin.Kaxia(4) + Prtkin.Kaxia(8) + Prtkin.Kaxia(9) + Prtkin.Kaxia(10) + Prtkin.Kaxia(11)) * (Pos1 / 100), 0)
                ' Each of the five KepidAxia entries goes to exactly one place. KepEidos 0 with
                ' KepTakt 0 adds to column 10, KepEidos 0 with a nonzero KepTakt adds to column 0,
                ' and a nonzero KepEidos lowers Splhr instead.
                For I = 0 To 4
                    If Prtkin.KepEidos(I) = 0 Then
                        If Prtkin.KepTakt(I) = 0 Then
                            Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) + RoundNum(Prtkin.KepidAxia(I) * (Pos1 / 100), 0)
                        Else
                            Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) + RoundNum(Prtkin.KepidAxia(I) * (Pos1 / 100), 0)
                        End If
                    Else
                        ' Example: Splhr 1000, KepidAxia 200 and Pos1 100 leave Splhr at 800. This
                        ' loop must run before column 9 is computed below, or the deduction would
                        ' not reach that column.
                        Prtkin.Splhr = Prtkin.Splhr - RoundNum(Prtkin.KepidAxia(I) * (Pos1 / 100), 0)
                    End If
                Next I
                ' Kprim joins the KepidAxia amounts sent to column 10 above.
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) + RoundNum(Prtkin.Kprim * (Pos1 / 100), 0)
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 4) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 4) + RoundNum((Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
                ' Column 5 repeats the KergodXart and KergodOga amounts already added to column 4
                ' and adds the KergazXart and KergazOga pair on top.
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 5) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 5) + RoundNum((Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 6) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 6) + RoundNum((Prtkin.Kfmy(0) + Prtkin.Kfmy(1)) * (Pos1 / 100), 0)
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 12) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 12) + RoundNum(Prtkin.KeisfAll * (Pos1 / 100), 0)
                ' PrtProk decides whether the four Kprokat amounts get their own column 7 or merge
                ' into column 9 with the Splhr remainder.
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), CInt(VB.IIf(PrtProk, 7, 9))) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), CInt(VB.IIf(PrtProk, 7, 9))) + RoundNum((Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3)) * (Pos1 / 100), 0)
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 8) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 8) + RoundNum(Prtkin.Kdaneio * (Pos1 / 100), 0)
                ' Uses Splhr as already lowered by the loop above, minus KepidT. Because Prtkin is
                ' passed ByRef, the caller keeps the lowered Splhr.
                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 9) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 9) + RoundNum((Prtkin.Splhr - Prtkin.KepidT) * (Pos1 / 100), 0)
                ' Psot limits the Kmee deduction to one per call, taken at the first non-blank
                ' entry whose Ktameio is "0001", however many such entries follow.
                Psot = False
                ' Entries whose KtamCod is empty or only spaces are skipped entirely.
                For I = 0 To 11
                    If Trim(Prtkin.KtamCod(I)) <> "" Then
                        ' The Boolean from TamSynErg picks the multiplier for KergodAx(I, 0):
                        ' PosEisf when True and 1 when False. Its last two arguments are the
                        ' fields 17th and 16th from the end of the current recordset row.
                        ObjTam = TamSynErg(Prtkin.KtamCod(I), Prtkin.Ktameio(I), RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value)
                        If Prtkin.Ktameio(I) = "0001" Then
                            ' InperD = 0 holds when InperD is False. When InperD is True,
                            ' KergodAx(I, 0) is multiplied by 0 and only KergodAx(I, 1) counts.
                            ' Example: KergodAx values 300 and 40, ObjTam False, InperD False and
                            ' Pos1 100 add 340.
                            Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) + RoundNum((Prtkin.KergodAx(I, 0) * VB.IIf(InperD = 0, VB.IIf(ObjTam, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100), 0)
                            If Not Psot Then
                                ' The deduction uses the ObjTam of this first matching entry. A
                                ' nonzero Itsmede makes it zero, and InperD True leaves out
                                ' Kmee(1).
                                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) - RoundNum((VB.IIf(Prtkin.Itsmede = 0, Prtkin.Kmee(0) + VB.IIf(InperD = 0, Prtkin.Kmee(1), 0), 0) * VB.IIf(ObjTam, PosEisf, 1)) * (Pos1 / 100), 0)
                                Psot = True
                            End If
                            ' Both KposAxia columns go to column 11 for every non-blank entry,
                            ' whether or not its Ktameio is "0001".
                            Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 11) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 11) + RoundNum((Prtkin.KposAxia(I, 0) + Prtkin.KposAxia(I, 1)) * (Pos1 / 100), 0)
                        Else
                            ' Entries with any other Ktameio go to column 2 when KtamEpik is set
                            ' and to column 3 otherwise. The one-time Kmee deduction never applies
                            ' to them.
                            If Prtkin.KtamEpik(I) Then
                                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 2) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 2) + RoundNum((Prtkin.KergodAx(I, 0) * VB.IIf(InperD = 0, VB.IIf(ObjTam, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100), 0)
                            Else
                                Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 3) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 3) + RoundNum((Prtkin.KergodAx(I, 0) * VB.IIf(InperD = 0, VB.IIf(ObjTam, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100), 0)
                            End If
                            Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 11) = Arth.DhmAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 11) + RoundNum((Prtkin.KposAxia(I, 0) + Prtkin.KposAxia(I, 1)) * (Pos1 / 100), 0)
                        End If
                    End If
                Next I
			' Repeats the branch above step for step, accumulating into DypaAxia instead of
			' DhmAxia, including the fixed rows 8 and 9 and the Splhr reduction.
			Case 1
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) + RoundNum((Prtkin.Kmisthos + Prtkin.KprosDoro + Prtkin.Kaxia(0) + Prtkin.Kaxia(1) + Prtkin.Kaxia(5) + Prtkin.Kaxia(6) + Prtkin.Kaxia(7) + Prtkin.Kanadrom + Prtkin.Kisol) * (Pos1 / 100), 0)
                Arth.DypaAxia(9, 0) = Arth.DypaAxia(9, 0) + RoundNum((Prtkin.Kaxia3 * (Pos1 / 100)), 0)
                Wlong(0) = 0
                Wlong(1) = 0
                For I = 0 To 29
                    Wlong(0) = Wlong(0) + Prtkin.Ksposo(I, 0)
                    Wlong(1) = Wlong(1) + Prtkin.Ksposo(I, 1)
                Next I
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) + RoundNum(Wlong(0) * (Pos1 / 100), 0)
                Arth.DypaAxia(9, 0) = Arth.DypaAxia(9, 0) + RoundNum(Wlong(1) * (Pos1 / 100), 0)
                Arth.DypaAxia(8, 0) = Arth.DypaAxia(8, 0) + RoundNum((Prtkin.Kaxia(2) + Prtkin.Kaxia(3) + Prtkin.Kaxia(4) + Prtkin.Kaxia(8) + Prtkin.Kaxia(9) + Prtkin.Kaxia(10) + Prtkin.Kaxia(11)) * (Pos1 / 100), 0)
                For I = 0 To 4
                    If Prtkin.KepEidos(I) = 0 Then
                        If Prtkin.KepTakt(I) = 0 Then
                            Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) + RoundNum(Prtkin.KepidAxia(I) * (Pos1 / 100), 0)
                        Else
                            Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) + RoundNum(Prtkin.KepidAxia(I) * (Pos1 / 100), 0)
                        End If
                    Else
                        ' As in the DhmAxia branch, this lowers the caller's Splhr before column 9
                        ' uses it.
                        Prtkin.Splhr = Prtkin.Splhr - RoundNum(Prtkin.KepidAxia(I) * (Pos1 / 100), 0)
                    End If
                Next I
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) + RoundNum(Prtkin.Kprim * (Pos1 / 100), 0)
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 4) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 4) + RoundNum((Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 5) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 5) + RoundNum((Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 6) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 6) + RoundNum((Prtkin.Kfmy(0) + Prtkin.Kfmy(1)) * (Pos1 / 100), 0)
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 12) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 12) + RoundNum(Prtkin.KeisfAll * (Pos1 / 100), 0)
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), CInt(VB.IIf(PrtProk, 7, 9))) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), CInt(VB.IIf(PrtProk, 7, 9))) + RoundNum((Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3)) * (Pos1 / 100), 0)
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 8) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 8) + RoundNum(Prtkin.Kdaneio * (Pos1 / 100), 0)
                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 9) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 9) + RoundNum((Prtkin.Splhr - Prtkin.KepidT) * (Pos1 / 100), 0)
                ' Psot is reset here, so this branch also makes at most one Kmee deduction per
                ' call.
                Psot = False
                For I = 0 To 11
                    If Trim(Prtkin.KtamCod(I)) <> "" Then
                        ObjTam = TamSynErg(Prtkin.KtamCod(I), Prtkin.Ktameio(I), RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value)
                        If Prtkin.Ktameio(I) = "0001" Then
                            Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) + RoundNum((Prtkin.KergodAx(I, 0) * VB.IIf(InperD = 0, VB.IIf(ObjTam, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100), 0)
                            If Not Psot Then
                                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) - RoundNum((VB.IIf(Prtkin.Itsmede = 0, Prtkin.Kmee(0) + VB.IIf(InperD = 0, Prtkin.Kmee(1), 0), 0) * VB.IIf(ObjTam, PosEisf, 1)) * (Pos1 / 100), 0)
                                Psot = True
                            End If
                            Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 11) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 11) + RoundNum((Prtkin.KposAxia(I, 0) + Prtkin.KposAxia(I, 1)) * (Pos1 / 100), 0)
                        Else
                            If Prtkin.KtamEpik(I) Then
                                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 2) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 2) + RoundNum((Prtkin.KergodAx(I, 0) * VB.IIf(InperD = 0, VB.IIf(ObjTam, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100), 0)
                            Else
                                Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 3) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 3) + RoundNum((Prtkin.KergodAx(I, 0) * VB.IIf(InperD = 0, VB.IIf(ObjTam, PosEisf, 1), 0) + Prtkin.KergodAx(I, 1)) * (Pos1 / 100), 0)
                            End If
                            Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 11) = Arth.DypaAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 11) + RoundNum((Prtkin.KposAxia(I, 0) + Prtkin.KposAxia(I, 1)) * (Pos1 / 100), 0)
                        End If
                    End If
                Next I

            ' Code 3 splits Sapod by matching DepagLogs1 row, with Wapod as the column regardless
            ' of OnePage. The other amounts go into the one-dimensional DepagAxia2 with no page
            ' split.
            Case 3
                ' Reset on each call, so EpagFnd reflects only this record.
                EpagFnd = False
                For I = 0 To 9
                    ' Compares each of the ten DepagLogs1 entries with the field third from the
                    ' end of the current row. The loop does not stop at a match, so Sapod is added
                    ' once for every matching entry.
                    If Arth.DepagLogs1(I, 1) = RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value Then
                        EpagFnd = True
                        Arth.DepagAxia1(I, CInt(Wapod)) = Arth.DepagAxia1(I, CInt(Wapod)) + RoundNum(Prtkin.Sapod * (Pos1 / 100), 0)
                    End If
                Next I
                ' With no match, the amount goes to the overflow row 10 instead of being dropped.
                If Not EpagFnd Then
                    Arth.DepagAxia1(10, CInt(Wapod)) = Arth.DepagAxia1(10, CInt(Wapod)) + RoundNum(Prtkin.Sapod * (Pos1 / 100), 0)
                End If
                Arth.DepagAxia2(3) = Arth.DepagAxia2(3) + RoundNum((Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
                Arth.DepagAxia2(4) = Arth.DepagAxia2(4) + RoundNum((Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
                ' Kfmy and KeisfAll share one slot here, where the code 0, 1, 2 and 6 branches
                ' keep them in separate columns.
                Arth.DepagAxia2(5) = Arth.DepagAxia2(5) + RoundNum((Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll) * (Pos1 / 100), 0)
                ' With PrtProk False, Kprokat lands in index 8 together with Splhr.
                Arth.DepagAxia2(CInt(VB.IIf(PrtProk, 6, 8))) = Arth.DepagAxia2(CInt(VB.IIf(PrtProk, 6, 8))) + RoundNum((Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3)) * (Pos1 / 100), 0)
                Arth.DepagAxia2(7) = Arth.DepagAxia2(7) + RoundNum(Prtkin.Kdaneio * (Pos1 / 100), 0)
                ' Splhr is used as is on this path, with no KepidAxia deductions and no KepidT
                ' subtraction.
                Arth.DepagAxia2(8) = Arth.DepagAxia2(8) + RoundNum(Prtkin.Splhr * (Pos1 / 100), 0)
                ' This fund loop has no TamSynErg call and no InperD switch. Both KergodAx columns
                ' are always multiplied by PosEisf, and KposAxia is not summed.
                Psot = False
                For I = 0 To 11
                    If Trim(Prtkin.KtamCod(I)) <> "" Then
                        If Prtkin.Ktameio(I) = "0001" Then
                            ' Example: KergodAx values 300 and 40, PosEisf 2 and Pos1 50 give (300
                            ' + 40) * 2 * 0.5 = 340.
                            Arth.DepagAxia2(0) = Arth.DepagAxia2(0) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
                            If Not Psot Then
                                ' The one-time deduction is Kmee(0) + Kmee(1) unless Itsmede is
                                ' nonzero. Unlike the fund amounts, it is not multiplied by
                                ' PosEisf.
                                Arth.DepagAxia2(0) = Arth.DepagAxia2(0) - RoundNum((VB.IIf(Prtkin.Itsmede = 0, Prtkin.Kmee(0) + Prtkin.Kmee(1), 0)) * (Pos1 / 100), 0)
                                Psot = True
                            End If
                        Else
                            If Prtkin.KtamEpik(I) Then
                                Arth.DepagAxia2(1) = Arth.DepagAxia2(1) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
                            Else
                                Arth.DepagAxia2(2) = Arth.DepagAxia2(2) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
                            End If
                        End If
                    End If
                Next I
			' Code 4 starts from Sapod in column 0 of the page row and uses the code-3 fund rules.
			' KeisfAll gets its own column 10 here.
			Case 4
				Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) + RoundNum(Prtkin.Sapod * (Pos1 / 100), 0)
				Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 4) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 4) + RoundNum((Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
				Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 5) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 5) + RoundNum((Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
				Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 6) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 6) + RoundNum((Prtkin.Kfmy(0) + Prtkin.Kfmy(1)) * (Pos1 / 100), 0)
				Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 10) + RoundNum(Prtkin.KeisfAll * (Pos1 / 100), 0)
				Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), CInt(VB.IIf(PrtProk, 7, 9))) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), CInt(VB.IIf(PrtProk, 7, 9))) + RoundNum((Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3)) * (Pos1 / 100), 0)
				Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 8) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 8) + RoundNum(Prtkin.Kdaneio * (Pos1 / 100), 0)
				' Splhr is added without the KepidAxia and KepidT deductions, as in code 3.
				Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 9) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 9) + RoundNum(Prtkin.Splhr * (Pos1 / 100), 0)
				Psot = False
				For I = 0 To 11
					If Trim(Prtkin.KtamCod(I)) <> "" Then
						If Prtkin.Ktameio(I) = "0001" Then
							' The amounts are scaled by PosEisf with no TamSynErg or InperD check,
							' the same as in DepagAxia2.
							Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
							If Not Psot Then
								' Made only once per call, at the first "0001" entry, and only
								' when Itsmede is 0.
								Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) - RoundNum(VB.IIf(Prtkin.Itsmede = 0, Prtkin.Kmee(0) + Prtkin.Kmee(1), 0) * (Pos1 / 100), 0)
								Psot = True
							End If
						Else
							If Prtkin.KtamEpik(I) Then
								Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 2) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 2) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
							Else
								Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 3) = Arth.DempAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 3) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
							End If
						End If
					End If
				Next I
			' Code 5 follows code 4 except that KeisfAll is added with Kfmy into column 6 instead
			' of column 10.
			Case 5
				Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 0) + RoundNum(Prtkin.Sapod * (Pos1 / 100), 0)
				Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 4) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 4) + RoundNum((Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
				Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 5) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 5) + RoundNum((Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.KergodXart + Prtkin.KergodOga) * (Pos1 / 100), 0)
				Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 6) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 6) + RoundNum((Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll) * (Pos1 / 100), 0)
				Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), CInt(VB.IIf(PrtProk, 7, 9))) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), CInt(VB.IIf(PrtProk, 7, 9))) + RoundNum((Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3)) * (Pos1 / 100), 0)
				Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 8) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 8) + RoundNum(Prtkin.Kdaneio * (Pos1 / 100), 0)
				' As in code 4, Splhr goes in without deductions, and with PrtProk False it shares
				' column 9 with Kprokat.
				Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 9) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 9) + RoundNum(Prtkin.Splhr * (Pos1 / 100), 0)
				Psot = False
				For I = 0 To 11
					If Trim(Prtkin.KtamCod(I)) <> "" Then
						If Prtkin.Ktameio(I) = "0001" Then
							Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
							If Not Psot Then
								' Made once per call, guarded by Psot, and not multiplied by
								' PosEisf.
								Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 1) - RoundNum(VB.IIf(Prtkin.Itsmede = 0, Prtkin.Kmee(0) + Prtkin.Kmee(1), 0) * (Pos1 / 100), 0)
								Psot = True
							End If
						Else
							If Prtkin.KtamEpik(I) Then
								Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 2) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 2) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
							Else
								Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 3) = Arth.DtritAxia(CInt(VB.IIf(OnePage, 0, Wapod)), 3) + RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * PosEisf * (Pos1 / 100), 0)
							End If
						End If
					End If
				Next I
		End Select
	End Sub
End Module
