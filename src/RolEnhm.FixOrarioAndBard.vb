' Checks whether the employee in the current RstRslt row can be processed for the month in Etos
' and Mon, turns fixed-width working-hour strings into hour and minute pairs in the Oores array,
' and splits each day's hours into the three columns of Oyper in tenths of an hour. NormalMisth is
' the entry point: it calls ErgOk first, then fills Kin and passes it through the library
' calculations before writing it back. FixOrario and FixBard share Oores and Oyper, so whichever
' runs later decides rows 0–2. Option Strict Off allows the numeric Or tests and late-bound field
' access used here.
Option Strict Off
Option Explicit On
Partial Public Class RolEnhm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False, and shows a message, when the employee fails any of the eligibility checks
    ''' for the selected year and month.
    ''' </summary>
    Private Function ErgOk() As Boolean
        ErgOk = True
        ' When ErgPos is nonzero, field 64 is read as a flag string with one character per month,
        ' so for Mon = 3 the third character must be "1".
        If ErgPos Then ErgOk = Mid(RstRslt.Fields(64).Value, Val(Mon.Text), 1) = "1"
        ' In the condition below, And binds tighter than Or, so character 6 of field 129 being "1"
        ' triggers the check on character 16 of field 64 whatever ErgPos is.
        If ErgOk Then
            'ΕΛΕΓΧΟΣ ΕΔΩ ΔΕΝ ΕΙΝΑΙ ΟΥΣΙΑΣΤΙΚΗΣ ΣΗΜΑΣΙΑΣ ΑΝ ΔΙΚΑΙΟΥΤΑΙ Η ΙΣΧΕΙ Η ΑΔΕΙΑ
            If ErgPos = 0 And Mid(RstRslt.Fields(129).Value, 8, 1) = "1" Or Mid(RstRslt.Fields(129).Value, 6, 1) = "1" Then ErgOk = Mid(RstRslt.Fields(64).Value, 16, 1) = "1"
        End If
        If ErgOk Then
            Dim sData, fData, exErg As String
            ' LoadOneDates fills sData and fData. The test that follows reads characters 1–4 as
            ' the year and 5–6 as the month. For example, sData "201903…" with Etos 2019 and Mon 4
            ' passes, and an empty fData means no end. The sData <> "" term is needed because
            ' Val("") is 0, which would otherwise pass the start-date test.
            Lbprog.LoadOneDates(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, Val(Etos.Text), Val(Mon.Text), sData, fData, exErg)
            'ΕΛΕΓΧΟΣ ΕΔΩ ΔΕΝ ΕΙΝΑΙ ΟΥΣΙΑΣΤΙΚΗΣ ΣΗΜΑΣΙΑΣ ΑΝ ΔΙΚΑΙΟΥΤΑΙ Η ΙΣΧΕΙ Η ΑΔΕΙΑ
            'ΣΥΜΦΩΝΑ ΜΕ ΤΗΝ Lbprog.LoadOneDates
            ErgOk = (Val(Microsoft.VisualBasic.Left(sData, 4)) < Val(Etos.Text) Or (Val(Microsoft.VisualBasic.Left(sData, 4)) = Val(Etos.Text) And Val(Mid(sData, 5, 2)) <= Val(Mon.Text))) And sData <> "" And (fData = "" Or (fData <> "" And (Val(Microsoft.VisualBasic.Left(fData, 4)) > Val(Etos.Text) Or (Val(Microsoft.VisualBasic.Left(fData, 4)) = Val(Etos.Text) And Val(Mid(fData, 5, 2)) >= Val(Mon.Text)))))
        End If
        ' The message says the employee is not paid in that month or is not entitled to leave. It
        ' names the employee from fields 2 and 3, trimmed.
        If Not (ErgOk) Then MsgBox("ΠΡΟΣΟΧΗ!!!" & Chr(13) + Chr(10) & "Ο εργαζόμενος " & Trim(RstRslt.Fields(2).Value) & " " & Trim(RstRslt.Fields(3).Value) & " δεν μισθοδοτείται τον " & Mon.Text & " μήνα" & Chr(13) + Chr(10) & "ή δεν δικαιούται άδειας.", MsgBoxStyle.Information, "Ενημέρωση Μισθοδοσίας")
    End Function


    ''' <summary>
    ''' Loads the weekly schedule whose code is in field 65 into Oores(day, slot, 0 = hour / 1 =
    ''' minute), then computes Oyper and WorkDay for days 0–6.
    ''' </summary>
    Private Sub FixOrario()
        Dim RstOrario As New ADODB.Recordset
        ' Single quotes in the code are doubled so the value stays inside the SQL string literal.
        RstOrario.Open("Select Oores From Orario Where Ocode='" & Replace(RstRslt.Fields(65).Value & "", "'", "''") & "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' If no row matches, Oores is not reset and keeps the values left by the previous call.
        If RstOrario.RecordCount > 0 Then
            For I = 0 To 6
                ' Each day uses a 10-character block: hour at 1–2, minute at 4–5, end hour at 6–7
                ' and end minute at 9–10. Slots 0 and 1 are the first shift.
                Oores(I, 0, 0) = Val(Trim(Mid(RstOrario.Fields(0).Value, (I * 10) + 1, 2)))
                Oores(I, 0, 1) = Val(Trim(Mid(RstOrario.Fields(0).Value, (I * 10) + 4, 2)))
                Oores(I, 1, 0) = Val(Trim(Mid(RstOrario.Fields(0).Value, (I * 10) + 6, 2)))
                Oores(I, 1, 1) = Val(Trim(Mid(RstOrario.Fields(0).Value, (I * 10) + 9, 2)))
                ' The second shift of the same day sits 70 characters further on, in slots 2 and
                ' 3.
                Oores(I, 2, 0) = Val(Trim(Mid(RstOrario.Fields(0).Value, (I * 10) + 71, 2)))
                Oores(I, 2, 1) = Val(Trim(Mid(RstOrario.Fields(0).Value, (I * 10) + 74, 2)))
                Oores(I, 3, 0) = Val(Trim(Mid(RstOrario.Fields(0).Value, (I * 10) + 76, 2)))
                Oores(I, 3, 1) = Val(Trim(Mid(RstOrario.Fields(0).Value, (I * 10) + 79, 2)))
            Next
        End If
        RstOrario.Close()
        For I = 0 To 6
            Oyper(I, 0) = 0
            Oyper(I, 1) = 0
            Oyper(I, 2) = 0
            WorkDay(I) = False
            For J = 0 To 2 Step 2
                ' The shift counts when either hour is nonzero, so a shift with both hours 0 is
                ' skipped and leaves the day non-working.
                If Oores(I, J, 0) Or Oores(I, J + 1, 0) Then
                    WorkDay(I) = True
                    ' An end hour earlier than the start means the shift crosses midnight, so the
                    ' end moves to the next day. For example, 22 to 4 becomes 22 to 28.
                    If Oores(I, J, 0) > Oores(I, J + 1, 0) Then Oores(I, J + 1, 0) += 24
                    'ΝΥΧΤΕΡΙΝΗ ΕΡΓΑΣΙΑ
                    If Oores(I, J + 1, 0) >= 22 Then
                        ' Column 0 holds the hours between 22 and 24, times ten. For example,
                        ' 20:00–23:30 gives (23−22)·10 + 30/60·10 = 15, which is 1.5 hours.
                        If Oores(I, J + 1, 0) < 24 Then
                            If Oores(I, J, 0) >= 22 Then
                                Oyper(I, 0) = Oyper(I, 0) + (((Oores(I, J + 1, 0) - Oores(I, J, 0)) - (Oores(I, J, 1) / 60)) * 10)
                            Else
                                Oyper(I, 0) = Oyper(I, 0) + ((Oores(I, J + 1, 0) - 22) * 10)
                            End If
                            Oyper(I, 0) = Oyper(I, 0) + (Oores(I, J + 1, 1) / 60 * 10)
                        Else
                            If Oores(I, J, 0) >= 22 Then
                                Oyper(I, 0) = Oyper(I, 0) + ((24 - Oores(I, J, 0) - (Oores(I, J, 1) / 60)) * 10)
                            Else
                                ' A shift that starts before 22 and runs past midnight gets the
                                ' full two hours from 22 to 24, which is 20.
                                Oyper(I, 0) = Oyper(I, 0) + 20
                            End If
                            If Oores(I, J + 1, 0) = 24 Then Oyper(I, 0) = Oyper(I, 0) + (Oores(I, J + 1, 1) / 60 * 10)
                        End If
                    End If
                    'ΕΡΓΑΣΙΜΕΣ ΩΡΕΣ ΣΕ ΑΡΓΙΑ 30' ΑΛΛΙΩΣ 60'
                    If Oores(I, J + 1, 0) > 24 Then
                        ' Column 1 gets the hours after midnight, capped at 60, which is six
                        ' hours, once the end reaches 30, that is 06:00 the next day.
                        If Oores(I, J + 1, 0) < 30 Then
                            Oyper(I, 1) = Oyper(I, 1) + ((Oores(I, J + 1, 0) - 24 + (Oores(I, J + 1, 1) / 60)) * 10)
                        Else
                            Oyper(I, 1) = Oyper(I, 1) + 60
                        End If
                    End If
                    'ΡΕΠΟ
                    If Oores(I, J, 0) <= 6 Then
                        ' Hours worked before 06:00 on the same day are also added to column 1.
                        ' The start minutes are subtracted only if the column is already positive.
                        If Oores(I, J + 1, 0) >= 6 Then
                            Oyper(I, 1) = Oyper(I, 1) + ((6 - Oores(I, J, 0)) * 10)
                        Else
                            Oyper(I, 1) = Oyper(I, 1) + ((Oores(I, J + 1, 0) - Oores(I, J, 0) + (Oores(I, J + 1, 1) / 60)) * 10)
                        End If
                        If Oyper(I, 1) > 0 Then Oyper(I, 1) = Oyper(I, 1) - ((Oores(I, J, 1) / 60) * 10)
                    End If
                    'ΣΥΝΟΛΙΚΕΣ ΩΡΕΣ ΑΝΑ ΗΜΕΡΑ
                    Oyper(I, 2) = Oyper(I, 2) + (((Oores(I, J + 1, 0) - Oores(I, J, 0)) + (Oores(I, J + 1, 1) - Oores(I, J, 1)) / 60) * 10)
                End If
            Next J
            ' Column 2 keeps only the remaining hours. For example, 22:00–04:00 gives total 60,
            ' night 20 and after-midnight 40, so 60−20−40 = 0. Negative results are clamped to 0.
            Oyper(I, 2) = Oyper(I, 2) - Oyper(I, 0) - Oyper(I, 1)
            If Oyper(I, 2) < 0 Then Oyper(I, 2) = 0
        Next I
        RstOrario = Nothing
    End Sub


    ''' <summary>
    ''' Applies the same split as FixOrario to three single-shift entries read from field 135 of
    ''' RstRslt. It does not touch WorkDay or open a recordset.
    ''' </summary>
    Private Sub FixBard()
        For I = 0 To 2
            Oores(I, 0, 0) = Val(Trim(Mid(RstRslt.Fields(135).Value, (I * 10) + 1, 2)))
            Oores(I, 0, 1) = Val(Trim(Mid(RstRslt.Fields(135).Value, (I * 10) + 4, 2)))
            Oores(I, 1, 0) = Val(Trim(Mid(RstRslt.Fields(135).Value, (I * 10) + 6, 2)))
            Oores(I, 1, 1) = Val(Trim(Mid(RstRslt.Fields(135).Value, (I * 10) + 9, 2)))
        Next
        For I = 0 To 2
            Oyper(I, 0) = 0
            Oyper(I, 1) = 0
            Oyper(I, 2) = 0
            ' This loop runs only for J = 0, so each entry has just one start/end pair. Slots 2
            ' and 3 of rows 0–2 keep whatever was there before.
            For J = 0 To 0 Step 2
                If Oores(I, J, 0) Or Oores(I, J + 1, 0) Then
                    If Oores(I, J, 0) > Oores(I, J + 1, 0) Then Oores(I, J + 1, 0) += 24
                    'ΝΥΧΤΕΡΙΝΗ ΕΡΓΑΣΙΑ
                    If Oores(I, J + 1, 0) >= 22 Then
                        If Oores(I, J + 1, 0) < 24 Then
                            If Oores(I, J, 0) >= 22 Then
                                Oyper(I, 0) = Oyper(I, 0) + (((Oores(I, J + 1, 0) - Oores(I, J, 0)) - (Oores(I, J, 1) / 60)) * 10)
                            Else
                                Oyper(I, 0) = Oyper(I, 0) + ((Oores(I, J + 1, 0) - 22) * 10)
                            End If
                            Oyper(I, 0) = Oyper(I, 0) + (Oores(I, J + 1, 1) / 60 * 10)
                        Else
                            If Oores(I, J, 0) >= 22 Then
                                Oyper(I, 0) = Oyper(I, 0) + ((24 - Oores(I, J, 0) - (Oores(I, J, 1) / 60)) * 10)
                            Else
                                Oyper(I, 0) = Oyper(I, 0) + 20
                            End If
                            If Oores(I, J + 1, 0) = 24 Then Oyper(I, 0) = Oyper(I, 0) + (Oores(I, J + 1, 1) / 60 * 10)
                        End If
                    End If
                    'ΕΡΓΑΣΙΜΕΣ ΩΡΕΣ ΣΕ ΑΡΓΙΑ 30' ΑΛΛΙΩΣ 60'
                    If Oores(I, J + 1, 0) > 24 Then
                        If Oores(I, J + 1, 0) < 30 Then
                            Oyper(I, 1) = Oyper(I, 1) + ((Oores(I, J + 1, 0) - 24 + (Oores(I, J + 1, 1) / 60)) * 10)
                        Else
                            Oyper(I, 1) = Oyper(I, 1) + 60
                        End If
                    End If
                    'ΡΕΠΟ
                    If Oores(I, J, 0) <= 6 Then
                        If Oores(I, J + 1, 0) >= 6 Then
                            Oyper(I, 1) = Oyper(I, 1) + ((6 - Oores(I, J, 0)) * 10)
                        Else
                            Oyper(I, 1) = Oyper(I, 1) + ((Oores(I, J + 1, 0) - Oores(I, J, 0) + (Oores(I, J + 1, 1) / 60)) * 10)
                        End If
                        If Oyper(I, 1) > 0 Then Oyper(I, 1) = Oyper(I, 1) - ((Oores(I, J, 1) / 60) * 10)
                    End If
                    'ΣΥΝΟΛΙΚΕΣ ΩΡΕΣ ΑΝΑ ΗΜΕΡΑ
                    Oyper(I, 2) = Oyper(I, 2) + (((Oores(I, J + 1, 0) - Oores(I, J, 0)) + (Oores(I, J + 1, 1) - Oores(I, J, 1)) / 60) * 10)
                End If
            Next J
            Oyper(I, 2) = Oyper(I, 2) - Oyper(I, 0) - Oyper(I, 1)
            If Oyper(I, 2) < 0 Then Oyper(I, 2) = 0
        Next I
    End Sub

    Private Sub NormalMisth()
        ' ErgOk may already have shown a message. In that case nothing is calculated or written.
        If Not (ErgOk()) Then Exit Sub
        ' Kapod is 0 when ErgPos is nonzero and 6 otherwise. Only the value 6 leads to the
        ' CalcDays call below.
        Kin.Ketos = Val(Etos.Text) : Kin.Kmonth = Val(Mon.Text) : If ErgPos Then Kin.Kapod = 0 Else Kin.Kapod = 6
        Lbprog.LoadKinErg(Kin, RstRslt, True, False, True, True, False)
        Dim Out1, Out2 As Integer
        If Kin.Kapod = 6 Then LbCalcMis.CalcDays(Kin, Out1, Out2, False, False, True, False, False, True, True, False)
        LbCalcMis.CalcHmAsf(Kin)
        LbCalcMis.CalcMis(Kin, 1, False, True, False)
        Lbprog.CalcKinSums(Kin)
        ' Nothing is written unless at least one of Khmeres, Sapod or Skrat is nonzero.
        If Kin.Khmeres <> 0 Or Kin.Sapod <> 0 Or Kin.Skrat <> 0 Then
            ' TaktExist is tested when ErgPos is nonzero and AdExist when it is zero. InsertBasics
            ' runs only when the matching flag is False.
            If (Not (TaktExist) And ErgPos) Or (Not (AdExist) And ErgPos = 0) Then Lbprog.InsertBasics(Kin)
            ' When TropOld is checked, an existing record is updated without calling InsertBasics.
            ' OneFnd records that at least one employee was written.
            If (Not (TaktExist) And ErgPos) Or (Not (AdExist) And ErgPos = 0) Or TropOld.CheckState = CheckState.Checked Then
                Lbprog.UpdateKins(Kin)
                Lbprog.UpdateKinsIst(Kin)
                Lbprog.UpdateKinsApd(Kin)
                OneFnd = True
            End If
        End If
    End Sub
End Class
