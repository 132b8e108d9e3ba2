' Builds an on-screen pay and attendance sheet for one employee and month by drawing text onto the
' template image copied into Pict0. It reads the employee key from the trailing columns of the
' current RstRslt1 row and loads the pay record into Kin. When Kapod is 0, it also loads the
' matching Kapod 6 record and adds its figures into KinOldApod, which is the record everything
' below prints. Daily codes are read from the Quanetia table through RstRslt2, summed per category
' and weighted into amounts, and fund contributions are grouped into twelve worker and employer
' slots. All drawing shares CurrentX, CurrentY and Wstr, which are finally handed to
' PrtOne_ShowApodQuanetia with the prepared ProsOfStrings and Iat arrays.
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits Form

    'Print ΔΕΗ Apodoxes
    Private Sub ShowApodQuanetia()

        ' Holds the first-loaded record, plus any Kapod 6 figures merged in below; every printed
        ' value after the merge is taken from it rather than from Kin.
        Dim KinOldApod As Kinrec
        ' Per-category day totals from the Quanetia slots: 0 to 4 come from L1 to L5, 5 gets 8 for
        ' each starred L7 slot, and 6 comes from L6.
        Dim QuanetiaBebOf(0 To 6) As Int16
        ' Weighted amounts: 0 to 5 are the QuanetiaBebOf totals times their factors, and 6 is
        ' derived from KprAsth and IergHours.
        Dim Dehyyy(0 To 6) As Single
        ' Twelve fund slots; column 0 holds the worker amount and column 1 the employer amount,
        ' both in hundredths.
        Dim QuanetiaZZZ(0 To 11, 0 To 1) As Integer
        Dim EeeWork As Single
        ' OfDate(0) is the start of the employment range, OfDate(1) its end, and OfDate(2) is a
        ' cursor that walks the month day by day.
        Dim OfDate(0 To 2) As Date
        Dim MaxMerasin As Byte
        Dim Ic As Integer
        ' Twenty-eight entries, the same range as ProsOfStrings; the two arrays are passed to
        ' PrtOne_ShowApodQuanetia together.
        Dim Iat(0 To 27) As Integer
        ' Ensures that Kmee is taken off the catch-all fund slot only once, however many fund
        ' codes fall into it.
        Dim KmeeTaken As Boolean = False

        ' Initialize runs before KinOldApod is overwritten from Kin, so its arrays exist if any
        ' are reached first.
        KinOldApod.Initialize()

        ' Iat is cleared before FixAthrhoQuanetia receives it.
        For I = 0 To 27
            Iat(I) = 0
        Next I

        ' Size 6 is used for the personal-details block; later blocks switch sizes through
        ' FontChangeSize as needed.
        Pict0.Font = FontChangeSize(Pict0.Font, 6)

        'HscrollMax

        Pict0.Image = CType(Temp(0).Image.Clone, Image)

        ' A WinForms scrollbar can only be dragged to Maximum - LargeChange + 1. Adding
        ' LargeChange - 1 makes the reachable maximum equal to the overflow Pict0.Width -
        ' Frame.Width. For example, 1200 - 800 + 10 - 1 = 409 lets the value reach 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        ' Same rule as the horizontal bar: the reachable vertical value equals Pict0.Height -
        ' Frame.Height.
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        'Get values from table - first record
        'End of table values
        Kin.Ccode = RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value
        Kin.Ecode = RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value
        Kin.Ketos = RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value
        Kin.Kmonth = RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value
        Kin.Kapod = RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value

        ' LoadKinKin must fill Kin before CalcKinSums runs on it, and both must finish before Kin
        ' is copied into KinOldApod.
        LoadKinKin(Kin, False, False, True, True, False, False, False, False)
        CalcKinSums(Kin)

        'The change must be from MaxMerasMin

        MaxMerasin = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)

        'Daxtiloyxografisi Apod
        If Trim(Kin.Iproslipsi(0)) <> "" Then
            ' Iproslipsi holds the year in characters 1–4, the month in 5–6 and the day in 7–8.
            ' These are rearranged into day/month/year text, so assigning it to a Date relies on
            ' the current culture reading that order.
            OfDate(0) = Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4)
        Else
            ' With no hire date, the range starts on the first day of the payroll month.
            OfDate(0) = CDate("1" & "/" & Kin.Kmonth & "/" & CStr(Kin.Ketos))
        End If

        ' The leaving date is decoded the same way as the hire date.
        If Trim(Kin.Iapoxorisi(0)) <> "" Then
            OfDate(1) = Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4)
        Else
            ' With no leaving date, the range ends on the month's last day, taken from
            ' GetMaxMonthDay.
            OfDate(1) = CStr(MaxMerasin) & "/" & Kin.Kmonth & "/" & CStr(Kin.Ketos)
        End If

        ' The dates above come from the first record only; the merge below does not change them.
        KinOldApod = Kin

        'Check if Apod from Kin is from previous or current month
        'Check if Apod From Kin was the month before
        'Load Sum from New apod - Old Apod
        'Load A From New Apod
        If Kin.Kapod = 0 Then
            Kin.Ccode = RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value
            Kin.Ecode = RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value
            Kin.Ketos = RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value
            Kin.Kmonth = RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value
            ' Kapod is set by hand because the row's own Kapod is 0 in this branch.
            Kin.Kapod = 6

            LoadKinKin(Kin, False, False, True, True, False, False, False, False)
            CalcKinSums(Kin)

            KinOldApod.Kdays += Kin.Kdays
            KinOldApod.Khmeres += Kin.Khmeres
            ' KergazAx and KergodAx each have 12 fund rows with two halves; both halves are added,
            ' and the fund table later sums them again per slot.
            For I = 0 To 11
                KinOldApod.KergazAx(I, 0) += Kin.KergazAx(I, 0)
                KinOldApod.KergazAx(I, 1) += Kin.KergazAx(I, 1)
                KinOldApod.KergodAx(I, 0) += Kin.KergodAx(I, 0)
                KinOldApod.KergodAx(I, 1) += Kin.KergodAx(I, 1)
            Next I

            KinOldApod.Keee += Kin.Keee
            KinOldApod.Kfmy(0) += Kin.Kfmy(0)
            KinOldApod.Kfmy(1) += Kin.Kfmy(1)
            KinOldApod.Sapod += Kin.Sapod
            KinOldApod.Skrat += Kin.Skrat
            KinOldApod.Splhr += Kin.Splhr

        End If

        'ΑΤΟΜΙΚΑ ΣΤΟΙΧΕΙΑ
        CurrentY = 122
        CurrentX = 67
        ' Each block opens a Graphics on Pict0.Image, the clone of the Temp(0) template, so
        ' drawing never touches the template itself.
        Dim G As Graphics = Graphics.FromImage(Pict0.Image)
        ' The trailing fields Count-12, Count-2 and Count-1 feed single boxes on the sheet;
        ' Count-13 and Count-11 to Count-8 feed the footer.
        G.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 155
        CurrentX = 587
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Title
        CurrentY = 160
        CurrentX = 1030
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(QuanetiaApod.Cepon.Text, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 182
        CurrentX = 67
        G = Graphics.FromImage(Pict0.Image)
        ' Fields 2 and 3 are trimmed and joined with one space.
        G.DrawString(Trim(RstRslt1.Fields(2).Value) & " " & Trim(RstRslt1.Fields(3).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'ΑΠΟΔΟΧΕΣ:

        'Μηνας και ετος APODOXHS

        Pict0.Font = FontChangeSize(Pict0.Font, 10)

        'If Monthly apod Or InconditionalLeave
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then

            CurrentX = 333
            G = Graphics.FromImage(Pict0.Image)
            ' M is built as text with day 01 and assigned to a Date, so it is parsed under the
            ' same culture rule as OfDate.
            Dim M As Date = "01/" & KinOldApod.Kmonth & "/" & CStr(KinOldApod.Ketos)
            G.DrawString(Mhnas(M) & "/" & CStr(KinOldApod.Ketos), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Else

            CurrentX = 300
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(Trim(FixApod(KinOldApod.Kapod)) & " " & CStr(KinOldApod.Ketos), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        End If

        Pict0.Font = FontChangeSize(Pict0.Font, 11)

        'TOTAL DAYS (AS FOR MERES ABSENCE OF LATEST MONTH)
        GetApodoxes(RstRslt1, KinOldApod.Ketos, 0, KinOldApod.Kmonth, 0, CByte(RstRslt1.Fields(58).Value), "", "", 0, 0, 0, "", "", Work)

        ' Work is printed in hundredths, so 2150 prints as 21.50.
        CurrentX = 587
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Format(Work / 100, "###0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'ΑΡΙΘΜΟΣ ΗΜΕΡ ΑΠΟΔΟΧΗΣ
        CurrentY = 184
        CurrentX = 943
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'ΑΠΟΔΕΚΤΕΟ ΩΡΕΣ/ΗΜΕΡΑ ΕΡΓΑΖΟΜ
        CurrentY = 205
        CurrentX = 587
        G = Graphics.FromImage(Pict0.Image)
        ' Work * 10 / IergHours with three decimals. For example, Work = 2000 and IergHours = 800
        ' give 20000 / 800 = 25.000.
        G.DrawString(Format((Work * 10) / KinOldApod.IergHours, "##0.000"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Asfalistiki katigoria
        CurrentY = 207
        Pict0.Font = FontChangeSize(Pict0.Font, 10)

        CurrentX = 953
        G = Graphics.FromImage(Pict0.Image)
        ' Only the first 10 characters of field 61 are printed.
        G.DrawString(Mid(RstRslt1.Fields(61).Value, 1, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 1103
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(CStr(RstRslt1.Fields(62).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Pict0.Font = FontChangeSize(Pict0.Font, 11)

        'DatesFor Quanetia Apompwseis
        OfDate(2) = "1" & "/" & KinOldApod.Kmonth & "/" & CStr(KinOldApod.Ketos)

        'DAYS AS Numbers
        CurrentY = 267

        For I = 1 To CInt(MaxMerasin)
            CurrentX = (1000 + I * 342) / 15
            Select Case Weekday(OfDate(2))
                Case 1  'sunday
                    G = Graphics.FromImage(Pict0.Image)
                    G.DrawString("K", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 2  'monday
                    G = Graphics.FromImage(Pict0.Image)
                    G.DrawString("Δ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 3  'Tudsday
                    G = Graphics.FromImage(Pict0.Image)
                    G.DrawString("Τ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 4  'Wednesday
                    G = Graphics.FromImage(Pict0.Image)
                    G.DrawString("Τ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 5  'Thursday
                    G = Graphics.FromImage(Pict0.Image)
                    G.DrawString("Π", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 6  'Friday
                    G = Graphics.FromImage(Pict0.Image)
                    G.DrawString("Π", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 7  'Saturday
                    G = Graphics.FromImage(Pict0.Image)
                    G.DrawString("Σ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End Select
            ' The cursor moves one day per column so each letter matches its own date.
            OfDate(2) = DateAdd("d", 1, OfDate(2))
        Next

        'ΑΠΟΥΣΙΑ - ΑΔΕΙΑ - ΕΠΙΔΟΜΑ
        OfDate(2) = "1" & "/" & KinOldApod.Kmonth & "/" & CStr(KinOldApod.Ketos)
        ' The totals must start at zero because the slot loop only adds to them, and it does not
        ' run at all when no Quanetia row exists.
        QuanetiaBebOf(0) = 0
        QuanetiaBebOf(1) = 0
        QuanetiaBebOf(2) = 0
        QuanetiaBebOf(3) = 0
        QuanetiaBebOf(4) = 0
        QuanetiaBebOf(5) = 0
        QuanetiaBebOf(6) = 0

        'CHeck for ΔΕΗ - Quanetia upages only ,Canperiond 
        'If apod monthly or inconditional stop
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then
            Pict0.Font = FontChangeSize(Pict0.Font, 10)

            ' Single quotes in Ccode and Ecode are doubled so they stay inside the SQL literals.
            ' Only the first returned row is read. Each L field packs one two-character slot per
            ' day.
            RstRslt2.Open("Select L1,L2,L3,L4,L5,L6,L7,L8 From Quanetia Where Ccode='" & Replace(KinOldApod.Ccode, "'", "''") & "' And Ecode='" & Replace(KinOldApod.Ecode, "'", "''") & "' and Dyear=" & CStr(KinOldApod.Ketos) & " and Dmon=" & CStr(KinOldApod.Kmonth), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt2.RecordCount > 0 Then
                For I = 0 To 30
                    'I dont Add if All are 0
                    If Not (Val(Mid(RstRslt2.Fields(0).Value, I * 2 + 1, 2)) + Val(Mid(RstRslt2.Fields(1).Value, I * 2 + 1, 2)) + Val(Mid(RstRslt2.Fields(2).Value, I * 2 + 1, 2)) + Val(Mid(RstRslt2.Fields(3).Value, I * 2 + 1, 2)) + Val(Mid(RstRslt2.Fields(4).Value, I * 2 + 1, 2)) + Val(Mid(RstRslt2.Fields(5).Value, I * 2 + 1, 2))) = 0 Or Trim(Mid(RstRslt2.Fields(6).Value, I * 2 + 1, 2)) = "*" Or Trim(Mid(RstRslt2.Fields(7).Value, I * 2 + 1, 2)) = "*" Then
                        CurrentY = 285
                        ' Slot columns use (1300 + I × 342) / 15. That is 42 / 15 = 2.8 units left
                        ' of the weekday letter for the same day, since day I + 1 sits at (1342 +
                        ' I × 342) / 15.
                        CurrentX = (1300 + I * 342) / 15
                        G = Graphics.FromImage(Pict0.Image)
                        ' The raw two-character text is printed only when its numeric value is
                        ' non-zero, so zeros and blanks leave the box empty.
                        G.DrawString(IIf(Val(Mid(RstRslt2.Fields(0).Value, I * 2 + 1, 2)) <> 0, Mid(RstRslt2.Fields(0).Value, I * 2 + 1, 2), ""), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = 305
                        ' L2 and L6 share one printed row. A total under 10 gets a leading space
                        ' so it lines up with two-digit values.
                        Ic = (Val(Mid(RstRslt2.Fields(1).Value, I * 2 + 1, 2)) + Val(Mid(RstRslt2.Fields(5).Value, I * 2 + 1, 2)))
                        CurrentX = (1300 + I * 342) / 15
                        G = Graphics.FromImage(Pict0.Image)
                        G.DrawString(IIf(Ic <> 0, IIf(Ic <= 9, " " & CStr(Ic), CStr(Ic)), ""), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = 324
                        CurrentX = (1300 + I * 342) / 15
                        G = Graphics.FromImage(Pict0.Image)
                        G.DrawString(IIf(Val(Mid(RstRslt2.Fields(2).Value, I * 2 + 1, 2)) <> 0, Mid(RstRslt2.Fields(2).Value, I * 2 + 1, 2), ""), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = 343
                        CurrentX = (1300 + I * 342) / 15
                        G = Graphics.FromImage(Pict0.Image)
                        G.DrawString(IIf(Val(Mid(RstRslt2.Fields(3).Value, I * 2 + 1, 2)) <> 0, Mid(RstRslt2.Fields(3).Value, I * 2 + 1, 2), ""), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = 361
                        CurrentX = (1300 + I * 342) / 15
                        G = Graphics.FromImage(Pict0.Image)
                        G.DrawString(IIf(Val(Mid(RstRslt2.Fields(4).Value, I * 2 + 1, 2)) <> 0, Mid(RstRslt2.Fields(4).Value, I * 2 + 1, 2), ""), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = 379
                        CurrentX = (1300 + I * 342) / 15
                        G = Graphics.FromImage(Pict0.Image)
                        ' A starred L7 slot prints 8, which matches the 8 added to
                        ' QuanetiaBebOf(5) below.
                        G.DrawString(IIf(Trim(Mid(RstRslt2.Fields(6).Value, I * 2 + 1, 2)) = "*", 8, ""), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = 397
                        CurrentX = (1300 + I * 342) / 15
                        G = Graphics.FromImage(Pict0.Image)
                        G.DrawString(IIf(Trim(Mid(RstRslt2.Fields(7).Value, I * 2 + 1, 2)) = "*", "*", ""), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Else
                        ' Slots with no counts are marked only inside the employment range
                        ' OfDate(0) to OfDate(1). A "*" in the L1 slot prints "Απ" and anything
                        ' else prints "Αν"; Val of "*" is 0, which is why such a slot reaches this
                        ' branch.
                        If OfDate(2) >= OfDate(0) And OfDate(2) <= OfDate(1) Then
                            CurrentY = 285
                            CurrentX = (1300 + I * 342) / 15
                            If Trim(Mid(RstRslt2.Fields(0).Value, I * 2 + 1, 2)) = "*" Then
                                G = Graphics.FromImage(Pict0.Image)
                                G.DrawString("Απ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            Else
                                G = Graphics.FromImage(Pict0.Image)
                                G.DrawString("Αν", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            End If
                        End If
                    End If

                    'Apodoxes Totals
                    OfDate(2) = DateAdd("d", 1, OfDate(2))
                    ' Totals take every slot, drawn or not. L6 is kept in QuanetiaBebOf(6), apart from
                    ' L2, because the two get different multipliers below. The largest possible
                    ' total is 31 × 99 = 3069, which fits in Int16.
                    QuanetiaBebOf(0) = QuanetiaBebOf(0) + Val(Mid(RstRslt2.Fields(0).Value, I * 2 + 1, 2))
                    QuanetiaBebOf(1) = QuanetiaBebOf(1) + Val(Mid(RstRslt2.Fields(1).Value, I * 2 + 1, 2))
                    QuanetiaBebOf(6) = QuanetiaBebOf(6) + Val(Mid(RstRslt2.Fields(5).Value, I * 2 + 1, 2))
                    QuanetiaBebOf(2) = QuanetiaBebOf(2) + Val(Mid(RstRslt2.Fields(2).Value, I * 2 + 1, 2))
                    QuanetiaBebOf(3) = QuanetiaBebOf(3) + Val(Mid(RstRslt2.Fields(3).Value, I * 2 + 1, 2))
                    QuanetiaBebOf(4) = QuanetiaBebOf(4) + Val(Mid(RstRslt2.Fields(4).Value, I * 2 + 1, 2))
                    QuanetiaBebOf(5) += IIf(Trim(Mid(RstRslt2.Fields(6).Value, I * 2 + 1, 2)) = "*", 8, 0)

                Next I

            End If

            ' Closed here, inside the branch where it was opened, so RstRslt2 is free for the next
            ' query.
            RstRslt2.Close()

        End If

        'ΔΕΗ Apodoxes
        Dehyyy(6) = (((KinOldApod.KprAsth(0) + KinOldApod.KprAsth(1) + KinOldApod.KprAsth(2) + KinOldApod.KprAsth(3) + KinOldApod.KprAsth(4) + KinOldApod.KprAsth(5)) * KinOldApod.IergHours) / 10000)
        ' Storing into the Integer Ic rounds to whole hundredths, and dividing back keeps two
        ' decimals. For example, a KprAsth sum of 7 with IergHours 333 gives 0.2331, then Ic = 23,
        ' then 0.23.
        Ic = Dehyyy(6) * 100
        Dehyyy(6) = Ic / 100

        ' After the year and month cut-off tested here, L2 days weigh 1.2 and L6 days 1.25, and L3
        ' weighs 1.4 instead of 1.5. Example with QuanetiaBebOf(1) = 10 and QuanetiaBebOf(6) = 4: the newer
        ' rule gives 12 + 5 = 17, the older gives 14 × 1.25 = 17.5.
        If KinOldApod.Ketos > 2010 Or (KinOldApod.Ketos = 2010 And KinOldApod.Kmonth >= 8) Then
            ' L1 and the starred-L7 hours keep weight 1, L4 weighs 1.75 and L5 weighs 2 under both
            ' rules.
            Dehyyy(0) = QuanetiaBebOf(0)
            Dehyyy(1) = (QuanetiaBebOf(1) * 1.2) + (QuanetiaBebOf(6) * 1.25)
            Dehyyy(2) = (QuanetiaBebOf(2) * 1.4)
            Dehyyy(3) = (QuanetiaBebOf(3) * 1.75)
            Dehyyy(4) = (QuanetiaBebOf(4) * 2)
            Dehyyy(5) = QuanetiaBebOf(5)

        Else
            Dehyyy(0) = QuanetiaBebOf(0)
            Dehyyy(1) = (QuanetiaBebOf(1) + QuanetiaBebOf(6)) * 1.25
            Dehyyy(2) = (QuanetiaBebOf(2) * 1.5)
            Dehyyy(3) = (QuanetiaBebOf(3) * 1.75)
            Dehyyy(4) = (QuanetiaBebOf(4) * 2)
            Dehyyy(5) = QuanetiaBebOf(5)
        End If

        'TOTALS
        'Arithmos  Ημερων
        CurrentY = 285
        ' On each category row, the count is right-aligned to 4 characters at X 800 and the
        ' weighted amount to 7 at X 933. Only this row also carries the sum of all seven amounts
        ' at X 1000 and Kdays at X 1090.
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then
            CurrentX = 800
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (4 - Len(CStr(QuanetiaBebOf(0))))) & CStr(QuanetiaBebOf(0)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            'Apolistoi Mikti
            CurrentX = 933
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (7 - Len(Format(Dehyyy(0), "##0.00")))) & Format(Dehyyy(0), "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 1000
            G = Graphics.FromImage(Pict0.Image)
            ' The grand total includes Dehyyy(6), which is not a day count, alongside the six
            ' weighted day amounts.
            G.DrawString(New String(" ", (7 - Len(Format(Dehyyy(0) + Dehyyy(1) + Dehyyy(2) + Dehyyy(3) + Dehyyy(4) + Dehyyy(5) + Dehyyy(6), "##0.00")))) & Format(Dehyyy(0) + Dehyyy(1) + Dehyyy(2) + Dehyyy(3) + Dehyyy(4) + Dehyyy(5) + Dehyyy(6), "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 1090
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(CStr(KinOldApod.Kdays), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        'Μεικτές ΔΕΗ
        Wstr = Format(((KinOldApod.Sapod + KinOldApod.Kepidoma) / 100), "#,###,##0.00")
        ' Sapod and Kepidoma are in hundredths and are shown together here. Kepidoma alone goes on
        ' the next row and Sapod alone on the one after.
        CurrentX = 1167
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Ημερες Προκαταβολης
        CurrentY = 305
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then
            CurrentX = 800
            G = Graphics.FromImage(Pict0.Image)
            ' The count printed is L2 plus L6, matching the combined daily row.
            G.DrawString(New String(" ", 4 - Len(CStr(QuanetiaBebOf(1) + QuanetiaBebOf(6)))) & CStr(CInt(QuanetiaBebOf(1) + QuanetiaBebOf(6))), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            'APOLISTOI SE OLOKLIR ΩΡΕΣ
            CurrentX = 933
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (7 - Len(Format(Dehyyy(1), "##0.00")))) & Format(Dehyyy(1), "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        End If
        'DIAFORA GIA APOLISTOYS
        If ((KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6) And KinOldApod.IorioAsf = 1 And Dehyyy(1) - QuanetiaBebOf(1) - QuanetiaBebOf(6) <> 0) Then
            Wstr = Format(Dehyyy(1) - QuanetiaBebOf(1) - QuanetiaBebOf(6), "##0.00")
            CurrentX = 1000
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (7 - Len(Wstr))) & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        'Epidoma
        If KinOldApod.Kepidoma <> 0 Then
            Wstr = Format((KinOldApod.Kepidoma / 100), "#,###,##0.00")
            CurrentX = 1167
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        'Ημερες Ασθενειας
        CurrentY = 324
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then
            CurrentX = 800
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (4 - Len(CStr(QuanetiaBebOf(2))))) & CStr(QuanetiaBebOf(2)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 933
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (7 - Len(Format(Dehyyy(2), "##0.00")))) & Format(Dehyyy(2), "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        'KANONIKO EPOMENO APOD
        Wstr = Format((KinOldApod.Sapod / 100), "#,###,##0.00")
        ' Sapod alone, in hundredths.
        CurrentX = 1167
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Άδειας με αποδοχές
        CurrentY = 343
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then
            CurrentX = 800
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (4 - Len(CStr(QuanetiaBebOf(3))))) & CStr(QuanetiaBebOf(3)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 933
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (7 - Len(Format(Dehyyy(3), "##0.00")))) & Format(Dehyyy(3), "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'ΠΡΟΣΑΥΞΗΜΕΝΟΙ ΒΑΡΔΙΕΣ ΟΤΑΝ ΑΠΟΛΥΟΝΤΑΙ
            If KinOldApod.IorioAsf = 1 And (KinOldApod.Kaxia(0) + KinOldApod.Kaxia(4) + KinOldApod.Kaxia(5)) <> 0 Then
                Pict0.Font = FontChangeSize(Pict0.Font, 9)
                CurrentX = 1067
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString("Προσ.Βαρδ.", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                'SWSTOS TROPOS
                Pict0.Font = FontChangeSize(Pict0.Font, 10)
                Wstr = Format(((KinOldApod.Kaxia(0) / 5 + KinOldApod.Kaxia(4) / 2 + KinOldApod.Kaxia(5)) / 100), "#,###,##0.00")
                CurrentX = 1167
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If

        'Νομαρχιακή
        CurrentY = 361
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then
            CurrentX = 800
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (4 - Len(CStr(QuanetiaBebOf(4))))) & CStr(QuanetiaBebOf(4)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 933
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (7 - Len(Format(Dehyyy(4), "##0.00")))) & Format(Dehyyy(4), "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            'If Iorios Asfal =1
            'DIAFORA gia ποσά νομαρχιακής
            If KinOldApod.IorioAsf = 1 And Dehyyy(4) - QuanetiaBebOf(4) <> 0 Then
                Wstr = Format(Dehyyy(4) - QuanetiaBebOf(4), "##0.00")
                CurrentX = 1000
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString(New String(" ", (7 - Len(Wstr))) & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            'ΠΡΟΣΑΥΞΗΜΕΝΟΙ ΒΑΡΔΙΕΣ ΟΤΑΝ ΑΠΟΛΥΟΝΤΑΙ
            If KinOldApod.IorioAsf = 1 And (KinOldApod.Kaxia(0) + KinOldApod.Kaxia(4) + KinOldApod.Kaxia(5)) <> 0 Then
                Pict0.Font = FontChangeSize(Pict0.Font, 9)
                CurrentX = 1067
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString("Διαφορά", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Pict0.Font = FontChangeSize(Pict0.Font, 10)
                ' Sapod minus the same Kaxia amount shown on the row above, so the two X 1167
                ' values add back to Sapod. For example, Sapod 10000 gives (10000 - 450) / 100 =
                ' 95.50.
                Wstr = Format(((KinOldApod.Sapod - (KinOldApod.Kaxia(0) / 5) - (KinOldApod.Kaxia(4) / 2) - KinOldApod.Kaxia(5)) / 100), "#,###,##0.00")
                CurrentX = 1167
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If

        'Τ.ΕΡΓΟΔΟΤΗ
        CurrentY = 379
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then
            CurrentX = 800
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (4 - Len(CStr(QuanetiaBebOf(5))))) & CStr(QuanetiaBebOf(5)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 933
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (7 - Len(Format(Dehyyy(5), "##0.00")))) & Format(Dehyyy(5), "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'DIAFORA gia ποσά καταβαλόμενα από τον εργοδότη
            If KinOldApod.IorioAsf = 1 And Dehyyy(4) - QuanetiaBebOf(4) + Dehyyy(1) - QuanetiaBebOf(1) - QuanetiaBebOf(6) <> 0 Then
                Wstr = Format(Dehyyy(4) - QuanetiaBebOf(4) + Dehyyy(1) - QuanetiaBebOf(1) - QuanetiaBebOf(6), "##0.00")
                CurrentX = 1000
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString(New String(" ", (7 - Len(Wstr))) & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If

        'Κ.Ασθ.
        CurrentY = 397
        ' This row carries only the KprAsth-based amount; there is no day count for it.
        If KinOldApod.Kapod = 0 Or KinOldApod.Kapod = 6 Then
            CurrentX = 933
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", (7 - Len(Format(Dehyyy(6), "##0.00")))) & Format(Dehyyy(6), "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        'ΤΑΜΕΙΑ


        'Reset ZZZ
        For I = 0 To 11
            ' The slots must start at zero because slot 0 and slot 9 are built by adding.
            QuanetiaZZZ(I, 0) = 0
            QuanetiaZZZ(I, 1) = 0
        Next I

        ' Each fund code maps to a fixed slot, with pairs of codes sharing slots 1 to 6. Slots 1
        ' to 8 and 10 are overwritten, so the last matching fund row wins. Slot 9 adds up every
        ' match. Any other non-blank code adds into slot 0.
        For I = 0 To 11
            Select Case KinOldApod.KtamCod(I)
                Case "0402"
                    QuanetiaZZZ(1, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)  '(Π.Ταμείο)
                    QuanetiaZZZ(1, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)  '(Π.Ταμείο)
                Case "0412"
                    QuanetiaZZZ(1, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)  '(Π.Ταμείο)
                    QuanetiaZZZ(1, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)  '(Π.Ταμείο)
                Case "0405"
                    QuanetiaZZZ(2, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)  '(Π.Ταμείο)
                    QuanetiaZZZ(2, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)  '(Π.Ταμείο)
                Case "0415"
                    QuanetiaZZZ(2, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)  '(Π.Ταμείο)
                    QuanetiaZZZ(2, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)  '(Π.Ταμείο)
                Case "0407"
                    QuanetiaZZZ(3, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1) '(Π.Ταμείο)
                    QuanetiaZZZ(3, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1) '(Π.Ταμείο)
                Case "0417"
                    QuanetiaZZZ(3, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)  '(Π.Ταμείο)
                    QuanetiaZZZ(3, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)  '(Π.Ταμείο)
                Case "0403"
                    QuanetiaZZZ(4, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)  '(Β.Ταμείο)
                    QuanetiaZZZ(4, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)  '(Β.Ταμείο)
                Case "0413"
                    QuanetiaZZZ(4, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)  '(Β.Ταμείο)
                    QuanetiaZZZ(4, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)  '(Β.Ταμείο)
                Case "0404"
                    QuanetiaZZZ(5, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)   '(Κ.Ταμείο)
                    QuanetiaZZZ(5, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)   '(Κ.Ταμείο)
                Case "0414"
                    QuanetiaZZZ(5, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)   '(Κ.Ταμείο)
                    QuanetiaZZZ(5, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)   '(Κ.Ταμείο)
                Case "0420"
                    QuanetiaZZZ(6, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)   '(Ο.Ταμείο)
                    QuanetiaZZZ(6, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)   '(Ο.Ταμείο)
                Case "0421"
                    QuanetiaZZZ(6, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)   '(Ο.Ταμείο)
                    QuanetiaZZZ(6, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)   '(Ο.Ταμείο)
                Case "0423"
                    QuanetiaZZZ(7, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)    '(Ο.Ταμείο)
                    QuanetiaZZZ(7, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)    '(Ο.Ταμείο)
                Case "0425"
                    QuanetiaZZZ(8, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)      '(Ο.Ταμείο)
                    QuanetiaZZZ(8, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)      '(Ο.Ταμείο)
                Case "0406", "1136"
                    QuanetiaZZZ(9, 0) = QuanetiaZZZ(9, 0) + KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)    '(ΤΑΠΙΤΕ)
                    QuanetiaZZZ(9, 1) = QuanetiaZZZ(9, 1) + KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)     '(ΤΑΠΙΤΕ) Ταμιο(βγαζει το 0)
                Case "0410"
                    QuanetiaZZZ(10, 0) = KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)      '(Π.Ταμείο (ΙΚΕ) ΥΑΠ)
                    QuanetiaZZZ(10, 1) = KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)
                Case Else
                    ' A blank code means the fund row is unused and contributes nothing.
                    If Trim(KinOldApod.KtamCod(I)) <> "" Then
                        ' Rows whose Ktameio is "9999" still add into slot 0 but never take the
                        ' Kmee deduction.
                        If KinOldApod.Ktameio(I) <> "9999" Then
                            ' Kmee is taken off the worker column when Itsmede is 1 and off the
                            ' employer column when Itsmede is 0. Any other Itsmede value subtracts
                            ' it from neither. The subtraction is made only for the first entry
                            ' that reaches this branch.
                            QuanetiaZZZ(0, 0) = QuanetiaZZZ(0, 0) + KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1) - IIf(KinOldApod.Itsmede = 1 And Not KmeeTaken, KinOldApod.Kmee(0) + KinOldApod.Kmee(1), 0)  '(Κυρίως Ταμείο) (Παίρνει τα επιστραπέντα απο νεώτερο ποσό πχ απο Νομ σε ΤΑΠΙΤΕ
                            QuanetiaZZZ(0, 1) = QuanetiaZZZ(0, 1) + KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1) - IIf(KinOldApod.Itsmede = 0 And Not KmeeTaken, KinOldApod.Kmee(0) + KinOldApod.Kmee(1), 0)  '(Κυρίως Ταμείο) (Παίρνει τα επιστραπέντα από νεώτερο ποσό πχ από Νομ σε ΤΑΠΙΤΕ)
                            ' Set even when Itsmede made both deductions zero, so no later row can
                            ' take Kmee either.
                            KmeeTaken = True
                        Else
                            'For all those unregistered institutions
                            QuanetiaZZZ(0, 0) = QuanetiaZZZ(0, 0) + KinOldApod.KergazAx(I, 0) + KinOldApod.KergazAx(I, 1)    '(Κυρίως Ταμείο)
                            QuanetiaZZZ(0, 1) = QuanetiaZZZ(0, 1) + KinOldApod.KergodAx(I, 0) + KinOldApod.KergodAx(I, 1)    '(Κυρίως Ταμείο)
                        End If
                    End If
            End Select
        Next I

        ' Slot 11 is filled after the loop, and only its worker column. QuanetiaZZZ(11, 1) stays 0 from
        ' the reset above.
        QuanetiaZZZ(11, 0) = KinOldApod.Kfmy(0) + KinOldApod.Kfmy(1) + KinOldApod.KeisfAll '(Ο.Ε.Π.Υ.Υ. ) (Απλα παιρνω και ολατα βλεποντας παρακατω για ΟΕΠΥΥ, κΛΠ.)

        ' Size 8 fits the twelve-slot fund table.
        Pict0.Font = FontChangeSize(Pict0.Font, 8)

        'APOKHRIXEIS APO ΠΟΣΑ 
        CurrentY = 460
        For I = 0 To 11
            If QuanetiaZZZ(I, 1) <> 0 Then
                Wstr = Format((QuanetiaZZZ(I, 1) / 100), "#,###,##0.00")
                CurrentX = (2450 + I * 684) / 15
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString(Wstr.PadLeft(8), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        Next I
        'ΣΥΝΟΛΟ ΚΑΤΑΒΟΛΩΝ (ΕΡΓΟΔΟΤΗΣ)
        Wstr = Format(((QuanetiaZZZ(0, 1) + QuanetiaZZZ(1, 1) + QuanetiaZZZ(2, 1) + QuanetiaZZZ(3, 1) + QuanetiaZZZ(4, 1) + QuanetiaZZZ(5, 1) + QuanetiaZZZ(6, 1) + QuanetiaZZZ(7, 1) + QuanetiaZZZ(8, 1) + QuanetiaZZZ(9, 1) + QuanetiaZZZ(10, 1) + QuanetiaZZZ(11, 1)) / 100), "#,###,##0.00")
        ' The sum of all twelve employer values, printed even when it is zero.
        CurrentX = 750
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(8), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'APOKHRIXEIS APO ΠΟΣΑ (WORKER)
        CurrentY = 477
        ' The worker row uses the same slot positions as the employer row above.
        For I = 0 To 11
            If QuanetiaZZZ(I, 0) <> 0 Then
                Wstr = Format((QuanetiaZZZ(I, 0) / 100), "#,###,##0.00")
                CurrentX = (2450 + I * 684) / 15
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString(Wstr.PadLeft(8), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        Next I

        'ΣΥΝΟΛΟ ΚΑΤΑΒΟΛΩΝ (ΕΡΓΑΖΟΜΕΝΟΣ)
        Wstr = Format(((QuanetiaZZZ(0, 0) + QuanetiaZZZ(1, 0) + QuanetiaZZZ(2, 0) + QuanetiaZZZ(3, 0) + QuanetiaZZZ(4, 0) + QuanetiaZZZ(5, 0) + QuanetiaZZZ(6, 0) + QuanetiaZZZ(7, 0) + QuanetiaZZZ(8, 0) + QuanetiaZZZ(9, 0) + QuanetiaZZZ(10, 0) + QuanetiaZZZ(11, 0)) / 100), "#,###,##0.00")
        ' The sum of all twelve worker values, in hundredths.
        CurrentX = 750
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(8), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'ΕΡΓΑΖΟΜΕΝΟΣ - ΕΡΓΟΔΟΤΗΣ
        CurrentY = 495
        ' Each slot's worker plus employer amount, skipped when the two together are zero.
        For I = 0 To 11
            If (QuanetiaZZZ(I, 0) + QuanetiaZZZ(I, 1)) <> 0 Then
                Wstr = Format(((QuanetiaZZZ(I, 0) + QuanetiaZZZ(I, 1)) / 100), "#,###,##0.00")
                CurrentX = (2450 + I * 684) / 15
                G = Graphics.FromImage(Pict0.Image)
                G.DrawString(Wstr.PadLeft(8), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        Next I

        ' The grand total of both columns over all twelve slots.
        Wstr = Format(((QuanetiaZZZ(0, 0) + QuanetiaZZZ(1, 0) + QuanetiaZZZ(2, 0) + QuanetiaZZZ(3, 0) + QuanetiaZZZ(4, 0) + QuanetiaZZZ(5, 0) + QuanetiaZZZ(6, 0) + QuanetiaZZZ(7, 0) + QuanetiaZZZ(8, 0) + QuanetiaZZZ(9, 0) + QuanetiaZZZ(10, 0) + QuanetiaZZZ(11, 0) + QuanetiaZZZ(0, 1) + QuanetiaZZZ(1, 1) + QuanetiaZZZ(2, 1) + QuanetiaZZZ(3, 1) + QuanetiaZZZ(4, 1) + QuanetiaZZZ(5, 1) + QuanetiaZZZ(6, 1) + QuanetiaZZZ(7, 1) + QuanetiaZZZ(8, 1) + QuanetiaZZZ(9, 1) + QuanetiaZZZ(10, 1) + QuanetiaZZZ(11, 1)) / 100), "#,###,##0.00")
        CurrentX = 750
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(8), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' Kprokat(0) is printed at size 10 beside the Ldates(0) text, which is printed at size 9.
        ' Both are drawn only when the amount is non-zero.
        If KinOldApod.Kprokat(0) <> 0 Then
            CurrentY = 572
            Pict0.Font = FontChangeSize(Pict0.Font, 9)
            'ΚΟΨΗΤΗΣΔΕ - Continuation of new month
            CurrentX = 377
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(Ldates(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = FontChangeSize(Pict0.Font, 10)
            Wstr = Format((KinOldApod.Kprokat(0) / 100), "#,###,##0.00")
            CurrentX = 475
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        'ΠΡΟΚΑΤΑΒΟΛΗ ΠΙΣΤΩΣΕΩΝ ΕΙΣΦΟΡΑΣ ΚΤΛ ΠΠ(ΕΘΝΙΚΗ)
        Pict0.Font = FontChangeSize(Pict0.Font, 11)
        ' Kprokat(1) has its own row at 592 and is skipped when zero.
        If KinOldApod.Kprokat(1) <> 0 Then
            CurrentY = 592
            Wstr = Format((KinOldApod.Kprokat(1) / 100), "#,###,##0.00")
            CurrentX = 471
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        'Totals
        CurrentY = 610

        ' The totals row prints Sapod, then Skrat, then Splhr with both Kprokat amounts added, and
        ' finally Splhr alone at X 562.
        Wstr = Format((KinOldApod.Sapod / 100), "#,###,##0.00")
        CurrentX = 60
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Wstr = Format((KinOldApod.Skrat / 100), "#,###,##0.00")
        CurrentX = 152
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' For example, Splhr 50000 with Kprokat 10000 and 5000 prints 650.00 here and 500.00 at X
        ' 562.
        Wstr = Format(((KinOldApod.Splhr + KinOldApod.Kprokat(0) + KinOldApod.Kprokat(1)) / 100), "#,###,##0.00")
        CurrentX = 243
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Wstr = Format(((KinOldApod.Splhr) / 100), "#,###,##0.00")
        CurrentX = 562
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr.PadLeft(10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'ΕΕΕ - Kainouria Taktiki
        If KinOldApod.Ieee = 1 Then
            ' Row 0 of Eee is used before month EEEmon, or whenever EEEmon is 0; otherwise row 1
            ' is used. The ratio is taken in tenths. For example, Keee 500 over 200 gives 5000 /
            ' 200 = 25 before RoundNum, which prints as 2.5.
            If KinOldApod.Kmonth < CInt(GlParam.EEEmon) Or GlParam.EEEmon = 0 Then
                EeeWork = RoundNum(KinOldApod.Keee * 10 / GlParam.Eee(0, 1), 0)
            Else
                EeeWork = RoundNum(KinOldApod.Keee * 10 / GlParam.Eee(1, 1), 0)
            End If

            CurrentY = 647
            Wstr = Format((EeeWork / 10), "##0.0")
            CurrentX = 63
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", 10 - Len(Wstr)) & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' The same test is repeated so the printed rate is the one the ratio above was divided
            ' by.
            If KinOldApod.Kmonth < CInt(GlParam.EEEmon) Or GlParam.EEEmon = 0 Then
                Wstr = Format((GlParam.Eee(0, 1) / 100), "##0.00")
            Else
                Wstr = Format((GlParam.Eee(1, 1) / 100), "##0.00")
            End If
            CurrentX = 157
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", 10 - Len(Wstr)) & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' Keee itself is shown after the ratio and the rate, in hundredths.
            Wstr = Format((KinOldApod.Keee / 100), "###,##0.00")
            CurrentX = 230
            G = Graphics.FromImage(Pict0.Image)
            G.DrawString(New String(" ", 10 - Len(Wstr)) & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        ' Twenty-eight entries, the same range as Iat; it is filled before the final print call
        ' that takes both arrays.
        Dim ProsOfStrings(0 To 27) As String
        FixLogsQuanetia(ProsOfStrings)

        'QuanetiaIorio
        Dim QuanetiaIorio As String
        ' Only the first four characters of field 21 are passed on.
        QuanetiaIorio = Microsoft.VisualBasic.Left(RstRslt1.Fields(21).Value, 4)
        ' Iat and ProsOfStrings are both prepared before PrtOne_ShowApodQuanetia, which takes them.
        FixAthrhoQuanetia(KinOldApod, Iat, QuanetiaIorio)

        'TOTAL PRINT
        PrtOne_ShowApodQuanetia(CurrentX, CurrentY, Wstr, ProsOfStrings, RstRslt1, Iat)

        'ΕΠΩΝΥΜΟ
        CurrentY = 800
        ' The footer joins the trailing fields Count-11, Count-10, Count-9, Count-8 and Count-13
        ' with fixed labels, after PrtOne_ShowApodQuanetia has drawn its part.
        CurrentX = 67
        G = Graphics.FromImage(Pict0.Image)
        G.DrawString(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value) & ", " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) & " " & "Τηλ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) & " " & "Fax:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value) & ", www.dei.gr", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
    End Sub

End Class
