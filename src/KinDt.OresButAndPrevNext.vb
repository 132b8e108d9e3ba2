' Builds a month's day-by-day hours grid for the record in Kin from its weekly template (Iores),
' passes it to one of two calendar dialogs through shared W-prefixed variables, then writes the
' edited values back into Kin and recalculates the form. The grid Wores has 42 slots, six
' Monday-first weeks, and Monday counts the slots before day 1, so month day i sits at slot
' i+Monday in both directions of copying. The paging handlers save the form into Kin with
' LoadFrmToKin before changing the page and redisplay with LoadKinToFrm. The record handlers move
' the ADO cursor and call LoadData.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class KinDt
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selected index 1 here and in Ifull, with a nonzero Kin.IergHours, makes OresBut_Click
    ''' rescale the amounts after the dialog closes.
    ''' </summary>
    Public WithEvents Iplhres As System.Windows.Forms.ComboBox
    Public WithEvents Ifull As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Page offset into the blocks shown by NextApd/PrevApd, kept at multiples of 3 from 0 to 57
    ''' and wrapping at both ends.
    ''' </summary>
    Dim KapdPage As Short

    Private Sub OresBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OresBut.Click
        Dim i As Short, j As Byte
        Dim XDay As Date, DayWeek(1) As Date, XTheme As Single
        Dim FH1(1), FH2(1), FM1(1), FM2(1) As Short, Monday As Short
        ' WallNew stays True only when all 31 day rows of Kin.Xores are blank; a new month then
        ' has its grid cleared and rebuilt from the weekly template.
        WallNew = True : Monday = 0
        For i = 0 To 30
            If Trim(Kin.Xores(i, 0)) & Trim(Kin.Xores(i, 1)) & Trim(Kin.Xores(i, 2)) & Trim(Kin.Xores(i, 3)) <> "" Then
                WallNew = False : Exit For
            End If
        Next i
        If WallNew Then
            For i = 0 To 41 : Wores(i, 0) = "" : Wores(i, 1) = "" : Wores(i, 2) = "" : Wores(i, 3) = "" : Next i
        End If
        ' And binds tighter than Or, so this is true for month 5 onward of 2019 and for any later
        ' year; only that period fills the slots outside the month and the per-slot hours.
        If Kin.Ketos = 2019 And Kin.Kmonth >= 5 Or Kin.Ketos >= 2020 Then
            XDay = CDate(("1/" & Kin.Kmonth & "/" & Kin.Ketos))
            If Weekday(XDay, FirstDayOfWeek.Monday) <> 1 Then
                ' Monday becomes the count of leading slots: a month starting on Wednesday gives
                ' Weekday 3, Monday 2, and slots 0 and 1 take that week's Monday and Tuesday. XDay
                ' is set one day early because the loop adds a day before each use.
                Monday = Weekday(XDay, FirstDayOfWeek.Monday) - 1
                XDay = System.DateTime.FromOADate(XDay.ToOADate() - Monday - 1)
                For i = 1 To Monday
                    XDay = System.DateTime.FromOADate(XDay.ToOADate() + 1)
                    ' A day counts as worked when either start/end pair of the template row (index
                    ' 0 is Monday) has both times filled; otherwise the slot is blanked.
                    If Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0)) <> "" And Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1)) <> "" Or
                       Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2)) <> "" And Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3)) <> "" Then
                        Wores(i - 1, 0) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0)
                        Wores(i - 1, 1) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1)
                        Wores(i - 1, 2) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2)
                        Wores(i - 1, 3) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3)
                    Else
                        Wores((i - 1), 0) = "" : Wores((i - 1), 1) = "" : Wores((i - 1), 2) = "" : Wores((i - 1), 3) = ""
                    End If
                Next i
            End If
        End If
        If WallNew Then
            ' The flag strings hold one character per day, all starting at "0" and set by day
            ' number with Mid.
            Kin.Xhmer = New String("0"c, 31) : Kin.Xadia = New String("0"c, 31)
            Kin.Xasth = New String("0"c, 31) : Kin.Xmo = 0
            For i = 1 To GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)
                XDay = CDate((i & "/" & Kin.Kmonth) & "/" & Kin.Ketos)
                If Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0)) <> "" And Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1)) <> "" Or
                   Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2)) <> "" And Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3)) <> "" Then
                    For j = 0 To 9
                        If Trim(Kin.Iproslipsi(j)) & Trim(Kin.Iapoxorisi(j)) <> "" Then
                            ' The range defaults to the whole month, read from the form's
                            ' Ketos/Kmonth boxes. Iproslipsi and Iapoxorisi are yyyymmdd text,
                            ' rebuilt here as day/month/year for CDate.
                            DayWeek(0) = CDate(("01/" & Kmonth.Text) & "/" & Ketos.Text)
                            DayWeek(1) = CDate((GetMaxMonthDay(Val(Ketos.Text), Val(Kmonth.Text)) & "/" & Kmonth.Text) & "/" & Ketos.Text)
                            If Trim(Kin.Iproslipsi(j)) <> "" Then DayWeek(0) = CDate((((Mid(Kin.Iproslipsi(j), 7, 2) & "/" & Mid(Kin.Iproslipsi(j), 5, 2)) & "/" & Mid(Kin.Iproslipsi(j), 1, 4))))
                            If Trim(Kin.Iapoxorisi(j)) <> "" Then DayWeek(1) = CDate((((Mid(Kin.Iapoxorisi(j), 7, 2) & "/" & Mid(Kin.Iapoxorisi(j), 5, 2)) & "/" & Mid(Kin.Iapoxorisi(j), 1, 4))))
                            ' Only the first nonblank entry of the 10 decides, because Exit For
                            ' follows. Days inside its range set Xhmer to "1", days outside also
                            ' set Xadia, and the template times are copied in both cases.
                            If XDay >= DayWeek(0) And XDay <= DayWeek(1) Then
                                Mid(Kin.Xhmer, i, 1) = "1"
                            Else
                                Mid(Kin.Xhmer, i, 1) = "1" : Mid(Kin.Xadia, i, 1) = "1"
                            End If
                            Kin.Xores((i - 1), 0) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0)
                            Kin.Xores((i - 1), 1) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1)
                            Kin.Xores((i - 1), 2) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2)
                            Kin.Xores((i - 1), 3) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3)
                            Exit For
                        End If
                    Next
                End If
            Next i
        End If
        If Kin.Ketos = 2019 And Kin.Kmonth >= 5 Or Kin.Ketos >= 2020 Then
            If Kin.Kmonth < 12 Then
                ' XDay becomes the month's last day: the day before the 1st of the next month, or
                ' of January next year for month 12.
                XDay = System.DateTime.FromOADate(CDate((("1/" & (Kin.Kmonth + 1)) & "/" & Kin.Ketos)).ToOADate() - 1)
            Else
                XDay = System.DateTime.FromOADate(CDate(("1/1/" & (Kin.Ketos + 1))).ToOADate() - 1)
            End If
            ' Trailing slots finish the last week: a 30-day month with Monday 2 ending on Friday
            ' (weekday 5) runs i from 33 to 34, filling slots 32 and 33 with Saturday and Sunday.
            ' A Sunday ending gives no iterations.
            For i = (GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) + Monday) + 1 To (GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) + Monday) + 7 - Weekday(XDay, FirstDayOfWeek.Monday)
                XDay = System.DateTime.FromOADate(XDay.ToOADate() + 1)
                If Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0)) <> "" And Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1)) <> "" Or
                   Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2)) <> "" And Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3)) <> "" Then
                    Wores(i - 1, 0) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0)
                    Wores(i - 1, 1) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1)
                    Wores(i - 1, 2) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2)
                    Wores(i - 1, 3) = Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3)
                Else
                    Wores((i - 1), 0) = "" : Wores((i - 1), 1) = "" : Wores((i - 1), 2) = "" : Wores((i - 1), 3) = ""
                End If
            Next i
        End If
        Whmer = Kin.Xhmer : Wadia = Kin.Xadia : Wasth = Kin.Xasth : Wweek = Ergasimes(Kin) : Wergdays = CountHmerol(Kin)
        ' Xmo is kept scaled by 1000000; Wmo holds it unscaled, and the product is taken back
        ' after the dialog.
        W45 = Kin.I45 : Wmo = Kin.Xmo / 1000000 : WlstWeekHours(0) = Kin.XlstWeekHours(0) : WlstWeekHours(1) = Kin.XlstWeekHours(1)
        ' The loop always covers at least 28 days, so the i <= 9 guard copies all 10 period
        ' entries.
        For i = 0 To GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) - 1
            If i <= 9 Then
                Wproslipsi(i) = Kin.Iproslipsi(i)
                Wapoxorisi(i) = Kin.Iapoxorisi(i)
            End If
            Wores(i + Monday, 0) = Kin.Xores(i, 0) : Wores(i + Monday, 1) = Kin.Xores(i, 1)
            Wores(i + Monday, 2) = Kin.Xores(i, 2) : Wores(i + Monday, 3) = Kin.Xores(i, 3)
        Next i
        If Kin.Ketos = 2019 And Kin.Kmonth >= 5 Or Kin.Ketos >= 2020 Then
            XDay = CDate(("1/" & Kin.Kmonth) & "/" & Kin.Ketos)
            XDay = System.DateTime.FromOADate(XDay.ToOADate() - Monday - 1)
            ' Hours are derived for all 42 slots from the weekly template, including the slots
            ' outside the month.
            For i = 0 To 41
                XDay = System.DateTime.FromOADate(XDay.ToOADate() + 1) : Whours(i) = 0
                FH1(0) = 0 : FH1(1) = 0 : FM1(0) = 0 : FM1(1) = 0
                FH2(0) = 0 : FH2(1) = 0 : FM2(0) = 0 : FM2(1) = 0
                If Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0)) <> "" And Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1)) <> "" Then
                    FH1(0) = Val(Mid(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0), 1, 2)) : FM1(0) = Val(Mid(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 0), 4, 2))
                    FH2(0) = Val(Mid(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1), 1, 2)) : FM2(0) = Val(Mid(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 1), 4, 2))
                    ' Times are read as hours at characters 1-2 and minutes at 4-5. A start hour
                    ' later than the end hour means the span crosses midnight, so 22:00 to 06:00
                    ' gives 30 - 22 = 8.
                    If FH1(0) > FH2(0) Then FH2(0) = FH2(0) + 24
                    ' With W45 zero the span is exact, so 09:00 to 17:30 gives 8.5; otherwise it
                    ' is truncated and one is added, giving 9.
                    If W45 = 0 Then
                        Whours(i) = Whours(i) + (FH2(0) - FH1(0) + ((FM2(0) - FM1(0)) / 60))
                    Else
                        Whours(i) = Whours(i) + (Int(FH2(0) - FH1(0) + ((FM2(0) - FM1(0)) / 60)) + 1)
                    End If
                End If
                If Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2)) <> "" And Trim(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3)) <> "" Then
                    FH1(0) = Val(Mid(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2), 1, 2)) : FM1(0) = Val(Mid(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 2), 4, 2))
                    FH2(0) = Val(Mid(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3), 1, 2)) : FM2(0) = Val(Mid(Kin.Iores((Weekday(XDay, FirstDayOfWeek.Monday) - 1), 3), 4, 2))
                    If FH1(0) > FH2(0) Then FH2(0) = FH2(0) + 24
                    If W45 = 0 Then
                        Whours(i) = Whours(i) + (FH2(0) - FH1(0) + ((FM2(0) - FM1(0)) / 60))
                    Else
                        Whours(i) = Whours(i) + (Int(FH2(0) - FH1(0) + ((FM2(0) - FM1(0)) / 60)) + 1)
                    End If
                End If
            Next i
        End If
        ' The dialog reads and edits the shared W variables, and the values below are copied back
        ' only after ShowDialog returns.
        If Kin.Ketos = 2019 And Kin.Kmonth >= 5 Or Kin.Ketos >= 2020 Then
            KinsHmer2.ShowDialog()
        Else
            KinsHmer1.ShowDialog()
        End If
        Kin.Xhmer = Whmer : Kin.Xadia = Wadia : Kin.Xasth = Wasth : Kin.Xmo = Wmo * 1000000
        Kin.XlstWeekHours(0) = WlstWeekHours(0) : Kin.XlstWeekHours(1) = WlstWeekHours(1)
        ' The day count here comes from the form's text boxes, while the fill above used
        ' Kin.Ketos/Kmonth; the same Monday offset maps slots back to days.
        For i = 0 To GetMaxMonthDay(Val(Ketos.Text), Val(Kmonth.Text)) - 1
            Kin.Xores(i, 0) = Wores(i + Monday, 0) : Kin.Xores(i, 1) = Wores(i + Monday, 1)
            Kin.Xores(i, 2) = Wores(i + Monday, 2) : Kin.Xores(i, 3) = Wores(i + Monday, 3)
        Next i
        If Iplhres.SelectedIndex = 1 And Ifull.SelectedIndex = 1 And Kin.IergHours <> 0 Then
            LoadKinErgApod(Kin) : LoadKinSymb(Kin, False, False, True, False)
            Select Case Kin.IypalOrom
                ' IergHours is reset to a fixed base and the amounts scaled by the ratio:
                ' IergHours 3333 with IypalOrom 0 gives XTheme of about 2.0003, roughly doubling
                ' each Ksepidomata value. Any other IypalOrom leaves XTheme at 0, so nothing is
                ' scaled.
                Case 0, 6 : XTheme = 6667 / Kin.IergHours : Kin.IergHours = 6667
                Case 1 : XTheme = 166667 / Kin.IergHours : Kin.IergHours = 166667
            End Select
            If XTheme <> 0 Then
                For i = 0 To 28
                    Kin.Ksepidomata(i) = RoundNum(Kin.Ksepidomata(i) * XTheme, 0)
                Next i
                Kin.IergApod = RoundNum(Kin.IergApod * XTheme, 0)
            End If
        End If
        ' Copies all 60 entries of the W arrays into Kin.
        For i = 0 To 59
            Kin.Yday(i) = Wday(i) : Kin.Ytypes(i) = Wtypes(i)
            Kin.Yapo(i) = Wyapo(i) : Kin.Yeos(i) = Wyeos(i)
            Kin.Oapo(i) = Woapo(i) : Kin.Oeos(i) = Woeos(i)
            Kin.Repo(i) = Wrepo(i)
        Next i
        If Kin.Ketos = 2019 And Kin.Kmonth >= 5 Or Kin.Ketos >= 2020 Then
            LoadFrmToKin()
            For i = 0 To 5
                If KdtAsth(i).Text <> 0 Then
                    CalcHmAsth(Kin, (i * 2), False)
                    ' When the pair DaysYear(2i) and DaysYear(2i+1) is nonzero and differs from
                    ' the typed total KdtAsth(i), the pair is made to sum to it. For a total of 5,
                    ' a pair of 3 and 4 becomes 3 and 2, and a pair of 6 and 1 becomes 5 and 0.
                    If Not (Kin.KdtAsth(i) = Kin.DaysYear((i * 2)) + Kin.DaysYear((i * 2) + 1)) And Kin.DaysYear((i * 2)) + Kin.DaysYear((i * 2) + 1) <> 0 Then
                        If Kin.DaysYear((i * 2)) > Kin.KdtAsth(i) Then
                            Kin.DaysYear((i * 2)) = Kin.KdtAsth(i) : Kin.DaysYear((i * 2) + 1) = 0
                        Else
                            Kin.DaysYear(((i * 2) + 1)) = Kin.KdtAsth(i) - Kin.DaysYear((i * 2))
                        End If
                    End If
                    CalcHmAsf(Kin)
                    ' Each nonzero entry takes KhrAsth(i) times 100 off Khour after CalcHmAsf.
                    Kin.Khour = Kin.Khour - (Kin.KhrAsth(i) * 100)
                End If
            Next i
            LoadKinToFrm()
        End If
        ' The form is recalculated and redisplayed, and HmYper is opened again when WopenWin is
        ' set.
        ReCalcBut_Click(ReCalcBut, New System.EventArgs()) : LoadKinToFrm()
        If WopenWin Then HmYper_Click(HmYper, New System.EventArgs())
    End Sub

    Private Sub PrevAna_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevAna.Click
        Dim i As Short, KanaFound As Boolean = False
        LoadFrmToKin()
        If KanaPage > 0 Then
            ' Searches backward from the current page for a Ysapod box whose value rounds to
            ' nonzero. If none is found, it searches again from 17 down. If no box qualifies,
            ' KanaPage keeps its value. CDbl throws on text that is not numeric.
            For i = KanaPage - 1 To 0 Step -1
                If RoundNum(CDbl(Ysapod(i).Text), 0) <> 0 Then
                    KanaPage = i : KanaFound = True : Exit For
                End If
            Next i
        End If
        If KanaFound = False Then
            For i = 17 To 0 Step -1
                If RoundNum(CDbl(Ysapod(i).Text), 0) <> 0 Then
                    KanaPage = i : Exit For
                End If
            Next i
        End If
        LoadKinToFrm()
        If KanaPage <> -1 Then Ysapod(KanaPage).Focus()
    End Sub

    Private Sub NextApd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextApd.Click
        LoadFrmToKin()
        ' Steps of 3 wrap from 57 back to 0, giving 20 positions.
        If KapdPage < 57 Then
            KapdPage = KapdPage + 3
        Else
            KapdPage = 0
        End If
        LoadKinToFrm()
    End Sub

    Private Sub PrevApd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevApd.Click
        LoadFrmToKin()
        ' Steps back by 3 and wraps from 0 to 57.
        If KapdPage > 0 Then
            KapdPage = KapdPage - 3
        Else
            KapdPage = 57
        End If
        LoadKinToFrm()
    End Sub

    Private Sub PrevKin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevKin.Click
        ' The Enabled check matters when the handler is called directly. The move is made only
        ' when the cursor is not already at BOF, and LoadData then reloads.
        If PrevKin.Enabled = False Then Exit Sub
        If AdoRslt.BOF = False Then AdoRslt.MovePrevious()
        LoadData(True, False)
    End Sub

    Private Sub NextKin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextKin.Click
        ' Same as PrevKin: the cursor moves forward only when not at EOF, and LoadData then
        ' reloads.
        If NextKin.Enabled = False Then Exit Sub
        If AdoRslt.EOF = False Then AdoRslt.MoveNext()
        LoadData(True, True)
    End Sub

End Class
