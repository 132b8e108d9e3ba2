' Runs a monthly timesheet form: a grid of 42 day cells, each with a day checkbox (Xhmer), two
' status checkboxes (Xadia, Xasth) and four time boxes (Xora1–Xora4). Load reads the month and
' year from KinDt and starts the grid on the Monday on or before the 1st. It fills labels and
' times from Wores and check states from the Whmer, Wadia and Wasth strings. Cells outside the
' month, or outside every Wproslipsi/Wapoxorisi range, are disabled. FrmLoad is True during Load
' so that handlers which test it skip CalcErg until a single recalculation at the end; the
' time-box Leave handlers call CalcErg without that test.
Partial Public Class KinsHmer2
    Inherits System.Windows.Forms.Form


    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click

        KinsHmerHlp.ShowDialog()

    End Sub


    ''' <summary>
    ''' Offers three choices through LbPopUp and reads the answer from PopSelected: 1 prints the
    ''' form itself, 2 opens KinsHmerApot, and 3 (the last entry) or 0 leaves without printing.
    ''' </summary>
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        ' Any error on the print path jumps to ErrorHandler, so the buttons hidden for printing
        ' are always made visible again.
        On Error GoTo ErrorHandler
        'Αποτελέσματα εκτύπωσης
        PopStr = "Ωραρίου|Αποτελεσμάτων|Εξοδος|"
        LbPopUp.ShowDialog()
        If PopSelected = 3 Or PopSelected = 0 Then Exit Sub

        If PopSelected = 1 Then 'Εκτύπωση φόρμας

            ' Landscape is set on the dialog's settings before it is shown, so it is the
            ' preselected orientation; on OK those settings are handed to PrintForm1.
            ComDlgPrint.PrinterSettings.DefaultPageSettings.Landscape = True

            If ComDlgPrint.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                PrintForm1.PrinterSettings = ComDlgPrint.PrinterSettings
                ' The four buttons are hidden only while the client area is captured, so they do
                ' not appear on paper, and are restored right after Print returns.
                PrtBut.Visible = False
                ExitBut.Visible = False
                Zerobut.Visible = False
                SaveBut.Visible = False
                PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)

                PrtBut.Visible = True
                ExitBut.Visible = True
                Zerobut.Visible = True
                SaveBut.Visible = True
            Else
                ' Reached when the user closes the print dialog with anything other than OK.
                MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
            End If
        Else 'Εκτύπωση φύλλου απασχόλησης
            KinsHmerApot.ShowDialog()
        End If

        Exit Sub
' Reached only through On Error; visibility is restored even if the error came before the buttons
' were hidden.
ErrorHandler:
        PrtBut.Visible = True
        ExitBut.Visible = True
        Zerobut.Visible = True
        SaveBut.Visible = True
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Exit Sub

    End Sub


    ''' <summary>
    ''' Selecting from position 0 means typing replaces the old value instead of inserting into it;
    ''' every text box here uses the same Enter pattern.
    ''' </summary>
    Private Sub Xmo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xmo.Enter
        Xmo.SelectionStart = 0
        Xmo.SelectionLength = Xmo.MaxLength
    End Sub

    Private Sub Xmo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xmo.Leave

        ' The text is normalized by FixNumTxt before CDbl reads it into Wmo, which is the only
        ' field here whose value is kept in a variable.
        FixNumTxt(Xmo, 6, False)
        Wmo = CDbl(Xmo.Text)
        ' While FrmLoad is True the recalculation is skipped, because Load runs CalcErg once when
        ' it finishes.
        If Not FrmLoad Then CalcErg(False)

    End Sub

    Private Sub Xypererg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XyperErg.Enter
        XyperErg.SelectionStart = 0
        XyperErg.SelectionLength = XyperErg.MaxLength
    End Sub

    Private Sub Xypererg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XyperErg.Leave

        ' Unlike Xmo, this and the following single-box Leave handlers only normalize the text and
        ' neither store a value nor recalculate.
        FixNumTxt(XyperErg, 1, False)

    End Sub

    Private Sub Xepipl_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xepipl.Enter
        Xepipl.SelectionStart = 0
        Xepipl.SelectionLength = Xepipl.MaxLength
    End Sub

    Private Sub Xepipl_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xepipl.Leave

        FixNumTxt(Xepipl, 1, False)

    End Sub

    Private Sub Xyper_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xyper.Enter
        ' Xyper is a control array; GetIndex maps the sending box to its slot so one handler
        ' serves every element.
        Dim Index As Short = Xyper.GetIndex(eventSender)
        Xyper(Index).SelectionStart = 0
        Xyper(Index).SelectionLength = Xyper(Index).MaxLength
    End Sub

    Private Sub Xyper_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xyper.Leave
        Dim Index As Short = Xyper.GetIndex(eventSender)

        FixNumTxt(Xyper(Index), 1, False)

    End Sub

    Private Sub Xnyxt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xnyxt.Enter
        Xnyxt.SelectionStart = 0
        Xnyxt.SelectionLength = Xnyxt.MaxLength
    End Sub

    Private Sub Xnyxt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xnyxt.Leave

        FixNumTxt(Xnyxt, 1, False)

    End Sub

    Private Sub Xargies_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xargies.Enter
        Xargies.SelectionStart = 0
        Xargies.SelectionLength = Xargies.MaxLength
    End Sub

    Private Sub Xargies_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xargies.Leave

        FixNumTxt(Xargies, 1, False)

    End Sub

    Private Sub XnyxtArg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XnyxtArg.Enter
        XnyxtArg.SelectionStart = 0
        XnyxtArg.SelectionLength = XnyxtArg.MaxLength
    End Sub

    Private Sub XnyxtArg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XnyxtArg.Leave

        FixNumTxt(XnyxtArg, 1, False)

    End Sub

    Private Sub Xapus_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xapus.Enter
        Xapus.SelectionStart = 0
        Xapus.SelectionLength = Xapus.MaxLength
    End Sub

    Private Sub Xapus_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xapus.Leave

        FixNumTxt(Xapus, 1, False)

    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        ' Disposing closes and frees the form; Escape in KinsHmer2_KeyDown reaches this same
        ' routine.
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Enter and Down both move forward and Up moves back, through Lbmodule with FldCnt (set by
    ''' CountCtrls at load) and the TabIndex of the focused control; Handled stops the keys' default
    ''' processing.
    ''' </summary>
    Private Sub KinsHmer2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
        End Select
    End Sub


    Private Sub Xhmer_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xhmer.CheckStateChanged
        Dim Index As Short = Xhmer.GetIndex(eventSender)

        ' Unchecking a day wipes its four times and forces both status boxes off, so a day that is
        ' not worked keeps no hours or status.
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Xora1(Index).Text = ""
            Xora2(Index).Text = ""
            Xora3(Index).Text = ""
            Xora4(Index).Text = ""
            ' If Xadia was checked, this fires Xadia_CheckStateChanged, which re-enables the time
            ' boxes of the cell.
            Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
            ' Clearing a checked box runs Xasth_CheckStateChanged, and that pass re-enables the
            ' four time boxes of the cell.
            Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If Not FrmLoad Then CalcErg(False)
    End Sub

    Private Sub Xasth_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xasth.CheckStateChanged
        Dim Index As Short = Xasth.GetIndex(eventSender)

        ' A status box is forced back off when the cell has a nonzero sum of Xhours columns 4 and
        ' 5, when the other status box is checked, or when the day is unchecked. For example, if
        ' Xadia is already checked, ticking Xasth resets it at once. The reset re-enters this
        ' handler once, and that pass finds it already Unchecked.
        If Xhours(Index, 4) + Xhours(Index, 5) <> 0 Or Xadia(Index).CheckState = System.Windows.Forms.CheckState.Checked Or Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
        ' The time boxes are editable only while both status boxes are off; these four lines
        ' rebuild that state from the current checks.
        Xora1(Index).Enabled = (Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked And Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked)
        Xora2(Index).Enabled = (Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked And Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked)
        Xora3(Index).Enabled = (Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked And Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked)
        Xora4(Index).Enabled = (Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked And Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked)
        If Not FrmLoad Then CalcErg(False)
    End Sub

    Private Sub Xadia_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xadia.CheckStateChanged
        Dim Index As Short = Xadia.GetIndex(eventSender)

        ' Mirror of the Xasth rule with the roles swapped, so these two handlers keep at most one
        ' of the two status boxes checked for a cell.
        If Xhours(Index, 4) + Xhours(Index, 5) <> 0 Or Xasth(Index).CheckState = System.Windows.Forms.CheckState.Checked Or Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
        Xora1(Index).Enabled = (Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked And Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked)
        Xora2(Index).Enabled = (Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked And Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked)
        Xora3(Index).Enabled = (Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked And Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked)
        Xora4(Index).Enabled = (Xasth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked And Xadia(Index).CheckState = System.Windows.Forms.CheckState.Unchecked)
        If Not FrmLoad Then CalcErg(False)
    End Sub

    Private Sub Xora1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora1.Enter
        Dim Index As Short = Xora1.GetIndex(eventSender)
        Xora1(Index).SelectionStart = 0
        Xora1(Index).SelectionLength = Xora1(Index).MaxLength
    End Sub

    Private Sub Xora1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora1.Leave
        ' Every time-box Leave handler clears the text of an unchecked day before normalizing it,
        ' so an unchecked day never keeps a time.
        Dim Index As Short = Xora1.GetIndex(eventSender)
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Xora1(Index).Text = ""

        ' The second FixOra argument is True for Xora1 and Xora3 and False for Xora2 and Xora4.
        FixOra(Xora1(Index), True)

        ' Unlike the other handlers, this runs CalcErg without testing FrmLoad.
        CalcErg(False)
    End Sub

    Private Sub Xora2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora2.Enter
        Dim Index As Short = Xora2.GetIndex(eventSender)
        Xora2(Index).SelectionStart = 0
        Xora2(Index).SelectionLength = Xora2(Index).MaxLength
    End Sub

    Private Sub Xora2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora2.Leave
        Dim Index As Short = Xora2.GetIndex(eventSender)
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Xora2(Index).Text = ""

        FixOra(Xora2(Index), False)

        CalcErg(False)
    End Sub

    Private Sub Xora3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora3.Enter
        Dim Index As Short = Xora3.GetIndex(eventSender)
        Xora3(Index).SelectionStart = 0
        Xora3(Index).SelectionLength = Xora3(Index).MaxLength
    End Sub

    Private Sub Xora3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora3.Leave
        Dim Index As Short = Xora3.GetIndex(eventSender)
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Xora3(Index).Text = ""

        FixOra(Xora3(Index), True)

        CalcErg(False)
    End Sub

    Private Sub Xora4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora4.Enter
        Dim Index As Short = Xora4.GetIndex(eventSender)
        Xora4(Index).SelectionStart = 0
        Xora4(Index).SelectionLength = Xora4(Index).MaxLength
    End Sub

    Private Sub Xora4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora4.Leave
        Dim Index As Short = Xora4.GetIndex(eventSender)
        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Xora4(Index).Text = ""

        FixOra(Xora4(Index), False)

        CalcErg(False)
    End Sub


    Private Sub Zerobut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Zerobut.Click
        ' Nothing is cleared unless the user answers Yes.
        If (MsgBox("Ολα τα στοιχεία θα διαγραφούν; Συνέχεια", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No) Then Exit Sub
        For I As Byte = 0 To 41
            ' Unchecking a checked day also fires Xhmer_CheckStateChanged for that cell, which
            ' clears its status boxes and, after load, recalculates. Cells already unchecked raise
            ' no event.
            Xhmer(I).CheckState = System.Windows.Forms.CheckState.Unchecked
            Xora1(I).Text = ""
            Xora2(I).Text = ""
            Xora3(I).Text = ""
            Xora4(I).Text = ""
        Next I
        CalcErg(False)
    End Sub


    ''' <summary>
    ''' Returns True when Wdate falls inside any of the ten Wproslipsi/Wapoxorisi slots; a slot with
    ''' both values blank is skipped. Wdate is passed ByRef but never changed.
    ''' </summary>
    Private Function EnergDay(ByRef Wdate As Date) As Boolean
        Dim EnMmr(1) As Date

        EnergDay = False
        For I As Byte = 0 To 9
            If Trim(Wproslipsi(I)) & Trim(Wapoxorisi(I)) <> "" Then
                'Initialize to month's boundaries
                EnMmr(0) = "01" & "/" & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text
                EnMmr(1) = GetMaxMonthDay(Val(KinDt.Ketos.Text), Val(KinDt.Kmonth.Text)) & "/" & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text
                ' The stored value is read with characters 1–4 as year, 5–6 as month and 7–8 as
                ' day, rebuilt as day/month/year text and converted to Date on assignment, which
                ' depends on the culture's date order.
                If Trim(Wproslipsi(I)) <> "" Then EnMmr(0) = Mid(Wproslipsi(I), 7, 2) & "/" & Mid(Wproslipsi(I), 5, 2) & "/" & Mid(Wproslipsi(I), 1, 4)
                If Trim(Wapoxorisi(I)) <> "" Then EnMmr(1) = Mid(Wapoxorisi(I), 7, 2) & "/" & Mid(Wapoxorisi(I), 5, 2) & "/" & Mid(Wapoxorisi(I), 1, 4)
                ' Both ends are inclusive, and the first matching slot ends the search.
                If Wdate >= EnMmr(0) And Wdate <= EnMmr(1) Then
                    EnergDay = True
                    Exit Function
                End If
            End If
        Next I

    End Function

    Private Sub KinsHmer2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Setting check states below fires the CheckStateChanged handlers; with FrmLoad True they
        ' still apply their rules but skip CalcErg.
        FrmLoad = True

        'Help file initializations
        WopenWin = False

        DatPos = 0
        Text = Text & KinDt.Kmonth.Text & "/" & KinDt.Ketos.Text
        DetLbl.Text = Trim(KinDt.Eepon.Text) & " " & Trim(KinDt.Eonoma.Text) & " - " & KinDt.Kmonth.Text & "/" & KinDt.Ketos.Text

        Dim Wdate As Date
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        ' Centers the form within the area given by MainClWid and MainClHei.
        Left = (MainClWid - Width) / 2
        Top = (MainClHei - Height) / 2

        Wdate = "01" & "/" & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text


        ' With Monday as the first day, Weekday gives 1 for Monday through 7 for Sunday. If the
        ' 1st is a Wednesday (3), DatPos becomes 2, Wdate moves back two days, and the 1st lands
        ' in cell 2.
        If Not Weekday(Wdate, FirstDayOfWeek.Monday) = 1 Then
            DatPos = Weekday(Wdate, FirstDayOfWeek.Monday) - 1
            Wdate = Date.FromOADate(Wdate.ToOADate - DatPos)
        End If

        ' The counters are reset because the loop below only adds to them.
        WorkDays(0) = 0 : WorkDays(1) = 0 : Xdays(2) = 0
        For I As Byte = 0 To 41
            If Month(Wdate) = Val(KinDt.Kmonth.Text) Then
                Xhmer(I).Text = Strings.Left(Hmera(Wdate), 3) & " " & DateAndTime.Day(Wdate) & "/" & Month(Wdate)
                Xora1(I).Text = Trim(Wores(I, 0))
                Xora2(I).Text = Trim(Wores(I, 1))
                Xora3(I).Text = Trim(Wores(I, 2))
                Xora4(I).Text = Trim(Wores(I, 3))
                ' In-month days outside every employment range are disabled; Xdays(2) counts those
                ' that still carry stored times.
                If EnergDay(Wdate) = False Then
                    Xhmer(I).Enabled = False : Xadia(I).Enabled = False : Xasth(I).Enabled = False : Xora1(I).Enabled = False
                    Xora2(I).Enabled = False : Xora3(I).Enabled = False : Xora4(I).Enabled = False
                    If Trim(Wores(I, 0)) & Trim(Wores(I, 1)) & Trim(Wores(I, 2)) & Trim(Wores(I, 3)) <> "" Then Xdays(2) = Xdays(2) + 1
                End If
                ' WorkDays(0) counts Monday to Friday and WorkDays(1) counts Monday to Saturday,
                ' only for days inside the month.
                If Weekday(Wdate, FirstDayOfWeek.Monday) >= 1 And Weekday(Wdate, FirstDayOfWeek.Monday) <= 5 Then WorkDays(0) = WorkDays(0) + 1
                If Weekday(Wdate, FirstDayOfWeek.Monday) >= 1 And Weekday(Wdate, FirstDayOfWeek.Monday) <= 6 Then WorkDays(1) = WorkDays(1) + 1
            Else
                ' Cells before or after the month are always disabled. They are shown checked with
                ' their stored times only when Wores holds a time for that row.
                Xhmer(I).Enabled = False : Xadia(I).Enabled = False : Xasth(I).Enabled = False : Xora1(I).Enabled = False
                Xora2(I).Enabled = False : Xora3(I).Enabled = False : Xora4(I).Enabled = False
                If Month(Wdate) < Val(KinDt.Kmonth.Text) Then Xhmer(I).Text = Strings.Left(Hmera(Wdate), 3) & " " & DateAndTime.Day(Wdate) & "/" & Month(Wdate)
                If Trim(Wores(I, 0)) & Trim(Wores(I, 1)) & Trim(Wores(I, 2)) & Trim(Wores(I, 3)) <> "" Then Xhmer(I).CheckState = System.Windows.Forms.CheckState.Checked : Xhmer(I).Text = Strings.Left(Hmera(Wdate), 3) & " " & DateAndTime.Day(Wdate) & "/" & Month(Wdate) : Xora1(I).Text = Trim(Wores(I, 0)) : Xora2(I).Text = Trim(Wores(I, 1)) : Xora3(I).Text = Trim(Wores(I, 2)) : Xora4(I).Text = Trim(Wores(I, 3)) Else Xhmer(I).CheckState = System.Windows.Forms.CheckState.Unchecked : Xhmer(I).Text = Strings.Left(Hmera(Wdate), 3) & " " & DateAndTime.Day(Wdate) & "/" & Month(Wdate)
            End If
            If I <= GetMaxMonthDay(Val(KinDt.Ketos.Text), Val(KinDt.Kmonth.Text)) - 1 Then
                ' Xhmer is set first because the status handlers force a box off while its day is
                ' unchecked.
                Xhmer(I + DatPos).CheckState = Val(Mid(Whmer, I + 1, 1))
                Xadia(I + DatPos).CheckState = Val(Mid(Wadia, I + 1, 1))
                Xasth(I + DatPos).CheckState = Val(Mid(Wasth, I + 1, 1))
            End If
            ' Steps one day through the OLE date value, so month and year boundaries need no
            ' special case.
            Wdate = Date.FromOADate(Wdate.ToOADate + 1)
        Next I
        ' A Wweek of 5 or 6 replaces the matching counted total with Wergdays.
        If Wweek = 5 Then WorkDays(0) = Wergdays
        If Wweek = 6 Then WorkDays(1) = Wergdays

        ' FrmLoad is cleared only after every cell is filled, and CalcErg then runs once on the
        ' complete grid.
        FrmLoad = False
        CalcErg(False)
    End Sub
End Class
