' Computes an employee's new leave entitlement (Kapod 6) or leave allowance (Kapod 3) into
' Kin.Khmeres, with day values scaled by 1000. CalcNewAdeia first decides whether a newly hired
' employee gets the full amount, then clears the shared SynErg table and lets FindNewDays produce
' the raw days. It then subtracts leave already taken, adds the previous year's balance, applies
' part-time scaling and caps, and finally derives hours and limits the result against the month's
' calendar. FixDays_NewAdeia applies the allowance ceilings and is called only after Kin.Khmeres
' is set.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Runtime.InteropServices.Marshal
Imports ADODB
Imports Microsoft.Office.Interop


Partial Module LbCalcMis


    Private Sub CalcNewAdeia(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer, ByVal ShowMess As Boolean, ByVal Full As Boolean, ByVal Kinrequest As Boolean, ByVal AddMissing As Boolean, ByVal UpdKin1 As Boolean, ByVal UpdKin2 As Boolean, ByVal Force As Boolean)
        '---updates kins serial from kin.kserial+1 to kin.kserial2. Update is not done if update=false
        'and returns kin.khmeres and kin.kserial2 
        Dim Rs As New ADODB.Recordset
        Dim K As Integer
        Dim Auth As Boolean
        Dim Shmeresold As Integer, HourYpolOld As Integer, HmervdKin As Integer
        Dim YpolOldEa As Integer, YpolOldAd As Integer
        Dim KinYpol As Lbprog.Kinrec = Nothing, Hmeromhn(1) As Integer

        KinYpol.Initialize()

        ' Full entitlement is allowed by default when the employee was hired at least two years
        ' before Ketos, has no departure date, or leaves after Ketos.
        Auth = (Kin.Ketos - Val(Mid(Kin.Iproslipsi(0), 1, 4))) >= 2 Or Kin.Iapoxorisi(0) = "" Or Val(Mid(Kin.Iapoxorisi(0), 1, 4)) > Kin.Ketos

        ' Within the first year of hire, and only when Iepox is 0, the default is replaced by the
        ' answer to the user's prompt, or by Full when no messages may be shown.
        If (Kin.Ketos - Val(Mid(Kin.Iproslipsi(0), 1, 4))) <= 1 And Kin.Iepox = 0 Then
            If ShowMess Then
                If Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth Then
                    If Not Kin.Kapod = 6 Then
                        ' For a departure in this exact month, a non-leave record requires an
                        ' existing Kapod 0, 6 or 9 record for the same employer, employee and
                        ' month; otherwise error 129 stops the calculation.
                        Rs.Open("Select Count(*) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod In (0,6,9)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        K = Rs.Fields(0).Value
                        Rs.Close()
                        If K = 0 Then
                            ErrMess(129)
                            Exit Sub
                        End If
                    End If
                    Auth = True
                Else
                    If Kin.Kapod = 3 Then Auth = MsgBox("Πλήρες επίδομα άδειας", vbYesNo + vbInformation, "Επιβεβαίωση") = vbYes
                    If Kin.Kapod = 6 Then Auth = MsgBox("Πλήρης άδεια", vbYesNo + vbInformation, "Επιβεβαίωση") = vbYes
                End If
            Else
                Auth = Full
            End If
        End If

        Dim days As Short

        ' SynErg is module-level state that FindNewDays and later steps may fill, so all twelve
        ' monthly rows are zeroed before each run.
        For days = 0 To 11
            SynErg(days, 0) = 0
            SynErg(days, 1) = 0
        Next

        Dim KhmervYpol1 As Int32
        Dim KhmervYpolAd1 As Int32
        Dim Khmervdadeia As Int32
        Dim Khmervdea As Int32

        ' HmervdKin, HourYpolOld and Shmeresold stay zero unless this call sets them, which makes
        ' the hour conversion below a no-op.
        Call FindNewDays(Kin, HmervdKin, HourYpolOld, Kinrequest, Auth, Shmeresold, ShowMess, Shmeres, AddMissing, Force)

        If UpdKin1 Then
            Call GetPrevYpolEaAd(Kin.Ccode, Kin.Ecode, Kin.Ketos, KhmervYpol1, KhmervYpolAd1, YpolOldAd, YpolOldEa)
            ' Balances transferred into the year are subtracted only from 2021 onward; before that
            ' Khmervdadeia and Khmervdea stay 0.
            If Kin.Ketos >= 2021 Then Call GetMetafAdEa(Kin.Ccode, Kin.Ecode, Kin.Ketos, Khmervdadeia, Khmervdea)

            If Kin.Ipenth And Kinrequest Then
                If Kin.Kapod = 3 Then
                    ' For example, Shmeres 20000, Shmeresold 5000, previous allowance balance 2000
                    ' and transferred 1000 give 16000.
                    Kin.Khmeres = Shmeres - Shmeresold + KhmervYpolAd1 - Khmervdea
                    Shmeres = Shmeres - Shmeresold + KhmervYpolAd1 - Khmervdea
                    Call FixDays_NewAdeia(Kin, Shmeres)
                Else
                    ' Four-day/40-hour staff get four fifths of the days; the Integer assignment
                    ' rounds the result, so 20001 becomes 16001.
                    If Kin.Is4d40h Then Shmeres = Shmeres * 4 / 5
                    Shmeres = Shmeres - Shmeresold + KhmervYpol1 - Khmervdadeia
                    ' The result is rounded to whole days, as in 16400 to 16000.
                    If Kin.Kapod = 6 And Kin.Iepox = 0 Then Shmeres = RoundNum(Shmeres / 1000, 0) * 1000 'Ατομική μισθολογία
                    If Kin.Is4d40h Then
                        If Kin.IypalOrom = 1 Then
                            Kin.Khmeres = Shmeres * 1.4705882352941178
                            If Kin.Khmeres > 25000 Then Kin.Khmeres = 25000
                        Else
                            ' With 20 calendar days the factor is Round(25)*1.2/20 = 1.5, so 10000
                            ' becomes 15000 before the 27000 cap.
                            Kin.Khmeres = Shmeres * (Round(CountHmerol(Kin) * 5 / 4) * 1.2) / CountHmerol(Kin)
                            If Kin.Khmeres > 27000 Then Kin.Khmeres = 27000
                        End If
                    Else
                        Kin.Khmeres = Shmeres * 1.2 'Βάση υπολογισμού το 1.2 για πλήρη άδεια. Πολλαπλασιάζει επί 6/5 για να πάρει όπως και στην ημιαπασχ.
                    End If
                End If
                If Kin.Kapod = 6 Then
                    If Kin.Ipenth Then
                        If Kin.Khmeres > 25000 And Kin.IypalOrom = 1 Then Kin.Khmeres = 25000
                    Else
                        If Kin.Khmeres > 26000 Then Kin.Khmeres = 26000
                    End If
                End If
            Else
                ' Here the previous balance is added without the 1.2 multiplier used for the
                ' Ipenth case.
                If Kin.Is4d40h And Kin.Kapod <> 3 Then Shmeres = Shmeres * 4 / 5
                If Kin.Kapod <> 3 Then
                    Kin.Khmeres = Shmeres - Shmeresold + KhmervYpol1 - Khmervdadeia
                Else
                    Kin.Khmeres = Shmeres - Shmeresold + KhmervYpolAd1 - Khmervdea
                End If
                If Kin.Kapod = 6 And Kin.Iepox = 0 Then Kin.Khmeres = RoundNum(Kin.Khmeres / 1000, 0) * 1000  'Ατομική μισθολογία
                If Kinrequest Then
                    Shmeres = Kin.Khmeres
                    Call FixDays_NewAdeia(Kin, Shmeres)
                End If
            End If
        End If
        ' Taken leave is logged in days, e.g. 5000 shows as 5.000.
        Trace(25) = "Ληφθείσα Αδεια=" & Format(Shmeresold / 1000, "##0.000")
        If UpdKin2 Then
            If Kin.Khmeres < 0 Then Kin.Khmeres = 0
            If Kin.IypalOrom = 2 And HmervdKin <> 0 Then
                ' Hourly employees get hours in proportion to days; for example, 8000 days with
                ' HourYpolOld 64000 and HmervdKin 8000 gives 64000.
                Kin.Khour = RoundNum(Kin.Khmeres * (HourYpolOld / HmervdKin), 0)
            End If
            If Kin.Kapod = 6 And Kin.IcalcType <= 1 And Kinrequest Then
                ' The calendar limit applies when IergMonth exceeds 100, or when this is not the
                ' departure month.
                If Kin.IergMonth > 100 Or (Kin.IergMonth <= 100 And (Kin.Ketos <> Val(Mid(Kin.Iapoxorisi(0), 1, 4)) Or Kin.Kmonth <> Val(Mid(Kin.Iapoxorisi(0), 5, 2)))) Then
                    If Kin.IcalcType = 0 Then
                        ' A copy treated as regular work (Kapod 0) shows how many days the month
                        ' can hold; larger leave is cut to it and the 31-day calendar, leave days
                        ' and work days are rebuilt.
                        Call CopyKinData(Kin, KinYpol)
                        KinYpol.Kapod = 0
                        Call CalcHmerol(KinYpol, True)
                        If Kin.Khmeres >= KinYpol.Khmeres Then
                            Kin.Khmeres = KinYpol.Khmeres
                            If Kin.IypalOrom = 2 Then Kin.Khour = KinYpol.Khour
                            For days = 0 To 30 : Kin.Khmerol(days) = KinYpol.Khmerol(days) : Next
                            Call CalcHmAdeias(Kin, True, False, Hmeromhn)
                            Call CalcHmErg(Kin)
                        End If
                    Else
                        ' Otherwise, days, day counts and hours are each capped at the P total
                        ' minus the amount already used.
                        If Kin.Khmeres > (Kin.Phmeres - Kin.Hmeres) Then Kin.Khmeres = Kin.Phmeres - Kin.Hmeres
                        If Kin.Kdays > (Kin.Pdays - Kin.Days) Then Kin.Kdays = Kin.Pdays - Kin.Days
                        If Kin.Khour > (Kin.Phour - Kin.Hour) Then Kin.Khour = Kin.Phour - Kin.Hour
                    End If
                End If
            End If
        Else
            ' The four-fifths scaling is applied here only if the UpdKin1 step did not already do
            ' it.
            If Not UpdKin1 And Kin.Is4d40h And Kin.Kapod <> 3 Then Shmeres = Shmeres * 4 / 5
            If Kin.IypalOrom = 2 And HmervdKin <> 0 Then
                Kin.Khour = RoundNum(Kin.Khmeres * (HourYpolOld / HmervdKin), 0)
            End If
        End If
        Rs = Nothing
    End Sub

    ''' <summary>
    ''' Only Kin.Khmeres is changed: allowances are capped at 12500 when IypalOrom is 1 and at 13000
    ''' for any other value.
    ''' </summary>
    Private Sub FixDays_NewAdeia(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer)
        If Kin.Kapod = 3 Then
            If Kin.IypalOrom = 1 Then
                If Kin.Khmeres > 12500 Then Kin.Khmeres = 12500
            Else
                If Kin.Khmeres > 13000 Then Kin.Khmeres = 13000
            End If
        End If
    End Sub

End Module
