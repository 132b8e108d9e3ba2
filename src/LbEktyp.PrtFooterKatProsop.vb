' Prints the closing block of one group of a personnel report on a 196-column printer: safety
' technician and doctor details, the employer certification, optional work-schedule rows read from
' the Orario table, the men/women totals and two remark lines. PrtFooter_KatProsop takes every
' value from the group's last row of RstRslt1. After each line it adds to LinNo and calls
' CheckLin_KatProsop, which starts a new page through PrtHeader_KatProsop once 57 lines are
' reached. Each line is padded to 196 characters and ends with a five-character suffix ("0    ",
' "0^   " or "0#   ") handed to Lbprint.PutLine.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module LbEktyp


    Private Sub PrtFooter_KatProsop(ByRef Prt As Lbprint, ByRef LinNo As Byte, ByRef RstRslt1 As ADODB.Recordset, ByVal PrtErgo As Boolean, ByVal Parat1 As String, ByVal Parat2 As String, ByRef Genos() As Short, ByRef OneFnd As Boolean, ByRef Ocode As String, ByRef Oypo As String, ByRef Ocomp As String, ByRef Aa As Short)


        Dim RstErg1 As New ADODB.Recordset

        ' OneFnd is cleared before the first CheckLin_KatProsop call that may pass it on to
        ' PrtHeader_KatProsop.
        OneFnd = False


        ' Steps back onto the group's last row: MoveLast when the cursor sits at EOF, otherwise
        ' MovePrevious.
        If RstRslt1.EOF Then
            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If

        Prt.PutLine(Space(196) & "0^   ", "")
        LinNo = LinNo + 2
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)
        Prt.PutLine("Τεχνικός Ασφαλείας                       Ωρες Εργασίας                             ΒΕΒΑΙΩΣΗ (Ν.1599/86)                           ...........20                      ΥΠΗΡΕΣΊΑ ΚΑΤΑΘΕΣΗΣ             0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)
        ' Columns are addressed from the end of the row (Fields.Count - n), so the trailing
        ' columns of the query must keep their order. A blank Count-6 selects the name from
        ' Count-37 and Count-35, otherwise from Count-6 and Count-4. The first part is padded to
        ' 30 characters, so it must be at most 30 long, because Space raises an error on a
        ' negative count.
        Lin(0) = "Ονομ/νυμο1:" & IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value & Space(30 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 35).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value & Space(30 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value)
        ' Pads to column 74 before the certification text, then to 196; each Space call needs the
        ' text so far to be no longer than its target.
        Lin(0) = Lin(0) & Space(74 - Len(Lin(0))) & "Βεβαιούται η ακρίβεια των πάσης φύσεως             Ο υπεύθυνος εργοδότης"
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")

        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        ' The right-hand employer column is filled only when PrtErgo is true; the label text
        ' prints either way.
        Lin(0) = "Ονομ/νυμο2:                                                               καταβαλομένων αποδοχών των εργαζομένων" & Space(5) & IIf(PrtErgo, RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value, "")
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        ' The same blank test on Count-6 picks the tax number from Count-36 or Count-5, matching
        ' the name choice above.
        Lin(0) = "Α.Φ.Μ.:" & IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 36).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value)
        Lin(0) = Lin(0) & Space(117 - Len(Lin(0)))
        Lin(0) = Lin(0) & IIf(PrtErgo, RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, "")
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        ' Uses Count-47 when it has text, otherwise Count-40, both trimmed.
        Lin(0) = "Αριθ.ΚΕΠΕΚ:" & IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 47).Value) = "", Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 40).Value), Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 47).Value))
        Lin(0) = Lin(0) & Space(117 - Len(Lin(0)))
        ' Padding to length 117 makes the employer value start at position 118; Count-9, -8 and -7
        ' are trimmed and joined by single spaces.
        Lin(0) = Lin(0) & IIf(PrtErgo, Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value), "")
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        Lin(0) = Space(117)
        Lin(0) = Lin(0) & IIf(PrtErgo, "Α.Φ.Μ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value) & " Δ.Ο.Υ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value), "")
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        Prt.PutLine("Στοιχεία Ιατρού                          Ωρες Εργασίας                                Ο ΒΕΒΑΙΩΝ" & Space(136) & "0    ", "")

        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        ' The doctor block repeats the technician test: a blank Count-6 selects Count-34/-32 (and
        ' Count-33 below), otherwise Count-3/-1 (and Count-2). The middle column from position 77
        ' takes Count-17, -16 and -15.
        Lin(0) = "Ονομ/νυμο1:" & IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value & Space(30 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & Space(30 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value)
        Lin(0) = Lin(0) & Space(76 - Len(Lin(0)))
        Lin(0) = Lin(0) & RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        Lin(0) = "Ονομ/νυμο2"
        Lin(0) = Lin(0) & Space(76 - Len(Lin(0)))
        Lin(0) = Lin(0) & RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        Lin(0) = "Α.Φ.Μ.:" & IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 33).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value)
        Lin(0) = Lin(0) & Space(76 - Len(Lin(0)))

        Lin(0) = Lin(0) & "Τηλ.:" & RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value & " Αρ.Αδ.:" & RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value & " " & RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        Lin(0) = Space(76)
        Lin(0) = Lin(0) & "Α.Φ.Μ.:" & RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value & " Δ.Ο.Υ.:" & RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        LinNo = LinNo + 1
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        ' Ocode is a run of 4-character schedule codes; when it is empty the schedule table is
        ' skipped.
        If Ocode <> "" Then
            Prt.PutLine(Space(196) & "0    ", "")
            Prt.PutLine(Space(196) & "0    ", "")
            LinNo = LinNo + 2
            Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)
            Lin(0) = "Κωδ. Δευτέρα     Τρίτη       Τετάρτη     Πέμπτη      Παρασκευή   Σαββάτο     Κυριακή     Παρατηρήσεις          "
            Lin(0) = Lin(0) & Space(196 - Len(Lin(0))) & "0^   "
            Prt.PutLine(Lin(0), "")
            LinNo = LinNo + 2
            Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

            Dim St As String
            St = "Select Ocode,Oper,Oores,Oparat,OdialOres From Orario Where "
            ' Builds one Ocode='xxxx' test per 4-character slice, doubling single quotes so a code
            ' cannot close the SQL literal. For "A001B002", O = 5, slices start at I = 1 and 5,
            ' giving "Ocode='A001' Or Ocode='B002'". A trailing slice shorter than 4 characters is
            ' not queried.
            Dim O As Short = Len(Ocode) - 3
            I = 1
            While I <= O
                St = St & "Ocode=" & Chr(39) & Replace(Mid(Ocode, I, 4), Chr(39), Chr(39) & Chr(39)) & Chr(39) & " Or "
                I = I + 4
            End While
            ' Drops the final " Or " (4 characters) and orders the rows by code.
            St = Left(St, Len(St) - 4) & " Order By Ocode"
            ' A static cursor is opened so RecordCount is available for the empty check below.
            RstErg1.Open(St, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

            If RstErg1.RecordCount > 0 Then
                RstErg1.MoveFirst()
                Do
                    ' Row layout: a 5-character code, then seven day cells of 11 characters
                    ' (start, dash, end, space) ending at column 82, then padding to 89 for Oper
                    ' and Oparat.
                    Lin(0) = RstErg1.Fields(0).Value & Space(5 - Len(RstErg1.Fields(0).Value))
                    For I = 0 To 6
                        Lin(0) = Lin(0) & Mid(RstErg1.Fields(2).Value, (I * 10) + 1, 5) & IIf(Trim(Mid(RstErg1.Fields(2).Value, (I * 10) + 1, 5)) = "", " ", "-")
                        Lin(0) = Lin(0) & Mid(RstErg1.Fields(2).Value, (I * 10) + 6, 5) & " "
                    Next
                    Lin(0) = Lin(0) & Space(89 - Len(Lin(0))) & RstErg1.Fields(1).Value & " " & RstErg1.Fields(3).Value


                    Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
                    Prt.PutLine(Lin(0) & "0    ", Space(47) & Space(47) & RstErg1.Fields(0).Value)

                    LinNo = LinNo + 1
                    Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

                    ' A second time range per day sits 70 characters further on in Oores
                    ' (positions 71 to 140). Its line prints only when some of it is non-blank,
                    ' and no CheckLin_KatProsop call follows it.
                    Lin(0) = Space(5)
                    For I = 0 To 6
                        Lin(0) = Lin(0) & Mid(RstErg1.Fields(2).Value, (I * 10) + 71, 5) & IIf(Trim(Mid(RstErg1.Fields(2).Value, (I * 10) + 71, 5)) = "", " ", "-")
                        Lin(0) = Lin(0) & Mid(RstErg1.Fields(2).Value, (I * 10) + 76, 5) & " "
                    Next
                    Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
                    If Trim(Lin(0)) <> "" Then
                        Prt.PutLine(Lin(0) & "0    ", Space(47) & Space(47) & RstErg1.Fields(0).Value)
                        LinNo = LinNo + 1
                    End If

                    ' Break hours come from OdialOres, using the same 10-characters-per-day
                    ' layout.
                    Lin(0) = Space(5)
                    For I = 0 To 6
                        Lin(0) = Lin(0) & Mid(RstErg1.Fields(4).Value, (I * 10) + 1, 5) & IIf(Trim(Mid(RstErg1.Fields(4).Value, (I * 10) + 1, 5)) = "", " ", "-")
                        Lin(0) = Lin(0) & Mid(RstErg1.Fields(4).Value, (I * 10) + 6, 5) & " "
                    Next

                    If Trim(Lin(0)) <> "" Then
                        Lin(0) = Lin(0) & "Ωρες Διαλείματος"
                    End If

                    Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
                    Prt.PutLine(Lin(0) & "0^   ", Space(47) & Space(47) & RstErg1.Fields(0).Value)

                    ' The break line always counts as one line, and as one more when it holds
                    ' text. After padding, Trim is blank only when no slice and no label were
                    ' added.
                    LinNo = LinNo + 1
                    If Trim(Lin(0)) <> "" Then
                        LinNo = LinNo + 1
                    End If
                    Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)
                    RstErg1.MoveNext()
                Loop Until RstErg1.EOF
            End If
            RstErg1.Close()
        End If


        ' Genos(0) and Genos(1) are printed as the men and women totals.
        Lin(0) = "Εργαζόμενοι Ανδρες : " & CStr(Genos(0)) & "  Εργαζόμενες Γυναίκες : " & CStr(Genos(1)) & ""
        Lin(0) = Lin(0) & Space(196 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0^   ", "")


        LinNo = LinNo + 2
        Call CheckLin_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)

        Prt.PutLine(Parat1 & Space(196 - Len(Parat1)) & "0    ", "")
        ' Undoes the step back made at the start, so the caller goes on from the row after the
        ' group.
        RstRslt1.MoveNext()

        ' The last remark line gets the "0#" suffix only when more rows follow, and "0    " after
        ' the final group.
        If Not RstRslt1.EOF Then
            Prt.PutLine(Parat2 & Space(196 - Len(Parat2)) & "0#   ", "")
        Else
            Prt.PutLine(Parat2 & Space(196 - Len(Parat2)) & "0    ", "")
        End If
        RstErg1 = Nothing
    End Sub

    Private Sub CheckLin_KatProsop(ByRef Prt As Lbprint, ByRef LinNo As Byte, ByRef RstRslt1 As ADODB.Recordset, ByRef Genos() As Short, ByRef OneFnd As Boolean, ByRef Oypo As String, ByRef Ocomp As String, ByRef Aa As Short)


        ' At 57 counted lines a blank "0#" line is written and PrtHeader_KatProsop prints the
        ' header, receiving the same ByRef state.
        If LinNo >= 57 Then
            Prt.PutLine(Space(196) & "0#   ", "")
            Call PrtHeader_KatProsop(Prt, LinNo, RstRslt1, Genos, OneFnd, Oypo, Ocomp, Aa)
        End If
    End Sub


End Module
