' Recomputes a month's worked-hours summary for a form of 31 daily rows, each with a day checkbox
' and two shift start/end boxes (Xora1–Xora2 and Xora3–Xora4). Leaving a second-shift end box, or
' clearing the grid, ends in CalcErg, which totals worked and scheduled hours in hundredths of an
' hour. It splits any excess into capped and remaining overtime and writes the results to text
' boxes and three checkboxes. With FixYper set, CalcErg also rebuilds the shared W arrays through
' EnhmYper, which fills one slot per overtime day, in day order.
Imports VB = Microsoft.VisualBasic

Partial Public Class KinsHmer1
    Inherits System.Windows.Forms.Form

    Private Sub Xora4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora4.Leave
        Dim Index As Short = Xora4.GetIndex(eventSender)
        ' An end time on an unchecked day is discarded, so it can't feed the totals that CalcErg
        ' recomputes right after.
        If Xhmer(Index).CheckState = CheckState.Unchecked Then
            Xora4(Index).Text = ""
        End If
        FixOra(Xora4(Index), False)
        CalcErg(False)
    End Sub

    Private Sub Xora4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora4.Enter
        Dim Index As Short = Xora4.GetIndex(eventSender)
        Xora4(Index).SelectionStart = 0
        ' Using MaxLength as the length selects the whole entry, so typing replaces the time
        ' instead of inserting into it.
        Xora4(Index).SelectionLength = Xora4(Index).MaxLength
    End Sub

    Private Sub Zerobut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Zerobut.Click
        Dim I As Byte

        If MsgBox("Ολα τα στοιχεία θα διαγραφούν; Συνέχεια", vb.MsgBoxStyle.Critical + vb.MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = vb.MsgBoxResult.No Then Exit Sub
        ' Rows 0 to 30 are the 31 possible days of a month; after clearing them, the recalculation
        ' resets every output to zero.
        For I = 0 To 30
            Xhmer(I).CheckState = CheckState.Unchecked
            Xora1(I).Text = ""
            Xora2(I).Text = ""
            Xora3(I).Text = ""
            Xora4(I).Text = ""
        Next I
        CalcErg(False)
    End Sub

    ''' <summary>
    ''' All hour totals are kept in hundredths of an hour (8.5 h is 850), so output values are
    ''' divided by 100 when formatted.
    ''' </summary>
    Private Sub CalcErg(ByVal FixYper As Boolean)

        Dim CornH1(1) As Short
        Dim CornM1(1) As Short
        Dim CornH2(1) As Short
        Dim CornM2(1) As Short

        Dim Zyper As Single
        Dim Now As Date

        Dim DataOk As Byte
        Dim Pliris As Byte
        Dim Yperorio As Byte
        Dim I As Byte

        If FixYper Then
            ' Slots 0 to 59 are cleared because EnhmYper writes them again from slot 0 on each
            ' rebuild.
            For I = 0 To 59
                Wday(I) = 0
                Wtypes(I) = 0
                Wyapo(I) = ""
                Wyeos(I) = ""
                Woapo(I) = ""
                Woeos(I) = ""
                Wrepo(I) = ""
            Next I
        End If

        Dim Zweek As Byte
        Dim J As Byte
        Dim ArgiaExain As Single
        Dim Apollagh As Boolean
        Dim EnhmYperPosition As Byte
        Dim Remainder As Single
        Dim Wtype As Single

        EnhmYperPosition = 0
        XyperErg.Text = "0,0"
        Xyper.Text = "0,0"
        Xepipl.Text = "0,0"
        Xapus.Text = "0,0"
        Xnyxt.Text = "0,0"
        Xargies.Text = "0,0"
        XnyxtArg.Text = "0,0"
        Xdays(0) = 0
        Xdays(1) = 0
        Xores(0) = 0
        Xores(1) = 0
        Pliris = 0
        DataOk = 0
        Yperorio = 0
        Zweek = 0
        ArgiaExain = 0
        Now = Date.FromOADate(CDate("01/" & New String("0", 2 - Len(Trim(KinDt.Kmonth.Text))) & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text).ToOADate - 1)
        For I = 0 To 30
            If Xhmer(I).CheckState = CheckState.Checked Then Zweek += 1
        Next I

        'Find No of Working days
        Zweek = RoundNum(Zweek / (GetMaxMonthDay(Val(KinDt.Ketos.Text), Val(KinDt.Kmonth.Text)) / 7), 0)
        ' Zweek is the average number of checked days per week: 22 checked days in a 31-day month
        ' gives 22 / (31/7) ≈ 4.97, rounded to 5. Five days or fewer, or IypalOrom index 2,
        ' selects an 8-hour day; otherwise 6.667 hours.
        Apollagh = Zweek <= 5 Or KinDt.IypalOrom.SelectedIndex = 2
        If Apollagh Then Zyper = 8 Else Zyper = 6.667

        For I = 0 To 30
            Now = CDate(Now).AddDays(1)
            If Xhmer(I).CheckState = CheckState.Checked Then
                ' A checked day with any time entered counts in Xdays(0); a checked day with no
                ' times counts in Xdays(1).
                If Trim(Xora1(I).Text & Xora2(I).Text & Xora3(I).Text & Xora4(I).Text) <> "" Then
                    Xdays(0) += 1
                Else
                    Xdays(1) += 1
                End If
                CornH1(0) = 0
                CornH1(1) = 0
                CornM1(0) = 0
                CornM1(1) = 0
                CornH2(0) = 0
                CornH2(1) = 0
                CornM2(0) = 0
                CornM2(1) = 0
                If Trim(Xora1(I).Text) <> "" And Trim(Xora2(I).Text) <> "" Then
                    ' Times are read as HH:MM, hours from characters 1–2 and minutes from 4–5.
                    CornH1(0) = Val(Mid(Xora1(I).Text, 1, 2))
                    CornM1(0) = Val(Mid(Xora1(I).Text, 4, 2))
                    CornH2(0) = Val(Mid(Xora2(I).Text, 1, 2))
                    CornM2(0) = Val(Mid(Xora2(I).Text, 4, 2))
                    ' A start hour later than the end hour is taken as a shift past midnight, so
                    ' 22:00–06:00 gives 30 − 22 = 8 hours.
                    If CornH1(0) > CornH2(0) Then CornH2(0) += 24
                    If W45 = 0 Then
                        Xores(0) += (CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60) * 100
                    Else
                        ' With W45 nonzero, each shift counts as its whole hours plus one:
                        ' 09:00–17:30 is 8.5 h exact, but Int(8.5)+1 = 9, stored as 900.
                        Xores(0) += (VB.Int(CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60) + 1) * 100
                    End If
                End If

                If Trim(Xora3(I).Text) <> "" And Trim(Xora4(I).Text) <> "" Then
                    CornH1(1) = Val(Mid(Xora3(I).Text, 1, 2))
                    CornM1(1) = Val(Mid(Xora3(I).Text, 4, 2))
                    CornH2(1) = Val(Mid(Xora4(I).Text, 1, 2))
                    CornM2(1) = Val(Mid(Xora4(I).Text, 4, 2))
                    If CornH1(1) > CornH2(1) Then CornH2(1) += 24
                    If W45 = 0 Then
                        Xores(0) += (CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) * 100
                    Else
                        Xores(0) += (VB.Int(CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) + 1) * 100
                    End If
                End If

                ' Overtime is judged on the exact span of both shifts, whatever the W45 setting.
                ' Shifts left blank contribute 0 because the Corn arrays were zeroed above.
                If (CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60) * 100 + (CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) * 100 > Zyper * 100 Then
                    ' The first block of excess is capped at 1 hour (1.33 on the 6.667-hour day).
                    ' With Zyper 8 and a 10.5-hour day, ArgiaExain gains 100, Wtype is 1 and
                    ' Remainder is 10.5 − 8 − 1 = 1.5.
                    If (CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60) * 100 + (CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) * 100 > (Zyper + IIf(Apollagh, 1, 1.33)) * 100 Then
                        ArgiaExain = ArgiaExain + IIf(Apollagh, 100, 133)
                        Wtype = IIf(Apollagh, 1, 1.33)
                        Remainder = CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60 + (CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) - Zyper - Wtype
                    Else
                        ArgiaExain = ArgiaExain + _
                            (CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60) * 100 + (CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) * 100 - Zyper * 100
                        Wtype = CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60 + (CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) - Zyper
                    End If

                    ' A day over the norm adds only the norm to the scheduled total, so Xores(1)
                    ' never counts more than Zyper per such day.
                    Xores(1) += Zyper * 100
                    ' Remainder and Wtype are passed ByRef, so EnhmYper rewrites the caller's
                    ' values. EnhmYperPosition advances by one per call.
                    If FixYper Then EnhmYper(Now, Remainder, Wtype, I, EnhmYperPosition)
                Else
                    If W45 = 0 Then
                        Xores(1) += (CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60) * 100 + (CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) * 100
                    Else
                        If Trim(Xora1(I).Text) <> "" And Trim(Xora2(I).Text) <> "" Then Xores(1) += (VB.Int(CornH2(0) - CornH1(0) + (CornM2(0) - CornM1(0)) / 60) + 1) * 100
                        If Trim(Xora3(I).Text) <> "" And Trim(Xora4(I).Text) <> "" Then Xores(1) += (VB.Int(CornH2(1) - CornH1(1) + (CornM2(1) - CornM1(1)) / 60) + 1) * 100
                    End If
                End If
                CalcNyxtArg(Now, CornH1, CornH2, CornM1, CornM2)
            End If
        Next I

        ApotLbl.Text = "Ημερες Εργ.: " & Xdays(0) & " - Ασθενεια : " & Xdays(1) & " - Ωρες Εργ. : " & Format(Xores(0) / 100, "##0.00") & " - Ωρες ωραρίου : " & Format(Xores(1) / 100, "##0.00")

        If Xdays(0) Then
            ' The schedule counts as full unless it falls short of Zyper by at least one hour per
            ' worked day. With 20 days at 8 h (16000), a schedule of 15000 is full and leaves 10.0
            ' in Xapus; 13000 is not full.
            If (Xdays(0) * Zyper * 100 - Xores(1)) >= Xdays(0) * 100 Then
                Pliris = 0
                Xapus.Text = "0,0"
            Else
                Pliris = 1
                If KinDt.IypalOrom.SelectedIndex <> 2 Then Xapus.Text = Format((Xdays(0) * Zyper * 100 - Xores(1)) / 100, "##0.0")
            End If
        End If

        'Full
        DataOk = 1
        For J = 1 To 4
            ' The ranges for J = 1 to 4 join up from 0 to RoundNum(WorkDays*4/5), so DataOk stays
            ' 1 only when the total day count is above that. With WorkDays 22, that means 19 or
            ' more days.
            If Xdays(0) + Xdays(1) <= RoundNum(WorkDays * J / 5, 0) And Xdays(0) + Xdays(1) >= RoundNum(WorkDays * (J - 1) / 5, 0) Then
                DataOk = 0
                Exit For
            End If
        Next
        If (DataOk = 1 Or Zweek >= 3) And Pliris = 1 And KinDt.IypalOrom.SelectedIndex <> 2 Then Yperorio = 1

        If Pliris = 1 Then
            ' The extra hours over schedule are split so that at most one hour per worked day goes
            ' to XyperErg and the rest to Xyper. When that cap isn't reached, the capped per-day
            ' amounts gathered in ArgiaExain are used instead.
            If Xores(0) - Xores(1) > Xdays(0) * 100 Then
                XyperErg.Text = Format(Xdays(0), "##0.0")
                Xyper.Text = Format((Xores(0) - Xores(1) - Xdays(0) * 100) / 100, "##0.0")
            Else
                XyperErg.Text = Format(ArgiaExain / 100, "##0.0")
                Xyper.Text = Format((Xores(0) - Xores(1) - ArgiaExain) / 100, "##0.0")
            End If
        Else
            ' The contracted daily hours come from the Ihours index, minus 8 when it is above 8,
            ' so index 12 gives 4 h. Work above that goes first to Xepipl, up to Zyper per day;
            ' anything past Zyper then follows the one-hour-per-day split.
            If Xores(0) > Xdays(0) * IIf(KinDt.Ihours.SelectedIndex <= 8, KinDt.Ihours.SelectedIndex, KinDt.Ihours.SelectedIndex - 8) * 100 Then
                If Xores(0) - Xdays(0) * IIf(KinDt.Ihours.SelectedIndex <= 8, KinDt.Ihours.SelectedIndex, KinDt.Ihours.SelectedIndex - 8) * 100 > Xdays(0) * (Zyper - IIf(KinDt.Ihours.SelectedIndex <= 8, KinDt.Ihours.SelectedIndex, KinDt.Ihours.SelectedIndex - 8)) * 100 Then
                    Xepipl.Text = Format(Xdays(0) * (Zyper - IIf(KinDt.Ihours.SelectedIndex <= 8, KinDt.Ihours.SelectedIndex, KinDt.Ihours.SelectedIndex - 8)), "##0.0")
                    If Xores(0) - Xdays(0) * Zyper * 100 > Xdays(0) * 100 Then
                        XyperErg.Text = Format(Xdays(0), "##0.0")
                        Xyper.Text = Format((Xores(0) - Xdays(0) * Zyper * 100 - Xdays(0) * 100) / 100, "##0.0")
                    Else
                        XyperErg.Text = Format((Xores(0) - Xdays(0) * Zyper * 100) / 100, "##0.0")
                    End If
                Else
                    Xepipl.Text = Format((Xores(0) - Xdays(0) * IIf(KinDt.Ihours.SelectedIndex <= 8, KinDt.Ihours.SelectedIndex, KinDt.Ihours.SelectedIndex - 8) * 100) / 100, "##0.0")
                End If
            Else
                ' When work is below the contracted hours, the shortfall is shown in Xapus unless
                ' IypalOrom index 2 is selected.
                If KinDt.IypalOrom.SelectedIndex <> 2 Then Xapus.Text = Format((IIf(KinDt.Ihours.SelectedIndex <= 8, KinDt.Ihours.SelectedIndex, KinDt.Ihours.SelectedIndex - 8) * Xdays(0) * 100 - Xores(0)) / 100, "##0.0")
            End If
        End If
        ' The Byte flags 0 and 1 map to Unchecked and Checked.
        Full.CheckState = DataOk
        Plhres.CheckState = Pliris
        Penth.CheckState = Yperorio
        Week.Text = Zweek

    End Sub

    ''' <summary>
    ''' Places overtime blocks at the end of a day's last shift, working backwards. Zyper (the
    ''' caller's Remainder) and ZyperErg (Wtype) come in as hours and are turned into minutes.
    ''' </summary>
    Private Sub EnhmYper(ByRef Wdate As Date, ByRef Zyper As Single, ByRef ZyperErg As Single, ByVal I As Byte, ByRef EnhmPos As Byte)
        Dim Zwra(1) As String
        Dim H As Byte
        Dim M As Byte
        Dim Time As Short

        WopenWin = True
        Zwra(0) = Xora2(I).Text
        Zwra(1) = Xora4(I).Text
        Wday(EnhmPos) = DateAndTime.Day(Wdate)
        ' Wday holds the day of the month and Wtypes the fixed type 3 for this slot.
        Wtypes(EnhmPos) = 3

        If Math.Round(Zyper * 60, 0) > 0 Then
            Zyper = Math.Round(Zyper * 60, 0)

            ' The second shift's end is used first. Only if it is blank does the first shift's end
            ' take the block, because Zyper is set to 0 once it is placed.
            If Trim(Zwra(1)) <> "" Then
                Wyeos(EnhmPos) = Zwra(1)
                ' An hour of 00 is read as 24, so end 00:30 minus 60 minutes gives 1410, or 23:30,
                ' instead of a negative value.
                Time = (IIf(Val(Mid(Zwra(1), 1, 2)) = 0, 24, Val(Mid(Zwra(1), 1, 2))) * 60 + Val(Mid(Zwra(1), 4, 2)))
                Time = Math.Round(Time - Zyper, 0)
                Zyper = 0
                ' Brings the start time back into 0–1439 minutes of one day.
                If Time < 0 Then Time = 1440 + Time
                If Time >= 1440 Then Time = Time - 1440
                H = Int(Time / 60)
                M = Time Mod 60
                Wyapo(EnhmPos) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                ' The next block must end where this one started. If the overtime began exactly at
                ' the second shift's start, the second shift is used up and the next block falls
                ' back to the first shift.
                If Xora3(I).Text = Wyapo(EnhmPos) Then
                    Zwra(1) = ""
                Else
                    Zwra(1) = Wyapo(EnhmPos)
                End If
            End If

            If Trim(Zwra(0)) <> "" And Zyper <> 0 Then
                Wyeos(EnhmPos) = Zwra(0)
                Time = (IIf(Val(Mid(Zwra(0), 1, 2)) = 0, 24, Val(Mid(Zwra(0), 1, 2))) * 60 + Val(Mid(Zwra(0), 4, 2)))
                Time = Math.Round(Time - Zyper, 0)
                Zyper = 0
                If Time < 0 Then Time = 1440 + Time
                If Time >= 1440 Then Time = Time - 1440
                H = Int(Time / 60)
                M = Time Mod 60
                Wyapo(EnhmPos) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                Zwra(0) = Wyapo(EnhmPos)
            End If
        End If

        ' The capped block is placed directly before the remainder block. With end 18:30,
        ' Remainder 1.5 and Wtype 1, this gives Wyapo/Wyeos 17:00–18:30, then Woapo/Woeos
        ' 16:00–17:00.
        If Math.Round(ZyperErg * 60, 0) > 0 Then
            ZyperErg = Math.Round(ZyperErg * 60, 0)

            If Trim(Zwra(1)) <> "" Then
                Woeos(EnhmPos) = Zwra(1)
                Time = (IIf(Val(Mid(Zwra(1), 1, 2)) = 0, 24, Val(Mid(Zwra(1), 1, 2))) * 60 + Val(Mid(Zwra(1), 4, 2)))
                Time = Math.Round(Time - ZyperErg, 0)
                ZyperErg = 0
                If Time < 0 Then Time = 1440 + Time
                If Time >= 1440 Then Time = Time - 1440
                H = Int(Time / 60)
                M = Time Mod 60
                Woapo(EnhmPos) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
            End If

            If Trim(Zwra(0)) <> "" And ZyperErg <> 0 Then
                Woeos(EnhmPos) = Zwra(0)
                Time = (IIf(Val(Mid(Zwra(0), 1, 2)) = 0, 24, Val(Mid(Zwra(0), 1, 2))) * 60 + Val(Mid(Zwra(0), 4, 2)))
                Time = Math.Round(Time - ZyperErg, 0)
                ZyperErg = 0
                If Time < 0 Then Time = 1440 + Time
                If Time >= 1440 Then Time = Time - 1440
                H = Int(Time / 60)
                M = Time Mod 60
                Woapo(EnhmPos) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
            End If
        End If
        ' The caller's position moves on, so the next overtime day writes the next slot.
        EnhmPos += 1
    End Sub
End Class
