' Computes an employee record's leave entitlement in thousandths of a day (Shmeres) and, when
' UpdKin is set, stores what remains in Kin.Khmeres and Kin.Khour. It reads the hire and departure
' dates, decides whether a full year counts (calc_oxi), and calls FindOldDays for the day counts
' and the Synt factor. It then picks a tier by years since hire, raises it for long prior service,
' subtracts leave taken and clamps the result. Ypro/Mpro/Dpro, Yapo/Mapo/Dapo and Trace are not
' declared here, so they hold state between calls.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Data.OleDb
Imports System.Math

Partial Module LbCalcMis


    Private Sub CalcOldAdeia(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer, ShowMess As Boolean,
       Full As Boolean, Kinrequest As Boolean, AddMissing As Boolean, UpdKin As Boolean)
        'Υπολογίζει ένα στοιχείο ανάλογα με την συγκεκριμένη φόρμουλα
        Dim rs As New ADODB.Recordset, Rcount As Integer, BaseMon As Integer, calc_oxi As Boolean, Synt As Single,
            pendays, DaysLostYear, Khour As Integer, kind2 As Lbprog.Kinrec
        Dim TeleutErg(1) As Integer, Cerg As Byte, Catim As Int16
        Dim jernan(1) As Date
        kind2.Initialize()
        Ypro = Val(Mid$(Kin.Iproslipsi(0), 1, 4))
        Mpro = Val(Mid$(Kin.Iproslipsi(0), 5, 2))
        Dpro = Val(Mid$(Kin.Iproslipsi(0), 7, 2))
        Yapo = 0 : Mapo = 0 : Dapo = 0

        ' A full year counts when hire was two or more years before Ketos, there is no first
        ' departure date, or that departure falls after Ketos.
        calc_oxi = Kin.Ketos - Ypro >= 2 Or Kin.Iapoxorisi(0) = "" Or Val(Mid$(Kin.Iapoxorisi(0), 1, 4)) > Kin.Ketos

        '   Αν υπάρχει αποχώρηση στο συγκεκριμένο έτος
        If Kin.Ketos - Ypro <= 1 And Kin.Iepox = 0 Then
            If ShowMess Then
                ' Departure in the very month being calculated: unless Kapod is 6, at least one
                ' Kins row with Kapod 0, 6 or 9 must exist for this company, employee and period;
                ' otherwise error 129 is shown and the sub exits without setting Shmeres.
                If Val(Mid$(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos And Val(Mid$(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth Then
                    If Kin.Kapod <> 6 Then
                        rs.Open("Select Count(*) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" &
                        Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod In (0,6,9)",
                            Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        Rcount = rs(0).Value : rs.Close()
                        If Rcount = 0 Then Lbmodule.ErrMess(129, "", "", 0) : Exit Sub
                    End If
                    calc_oxi = True
                Else
                    If Kin.Kapod = 3 Then calc_oxi = MsgBox("Πλήρες επίδομα άδειας", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Επιβεβαίωση") = MsgBoxResult.Yes
                    If Kin.Kapod = 6 Then calc_oxi = MsgBox("Πλήρης άδεια", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Επιβεβαίωση") = MsgBoxResult.Yes
                End If
            Else
                ' Without prompts, the caller's Full flag decides directly.
                calc_oxi = Full
            End If
        End If

        '   Ορίζω ημ/νια τελευταίου μισθολ. ερωτήματος
        For Catim = 9 To 0 Step -1
            If Kin.Iproslipsi(Catim) <> "" Then
                If Kin.Iapoxorisi(Catim) <> "" Then
                    If Val(Mid$(Kin.Iapoxorisi(Catim), 1, 4)) = Kin.Ketos Then
                        Yapo = Val(Mid$(Kin.Iapoxorisi(Catim), 1, 4))
                        Mapo = Val(Mid$(Kin.Iapoxorisi(Catim), 5, 2))
                        Dapo = Val(Mid$(Kin.Iapoxorisi(Catim), 7, 2))
                    End If
                End If
                Exit For
            End If
        Next
        ' pendays, BaseMon, Khour, Synt and DaysLostYear get their values from this call only.
        FindOldDays(Kin, pendays, BaseMon, Khour, Kinrequest, calc_oxi, Synt, DaysLostYear, ShowMess, AddMissing)

        If Kin.Idaskal = 0 Then
            If Kin.Ifull = 1 Then
                Cerg = Lbprog.Ergasimes(Kin)
                ' Tiers by years since hire: 0 gives 20 or 24 pro-rated, 1 gives 21 or 25
                ' pro-rated, 2 to 9 gives 22 or 26, 10 or more gives 25 or 30. The lower figure
                ' applies under Ipenth or the Cerg <= 5 conditions. For example, with Synt = 6 in
                ' the hire year, 20*1000*6/12 = 10000. A negative difference matches no case and
                ' leaves Shmeres unchanged.
                Select Case Kin.Ketos - Ypro
                    Case 0
                        If Kin.Ipenth Or (Kin.Ifull = 1 And Kin.Iplhres = 0 And Cerg <= 5) Or (Cerg <= 5 And Kin.IypalOrom = 2) Then
                            Shmeres = Lbmodule.RoundNum((20 * 1000 * Synt) / 12, 0)
                            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=20 * " & Format(Synt, "#0.00000") & " / 12"
                        Else
                            Shmeres = Lbmodule.RoundNum((24 * 1000 * Synt) / 12, 0)
                            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=24 * " & Format(Synt, "#0.00000") & " / 12"
                        End If
                    Case 1
                        If Kin.Ipenth Or (Kin.Ifull = 1 And Kin.Iplhres = 0 And Cerg <= 5) Or (Cerg <= 5 And Kin.IypalOrom = 2) Then
                            Shmeres = Lbmodule.RoundNum((21 * 1000 * Synt) / 12, 0)
                            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=21 * " & Format(Synt, "#0.00000") & " / 12"
                        Else
                            Shmeres = Lbmodule.RoundNum((25 * 1000 * Synt) / 12, 0)
                            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=25 * " & Format(Synt, "#0.00000") & " / 12"
                        End If
                    Case 2 To 9
                        If Kin.Ipenth Or (Kin.Ifull = 1 And Kin.Iplhres = 0 And Cerg <= 5) Or (Cerg <= 5 And Kin.IypalOrom = 2) Then
                            Shmeres = 22000
                            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=22"
                        Else
                            Shmeres = 26000
                            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=26"
                        End If
                    Case Is >= 10
                        If Kin.Ipenth Or (Kin.Ifull = 1 And Kin.Iplhres = 0 And Cerg <= 5) Or (Cerg <= 5 And Kin.IypalOrom = 2) Then
                            Shmeres = 25000
                            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=25"
                        Else
                            Shmeres = 30000
                            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=30"
                        End If
                End Select

                If Kin.Iapoxorisi(0) = "" Then
                    ' The period end is the first departure date, or 31 December when there is
                    ' none; both dates are built as day/month/year strings and converted
                    ' implicitly to Date.
                    jernan(0) = "31/12/" & Kin.Ketos
                Else
                    jernan(0) = Mid$(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid$(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid$(Kin.Iapoxorisi(0), 1, 4)
                End If
                jernan(1) = Mid$(Kin.Iproslipsi(0), 7, 2) & "/" & Mid$(Kin.Iproslipsi(0), 5, 2) & "/" & Mid$(Kin.Iproslipsi(0), 1, 4)
                '   Αν υπολογίζει προυπηρεσία
                If Kin.IgenProyp / 300 + (jernan(0).ToOADate - jernan(1).ToOADate) / 365 >= 12 And Shmeres <> 0 Then
                    If Kin.Ipenth Or (Kin.Ifull = 1 And Kin.Iplhres = 0 And Cerg <= 5) Or (Cerg <= 5 And Kin.IypalOrom = 2) Then
                        Shmeres = 25000
                    Else
                        Shmeres = 30000
                    End If
                    If Kin.IgenProyp / 300 + (jernan(0).ToOADate - jernan(1).ToOADate) / 365 >= 25 Then Shmeres += 1000
                    Trace(3) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & Shmeres / 1000 & " * " &
                        Format(Synt, "#0.00000") & " / 12"
                    'Αν είναι προυπηρεσία μειώνεται με βάση το έτος πρόσληψης
                    If Kin.Ketos - Ypro <= 1 Then Shmeres = Lbmodule.RoundNum(Shmeres * Synt / 12, 0)
                End If
            Else
                ' Records without Ifull = 1 start from pendays, and PinMeiom adjusts the value.
                Shmeres = pendays : PinMeiom(Kin, Shmeres, False)
            End If
        Else
            ' Records with Idaskal set earn 2/25 of pendays: 25000 gives 2000.
            Shmeres = Lbmodule.RoundNum(pendays * 2 / 25, 0)
            Trace(2) = "Δικαιούμενη Αδεια Πρόσληψης=" & Format(pendays / 1000, "##0.000") & " * 2 / 25"
        End If

        ' Kapod 6 rounds to whole days, for example 21667 becomes 22000.
        If Kin.Kapod = 6 And Kin.Iepox = 0 And Kin.Ifull = 1 Then Shmeres = Lbmodule.RoundNum(Shmeres / 1000, 0) * 1000

        '   Αν υπάρχει μείωση προυπηρεσίας
        If UpdKin Then
            If Kin.Ipenth And Kinrequest Then
                ' The 1.2 factor is applied before the Kapod 3 cap, so the cap limits the scaled
                ' figure; the Integer assignment rounds the product.
                Shmeres *= 1.2
                FixDays_OldAdeia(Kin, Shmeres)
                ' For Kapod 3, leave taken is subtracted unscaled; for the other codes it is
                ' scaled by 1.2 like the entitlement.
                If Kin.Kapod = 3 Then Kin.Khmeres = Shmeres - DaysLostYear Else Kin.Khmeres = Shmeres - DaysLostYear * 1.2
                If Kin.Kapod = 6 Then
                    If Kin.Ipenth Then
                        If Kin.Khmeres > 25000 And Kin.IypalOrom = 1 Then Kin.Khmeres = 25000
                    Else
                        If Kin.Khmeres > 26000 Then Kin.Khmeres = 26000
                    End If
                End If
            Else
                FixDays_OldAdeia(Kin, Shmeres)
                Kin.Khmeres = Shmeres - DaysLostYear
            End If
        End If

        Trace(13) = "Ληφθείσα Αδεια=" & Format(DaysLostYear / 1000, "##0.000")

        If UpdKin Then
            ' The remaining balance never goes below zero.
            If Kin.Khmeres < 0 Then Kin.Khmeres = 0

            ' Hourly staff get hours in the same proportion as days: Khmeres times Khour/BaseMon.
            If Kin.IypalOrom = 2 And BaseMon <> 0 Then Kin.Khour = Lbmodule.RoundNum(Kin.Khmeres * (Khour / BaseMon), 0)
            ' This cross-check runs for Kapod 6 requests with IcalcType 0 or 1, unless IergMonth
            ' is 100 or less and the departure falls in this very month.
            If Kin.Kapod = 6 And Kin.IcalcType <= 1 And Kinrequest And (Kin.IergMonth > 100 Or Kin.IergMonth <= 100 And
                    (Kin.Ketos <> Val(Mid$(Kin.Iapoxorisi(0), 1, 4)) Or Kin.Kmonth <> Val(Mid$(Kin.Iapoxorisi(0), 5, 2)))) Then
                If Kin.IcalcType = 0 Then
                    ' A copy recalculated as Kapod 0 gives the calendar-based ceiling; if it is
                    ' exceeded, the copy's days, hours and all 31 calendar slots replace Kin's,
                    ' and only then are CalcHmAdeias and CalcHmErg rerun on the new calendar.
                    Lbmodule.CopyKinData(Kin, kind2)
                    kind2.Kapod = 0
                    Lbprog.CalcHmerol(kind2, True, False)
                    If Kin.Khmeres > kind2.Khmeres Then
                        Kin.Khmeres = kind2.Khmeres
                        If Kin.IypalOrom = 2 Then Kin.Khour = kind2.Khour
                        For Catim = 0 To 30
                            Kin.Khmerol(Catim) = kind2.Khmerol(Catim)
                        Next
                        CalcHmAdeias(Kin, True, False, TeleutErg)
                        CalcHmErg(Kin)
                    End If
                Else
                    ' IcalcType 1 instead caps days, day counts and hours at the P totals minus
                    ' what is already used.
                    If Kin.Khmeres > Kin.Phmeres - Kin.Hmeres Then Kin.Khmeres = Kin.Phmeres - Kin.Hmeres
                    If Kin.Kdays > Kin.Pdays - Kin.Days Then Kin.Kdays = Kin.Pdays - Kin.Days
                    If Kin.Khour > Kin.Phour - Kin.Hour Then Kin.Khour = Kin.Phour - Kin.Hour
                End If
            End If
        End If
        rs = Nothing
    End Sub
    ''' <summary>
    ''' Caps the Kapod 3 entitlement at 12500 when IypalOrom is 1 and at 13000 otherwise; other
    ''' Kapod values pass through unchanged.
    ''' </summary>
    Private Sub FixDays_OldAdeia(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer)
        If Kin.Kapod = 3 Then
            If Kin.IypalOrom = 1 Then
                If Shmeres > 12500 Then Shmeres = 12500
            Else
                If Shmeres > 13000 Then Shmeres = 13000
            End If
        End If
    End Sub
End Module
