''' <summary>
''' Form that loads one record from the Ergaz table for the year and month of Sdate, runs the pay
''' calculation on it and shows the resulting amounts, then recalculates when the user types a new
''' amount into Wmikta. On load the record is read into the shared CalcKin structure through
''' LoadKinErg and InitMisth. LbCalcMis.CalcMis then runs with mode 1, and LoadRslt fills the
''' fields. FindKath, called by the Calc button and by Return or F10, shifts Kmisthos by the gap
''' between the typed amount and Sapod. It reruns CalcMis with mode 0 and redisplays. All amounts
''' are kept as integer hundredths.
''' </summary>
Public Class ErgKath

    ''' <summary>
    ''' Shared by load, FindKath and LoadRslt; it is filled once on load and then adjusted and
    ''' recalculated in place.
    ''' </summary>
    Dim CalcKin As Lbprog.Kinrec

    Dim I As Short
    Dim FldCnt As Short


    Private Sub CalcBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CalcBut.Click
        FindKath()
    End Sub


    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Dispose()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Ctrl As Control

        Ctrl = CType(sender, Control)
        ' A click on a control whose name doesn't start with "Find" and that isn't a Button
        ' reactivates the form.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub

    Private Sub ErgKath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Sql As String
        Dim Temprs As New ADODB.Recordset

        Dim ctls As New List(Of Control)
        ' Walks the tab order from the form so each reachable control gets the shared ForAll_Click
        ' handler.
        Dim c As Control = GetNextControl(Me, True)
        ctls.Add(c)
        While (c IsNot Nothing)
            c = GetNextControl(c, True)
            If c IsNot Nothing Then
                ctls.Add(c)
            End If
        End While
        For Each c In ctls
            AddHandler c.Click, AddressOf ForAll_Click
        Next
        ' Centres the form within the main client area.
        Left = CInt((Lbmodule.MainClWid - Width) / 2)
        Top = CInt((Lbmodule.MainClHei - Height) / 2)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Warn.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)

        CalcKin.Initialize()
        CalcKin.Ketos = Year(Sdate)
        CalcKin.Kmonth = Month(Sdate)
        CalcKin.Kapod = 0
        ' Gcode(11) carries two fixed-width keys, characters 1–10 for Ccode and 11–20 for Ecode;
        ' each is trimmed and quotes are doubled for the SQL literal.
        Sql = "Select * From Ergaz Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'"

        Temprs.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Temprs.RecordCount > 0 Then

            LoadKinErg(CalcKin, Temprs, True, False, False, False, False)
            ' The date text holds the year in positions 1–4, the month in 5–6 and the day in 7–8.
            ' If it falls in the period month, its day becomes "01"; the next line sets the end
            ' date's day to the month's last day.
            If Val(Mid(CalcKin.Iproslipsi(0), 1, 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iproslipsi(0), 5, 2)) = CalcKin.Kmonth Then Mid(CalcKin.Iproslipsi(0), 7, 2) = "01"
            If Val(Mid(CalcKin.Iapoxorisi(0), 1, 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iapoxorisi(0), 5, 2)) = CalcKin.Kmonth Then Mid(CalcKin.Iapoxorisi(0), 7, 2) = GetMaxMonthDay(Year(Sdate), Month(Sdate))
            InitMisth(CalcKin, Temprs, True, True, False)
            Call LbCalcMis.CalcMis(CalcKin, 1, False, True, False)
            ' Kprokat(0) and Kdaneio are folded into Splhr and cleared, so later recalculations
            ' don't count them twice.
            CalcKin.Splhr = CalcKin.Splhr + CalcKin.Kprokat(0) + CalcKin.Kdaneio
            CalcKin.Kprokat(0) = 0
            CalcKin.Kdaneio = 0
            LoadRslt()
        End If
        Temprs.Close()
        Temprs = Nothing
    End Sub

    Private Sub ErgKath_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                FindKath()
                ' Reselects the amount text so the next value can be typed over it.
                Wmikta_Enter(Wmikta, New System.EventArgs())
        End Select

    End Sub

    Private Sub LoadRslt()
        ' Values are hundredths, so 123456 shows as 1,234.56.
        Wmikta.Text = Format(CalcKin.Sapod / 100, "###,##0.00")
        ' Twelve rows whose labels start at Lbl index 3; the five rows below use labels from index
        ' 15.
        For I = 0 To 11
            Lbl.Item(I + 3).Text = CalcKin.KtamLekt(I)
            Wergaz.Item(I).Text = Format(CalcKin.KergazAx(I, 0) / 100, "###,##0.00")
            Wergod.Item(I).Text = Format(CalcKin.KergodAx(I, 0) / 100, "###,##0.00")
        Next
        For I = 0 To 4
            Lbl.Item(I + 15).Text = CalcKin.KepidLekt(I)
            Wepid.Item(I).Text = Format(CalcKin.KepidAxia(I) / 100, "###,##0.00")
        Next
        Wxart.Item(0).Text = Format(CalcKin.KergazXart / 100, "###,##0.00")
        Wxart.Item(1).Text = Format(CalcKin.KergodXart / 100, "###,##0.00")
        Woga.Item(0).Text = Format(CalcKin.KergazOga / 100, "###,##0.00")
        Woga.Item(1).Text = Format(CalcKin.KergodOga / 100, "###,##0.00")
        Wforos.Text = Format((CalcKin.Kfmy(0) + CalcKin.Kfmy(1)) / 100, "###,##0.00")
        WeisfAll.Text = Format(CalcKin.KeisfAll / 100, "###,##0.00")
        Weee.Text = Format(CalcKin.Keee / 100, "###,##0.00")
        Wmee.Text = Format(CalcKin.Kmee(0) / 100, "###,##0.00")
        Wplhr.Text = Format(CalcKin.Splhr / 100, "###,##0.00")
        ' Sums Sapod, column 0 of KergodAx rows 0–7, KergodXart and KergodOga.
        Wkostos.Text = Format((CalcKin.Sapod + CalcKin.KergodAx(0, 0) + CalcKin.KergodAx(1, 0) + CalcKin.KergodAx(2, 0) + CalcKin.KergodAx(3, 0) + CalcKin.KergodAx(4, 0) + CalcKin.KergodAx(5, 0) + CalcKin.KergodAx(6, 0) + CalcKin.KergodAx(7, 0) + CalcKin.KergodXart + CalcKin.KergodOga) / 100, "###,##0.00")
    End Sub

    Private Sub FindKath()
        ' Runs the Leave handler first so FixNumTxt normalises the text to two decimals before
        ' CInt reads it.
        Wmikta_Leave(Wmikta, New System.EventArgs())
        ' With Sapod 100000 and 1,050.00 typed, CInt gives 1050, then 105000, so Kmisthos rises by
        ' 5000 before the recalculation. CInt drops the decimals by rounding.
        CalcKin.Kmisthos = CalcKin.Kmisthos + CInt(Wmikta.Text) * 100 - CalcKin.Sapod
        LbCalcMis.CalcMis(CalcKin, 0, False, False, False)
        LoadRslt()
    End Sub

    Private Sub Wmikta_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Wmikta.Enter
        ' Selects the whole text on entry.
        Wmikta.SelectionStart = 0
        Wmikta.SelectionLength = Wmikta.MaxLength
    End Sub
    Private Sub Wmikta_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Wmikta.Leave
        FixNumTxt(Wmikta, 2, True)
    End Sub

End Class
