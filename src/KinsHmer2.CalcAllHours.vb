' Turns a grid of 42 day rows, each with a checkbox and up to two HH:MM start/end pairs, into
' per-day hour figures in the shared Xhours table, and shows the totals in text boxes.
' CalcAllHours walks the rows one date at a time. It fills column 0 with worked hours and column 1
' with night hours (22:00 to 06:00) on ordinary days. Column 2 gets hours on special days, meaning
' Sundays or, when KinDt.IwrkArg is checked, dates listed in GlComp.Cargies, and column 3 gets
' night hours on special days. It then sums columns 1 to 3 and sets Wmo at most once. CalcHM2
' reads columns 4 and 5 of the previous row, which CalcAllHours resets to zero.
Partial Public Class KinsHmer2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the time in EnhmOra(L1) back by the hours in Xhours(J - 1, 4) plus Xhours(J - 1, 5),
    ''' wrapping around midnight, and returns the new hour and minute through H and M. For example,
    ''' "01:30" less 2.5 hours is 90 - 150 = -60 minutes, which wraps to 1380 and is written back as
    ''' "23:00".
    ''' </summary>
    Private Sub CalcHM2(ByRef EnhmOra As String(), ByRef J As Short, ByRef L1 As Byte, ByRef M As Byte, ByRef H As Byte)
        Dim W As Short

        ' An hour of 00 counts as 24, so "00:00" becomes 1440 minutes and, if nothing is
        ' subtracted, wraps back to 0 on the next lines.
        W = IIf(Val(Mid(EnhmOra(L1), 1, 2)) = 0, 24, Val(Mid(EnhmOra(L1), 1, 2))) * 60 + Val(Mid(EnhmOra(L1), 4, 2))
        W = W - Math.Round((Xhours(J - 1, 4) + Xhours(J - 1, 5)) * 60, 0)
        If W < 0 Then W = 1440 + W
        If W >= 1440 Then W = W - 1440
        H = Int(W / 60)
        M = W Mod 60
        ' Pads each part to two digits so the string keeps the HH:MM layout that the Mid calls
        ' above read.
        EnhmOra(L1) = New String("0"c, 2 - Len(CStr(H))) + CStr(H) + ":" + New String("0"c, 2 - Len(CStr(M))) + CStr(M)
    End Sub

    Private Function CalcAllHours()
        Dim I, J, JJ As Byte
        Dim AM1l(1), AM2l(1), PM3l(1), PM4l(1) As Short
        Dim Dt As Date
        Dim IsArg, Isarg1 As Boolean
        Dim Ri As Single
        Dim Ir As Byte
        Dim Ady As Single() = New Single(2) {}

        For J = 0 To 41
            Xhours(J, 0) = 0
            Xhours(J, 1) = 0
            Xhours(J, 2) = 0
            Xhours(J, 3) = 0
            Xhours(J, 4) = 0
            Xhours(J, 5) = 0
        Next
        Ri = 0
        Ir = 0

        ' Dt starts one day before the first row's date, because the loop adds a day before each
        ' row; row J is therefore the 1st of the selected month, minus DatPos, plus J days.
        Dt = Date.FromOADate(CDate("01/" + Trim(KinDt.Kmonth.Text) + "/" + KinDt.Ketos.Text).ToOADate - 1 - DatPos)
        For J = 0 To 41
            Dt = Date.FromOADate(Dt.ToOADate + 1)

            If Xhmer(J).CheckState = CheckState.Checked Then

                AM1l(0) = 0
                AM1l(1) = 0
                AM2l(0) = 0
                AM2l(1) = 0
                PM3l(0) = 0
                PM3l(1) = 0
                PM4l(0) = 0
                PM4l(1) = 0
                ' Fields hold the hour at characters 1-2 and the minute at 4-5. A pair with either
                ' side blank leaves all four values at zero, so it adds nothing to any column
                ' below.
                If Trim(Xora1(J).Text) <> "" And Trim(Xora2(J).Text) <> "" Then
                    AM1l(0) = Val(Mid(Xora1(J).Text, 1, 2))
                    AM2l(0) = Val(Mid(Xora1(J).Text, 4, 2))
                    PM3l(0) = Val(Mid(Xora2(J).Text, 1, 2))
                    PM4l(0) = Val(Mid(Xora2(J).Text, 4, 2))
                    ' An end hour below the start hour means the shift crosses midnight. For
                    ' example, 22:00 to 06:30 becomes hours 22 to 30, which is 8.5 hours.
                    If AM1l(0) > PM3l(0) Then PM3l(0) = PM3l(0) + 24
                    If W45 = 0 Then
                        Xhours(J, 0) = PM3l(0) - AM1l(0) + (PM4l(0) - AM2l(0)) / 60
                    Else
                        ' With W45 nonzero, each pair is truncated and then raised by one whole
                        ' hour, so 8.5 becomes 9 and 8.0 also becomes 9.
                        Xhours(J, 0) = Int(PM3l(0) - AM1l(0) + (PM4l(0) - AM2l(0)) / 60) + 1
                    End If
                End If
                If Trim(Xora3(J).Text) <> "" And Trim(Xora4(J).Text) <> "" Then
                    AM1l(1) = Val(Mid(Xora3(J).Text, 1, 2))
                    AM2l(1) = Val(Mid(Xora3(J).Text, 4, 2))
                    PM3l(1) = Val(Mid(Xora4(J).Text, 1, 2))
                    PM4l(1) = Val(Mid(Xora4(J).Text, 4, 2))
                    If AM1l(1) > PM3l(1) Then PM3l(1) = PM3l(1) + 24
                    If W45 = 0 Then
                        Xhours(J, 0) = Xhours(J, 0) + (PM3l(1) - AM1l(1) + (PM4l(1) - AM2l(1)) / 60)
                    Else
                        Xhours(J, 0) = Xhours(J, 0) + (Int(PM3l(1) - AM1l(1) + (PM4l(1) - AM2l(1)) / 60) + 1)
                    End If
                End If
                If J <= 6 Then
                    If Xhours(J, 0) <> 0 Then
                        Ri = Ri + Xhours(J, 0)
                        Ir = Ir + 1
                    End If
                End If
                If Xhmer(J).Enabled And Xadia(J).CheckState = CheckState.Unchecked Then
                    For I = 0 To 1
                        ' Weekday 1 is Sunday under the default first day of week. Isarg1
                        ' classifies the following day, whose date decides the column for any
                        ' hours worked after midnight.
                        IsArg = (Weekday(Dt) = 1)
                        Isarg1 = (Weekday(Date.FromOADate(Dt.ToOADate + 1)) = 1)
                        If Not (IsArg) And KinDt.IwrkArg.CheckState = CheckState.Checked Then
                            For JJ = 0 To 19
                                If Format(Dt, "ddMM") = Mid(GlComp.Cargies(JJ), 1, 4) Then
                                    IsArg = True
                                    Exit For
                                End If
                            Next
                        End If
                        If Not (Isarg1) And KinDt.IwrkArg.CheckState = CheckState.Checked Then
                            For JJ = 0 To 19
                                If Format(Date.FromOADate(Dt.ToOADate + 1), "ddMM") = Mid(GlComp.Cargies(JJ), 1, 4) Then Isarg1 = True
                            Next
                        End If
                        If IsArg Then
                            Xhours(J, 2) = Xhours(J, 2) + (PM3l(I) - AM1l(I) + (PM4l(I) - AM2l(I)) / 60)
                        End If
                        ' The 22:00 to 24:00 part counts toward the start day's column, which is
                        ' column 1 on an ordinary day and column 3 on a special day.
                        If PM3l(I) >= 22 Then
                            If Not (IsArg) Then
                                JJ = 1
                            Else
                                JJ = 3
                            End If
                            If PM3l(I) < 24 Then
                                If AM1l(I) >= 22 Then
                                    Xhours(J, JJ) = Xhours(J, JJ) + (PM3l(I) - AM1l(I) - AM2l(I) / 60)
                                Else
                                    Xhours(J, JJ) = Xhours(J, JJ) + (PM3l(I) - 22)
                                End If
                                Xhours(J, JJ) = Xhours(J, JJ) + PM4l(I) / 60
                            Else
                                If AM1l(I) >= 22 Then
                                    Xhours(J, JJ) = Xhours(J, JJ) + ((24 - AM1l(I)) - AM2l(I) / 60)
                                Else
                                    Xhours(J, JJ) = Xhours(J, JJ) + 2
                                End If
                                ' Minutes past 00:00 on a shift ending at exactly hour 24 belong
                                ' to the next day. For example, 20:00 to 00:15 adds 2 hours to the
                                ' start day's column and 0.25 to the next day's.
                                If Not (Isarg1) Then
                                    JJ = 1
                                Else
                                    JJ = 3
                                End If
                                If PM3l(I) = 24 Then Xhours(J, JJ) = Xhours(J, JJ) + PM4l(I) / 60
                            End If
                        End If
                        If PM3l(I) > 24 Then
                            If Not (Isarg1) Then
                                JJ = 1
                            Else
                                JJ = 3
                            End If
                            ' Hours after midnight stop counting at 06:00. For the shift 22:00 to
                            ' 06:30, this adds 6, and the 30 minutes past 06:00 are left out.
                            If PM3l(I) < 30 Then
                                Xhours(J, JJ) = Xhours(J, JJ) + ((PM3l(I) - 24) + PM4l(I) / 60)
                            Else
                                Xhours(J, JJ) = Xhours(J, JJ) + 6
                            End If
                        End If
                        ' Covers a start before 06:00 on the same day. The start minutes are taken
                        ' off afterwards, so a start at 05:30 with a later end adds 1 - 0.5 = 0.5.
                        If AM1l(I) < 6 Then
                            If Not (IsArg) Then
                                JJ = 1
                            Else
                                JJ = 3
                            End If
                            If PM3l(I) >= 6 Then
                                Xhours(J, JJ) = Xhours(J, JJ) + (6 - AM1l(I))
                            Else
                                Xhours(J, JJ) = Xhours(J, JJ) + (PM3l(I) - AM1l(I) + (PM4l(I) / 60))
                            End If
                            Xhours(J, JJ) = Xhours(J, JJ) - (AM2l(I) / 60)
                        End If
                    Next
                    ' Takes all night hours out of the special-day total so they are not counted
                    ' twice, and clamps the result at zero.
                    Xhours(J, 2) = Xhours(J, 2) - Xhours(J, 1) - Xhours(J, 3)
                    If Xhours(J, 2) < 0 Then Xhours(J, 2) = 0
                End If
            End If
            ' Unchecked rows add zero because their columns were cleared at the top.
            Ady(0) = Ady(0) + Xhours(J, 1)
            Ady(1) = Ady(1) + Xhours(J, 2)
            Ady(2) = Ady(2) + Xhours(J, 3)

        Next
        Xnyxt.Text = Format(Ady(0), "##0.0")
        Xargies.Text = Format(Ady(1), "##0.0")
        XnyxtArg.Text = Format(Ady(2), "##0.0")
        Xapus.Text = "0,0"
        ' Wmo is set only while WallNew is True and Wmo is still zero. Clearing WallNew keeps
        ' later calls from changing it.
        If WallNew = True And Ir <> 0 And Wmo = 0 Then
            Wmo = Math.Round(Ri / Ir, 6)
            WallNew = False
        End If
        Xmo.Text = Format(Wmo, "#0.000000")
    End Function
End Class
