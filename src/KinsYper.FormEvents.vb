' A data-entry form for a monthly overtime log keeps 60 rows in the Lbprog arrays and shows them
' as four pages of 15 rows. LoadPage copies the page at PageNo into the control arrays, and
' SavePage validates those controls and writes them back to the same slice, so every page change,
' close or recalculation saves first. CalcYper calls SavePage(False) and then totals both
' time-pair columns over all 60 rows. Copy records a source row in Cpage and Ci, and paste copies
' that stored row into row Cindex, which each Leave handler updates.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Public Class KinsYper
    Inherits System.Windows.Forms.Form

    Private Sub CopyPict_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CopyPict.Click
        ' A row with day 0 is empty, so there is nothing to copy.
        If CDbl(DayRenamed.Item(Cindex).Text) = 0 Then Exit Sub

        Cpage = PageNo
        Ci = Cindex

    End Sub

    Private Sub KinsYper_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SavePage(True)
        If ErrNo Then
            eventArgs.Cancel = True
        Else
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Paste is refused while the target row has no day or until a copy has set Cpage and Ci, which
    ''' start at -1 on load.
    ''' </summary>
    Private Sub PastePict_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PastePict.Click
        If CDbl(DayRenamed.Item(Cindex).Text) = 0 _
            Or Cpage = -1 _
            Or Ci = -1 Then
            Exit Sub
        End If

        ' Copies from the saved arrays, not from the controls, so the source row's content is
        ' whatever its last save wrote. For example, Cpage 2 and Ci 4 read slot 2*15+4 = 34.
        Types(Cindex).SelectedIndex = Lbprog.Wtypes(Cpage * 15 + Ci)
        Apo(Cindex).Text = Lbprog.Wyapo(Cpage * 15 + Ci)
        Eos(Cindex).Text = Lbprog.Wyeos(Cpage * 15 + Ci)
        Oapo(Cindex).Text = Lbprog.Woapo(Cpage * 15 + Ci)
        Oeos(Cindex).Text = Lbprog.Woeos(Cpage * 15 + Ci)
        ' Dates are stored as eight digits and shown with slashes, e.g. "12345678" becomes
        ' "12/34/5678". An empty source date leaves the target's current date untouched.
        If Trim(Lbprog.Wrepo(Cpage * 15 + Ci)) <> "" Then
            Repo(Cindex).Text = Mid(Lbprog.Wrepo(Cpage * 15 + Ci), 1, 2) & "/" & Mid(Lbprog.Wrepo(Cpage * 15 + Ci), 3, 2) & "/" & Mid(Lbprog.Wrepo(Cpage * 15 + Ci), 5, 4)
        End If

        CalcYper()

    End Sub

    Private Sub Repo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repo.Enter
        Dim Index As Short = Repo.GetIndex(eventSender)
        'Επιλεγμένο το κείμενο
        Repo.Item(Index).SelectionStart = 0
        Repo.Item(Index).SelectionLength = Repo.Item(Index).MaxLength


    End Sub

    Private Sub Repo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Repo.Leave
        Dim Index As Short = Repo.GetIndex(eventSender)
        Dim DateString As String

        DateString = Trim(Repo.Item(Index).Text)

        ' If FixDate rejects a non-empty entry, the field is cleared. Otherwise the text left in
        ' DateString is written back.
        If DateString <> "" And Not FixDate(DateString) Then DateString = ""
        Repo.Item(Index).Text = DateString

        ' Recording the last row left makes copy and paste act on that row.
        Cindex = Index

    End Sub

    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Dim Index As Short = Cal.GetIndex(eventSender)
        Lbcalendar.ShowDialog()
        ' The calendar dialog is modal, so Lbprog.Wdate is read only after it closes.
        Repo.Item(Index).Text = Lbprog.Wdate

    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    Private Sub KinsYper_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        KeysEnabled = True

        Dim element As System.Windows.Forms.Form
        Me.Text = "Ημερολόγιο Υπερωρίων " & KinDt.Kmonth.Text & "/" & KinDt.Ketos.Text

        'Set Colors
        element = Me
        FixColors(element)

        CountCtrls(Me, FldCnt)

        ' Centres the form within the MainClWid by MainClHei area.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2

        PageNo = 0

        ErrNo = 0

        ' -1 marks that no row has been copied yet, which makes paste a no-op.
        Cpage = -1
        Ci = -1
        Cindex = 0

        LoadPage()

        CalcYper()

    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click

        SavePage(True)

        ' ErrNo is set both by row validation and by the repeated-day check, and either one keeps
        ' the user on the current page.
        If ErrNo <> 0 Then Exit Sub

        ' Pages wrap around: Next from page 3 goes to page 0.
        If PageNo < 3 Then
            PageNo = PageNo + 1
        Else
            PageNo = 0
        End If

        Call LoadPage()

    End Sub

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click

        SavePage(True)

        If ErrNo <> 0 Then Exit Sub

        ' Prev from page 0 goes to page 3.
        If PageNo > 0 Then
            PageNo = PageNo - 1
        Else
            PageNo = 3
        End If

        Call LoadPage()

    End Sub

    Private Sub LoadPage()

        I = 0

        Do While I <= 14

            DayRenamed.Item(I).Text = CStr(Lbprog.Wday(PageNo * 15 + I))
            Types(I).SelectedIndex = Lbprog.Wtypes((PageNo * 15) + I)
            Apo(I).Text = Lbprog.Wyapo((PageNo * 15) + I)
            Eos(I).Text = Lbprog.Wyeos((PageNo * 15) + I)
            Oapo(I).Text = Lbprog.Woapo((PageNo * 15) + I)
            Oeos(I).Text = Lbprog.Woeos((PageNo * 15) + I)

            ' The date field is cleared when the stored date is blank, so a value from the
            ' previously shown page does not remain.
            If Trim(Lbprog.Wrepo((PageNo * 15) + I)) <> "" Then
                Repo.Item(I).Text = Mid(Lbprog.Wrepo((PageNo * 15) + I), 1, 2) & "/" & _
                    Mid(Lbprog.Wrepo((PageNo * 15) + I), 3, 2) & "/" & _
                    Mid(Lbprog.Wrepo((PageNo * 15) + I), 5, 4)
            Else
                Repo.Item(I).Text = ""
            End If

            I = I + 1

        Loop

    End Sub

    Private Sub SavePage(ByVal Show As Boolean)

        ' Only rows with a non-zero day are checked. Type index 0 counts as no type, and each time
        ' pair must be both filled or both empty, with at least one pair present.
        ErrNo = 0

        I = 0
        Do While I <= 14

            If Val(DayRenamed.Item(I).Text) <> 0 Then
                ' This error is reported and blocks the save whatever Show is.
                If Types(I).SelectedIndex = 0 Then
                    Call ErrMess(75, "", "", 0)
                    ErrNo = 1
                    Exit Do
                End If

                If (Trim(Apo.Item(I).Text) <> "" And Trim(Eos.Item(I).Text) = "") _
                 Or (Trim(Apo.Item(I).Text) = "" And Trim(Eos.Item(I).Text) <> "") _
                 Or (Trim(Oapo.Item(I).Text) <> "" And Trim(Oeos.Item(I).Text) = "") _
                 Or (Trim(Oapo.Item(I).Text) = "" And Trim(Oeos.Item(I).Text) <> "") _
                 Or (Trim(Apo.Item(I).Text) = "" And Trim(Eos.Item(I).Text) = "" And Trim(Oapo.Item(I).Text) = "" And Trim(Oeos.Item(I).Text) = "") Then
                    ' With Show False, an incomplete row sets no ErrNo, so the write-back below
                    ' still runs and CalcYper can total a partly entered page.
                    If Show Then
                        Call ErrMess(76, "", "", 0)
                        ErrNo = 1
                    End If
                    Exit Do
                End If
            End If

            I = I + 1

        Loop

        If ErrNo = 0 Then

            I = 0
            Do While I <= 14

                Lbprog.Wday(PageNo * 15 + I) = CByte(DayRenamed.Item(I).Text)
                Lbprog.Wtypes(PageNo * 15 + I) = CByte(Types(I).SelectedIndex)
                Lbprog.Wyapo(PageNo * 15 + I) = Apo.Item(I).Text
                Lbprog.Wyeos(PageNo * 15 + I) = Eos.Item(I).Text
                Lbprog.Woapo(PageNo * 15 + I) = Oapo.Item(I).Text
                Lbprog.Woeos(PageNo * 15 + I) = Oeos.Item(I).Text
                ' Reverses the display format: characters 1-2, 4-5 and 7-10 of "dd/mm/yyyy" are
                ' joined into eight digits, and an empty field stores an empty string.
                Lbprog.Wrepo(PageNo * 15 + I) = Mid(Repo.Item(I).Text, 1, 2) & Mid(Repo.Item(I).Text, 4, 2) & Mid(Repo.Item(I).Text, 7, 4)


                I = I + 1
            Loop
        End If


        '60 Days Count
        I = 0
        Do While I <= 30
            Cnt(I) = 0
            I = I + 1
        Loop

        I = 0
        Do While I <= 59
            ' This check covers all 60 slots and runs even when validation failed or Show is
            ' False. A day may appear at most twice, and the error is raised at each occurrence
            ' past the second. For example, day 7 in three rows takes Cnt(6) to 3.
            If Lbprog.Wday(I) <> 0 Then
                Cnt(Lbprog.Wday(I) - 1) = CByte(Cnt(Lbprog.Wday(I) - 1) + 1)
                If Cnt(Lbprog.Wday(I) - 1) > 2 Then
                    Call ErrMess(80, "", "", 0)
                    ErrNo = 1
                End If
            End If
            I = I + 1
        Loop


    End Sub

    Private Sub Day_Renamed_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DayRenamed.Enter
        Dim Index As Short = DayRenamed.GetIndex(eventSender)
        'Επιλεγμένο το κείμενο
        DayRenamed.Item(Index).SelectionStart = 0
        DayRenamed.Item(Index).SelectionLength = DayRenamed.Item(Index).MaxLength

    End Sub

    Private Sub Day_Renamed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DayRenamed.Leave
        Dim Index As Short = DayRenamed.GetIndex(eventSender)

        If Val(DayRenamed.Item(Index).Text) <> 0 Then
            ' A day beyond the length of the month set in KinDt is reset to 0.
            If Val(DayRenamed.Item(Index).Text) > GetMaxMonthDay(CShort(Val(KinDt.Ketos.Text)), CShort(Val(KinDt.Kmonth.Text))) Then
                DayRenamed.Item(Index).Text = "0"
            Else
                ' Khmerol is indexed from 0, so day d is checked at d-1. The confirmation is asked
                ' only when IcalcType is at index 0 and that day's box is unchecked, and answering
                ' No resets the day to 0.
                If KinDt.Khmerol(CShort(Val(DayRenamed.Item(Index).Text) - 1)).CheckState = System.Windows.Forms.CheckState.Unchecked And KinDt.IcalcType.SelectedIndex = 0 Then
                    If MsgBox("Η ημερομηνία δεν είναι στο ωράριο του εργαζόμενου. Συνέχεια;", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then
                        DayRenamed.Item(Index).Text = "0"
                    End If
                End If
            End If
        End If

        ' Day 0 empties the row, so an emptied row never holds leftover times, type or date.
        If Val(DayRenamed.Item(Index).Text) = 0 Then
            DayRenamed.Item(Index).Text = "0"
            Types(Index).SelectedIndex = 0
            Apo(Index).Text = ""
            Eos(Index).Text = ""
            Oapo(Index).Text = ""
            Oeos(Index).Text = ""
            Repo(Index).Text = ""
        End If

        FixNumTxt(DayRenamed.Item(Index), 0, False)
        Cindex = Index

    End Sub

    Private Sub Apo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apo.Enter

        Dim Index As Short = Apo.GetIndex(eventSender)
        Apo.Item(Index).SelectionStart = 0
        Apo.Item(Index).SelectionLength = Apo.Item(Index).MaxLength

    End Sub

    Private Sub Apo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apo.Leave

        Dim Index As Short = Apo.GetIndex(eventSender)

        ' Each time edit refreshes the totals, and through CalcYper it also saves the page
        ' silently.
        Call FixOra(Apo(Index), True)
        CalcYper()
        Cindex = Index

    End Sub

    Private Sub Eos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eos.Enter

        Dim Index As Short = Eos.GetIndex(eventSender)

        Eos.Item(Index).SelectionStart = 0
        Eos.Item(Index).SelectionLength = Eos.Item(Index).MaxLength

    End Sub

    Private Sub Eos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eos.Leave

        Dim Index As Short = Eos.GetIndex(eventSender)

        Call FixOra(Eos(Index), True)
        CalcYper()
        Cindex = Index

    End Sub

    Private Sub Oapo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oapo.Enter

        Dim Index As Short = Oapo.GetIndex(eventSender)

        Oapo.Item(Index).SelectionStart = 0
        Oapo.Item(Index).SelectionLength = Oapo.Item(Index).MaxLength

    End Sub

    Private Sub Oapo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oapo.Leave

        Dim Index As Short = Oapo.GetIndex(eventSender)

        Call FixOra(Oapo(Index), True)
        CalcYper()
        Cindex = Index

    End Sub

    Private Sub Oeos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oeos.Enter
        Dim Index As Short = Oeos.GetIndex(eventSender)

        Oeos.Item(Index).SelectionStart = 0
        Oeos.Item(Index).SelectionLength = Oeos.Item(Index).MaxLength

    End Sub

    Private Sub Oeos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oeos.Leave
        Dim Index As Short = Oeos.GetIndex(eventSender)

        Call FixOra(Oeos(Index), True)
        CalcYper()
        Cindex = Index

    End Sub

    Private Sub KinsYper_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            ' Enter always moves focus forward and turns arrow navigation back on.
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True

                Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0

                KeysEnabled = True
            Case System.Windows.Forms.Keys.Down
                ' Up and Down move between fields only while KeysEnabled is true. It is false
                ' while a type list is dropped down, so the arrows stay with the list.
                If KeysEnabled Then
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                End If
            Case System.Windows.Forms.Keys.Up
                If KeysEnabled Then
                    eventArgs.Handled = True
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                End If

            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True

                PrevBut_Click(PrevBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                NextBut_Click(NextBut, New System.EventArgs())
                eventArgs.Handled = True
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
                eventArgs.Handled = True

            Case System.Windows.Forms.Keys.F5
                CopyPict_Click(CopyPict, New System.EventArgs())
            Case System.Windows.Forms.Keys.F6

                eventArgs.Handled = True

                ' For a day box named like "Day12", the digits from the fourth character give the
                ' row, here 12, so paste targets that row even if Leave has not yet updated
                ' Cindex.
                If Me.ActiveControl.Name Like "Day#" Or Me.ActiveControl.Name Like "Day##" Then
                    Cindex = CShort(Mid(Me.ActiveControl.Name, 4, 2))
                    Types(Cindex).Focus()
                End If
                PastePict_Click(PastePict, New System.EventArgs())
        End Select
    End Sub

    Private Sub Types_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Types.DropDown



        ' Turned back on when the combo loses focus or Enter is pressed.
        KeysEnabled = False

    End Sub

    Private Sub Types_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Types.Leave


        KeysEnabled = True

    End Sub

    Private Sub CalcYper()

        Dim Ao, Ac, Oam, Oac As Byte
        Dim Wrk As Single
        Dim Wro As Single


        ' The save happens first so that the arrays hold the visible page before the totals are
        ' computed.
        SavePage(False)

        Wrk = 0
        Wro = 0
        I = 0
        Do While I <= 59
            If Lbprog.Wday(I) <> 0 Then
                If Trim(Lbprog.Wyapo(I)) <> "" And Trim(Lbprog.Wyeos(I)) <> "" Then
                    Oam = Val(Mid(Lbprog.Wyapo(I), 1, 2))
                    Ao = Val(Mid(Lbprog.Wyapo(I), 4, 2))
                    Oac = Val(Mid(Lbprog.Wyeos(I), 1, 2))
                    Ac = Val(Mid(Lbprog.Wyeos(I), 4, 2))
                    ' An end hour smaller than the start hour is treated as the next day. For
                    ' example, 22:30 to 02:15 becomes 26:15, giving (26-22) + (15-30)/60 = 3.75,
                    ' and 375 is added.
                    If Oam > Oac Then Oac = Oac + 24
                    ' CInt keeps each difference signed, since the Byte values alone cannot hold a
                    ' negative result. Sums are kept in hundredths and divided by 100 for display.
                    Wrk = Wrk + ((CInt(Oac) - Oam) + (CInt(Ac) - Ao) / 60) * 100
                End If

                If Trim(Lbprog.Woapo(I)) <> "" And Trim(Lbprog.Woeos(I)) <> "" Then
                    Oam = Val(Mid(Lbprog.Woapo(I), 1, 2))
                    Ao = Val(Mid(Lbprog.Woapo(I), 4, 2))
                    Oac = Val(Mid(Lbprog.Woeos(I), 1, 2))
                    Ac = Val(Mid(Lbprog.Woeos(I), 4, 2))
                    If Oam > Oac Then Oac = Oac + 24
                    Wro = Wro + ((CInt(Oac) - Oam) + (CInt(Ac) - Ao) / 60) * 100
                End If
            End If

            I = I + 1
        Loop

        ' The first total sums the Wyapo/Wyeos pairs and the second sums the Woapo/Woeos pairs,
        ' each shown with two decimals.
        SumYper(0).Text = Format(Wrk / 100, "#0.00")
        SumYper(1).Text = Format(Wro / 100, "#0.00")

    End Sub

End Class
