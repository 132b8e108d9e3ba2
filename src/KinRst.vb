''' <summary>
''' Form that creates Kins rows for the employee and company codes, year and month held on KinDt. On
''' confirmation by button or F10 it reads the matching Ergaz row. For each of three checked options
''' whose flag character in that row's field 64 is "1", it handles one Kapod value: it checks that
''' no Kins row exists yet, then fills the shared Kin record, runs the day, hour and amount
''' calculations, and writes it. RstRslt stays open for the whole run, KinRslt is reopened once per
''' option, and the form disposes itself after one run.
''' </summary>
Public Class KinRst
    Inherits System.Windows.Forms.Form
    Dim RstRslt As New ADODB.Recordset
    Dim KinRslt As New ADODB.Recordset
    Dim Kin As Kinrec

    Private Sub EisBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EisBut.Click
        Dim OldCount As Integer
        Dim OldFm As Integer
        Dim PrevHm As Long
        Dim PrevDay As Long
        Dim PrevYpEa As Long
        Dim PrevYpAd As Long

        On Error GoTo ErrLabel
        ' Quotes are doubled so the codes stay inside their SQL literals. A keyset cursor is used
        ' so RecordCount gives a real count; a forward-only cursor would report -1.
        RstRslt.Open("Select * From Ergaz Where Ecode='" & Replace(KinDt.Ecode.Text, "'", "''") & "' And Ccode='" & Replace(KinDt.Ccode.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            ' Company data for the current year is loaded before any calculation that relies on
            ' it.
            LoadDtComp(RstRslt.Fields(0).Value, Val(KinDt.Ketos.Text))
            ' All three options are skipped unless field 37 of the Ergaz row is 0.
            If RstRslt.Fields(37).Value = 0 Then
                Dim PrevKin As Kinrec
                ' The flag string is read 1-based, so position 15 controls this option. VB And
                ' evaluates both sides here.
                If Kins(1).CheckState = CheckState.Checked And Mid(RstRslt.Fields(64).Value, 15, 1) = "1" Then
                    KinRslt.Open("Select * From Kins Where Ecode='" & Replace(KinDt.Ecode.Text, "'", "''") & "' And Ccode='" & Replace(KinDt.Ccode.Text, "'", "''") & "' And Ketos=" & Val(KinDt.Ketos.Text) & " And Kmonth=" & Val(KinDt.Kmonth.Text) & " And Kapod=3", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    ' A Kins row is only created when none exists for this year, month and Kapod,
                    ' so a second run adds no duplicate.
                    If KinRslt.RecordCount <= 0 Then
                        Kin.Ccode = KinDt.Ccode.Text
                        Kin.Ecode = KinDt.Ecode.Text
                        Kin.Ketos = Val(KinDt.Ketos.Text)
                        Kin.Kmonth = Val(KinDt.Kmonth.Text)
                        Kin.Kapod = 3
                        ' Kin is shared across the three options and not re-initialised between
                        ' them, so the key fields must be set before this load.
                        LoadKinErg(Kin, RstRslt, True, False, True, True, False)
                        If Kin.Ketos = 2021 And GlComp.Cadia20 = 1 Then
                            PrevKin = Kin
                            With PrevKin
                                .Ketos = .Ketos - 1
                                .Kmonth = 12
                            End With
                            ' The 2021 case counts days for December of the previous year on a
                            ' copy, so Kin itself is unchanged.
                            CalcDays(PrevKin, OldCount, OldFm, False, False, True, True, True, True, True, False)
                            PrevDay = PrevKin.Khmeres
                        End If
                        If Kin.Ketos >= 2022 Then GetPrevYpolEaAd(Kin.Ccode, Kin.Ecode, Kin.Ketos, PrevHm, PrevDay, PrevYpEa, PrevYpAd)
                        ' The last flag argument is False only for 2021.
                        CalcDays(Kin, OldCount, OldFm, True, False, True, False, False, True, Kin.Ketos <> 2021, False)
                        If Kin.Khmeres <> 0 Then
                            ' Hours are scaled by the same ratio as the added days. For example,
                            ' Khmeres 20, PrevDay 5 and Khour 160 give 160 × 25 / 20 = 200. The
                            ' zero check avoids dividing by zero.
                            Kin.Khour = Kin.Khour * ((Kin.Khmeres + PrevDay) / Kin.Khmeres)
                        End If
                        Kin.Khmeres = Kin.Khmeres + PrevDay
                        ' A negative total clears both days and hours. The Kapod 7 path below
                        ' clears only days.
                        If Kin.Khmeres < 0 Then Kin.Khmeres = 0 : Kin.Khour = 0
                        CalcHmAsf(Kin)
                        CalcMis(Kin, 1, False, True, False)
                        ' Nothing is written unless one of the two amounts from CalcMis is
                        ' non-zero.
                        If Kin.Sapod <> 0 Or Kin.Skrat <> 0 Then
                            InsertBasics(Kin)
                            UpdateKins(Kin)
                            UpdateKinsIst(Kin)
                            UpdateKinsApd(Kin)
                        End If
                    End If
                    KinRslt.Close()
                End If
                If Kins(0).CheckState = CheckState.Checked And Mid(RstRslt.Fields(64).Value, 16, 1) = "1" Then
                    KinRslt.Open("Select * From Kins Where Ecode='" & Replace(KinDt.Ecode.Text, "'", "''") & "' And Ccode='" & Replace(KinDt.Ccode.Text, "'", "''") & "' And Ketos=" & Val(KinDt.Ketos.Text) & " And Kmonth=" & Val(KinDt.Kmonth.Text) & " And Kapod=7", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If KinRslt.RecordCount <= 0 Then
                        Kin.Ccode = KinDt.Ccode.Text
                        Kin.Ecode = KinDt.Ecode.Text
                        Kin.Ketos = Val(KinDt.Ketos.Text)
                        Kin.Kmonth = Val(KinDt.Kmonth.Text)
                        Kin.Kapod = 7
                        LoadKinErg(Kin, RstRslt, True, False, True, True, False)
                        If Kin.Ketos = 2021 And GlComp.Cadia20 = 1 Then
                            LoadDtComp(RstRslt.Fields(0).Value, Val(KinDt.Ketos.Text) - 1)
                            PrevKin = Kin
                            With PrevKin
                                .Ketos = .Ketos - 1
                                .Kmonth = 12
                            End With
                            CalcDays(PrevKin, OldCount, OldFm, False, False, True, True, True, True, True, False)
                            PrevHm = PrevKin.Khmeres
                            LoadDtComp(RstRslt.Fields(0).Value, Val(KinDt.Ketos.Text))
                        End If
                        If Kin.Ketos >= 2022 Then GetPrevYpolEaAd(Kin.Ccode, Kin.Ecode, Kin.Ketos, PrevHm, PrevDay, PrevYpEa, PrevYpAd)
                        CalcDays(Kin, OldCount, OldFm, True, False, True, True, False, True, Kin.Ketos <> 2021, False)
                        If Kin.Khmeres <> 0 Then
                            Kin.Khour = Kin.Khour * ((Kin.Khmeres + PrevHm) / Kin.Khmeres)
                        End If
                        Kin.Khmeres = Kin.Khmeres + PrevHm
                        If Kin.Khmeres < 0 Then Kin.Khmeres = 0
                        CalcHmAsf(Kin)
                        CalcMis(Kin, 1, False, True, False)
                        If Kin.Sapod <> 0 Or Kin.Skrat <> 0 Then
                            InsertBasics(Kin)
                            UpdateKins(Kin)
                            UpdateKinsIst(Kin)
                            UpdateKinsApd(Kin)
                        End If
                    End If
                    KinRslt.Close()
                End If
                ' The month decides which flag is tested. Month 3 tests character 13 and uses
                ' Kapod 1, while month 9 tests character 14 and uses Kapod 2. An empty month gives
                ' Val 0 and is treated as 4 or less.
                If Kins(2).CheckState = CheckState.Checked And ((Val(KinDt.Kmonth.Text) <= 4 And Mid(RstRslt.Fields(64).Value, 13, 1) = "1") Or (Val(KinDt.Kmonth.Text) >= 5 And Mid(RstRslt.Fields(64).Value, 14, 1) = "1")) Then
                    KinRslt.Open("Select * From Kins Where Ecode='" & Replace(KinDt.Ecode.Text, "'", "''") & "' And Ccode='" & Replace(KinDt.Ccode.Text, "'", "''") & "' And Ketos=" & Val(KinDt.Ketos.Text) & " And Kmonth=" & Val(KinDt.Kmonth.Text) & " And Kapod=" & IIf(Val(KinDt.Kmonth.Text) <= 4, 1, 2), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If KinRslt.RecordCount <= 0 Then
                        Kin.Ccode = KinDt.Ccode.Text
                        Kin.Ecode = KinDt.Ecode.Text
                        Kin.Ketos = Val(KinDt.Ketos.Text)
                        Kin.Kmonth = Val(KinDt.Kmonth.Text)
                        If Kin.Kmonth <= 4 Then Kin.Kapod = 1 Else Kin.Kapod = 2
                        LoadKinErg(Kin, RstRslt, True, False, True, True, False)
                        CalcDays(Kin, OldCount, OldFm, True, False, True, True, False, True, True, False)
                        CalcHmAsf(Kin)
                        CalcMis(Kin, 1, False, True, False)
                        If Kin.Sapod <> 0 Or Kin.Skrat <> 0 Then
                            InsertBasics(Kin)
                            UpdateKins(Kin)
                            UpdateKinsIst(Kin)
                            UpdateKinsApd(Kin)
                        End If
                    End If
                    KinRslt.Close()
                End If
            End If
        End If

        GoTo ExitLabel
ErrLabel:
        ' Errors numbered 40002 end the run without a message. Any other error is shown, and then
        ' the cleanup below still runs.
        If Err.Number <> 40002 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If

ExitLabel:
        ' This runs on both the normal path and the error path. The recordsets are released and
        ' the form is disposed, so each opening of the form handles exactly one run.
        If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
        On Error GoTo 0
        RstRslt = Nothing
        KinRslt = Nothing
        Me.Dispose()
    End Sub

    Private Sub KinRst_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.F10 Then
            eventArgs.Handled = True
            ' F10 gives the same result as pressing the button.
            EisBut_Click(EisBut, New System.EventArgs())
        End If
    End Sub

    Private Sub KinRst_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Kin.Initialize()

        ' The form is centred inside the area given by MainClWid and MainClHei.
        Me.Left = CInt((MainClWid - Me.Width) / 2)
        Me.Top = CInt((MainClHei - Me.Height) / 2)
        ' The label on the third option depends on the month, using the same four-month split that
        ' chooses between Kapod 1 and 2.
        If Val(KinDt.Kmonth.Text) <= 4 Then
            Kins(2).Text = Kins(2).Text & " Πάσχα"
        Else
            Kins(2).Text = Kins(2).Text & " Χριστουγέννων"
        End If
    End Sub
End Class
