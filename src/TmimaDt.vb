' Maintains one Tmima record and its TmimaDet rows, which list employee codes for each shift.
' Ergasia(24) selects the mode, and the SaveBut caption shows it. On load, the form reads the
' Tmima row whose key is cut from Gcode(24) and fills the controls. It also fills the shared
' Kyliom array, indexed by shift row and slot, from TmimaDet joined with Ergaz, and in manual mode
' (TmAuto unchecked) from the Kprg month columns of Kyliom2. ErgBut lets the user pick a shift
' through LbPopUp and opens TmimaErg. SaveBut validates the controls and Kyliom, then inserts,
' updates or deletes, calling InsertRest to write the detail rows. KylLock is set on load in
' update mode when schedule rows already exist; it disables the schedule controls through FixLocks
' and keeps the existing TmimaDet rows.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class TmimaDt
	
	''' <summary>
	''' Form-level recordset that Load reuses, first for the Tmima read and then for the Count
	''' query; it is closed before each reopen.
	''' </summary>
	Dim AdoRslt As New Recordset
	''' <summary>
	''' Last key code left by KeyDown. Handled Enter, Up, Down and F10 store 0, but Escape, F1 and
	''' F6 keep their codes. After F6 opens TmimaErg, for example, reactivating this form does not
	''' reset the focus.
	''' </summary>
	Dim KeyPr As Short
	''' <summary>
	''' Control count from CountCtrls, passed to Lbmodule.KeyDown and KeyUp for field-to-field
	''' movement.
	''' </summary>
	Dim FldCnt As Short
	''' <summary>
	''' Slot index from FindNextWind; 255 means no slot, so Load centres the form and FormClosing
	''' leaves WinPos alone.
	''' </summary>
	Dim Pos As Byte
	''' <summary>
	''' False while the TmEpil list is dropped down, so Up and Down stay inside the list instead of
	''' moving between fields; Enter and TmEpil_Leave set it back to True.
	''' </summary>
	Dim KeysEnable As Boolean

    ''' <summary>
    ''' Derives the shift count the same way SaveBut does: the TmBard value, plus 2 when TmEpil
    ''' index 3 is chosen. For example, TmBard 2 with index 3 offers four entries to LbPopUp, and
    ''' the chosen 1-based number replaces KylBard. Cancelling the popup (PopSelected 0) returns
    ''' without opening anything.
    ''' </summary>
    Private Sub ErgBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgBut.Click
        Dim Cncount As Byte

        KylBard = Val(TmBard.Text)
        If TmEpil.SelectedIndex = 3 Then KylBard = KylBard + 2
        If KylBard <> 0 Then
            PopStr = ""
            For Cncount = 1 To KylBard
                ' Builds the pipe-separated entry list that LbPopUp shows, one entry per shift.
                PopStr = PopStr & "Βάρδια " & CStr(Cncount) & "|"
            Next Cncount
            LbPopUp.ShowDialog()
            If PopSelected <> 0 Then
                KylBard = PopSelected
            Else
                Exit Sub
            End If
        End If

        ' With zero shifts, TmimaErg still opens in manual mode (KylBard stays 0), but in
        ' automatic mode nothing opens.
        If KylBard <> 0 Or TmAuto.CheckState = CheckState.Unchecked Then
            TmimaErg.MdiParent = Main
            TmimaErg.Show()
        End If
    End Sub

    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
        LoadHelp()
    End Sub


    Private Sub TmimaDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' A minimized form keeps its focus. Otherwise, unless a key left KeyPr nonzero, focus goes
        ' to the code field when it is editable (insert or copy) and to the description otherwise.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If KeyPr = 0 Then
            If Tmcod.Enabled = True Then
                Tmcod.Focus()
            Else
                TmPer.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Attached by Load to the Click event of every control. It reactivates the form unless the
    ''' sender is a Button or its name starts with "Find".
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Cproc As System.Windows.Forms.Control
        Cproc = CType(sender, System.Windows.Forms.Control)
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

	Private Sub TmimaDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim AdoRsl2 As Recordset
		Dim AdoRsl3 As Recordset
        Dim i As Byte
        Dim j As Byte
        Dim TmNo(4) As Byte

        ' Together with Resume Next in err_, any failing statement shows its number and text and
        ' the load continues at the next statement, so the form can open with partly filled data.
        On Error GoTo err_

        ' Walks the controls in tab order with GetNextControl, which also reaches nested controls,
        ' collecting each one so ForAll_Click can be attached.
        Dim ItemList As New List(Of System.Windows.Forms.Control)
        Dim c As System.Windows.Forms.Control
        c = Me.GetNextControl(Me, True)
        ItemList.Add(c)
        Do Until c Is Nothing
            c = Me.GetNextControl(c, True)
            If Not c Is Nothing Then
                ItemList.Add(c)
            End If
        Loop
        Dim cx As System.Windows.Forms.Control
        For Each cx In ItemList
            AddHandler cx.Click, AddressOf ForAll_Click
        Next

        ' KylLock is shared state; it must start False so a lock left by an earlier opening does
        ' not disable this form's fields.
        KeyPr = 0
        KeysEnable = True
        KylLock = False
        AdoRsl2 = New Recordset
        AdoRsl3 = New Recordset

        ' Ccode must be set from Scomp before LoadFrmComp, which receives its text.
        Ccode.Text = Scomp
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        CountCtrls(Me, FldCnt)

        ' FindNextWind stores a window slot in Pos, or 255 when none is free; that case centres
        ' the form in the main client area.
        FindNextWind(False, Pos)
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
        End If
        FixColors(Me)

        ' Modes 1 to 4 each give SaveBut its own caption, and the form title reuses it.
        Select Case Ergasia(24)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select

        Me.Text = SaveBut.Text & " Τμημάτων"

        '-----  Καθαριμα πινακων Τμημάτων κυλιομένων  ---------------------------------------------
        For i = 0 To 4
            ' Empties all five shift rows of 100 slots, so nothing left in the shared Kyliom array
            ' by an earlier opening shows up here or is saved.
            For j = 0 To 99
                Kyliom(i, j).Ecode = ""
                Kyliom(i, j).Eergaz = ""
                Kyliom(i, j).Eodays = ""
                Kyliom(i, j).Endays = ""
            Next j
        Next i
        '-----------------------------------------------------------------------------------------

        If Ergasia(24) <> 1 Then
            ' Gcode(24) carries the key: characters 1 to 10 hold the company code and 11 to 14 the
            ' Tmima code, each trimmed before use in the queries.
            Dim TmKey As String = SqlText(Trim(Mid(Gcode(24), 11, 4)))
            AdoRslt.Open("Select * From Tmima Where Ccode='" & SqlText(Trim(Mid(Gcode(24), 1, 10))) & "' And Tmcod='" & TmKey & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' Copy mode (4) leaves the code empty so a new code must be typed, while all other
                ' values are copied.
                If Ergasia(24) <> 4 Then Tmcod.Text = Trim(AdoRslt.Fields(1).Value)
                TmPer.Text = Trim(AdoRslt.Fields(2).Value)
                For i = 0 To 6
                    ' Fields 20 and 19 hold seven-character day strings, one character per weekday
                    ' box. For "1111100", boxes 0 to 4 get Val("1") = 1 (checked) and boxes 5 and
                    ' 6 get 0. SaveBut writes the same layout back.
                    TmdErg(i).CheckState = Val(Mid(AdoRslt.Fields(20).Value, i + 1, 1))
                    TmdCom(i).CheckState = Val(Mid(AdoRslt.Fields(19).Value, i + 1, 1))
                Next i
                TmcDays.Text = AdoRslt.Fields(3).Value
                TmeDays.Text = AdoRslt.Fields(4).Value
                TmBard.Text = AdoRslt.Fields(5).Value
                TmEpil.SelectedIndex = AdoRslt.Fields(6).Value
                For i = 0 To 4
                    ' Fields 7 to 11 hold the five start times and fields 12 to 16 the matching
                    ' end times.
                    TmaOra(i).Text = Trim(AdoRslt.Fields(i + 7).Value)
                    TmeOra(i).Text = Trim(AdoRslt.Fields(i + 12).Value)
                Next i
                TmAuto.CheckState = AdoRslt.Fields(17).Value
                TmEnhm.CheckState = AdoRslt.Fields(18).Value
                TmEnerg.CheckState = AdoRslt.Fields(21).Value
                ' Rows are ordered by shift number and then by Ecode, so each shift's slots fill
                ' in code order. The last two columns (Eepon, Eonoma) build the display name.
                AdoRsl2.Open("Select TmimaDet.*,Ergaz.Eepon,Ergaz.Eonoma From TmimaDet Inner Join Ergaz On TmimaDet.Ccode=Ergaz.Ccode And TmimaDet.Ecode=Ergaz.Ecode Where TmimaDet.Ccode='" & SqlText(Ccode.Text) & "' And TmimaDet.Tmcod='" & TmKey & "' Order By TmimaDet.Ccode,TmimaDet.Tmcod,TmimaDet.TmBardNo,TmimaDet.Ecode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If AdoRsl2.RecordCount > 0 Then
                    ' TmNo holds the next free slot for each shift row. Field 2 of each detail row
                    ' gives the shift row used as Kyliom's first index.
                    TmNo(0) = 0
                    TmNo(1) = 0
                    TmNo(2) = 0
                    TmNo(3) = 0
                    TmNo(4) = 0
                    AdoRsl2.MoveFirst()
                    Do
                        Kyliom(AdoRsl2.Fields(2).Value, TmNo(AdoRsl2.Fields(2).Value)).Ecode = AdoRsl2.Fields(3).Value
                        ' Joins the last two columns with a space and cuts the result to 25
                        ' characters. The next line pads it to exactly 25: a 12-character and a
                        ' 5-character value give 18 characters plus 7 spaces.
                        Kyliom(AdoRsl2.Fields(2).Value, TmNo(AdoRsl2.Fields(2).Value)).Eergaz = Mid(Trim(AdoRsl2.Fields(AdoRsl2.Fields.Count - 2).Value) & " " & Trim(AdoRsl2.Fields(AdoRsl2.Fields.Count - 1).Value), 1, 25)
                        Kyliom(AdoRsl2.Fields(2).Value, TmNo(AdoRsl2.Fields(2).Value)).Eergaz = Kyliom(AdoRsl2.Fields(2).Value, TmNo(AdoRsl2.Fields(2).Value)).Eergaz & New String(" ", 25 - Len(Kyliom(AdoRsl2.Fields(2).Value, TmNo(AdoRsl2.Fields(2).Value)).Eergaz))
                        ' Only manual mode loads per-employee month strings: the previous month
                        ' goes into Eodays and the current month into Endays.
                        If TmAuto.CheckState = CheckState.Unchecked Then
                            ' January has no earlier month in the same year, so it reads Kprg12 of
                            ' the previous year. For example, a March Sdate reads Kprg02 of the
                            ' same year.
                            If Month(Sdate) > 1 Then
                                AdoRsl3.Open("Select Kprg" & CStr(IIf(Month(Sdate) - 1 <= 9, "0" & CStr(Month(Sdate) - 1), CStr(Month(Sdate) - 1))) & " From Kyliom2 Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & TmKey & "' And Ecode='" & SqlText(AdoRsl2.Fields(3).Value) & "' And Kyear=" & Year(Sdate), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                            Else
                                AdoRsl3.Open("Select Kprg12 From Kyliom2 Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & TmKey & "' And Ecode='" & SqlText(AdoRsl2.Fields(3).Value) & "' And Kyear=" & CStr(Year(Sdate) - 1), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                            End If
                            If AdoRsl3.RecordCount > 0 Then
                                Kyliom(AdoRsl2.Fields(2).Value, TmNo(AdoRsl2.Fields(2).Value)).Eodays = RTrim(AdoRsl3.Fields(0).Value)
                            End If
                            AdoRsl3.Close()
                            ' The column name is zero-padded to two digits: month 9 gives Kprg09
                            ' and month 10 gives Kprg10.
                            AdoRsl3.Open("Select Kprg" & IIf(Month(Sdate) <= 9, "0" & CStr(Month(Sdate)), CStr(Month(Sdate))) & " From Kyliom2 Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & TmKey & "' And Ecode='" & SqlText(AdoRsl2.Fields(3).Value) & "' And Kyear=" & Year(Sdate), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                            If AdoRsl3.RecordCount > 0 Then
                                Kyliom(AdoRsl2.Fields(2).Value, TmNo(AdoRsl2.Fields(2).Value)).Endays = RTrim(AdoRsl3.Fields(0).Value)
                            End If
                            AdoRsl3.Close()
                        End If
                        ' Advances only the counter of this row's shift, so each shift fills its
                        ' own slots from 0.
                        TmNo(AdoRsl2.Fields(2).Value) = TmNo(AdoRsl2.Fields(2).Value) + 1
                        AdoRsl2.MoveNext()
                    Loop Until AdoRsl2.EOF
                End If
                AdoRsl2.Close()
            Else
                ErrMess(8, "", "", 0)
                ' The close is queued with BeginInvoke so it runs after Load returns.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
            ' In update mode the schedule counts as in use when any Kyliom2 row (manual) or
            ' Kyliom1 row (automatic) exists for this Tmima; KylLock then freezes the schedule
            ' fields.
            If Ergasia(24) = 2 Then
                If TmAuto.CheckState = CheckState.Unchecked Then
                    AdoRslt.Open("Select Count(*) From Kyliom2 Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    AdoRslt.Open("Select Count(*) From Kyliom1 Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If
                KylLock = IIf(AdoRslt.Fields(0).Value > 0, True, False)
                AdoRslt.Close()
            End If
        Else
            ' Defaults for a new record: 5 company days, 5 employee days, no shifts, first option.
            TmcDays.Text = "5"
            TmeDays.Text = "5"
            TmBard.Text = "0"
            TmEpil.SelectedIndex = 0
        End If

        ' The code field is editable only in insert and copy modes, because update and delete act
        ' on the loaded code.
        Tmcod.Enabled = Ergasia(24) = 1 Or Ergasia(24) = 4
        If KylLock Then FixLocks()
        On Error GoTo 0
        AdoRsl2 = Nothing
        AdoRsl3 = Nothing
        Exit Sub
err_:
        ' Shows the error, then resumes at the statement after the failing one.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
	End Sub
	
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        ' Also closes TmimaErg, so the shift editor opened from here does not outlive the form.
        TmimaErg.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter always moves to the next field. Up and Down move only while KeysEnable is True.
    ''' Escape, F1, F6 and F10 call the exit, help, shift and save actions directly.
    ''' </summary>
    Private Sub TmimaDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return 'Enter
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
                KeysEnable = True
            Case System.Windows.Forms.Keys.Up
                If KeysEnable Then
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                End If
            Case System.Windows.Forms.Keys.Down
                If KeysEnable Then
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                End If
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F1
                eventArgs.Handled = True
                LoadHelp()
            Case System.Windows.Forms.Keys.F6
                eventArgs.Handled = True
                ErgBut_Click(ErgBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        ' Keys handled by moving or saving leave 0 here, so Activated will reset the focus.
        KeyPr = KeyCode
    End Sub

    Private Sub TmimaDt_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Zeroes the saved position of the slot this form took.
        If Pos <> 255 Then
            WinPos(1, Pos).Top = 0
            WinPos(1, Pos).Left = 0
        End If
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim BardCn As Byte
        Dim i As Byte
        Dim j As Byte
        Dim K As Byte
        Dim E As Byte
        Dim Rowcount As Byte
        Dim Exist As Boolean
        Dim StrDays(1) As String

        ' F10 calls this handler directly, so the disabled state must be checked here as well.
        If Not SaveBut.Enabled Then Exit Sub
        ' Builds seven "0"/"1" characters from the company-day boxes (StrDays(0)) and employee-day
        ' boxes (StrDays(1)), in the layout Load reads back.
        StrDays(0) = CStr(TmdCom(0).CheckState) & CStr(TmdCom(1).CheckState) & CStr(TmdCom(2).CheckState) & CStr(TmdCom(3).CheckState) & CStr(TmdCom(4).CheckState) & CStr(TmdCom(5).CheckState) & CStr(TmdCom(6).CheckState)
        StrDays(1) = CStr(TmdErg(0).CheckState) & CStr(TmdErg(1).CheckState) & CStr(TmdErg(2).CheckState) & CStr(TmdErg(3).CheckState) & CStr(TmdErg(4).CheckState) & CStr(TmdErg(5).CheckState) & CStr(TmdErg(6).CheckState)

        ' Delete mode skips all validation and goes straight to the confirmation.
        If Ergasia(24) <> 3 Then
            ' Applies the same option rules as the Leave handlers: any option is cleared unless
            ' there are 7 company days and 5 employee days, and two shifts with option 1 become
            ' option 2.
            If Val(TmcDays.Text) <> 7 Or Val(TmeDays.Text) <> 5 Then TmEpil.SelectedIndex = 0
            If Val(TmBard.Text) = 2 And TmEpil.SelectedIndex = 1 Then TmEpil.SelectedIndex = 2
            If Trim(Tmcod.Text) = "" Then
                MsgBox("Ο κωδικός είναι κενός.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Exit Sub
            End If
            If Trim(TmPer.Text) = "" Then
                MsgBox("Η περιγραφή είναι κενή.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Exit Sub
            End If
            If Val(TmcDays.Text) < 5 Then
                MsgBox("Οι εργάσιμες ημέρες εταιρείας είναι < 5.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Exit Sub
            End If
            If Val(TmeDays.Text) <> 5 And Val(TmeDays.Text) <> 6 Then
                MsgBox("Οι εργάσιμες ημέρες εργαζομένων είναι <> 5 και 6.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Exit Sub
            End If
            If StrDays(1) = "1111111" Then
                MsgBox("Οι εργάσιμες ημέρες εργαζομένων δεν μπορεί να είναι 7.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Exit Sub
            End If
            ' Automatic mode needs at least two shifts. With 7 company days and 5 employee days an
            ' option must be chosen, and company days may not be fewer than employee days.
            If TmAuto.CheckState = CheckState.Checked Then
                If Val(TmBard.Text) <= 1 Then
                    MsgBox("Η βάρδιες είναι λάθος.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                    Exit Sub
                End If
                If Val(TmcDays.Text) = 7 And Val(TmeDays.Text) = 5 And TmEpil.SelectedIndex = 0 Then
                    MsgBox("Η κάλυψη ημερών είναι ασυμπλήρωτη.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                    Exit Sub
                ElseIf Val(TmcDays.Text) < Val(TmeDays.Text) Then
                    MsgBox("Οι ημέρες εργασίας εταιρείας < εργαζομένων.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                    Exit Sub
                End If
            End If
            '-----  Ελεγχος ωράριων σε καθε βάρδια  ----------------------------------------------
            If Trim(TmaOra(0).Text) = "" Or Trim(TmeOra(0).Text) = "" Or Trim(TmaOra(1).Text) = "" Or Trim(TmeOra(1).Text) = "" Or (Trim(TmaOra(2).Text) = "" Or Trim(TmeOra(2).Text) = "") And (Val(TmBard.Text) = 3 Or TmEpil.SelectedIndex = 3) Or (Trim(TmaOra(3).Text) = "" Or Trim(TmeOra(3).Text) = "" Or Trim(TmaOra(4).Text) = "" Or Trim(TmeOra(4).Text) = "") And (Val(TmBard.Text) = 3 And TmEpil.SelectedIndex = 3 Or TmEpil.SelectedIndex = 1) Or (Trim(TmaOra(3).Text) = "" Or Trim(TmeOra(3).Text) = "") And Val(TmBard.Text) = 2 And TmEpil.SelectedIndex = 3 Then
                ' Reached when any of these holds. A start or end time is missing in pair 0 or 1.
                ' Pair 2 is incomplete with three shifts or option 3. Pairs 3 and 4 are incomplete
                ' with three shifts plus option 3, or with option 1. Pair 3 is incomplete with two
                ' shifts plus option 3. In VB, And binds tighter than Or.
                MsgBox("Ελλειπή Ωράρια.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Exit Sub
            End If
            '-----  Ελεγχος για σφαλμα στην καταχωρηση τμήματος  ---------------------------------
            BardCn = Val(TmBard.Text)
            ' The same shift count as in ErgBut: for example, 3 shifts with option 3 give 5 rows.
            If TmEpil.SelectedIndex = 3 Then BardCn = BardCn + 2
            ' Clears rows that are no longer in use, so their codes are not validated or saved.
            ' For example, BardCn 2 clears rows 2 to 4. BardCn 0 starts clearing at row 1, keeping
            ' row 0 for manual mode.
            If BardCn <> 5 Then
                j = IIf(BardCn <> 0, BardCn, BardCn + 1)
                For i = j To 4
                    For K = 0 To 99
                        Kyliom(i, K).Ecode = ""
                        Kyliom(i, K).Eergaz = ""
                        Kyliom(i, K).Eodays = ""
                        Kyliom(i, K).Endays = ""
                    Next K
                Next i
            End If
            ' The last row to check is BardCn - 1, or row 0 when BardCn is 0. Each row from 0 to j
            ' must hold at least one code.
            j = IIf(BardCn <> 0, BardCn - 1, BardCn)
            For i = 0 To j
                E = 0
                For K = 0 To 99
                    If Trim(Kyliom(i, K).Ecode) <> "" Then
                        E = E + 1
                    End If
                Next K
                If E = 0 Then
                    ErrMess(53, "", "", 0)
                    Exit Sub
                End If
            Next i
            ' Compares each non-empty slot with every later slot in the same row, so a code
            ' entered twice in one shift is rejected.
            j = IIf(BardCn <> 0, BardCn - 1, BardCn)
            For i = 0 To j
                For K = 0 To 99
                    If Trim(Kyliom(i, K).Ecode) <> "" Then
                        Rowcount = K + 1
                        Do While Rowcount <= 99
                            If Trim(Kyliom(i, Rowcount).Ecode) <> "" And Trim(Kyliom(i, K).Ecode) = Trim(Kyliom(i, Rowcount).Ecode) Then
                                ErrMess(55, "", "", 0)
                                Exit Sub
                            End If
                            Rowcount = Rowcount + 1
                        Loop
                    End If
                Next K
            Next i
            ' Compares each code against every later shift row, so no employee may belong to two
            ' shifts.
            If BardCn <> 0 Then
                For i = 0 To BardCn - 2
                    For K = 0 To 99
                        If Trim(Kyliom(i, K).Ecode) <> "" Then
                            For j = i + 1 To BardCn - 1
                                For E = 0 To 99
                                    If Trim(Kyliom(j, E).Ecode) <> "" And Trim(Kyliom(i, K).Ecode) = Trim(Kyliom(j, E).Ecode) Then
                                        ErrMess(54, "", "", 0)
                                        Exit Sub
                                    End If
                                Next E
                            Next j
                        End If
                    Next K
                Next i
            End If
        End If

        ' Set by err_ when the insert fails with the duplicate-key error. It stops InsertRest and
        ' keeps the form open so the code can be changed.
        Exist = False
        ' With Resume Next in err_, a failing statement is reported and execution continues with
        ' the next one.
        On Error GoTo err_
        Select Case Ergasia(24)
            Case 1, 4
                MisCon.Execute("Insert Into Tmima (Ccode,TmCod,Tmper,TmcDays,TmeDays,TmBard,TmEpil,TmaOra1,TmaOra2,TmaOra3,TmaOra4,TmaOra5,TmeOra1,TmeOra2,TmeOra3,TmeOra4,TmeOra5,TmAuto,TmEnhm,TmdCom,TmdErg,TmEnerg) Values ('" & SqlText(Ccode.Text) & "','" & SqlText(Tmcod.Text) & "','" & SqlText(TmPer.Text) & "'," & SqlNum(TmcDays.Text) & "," & SqlNum(TmeDays.Text) & "," & SqlNum(TmBard.Text) & "," & CStr(TmEpil.SelectedIndex) & ",'" & SqlText(TmaOra(0).Text) & "','" & SqlText(TmaOra(1).Text) & "','" & SqlText(TmaOra(2).Text) & "','" & SqlText(TmaOra(3).Text) & "','" & SqlText(TmaOra(4).Text) & "','" & SqlText(TmeOra(0).Text) & "','" & SqlText(TmeOra(1).Text) & "','" & SqlText(TmeOra(2).Text) & "','" & SqlText(TmeOra(3).Text) & "','" & SqlText(TmeOra(4).Text) & "'," & CStr(TmAuto.CheckState) & "," & CStr(TmEnhm.CheckState) & ",'" & StrDays(0) & "','" & StrDays(1) & "'," & CStr(TmEnerg.CheckState) & ")", , CommandTypeEnum.adCmdText)
                ' Runs after Resume Next as well, which is why Exist is checked here.
                If Not Exist Then Call InsertRest(BardCn)
            Case 2
                MisCon.Execute("Update Tmima Set Tmper='" & SqlText(TmPer.Text) & "',TmcDays=" & SqlNum(TmcDays.Text) & ",TmeDays=" & SqlNum(TmeDays.Text) & ",TmBard=" & SqlNum(TmBard.Text) & ",TmEpil=" & CStr(TmEpil.SelectedIndex) & ",TmaOra1='" & SqlText(TmaOra(0).Text) & "',TmaOra2='" & SqlText(TmaOra(1).Text) & "',TmaOra3='" & SqlText(TmaOra(2).Text) & "',TmaOra4='" & SqlText(TmaOra(3).Text) & "',TmaOra5='" & SqlText(TmaOra(4).Text) & "',TmeOra1='" & SqlText(TmeOra(0).Text) & "',TmeOra2='" & SqlText(TmeOra(1).Text) & "',TmeOra3='" & SqlText(TmeOra(2).Text) & "',TmeOra4='" & SqlText(TmeOra(3).Text) & "',TmeOra5='" & SqlText(TmeOra(4).Text) & "',TmAuto=" & CStr(TmAuto.CheckState) & ",TmEnhm=" & CStr(TmEnhm.CheckState) & ",TmdCom='" & StrDays(0) & "',TmdErg='" & StrDays(1) & "',TmEnerg=" & CStr(TmEnerg.CheckState) & " Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "'", , CommandTypeEnum.adCmdText)
                ' When locked, the existing detail rows are kept; InsertRest then adds only
                ' missing pairs, or none in automatic mode.
                If Not KylLock Then MisCon.Execute("Delete From TmimaDet Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "'", , CommandTypeEnum.adCmdText)
                Call InsertRest(BardCn)
            Case 3
                ' After confirmation, deletes the Tmima row, its details and its schedule rows,
                ' from Kyliom2 in manual mode or Kyliom1 in automatic mode. The warning gains an
                ' extra line when TmEnhm is checked.
                If MsgBox("ΠΡΟΣΟΧΗ!!!" & Chr(13) & Chr(10) & "Θα διαγραφούν ΟΛΑ τα στοιχεία τού τμήματος (Τμήμα,Εργαζόμενοι,Ανάπτυξη)." & Chr(13) & Chr(10) & IIf(TmEnhm.CheckState = CheckState.Checked, "Δεν θα μπορεί να ενημερωθεί ξανά ή μισθοδοσία.", ""), MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Διαγραφή Τμήματος Κυλιομένων Ωραρίων") = MsgBoxResult.Yes Then
                    MisCon.Execute("Delete From Tmima Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "'", , CommandTypeEnum.adCmdText)
                    MisCon.Execute("Delete From TmimaDet Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "'", , CommandTypeEnum.adCmdText)
                    If TmAuto.CheckState = CheckState.Unchecked Then
                        MisCon.Execute("Delete From Kyliom2 Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "'", , CommandTypeEnum.adCmdText)
                    Else
                        MisCon.Execute("Delete From Kyliom1 Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "'", , CommandTypeEnum.adCmdText)
                    End If
                End If
        End Select
        On Error GoTo 0
        ' The form stays open after a duplicate insert so the user can correct it.
        If Not Exist Then Me.Close()
        Exit Sub
err_:
        ' One specific provider error number is reported through ErrMess(7) and marks Exist; any
        ' other error shows its number and text.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
            Exist = True
        Else
            MsgBox(Err.Number & " " & ErrorToString(), MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub

	''' <summary>
	''' Writes a TmimaDet row for each non-empty slot in shift rows 0 to BardNo - 1 (row 0 when
	''' BardNo is 0), skipping pairs of shift and code that already exist. In manual mode it then
	''' stores row 0's Endays in the current month's Kprg column of Kyliom2.
	''' </summary>
	Private Sub InsertRest(ByVal BardNo As Byte)
		Dim AdoRsl2 As Recordset
		Dim AdoRsl3 As Recordset
		Dim K As Byte
		Dim j As Byte
		
		AdoRsl2 = New Recordset
		AdoRsl3 = New Recordset
		
		' Detail rows are written unless the schedule is locked in automatic mode.
		If Not KylLock Or TmAuto.CheckState = CheckState.Unchecked Then
			' The outer For bound is evaluated once at the start, so reusing j as the inner slot
			' counter does not change how many shift rows are visited.
			j = IIf(BardNo <> 0, BardNo - 1, BardNo)
			For K = 0 To j
				For j = 0 To 99
					If Trim(Kyliom(K, j).Ecode) <> "" Then
						AdoRsl3.Open("Select * From TmimaDet Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "' And Ecode='" & SqlText(Kyliom(K, j).Ecode) & "' And TmBardNo=" & CStr(K), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
						' Inserts only when no matching row exists, so a locked manual update that
						' kept the old rows adds no duplicates.
						If AdoRsl3.RecordCount <= 0 Then
							MisCon.Execute("Insert Into TmimaDet (Ccode,TmCod,TmBardNo,Ecode) Values ('" & SqlText(Ccode.Text) & "','" & SqlText(Tmcod.Text) & "'," & CStr(K) & ",'" & SqlText(Kyliom(K, j).Ecode) & "')", , CommandTypeEnum.adCmdText)
						End If
						AdoRsl3.Close()
					End If
				Next j
			Next K
		End If
		
		' Only row 0 and only Endays are stored; Eodays, which Load reads from the previous month,
		' is not written back.
		If TmAuto.CheckState = CheckState.Unchecked Then
			K = 0
			Do 
				If Trim(Kyliom(0, K).Ecode) <> "" And Trim(Kyliom(0, K).Endays) <> "" Then
					AdoRsl2.Open("Select Count(*) From Kyliom2 Where Ccode='" & SqlText(Ccode.Text) & "' And Tmcod='" & SqlText(Tmcod.Text) & "' And Ecode='" & SqlText(Kyliom(0, K).Ecode) & "' And Kyear=" & Year(Sdate), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
					' Creates the year's row for the employee with all twelve months empty before
					' updating one month.
					If AdoRsl2.Fields(0).Value = 0 Then
						MisCon.Execute("Insert Into Kyliom2 (Ccode,TmCod,Ecode,Kyear,Kprg01,Kprg02,Kprg03,Kprg04,Kprg05,Kprg06,Kprg07,Kprg08,Kprg09,Kprg10,Kprg11,Kprg12) Values ('" & SqlText(Ccode.Text) & "','" & SqlText(Tmcod.Text) & "','" & SqlText(Kyliom(0, K).Ecode) & "'," & CStr(Year(Sdate)) & ",'','','','','','','','','','','','')", , CommandTypeEnum.adCmdText)
					End If
					AdoRsl2.Close()
					' Builds the month column name from Sdate: September gives Kprg09 and October
					' gives Kprg10.
					MisCon.Execute("Update Kyliom2 Set Kprg" & IIf(Month(Sdate) <= 9, "0" & CStr(Month(Sdate)), CStr(Month(Sdate))) & "='" & SqlText(Kyliom(0, K).Endays) & "' Where Ccode='" & SqlText(Ccode.Text) & "' And TmCod='" & SqlText(Tmcod.Text) & "' And Ecode='" & SqlText(Kyliom(0, K).Ecode) & "' And Kyear=" & Year(Sdate), , CommandTypeEnum.adCmdText)
				End If
				K = K + 1
			Loop Until K > 99
			AdoRsl2 = Nothing
			AdoRsl3 = Nothing
		End If
	End Sub
	
    ''' <summary>
    ''' Switching to automatic mode defaults to 3 shifts when none is set. Switching to manual mode
    ''' forces 0 shifts and the first option, since manual mode uses only row 0.
    ''' </summary>
    Private Sub TmAuto_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmAuto.CheckStateChanged
        If TmAuto.CheckState = CheckState.Checked Then
            TmAuto.Text = "Αυτόματη ανάπτυξη"
            If Val(TmBard.Text) = 0 Then
                TmBard.Text = "3"
            End If
        Else
            TmAuto.Text = "Ανάπτυξη από χρήστη"
            TmBard.Text = "0"
            TmEpil.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Counts the checked company-day boxes into TmcDays (all seven give "7"), then reapplies the
    ''' option rules.
    ''' </summary>
    Private Sub TmdCom_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmdCom.CheckStateChanged
        Dim Cnt As Byte
        Dim CtCd As Byte

        For Cnt = 0 To 6
            If TmdCom(Cnt).CheckState = CheckState.Checked Then CtCd = CtCd + 1
        Next Cnt
        TmcDays.Text = CStr(CtCd)
        If Val(TmcDays.Text) <> 7 Or Val(TmeDays.Text) <> 5 Or TmAuto.CheckState = CheckState.Unchecked Then TmEpil.SelectedIndex = 0
        ' In automatic mode, for a 7-day company with 5-day employees, the blank option defaults to option 2.
        If Val(TmcDays.Text) = 7 And Val(TmeDays.Text) = 5 And TmEpil.SelectedIndex = 0 And TmAuto.CheckState = CheckState.Checked Then TmEpil.SelectedIndex = 2
    End Sub

    Private Sub TmeDays_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmeDays.Enter
        ' Selects the whole text on entry so typing replaces it.
        TmeDays.SelectionStart = 0
        TmeDays.SelectionLength = TmeDays.MaxLength
    End Sub

    ''' <summary>
    ''' Any value other than 5 or 6 becomes "5": for example "4" or an empty box gives "5". The
    ''' option rules are then reapplied.
    ''' </summary>
    Private Sub TmeDays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmeDays.Leave
        If Val(TmeDays.Text) <> 5 And Val(TmeDays.Text) <> 6 Then TmeDays.Text = "5"
        If Val(TmcDays.Text) <> 7 Or Val(TmeDays.Text) <> 5 Then TmEpil.SelectedIndex = 0
        If Val(TmcDays.Text) = 7 And Val(TmeDays.Text) = 5 And TmEpil.SelectedIndex = 0 And TmAuto.CheckState = CheckState.Checked Then TmEpil.SelectedIndex = 2
    End Sub

    Private Sub TmEnhm_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmEnhm.CheckStateChanged
        If TmEnhm.CheckState = CheckState.Unchecked Then
            TmEnhm.Text = "Δεν ενημέρωνει μισθοδοσία"
        Else
            TmEnhm.Text = "Eνημέρωνει μισθοδοσία"
        End If
    End Sub

    Private Sub TmBard_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmBard.Enter
        ' Selects the whole text on entry so typing replaces it.
        TmBard.SelectionStart = 0
        TmBard.SelectionLength = TmBard.MaxLength
    End Sub

    ''' <summary>
    ''' In automatic mode the shift count must be 2 or 3, and anything else becomes "3" (for example
    ''' "1" or "4"); two shifts cannot keep option 1. In manual mode the count is always "0".
    ''' </summary>
    Private Sub TmBard_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmBard.Leave
        If TmAuto.CheckState = CheckState.Checked Then
            If Val(TmBard.Text) <= 1 Or Val(TmBard.Text) > 3 Then TmBard.Text = "3"
            If Val(TmBard.Text) = 2 And TmEpil.SelectedIndex = 1 Then TmEpil.SelectedIndex = 2
        Else
            TmBard.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Turns off Up/Down field navigation while the list is open.
    ''' </summary>
    Private Sub TmEpil_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmEpil.DropDown
        KeysEnable = False
    End Sub

    ''' <summary>
    ''' Restores field navigation. Option 1 then becomes option 2 when there are two shifts,
    ''' matching TmBard_Leave.
    ''' </summary>
    Private Sub TmEpil_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmEpil.Leave
        KeysEnable = True
        If Val(TmcDays.Text) <> 7 Or Val(TmeDays.Text) <> 5 Or TmAuto.CheckState = CheckState.Unchecked Then TmEpil.SelectedIndex = 0
        ' The option-2 default applies only in automatic mode.
        If Val(TmcDays.Text) = 7 And Val(TmeDays.Text) = 5 And TmEpil.SelectedIndex = 0 And TmAuto.CheckState = CheckState.Checked Then TmEpil.SelectedIndex = 2
        If Val(TmBard.Text) = 2 And TmEpil.SelectedIndex = 1 Then TmEpil.SelectedIndex = 2
    End Sub
	''' <summary>
	''' Sets the shared help file and screen names. MasterCode chooses whether HelpEdit or HelpShow
	''' opens as a child of Main.
	''' </summary>
	Private Sub LoadHelp()
		HlpFlName = "TmimaDt"
		HlpScrName = "Διαχείριση Τμημάτων"
		If MasterCode Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
		Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
		End If
	End Sub

    Private Sub TmaOra_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmaOra.Enter
        ' GetIndex maps the sender to its position in the control array so the matching box has
        ' its whole text selected.
        Dim Index As Short = TmaOra.GetIndex(eventSender)
        TmaOra(Index).SelectionStart = 0
        TmaOra(Index).SelectionLength = TmaOra(Index).MaxLength
    End Sub

    Private Sub TmaOra_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmaOra.Leave
        Dim Index As Short = TmaOra.GetIndex(eventSender)
        ' Passes the box that lost focus to FixOra.
        FixOra(TmaOra(Index), False)
    End Sub

    Private Sub TmeOra_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmeOra.Enter
        ' GetIndex maps the sender to its position in the control array so the matching box has
        ' its whole text selected.
        Dim Index As Short = TmeOra.GetIndex(eventSender)
        TmeOra(Index).SelectionStart = 0
        TmeOra(Index).SelectionLength = TmeOra(Index).MaxLength
    End Sub

    Private Sub TmeOra_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmeOra.Leave
        Dim Index As Short = TmeOra.GetIndex(eventSender)
        ' Passes the box that lost focus to FixOra.
        FixOra(TmeOra(Index), False)
    End Sub

    ''' <summary>
    ''' Disables every input that shapes the schedule: employee days, shift count, mode, option, all
    ''' five time pairs and both sets of weekday boxes. Code, description, TmEnhm and TmEnerg stay
    ''' editable.
    ''' </summary>
    Private Sub FixLocks()
        Dim Cnt As Byte

        TmeDays.Enabled = False
        TmBard.Enabled = False
        TmAuto.Enabled = False
        TmEpil.Enabled = False
        ' One loop over the seven weekday boxes; the guard limits the time arrays to their five
        ' pairs, 0 to 4.
        For Cnt = 0 To 6
            If Cnt <= 4 Then
                TmaOra(Cnt).Enabled = False
                TmeOra(Cnt).Enabled = False
            End If
            TmdCom(Cnt).Enabled = False
            TmdErg(Cnt).Enabled = False
        Next Cnt
    End Sub

    ''' <summary>
    ''' Nothing or DBNull gives an empty string. Single quotes are doubled so the value can sit
    ''' inside a quoted SQL literal: "ab'c" becomes "ab''c".
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Replace(CStr(Value), "'", "''")
    End Function

    ''' <summary>
    ''' Val reads the leading number and CInt rounds half to even: "5x" gives "5", "" gives "0" and
    ''' "2.5" gives "2".
    ''' </summary>
    Private Function SqlNum(ByVal Value As String) As String
        Return CStr(CInt(Val(Value)))
    End Function
End Class
