' Recalculates, for a chosen month and company-code range, the difference between an employee's
' existing Kins record and a fresh calculation, then writes that difference back as new rows.
' UpdBut runs EnhmDiast, which first deletes rows a previous run wrote and then loops over the
' matching companies and their employees. For each employee it calls CalcKins, which uses CalcDiff
' (existing record) or UpdKins (direct write). A ByRef flag set in CalcDiff stops the whole run.
' KeyPr links KeyDown and Activated, so a code picked in the F3 search form is applied when this
' form regains focus.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class CalcEidSkop5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last key code seen by KeyDown, read by Activated. Enter, Up and Down store 0 because KeyCode
    ''' is zeroed before the assignment, so only F3 and Escape survive here.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Filled by CountCtrls at Load and passed to Lbmodule.KeyDown/KeyUp to bound field navigation.
    ''' </summary>
    Private FldCnt As Short
	
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        ' Selecting the whole text on entry lets a new month number overwrite the old one.
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
	
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' An empty, zero or out-of-range value falls back to the month of Sdate, e.g. "13" becomes
        ' the current month of Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = CStr(Month(Sdate))
        ' DXrist can only be used in month 12 and is forced unchecked otherwise, so the
        ' DXrist-checked paths in EnhmDiast and CalcKins only run for December.
        DXrist.Enabled = (Val(Mon.Text) = 12)
        If DXrist.Enabled = False Then DXrist.CheckState = System.Windows.Forms.CheckState.Unchecked
    End Sub
	
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        ' Only the mask box selects all on entry; the two range boxes keep the caret as is.
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
	
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Prs As New ADODB.Recordset
        ' Indexes 0 and 1 are the range bounds, checked against Company; index 2 is the mask,
        ' which is padded instead of looked up.
        Select Case Index
            Case 0, 1 'Έλεγχος κωδικού
                ' A blank bound is allowed and just clears its Cepon caption.
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If
                ' Single quotes are doubled so the typed code can sit inside the SQL string
                ' literal.
                Prs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' A code not found in Company is wiped along with its caption, so a range box
                ' holds either a known code or nothing.
                If Prs.RecordCount > 0 Then
                    Cepon(Index).Text = CStr(Prs.Fields(0).Value)
                Else
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                Prs.Close()
            Case 2 'Μάσκα
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the mask to ten characters with '*', e.g. "12" becomes "12********";
                ' EnhmDiast treats ten '*' as no mask filter.
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        Prs = Nothing
    End Sub
	
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    Private Sub CalcEidSkop5_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is set False at Load and True here when the form closes.
        CompSel = True
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Takes the fifth character of the clicked button's name as the box index, e.g. "Find1"
        ' gives 1. It focuses that box and simulates F3, so KeyDown's search rule applies to it.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        CalcEidSkop5_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub

    ''' <summary>
    ''' Runs each time the form regains focus, including after the search form closes. KeyPr still
    ''' holding F3 then means a code was being searched.
    ''' </summary>
    Private Sub CalcEidSkop5_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        Select Case KeyPr
            Case System.Windows.Forms.Keys.F3
                If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                    Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                    ' Gcode(0) carries the chosen code; Ccode_Leave is called directly so the code
                    ' is validated and its Cepon filled exactly as if the user had typed it.
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Index).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode(Index), New System.EventArgs())
                    End If
                    ' After a lookup, focus moves forward: from the lower bound to the upper
                    ' bound, otherwise to the mask.
                    If Index = 0 Then
                        Ccode(1).Focus()
                    Else
                        Ccode(2).Focus()
                    End If
                End If
        End Select
        ' On the first activation KeyPr is still 0 from Load, so focus starts at the lower bound.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Attached to every control at Load. Both tests must pass, so clicking a Button or a
        ' control whose name starts with "Find" does not reactivate the form.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub CalcEidSkop5_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Ορίζει το ClickEvent σε όλα τα controls-Αρχή
        Dim Cntrlist As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        Dim ctrl As System.Windows.Forms.Control
        ' Walks the tab order with GetNextControl, each call continuing from the previous result,
        ' until it returns Nothing.
        ctrl = Me.GetNextControl(CType(Me, System.Windows.Forms.Control), True) 'Get the first control that can accept focus.
        Cntrlist.Add(ctrl)
        While Not (ctrl Is Nothing)
            ctrl = Me.GetNextControl(ctrl, True)    'Subsequent calls of GetNextControl should be done with the result of previous call
            If ctrl IsNot Nothing Then Cntrlist.Add(ctrl)
        End While
        For Each ctrl In Cntrlist
            AddHandler ctrl.Click, New System.EventHandler(AddressOf ForAll_Click)
        Next
        'Ορίζει το ClickEvent σε όλα τα controls-Τέλος
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        FixColors(Me)
        ' CountCtrls sets FldCnt, which the Enter/Up/Down navigation in KeyDown relies on.
        CountCtrls(Me, FldCnt)
        Warn0.BackColor = System.Drawing.ColorTranslator.FromHtml("&H80FFFF")
        Warn1.BackColor = System.Drawing.ColorTranslator.FromHtml("&H80FFFF")

        ' The mask starts as all '*', which EnhmDiast reads as no mask filter when MaxLength is
        ' 10.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Mon.Text = CStr(Month(Sdate))
        ' Same December-only rule as Mon_Leave, applied to the default month.
        DXrist.Enabled = (Val(Mon.Text) = 12)
        ' When Scomp is set, both bounds are preset to it and run through Ccode_Leave, giving a
        ' one-company range.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub

    Private Sub CalcEidSkop5_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags in KeyData sit above the low 16 bits, so dividing by &H10000 leaves them.
        ' Shift+Enter gives 1 and Ctrl+Enter gives 2, and both are ignored because only Shift = 0
        ' is handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return 'ENTER-Επόμενο πεδίο
                    eventArgs.Handled = True
                    ' Enter and Down both move to the next field; Up moves back.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up 'UP-Προηγούμενο πεδίο
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape 'ESC-Έξοδος
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3 'F3-Αναζήτηση
                    eventArgs.Handled = True
                    ' The search form opens only from the two range boxes, as an MDI child of
                    ' Main. AndAlso keeps GetIndex from being called on a non-Ccode control.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
            End Select
        End If
        KeyPr = KeyCode
    End Sub

    ''' <summary>
    ''' Main run: it deletes earlier output for the month and range, then recalculates each
    ''' qualifying employee of each active company and updates the progress bar per company.
    ''' </summary>
    Public Sub EnhmDiast()
        Dim Kinhs, Kinhs1 As New ADODB.Recordset
        ' The array holds the same two recordset objects, so Rslt(0) is Kinhs and Rslt(1) is
        ' Kinhs1. CalcKins therefore receives the current employee row through Kinhs1.
        Dim Rslt() As ADODB.Recordset = New ADODB.Recordset() {Kinhs, Kinhs1}
        Dim Sqlst As String
        Dim Cdd(2) As String
        Dim SpecCalc As Boolean = False
        ' Any runtime error jumps to SkipAll, shows Err.Description, then falls through to the
        ' cleanup at EndAll.
        On Error GoTo SkipAll
        ' Copies are worked on so that whatever FixOria and the quote doubling do to them does not
        ' change the text boxes.
        Cdd(0) = Ccode(0).Text : Cdd(1) = Ccode(1).Text : Cdd(2) = Ccode(2).Text
        FixOria(Cdd(0), Cdd(1), Cdd(2), 10)
        Cdd(0) = Replace(Cdd(0), "'", "''") : Cdd(1) = Replace(Cdd(1), "'", "''") : Cdd(2) = Replace(Cdd(2), "'", "''")
        ' Unchecked clears rows with apodosi type 9 and checked clears type 11 in all three
        ' tables. These are the values UpdKins writes (0+9 and 2+9), so running again replaces
        ' earlier output instead of adding to it.
        If DXrist.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Sqlst = "Delete From Kins Where Ketos=2020 And Kmonth=" & Trim(Mon.Text) & " And Kapod=9 And Ccode>='" & Cdd(0) & "' And Ccode<='" & Cdd(1) & "'"
            ' The Like filter is added only when the mask box is not ten '*'.
            If Ccode(2).Text <> New String("*", 10) Then
                Sqlst = Sqlst & " And Ccode Like '" & Cdd(2) & "'"
            End If
            MisCon.Execute(Sqlst, , ADODB.CommandTypeEnum.adCmdText)
            Sqlst = "Delete From KinsIst Where Ietos=2020 And Imonth=" & Trim(Mon.Text) & " And Iapod=9 And Ccode>='" & Cdd(0) & "' And Ccode<='" & Cdd(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                Sqlst = Sqlst & " And Ccode Like '" & Cdd(2) & "'"
            End If
            MisCon.Execute(Sqlst, , ADODB.CommandTypeEnum.adCmdText)
            Sqlst = "Delete From KinsApd Where Aetos=2020  And Amonth=" & Trim(Mon.Text) & " And AapodType=9 And Ccode>='" & Cdd(0) & "' And Ccode<='" & Cdd(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                Sqlst = Sqlst & " And Ccode Like '" & Cdd(2) & "'"
            End If
            MisCon.Execute(Sqlst, , ADODB.CommandTypeEnum.adCmdText)
        Else
            Sqlst = "Delete From Kins Where Ketos=2020 And Kmonth=" & Trim(Mon.Text) & " And Kapod=11 And Ccode>='" & Cdd(0) & "' And Ccode<='" & Cdd(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                Sqlst = Sqlst & " And Ccode Like '" & Cdd(2) & "'"
            End If
            MisCon.Execute(Sqlst, , ADODB.CommandTypeEnum.adCmdText)
            Sqlst = "Delete From KinsIst Where Ietos=2020 And Imonth=" & Trim(Mon.Text) & " And Iapod=11 And Ccode>='" & Cdd(0) & "' And Ccode<='" & Cdd(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                Sqlst = Sqlst & " And Ccode Like '" & Cdd(2) & "'"
            End If
            MisCon.Execute(Sqlst, , ADODB.CommandTypeEnum.adCmdText)
            Sqlst = "Delete From KinsApd Where Aetos=2020  And Amonth=" & Trim(Mon.Text) & " And AapodType=11 And Ccode>='" & Cdd(0) & "' And Ccode<='" & Cdd(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                Sqlst = Sqlst & " And Ccode Like '" & Cdd(2) & "'"
            End If
            MisCon.Execute(Sqlst, , ADODB.CommandTypeEnum.adCmdText)
        End If
        KeyPr = 0
        ' Only active companies inside the inclusive code range, in code order, are processed.
        Sqlst = "Select Ccode From Company Where Cactive=1 And Ccode>='" & Cdd(0) & "' And Ccode<='" & Cdd(1) & "'"
        If Ccode(2).Text <> New String("*", 10) Then
            Sqlst = Sqlst & " And Ccode Like '" & Cdd(2) & "'"
        End If
        Sqlst = Sqlst & "Order By Ccode"
        ' A static cursor gives a usable RecordCount, which becomes the progress bar maximum.
        Rslt(0).Open(Sqlst, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt(0).RecordCount > 0 Then
            Probar.Minimum = 0 : Probar.Maximum = Rslt(0).RecordCount : Probar.Value = 0
            Rslt(0).MoveFirst()
            Do
                ' Company data for the year is loaded before that company's employees are
                ' calculated.
                LoadDtComp(CStr(Rslt(0).Fields(0).Value), 2020)
                ' Employees must pass the Eypalorom and Eoikodom tests and have at least one
                ' ErgDates row with a blank Dapol or a Dapol string at or above the literal. With
                ' DXrist unchecked, Ekyliom and Ecalctype are also filtered.
                Sqlst = "Select Ergaz.* From Ergaz Where Ccode='" & Rslt(0).Fields(0).Value & "' And Eypalorom<=2 And Eoikodom=0" & IIf(DXrist.CheckState = System.Windows.Forms.CheckState.Unchecked, " And Ekyliom=0 And Ecalctype<>3", "") & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Dapol>='20200501')) " & "Order By Ccode,Ecode"
                Rslt(1).Open(Sqlst, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt(1).RecordCount > 0 Then
                    Rslt(1).MoveFirst()
                    Do
                        CalcKins(Kinhs1, SpecCalc)
                        ' SpecCalc is set through CalcKins/CalcDiff on an APD days mismatch. It
                        ' ends the whole run and skips the completion message.
                        If SpecCalc Then GoTo EndAll
                        Rslt(1).MoveNext()
                    Loop Until Rslt(1).EOF
                End If
                Rslt(1).Close()
                Rslt(0).MoveNext()
                Probar.Value = Probar.Value + 1
            Loop Until Rslt(0).EOF
        End If
        Rslt(0).Close()
        ' Clearing the array slots leaves Kinhs and Kinhs1 referenced, so EndAll can still close
        ' them.
        Rslt(0) = Nothing : Rslt(1) = Nothing
        ' Message 27 is shown only when every company was processed without abort or error.
        ErrMess(27, "", "", 0)
        GoTo EndAll
SkipAll:
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
EndAll:
        On Error GoTo 0
        ' Closes whichever recordset is still open after a normal end, an abort or an error.
        If Kinhs.State <> ADODB.ObjectStateEnum.adStateClosed Then Kinhs.Close()
        If Kinhs1.State <> ADODB.ObjectStateEnum.adStateClosed Then Kinhs1.Close()
    End Sub

    ''' <summary>
    ''' Two independent steps. With DXrist unchecked it compares the month's existing record with a
    ''' fresh calculation. With month 12 and DXrist checked it builds a Kapod 2 record, which
    ''' UpdKins stores as 11. The first two columns of the employee row are used as Ccode and Ecode.
    ''' </summary>
    Private Sub CalcKins(ByRef Rslt1 As ADODB.Recordset, ByRef ExitSub As Boolean)
        Dim Kin, CalcKin As Kinrec
        Dim Kap0, Kap1 As Integer
        Kin.Initialize() : CalcKin.Initialize()
        If DXrist.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            'Έλεγχος αν προϋπήρχαν ανεπεξέργαστα δεδομένα
            Kin.Ccode = CStr(Rslt1.Fields(0).Value) : Kin.Ecode = CStr(Rslt1.Fields(1).Value) : Kin.Ketos = 2020 : Kin.Kmonth = Val(Mon.Text) : Kin.Kapod = 0
            ' Looks for an existing record with Kapod 0 and, failing that, Kapod 6. A Ketos of 0
            ' after loading is treated as no record found.
            LoadKinKin(Kin, False, True, True, True, False, False, False, False)
            If Kin.Ketos = 0 Then
                Kin.Ccode = CStr(Rslt1.Fields(0).Value) : Kin.Ecode = CStr(Rslt1.Fields(1).Value) : Kin.Ketos = 2020 : Kin.Kmonth = Val(Mon.Text) : Kin.Kapod = 6
                LoadKinKin(Kin, False, True, True, True, False, False, False, False)
            End If
            CalcKin.Ketos = 2020 : CalcKin.Kmonth = Val(Mon.Text) : CalcKin.Kapod = 0
            If Kin.Ketos <> 0 Then   'Υπήρχαν ανεπεξέργαστα δεδομένα
                ' An existing record without Iapenerg or Ienerg produces no output for this
                ' employee.
                If Trim(Kin.Iapenerg) <> "" Or Trim(Kin.Ienerg) <> "" Then
                    Kin.Khours(0) = 0 : Kin.Khours(1) = 0 : Kin.Khours(2) = 0 : Kin.Khours(3) = 0 : Kin.Khours(4) = 0
                    ' All three resets belong to the single-line If, so hours 5 to 7 are kept when
                    ' IyperCalc is nonzero.
                    If Kin.IyperCalc = 0 Then Kin.Khours(5) = 0 : Kin.Khours(6) = 0 : Kin.Khours(7) = 0
                    ' Kprim/Kisol and their splits are cleared and CalcAPI reruns before CalcMis
                    ' recomputes the existing record without them.
                    If Kin.Kprim <> 0 Or Kin.Kisol <> 0 Then
                        Kin.Kprim = 0 : Kin.Kisol = 0
                        Kin.KprEt(0) = 0 : Kin.KprEt(1) = 0 : Kin.KprMon(0) = 0 : Kin.KprMon(1) = 0
                        Kin.KisEt(0) = 0 : Kin.KisEt(1) = 0 : Kin.KisMon(0) = 0 : Kin.KisMon(1) = 0
                        CalcAPI(Kin, False, False, False)
                    End If
                    CalcMis(Kin, 1, False, False, False)
                    ' CalcKin is built fresh from the employee row. ProgCode "0001" drops Kepid
                    ' and both Kprog dates.
                    LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
                    If CalcKin.ProgCode = "0001" Then CalcKin.Kepid = "" : CalcKin.Kprog(0) = System.DateTime.FromOADate(0) : CalcKin.Kprog(1) = System.DateTime.FromOADate(0)
                    ' The dates are blanked and Iekath set to 3 only for InitMisth/CalcMis. They
                    ' are restored afterwards so UpdKins can copy them into Aapo/Aeos.
                    CalcKin.Iapenerg = "" : CalcKin.Ienerg = "" : CalcKin.Iekath = 3
                    InitMisth(CalcKin, Rslt1, True, True, False)
                    ' For Iepan 1 in months 6 to 10, the existing days are subtracted here, capped
                    ' at 25000, and Kmisthos is prorated. Example: Khmeres 12500 gives
                    ' RoundNum(53400 × 0.5) = 26700, then CalcMis runs in mode 0.
                    If CalcKin.Iepan = 1 And CalcKin.Kmonth >= 6 And CalcKin.Kmonth <= 10 Then
                        CalcKin.Khmeres = CalcKin.Khmeres - Kin.Khmeres
                        CalcKin.Kdays = CalcKin.Kdays - Kin.Kdays
                        If CalcKin.Khmeres > 25000 Then CalcKin.Khmeres = 25000
                        CalcKin.Kmisthos = RoundNum(53400 * (CalcKin.Khmeres / 25000), 0)
                        CalcMis(CalcKin, 0, False, False, False)
                    Else
                        CalcMis(CalcKin, 1, False, False, False)
                    End If
                    CalcKin.Iapenerg = Kin.Iapenerg : CalcKin.Ienerg = Kin.Ienerg
                    ' CalcDiff is used only when the existing record is Kapod 0 and Iepan is 0.
                    ' Otherwise CalcKin is written as computed, having already had days subtracted
                    ' when Iepan is 1.
                    If Not (Kin.Kapod = 6) And CalcKin.Iepan = 0 Then
                        CalcDiff(Kin, CalcKin, ExitSub)
                        If ExitSub Then Exit Sub
                    Else
                        UpdKins(CalcKin)
                    End If
                End If
            Else 'Δε υπήρχαν ανεπεξέργαστα δεδομένα
                LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
                If CalcKin.ProgCode = "0001" Then CalcKin.Kepid = "" : CalcKin.Kprog(0) = System.DateTime.FromOADate(0) : CalcKin.Kprog(1) = System.DateTime.FromOADate(0)
                ' No existing record was found, so the period dates and Iepan come from
                ' LoadEnergDates for the month.
                LoadEnergDates(CalcKin.Ccode, CalcKin.Ecode, 2020, Val(Trim(Mon.Text)), CalcKin.Iapenerg, CalcKin.Ienerg, True, CalcKin.Iepan)
                ' Iproslipsi(0) and Iapoxorisi(0) are read as yyyymm prefixes. Example for Ketos
                ' 2020, Kmonth 6: "201903…" passes the start test, while an Iapoxorisi of
                ' "202005…" fails the end test because 5 < 6.
                If (Trim(CalcKin.Iapenerg) <> "" Or Trim(CalcKin.Ienerg) <> "") And _
                  (Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) < CalcKin.Ketos Or Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iproslipsi(0), 5, 2)) <= CalcKin.Kmonth) And _
                  (CalcKin.Iapoxorisi(0) = "" Or CalcKin.Iapoxorisi(0) <> "" And (Val(Strings.Left(CalcKin.Iapoxorisi(0), 4)) > CalcKin.Ketos Or Val(Strings.Left(CalcKin.Iapoxorisi(0), 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iapoxorisi(0), 5, 2)) >= CalcKin.Kmonth)) Then
                    ' Kin only keeps the dates here so they can be put back into CalcKin after
                    ' InitMisth.
                    Kin.Iapenerg = CalcKin.Iapenerg : Kin.Ienerg = CalcKin.Ienerg
                    CalcKin.Iapenerg = "" : CalcKin.Ienerg = "" : CalcKin.Iekath = 3
                    InitMisth(CalcKin, Rslt1, True, True, False)
                    If CalcKin.Iepan = 1 And CalcKin.Kmonth >= 6 And CalcKin.Kmonth <= 10 Then
                        ' Same cap and proration as above, but without subtracting existing days
                        ' because none were loaded.
                        If CalcKin.Khmeres > 25000 Then CalcKin.Khmeres = 25000
                        CalcKin.Kmisthos = RoundNum(53400 * (CalcKin.Khmeres / 25000), 0)
                        CalcMis(CalcKin, 0, False, False, False)
                    Else
                        CalcMis(CalcKin, 1, False, False, False)
                    End If
                    CalcKin.Iapenerg = Kin.Iapenerg : CalcKin.Ienerg = Kin.Ienerg
                    CalcDiff(Kin, CalcKin, ExitSub)
                    If ExitSub Then Exit Sub
                End If
            End If
        End If
        ' December-only step. Iproslipsi(0) must be non-blank and not after December 2020.
        ' Iapoxorisi(0) must be blank, in a later year, or in 2020 with month 5 or later.
        If CDbl(Mon.Text) = 12 And DXrist.CheckState = System.Windows.Forms.CheckState.Checked Then
            CalcKin.Ketos = 2020 : CalcKin.Kmonth = 12 : CalcKin.Kapod = 2
            LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
            If (Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) < CalcKin.Ketos Or Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iproslipsi(0), 5, 2)) <= CalcKin.Kmonth) And CalcKin.Iproslipsi(0) <> "" And _
              ((Val(Strings.Left(CalcKin.Iapoxorisi(0), 4)) > CalcKin.Ketos Or Val(Strings.Left(CalcKin.Iapoxorisi(0), 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iapoxorisi(0), 5, 2)) >= 5) And CalcKin.Iapoxorisi(0) <> "" Or CalcKin.Iapoxorisi(0) = "") Then
                CalcKin.Imee = 0
                If CalcKin.ProgCode = "0001" Then CalcKin.Kepid = "" : CalcKin.Kprog(0) = System.DateTime.FromOADate(0) : CalcKin.Kprog(1) = System.DateTime.FromOADate(0)
                CalcKin.SynRst = 0 : CalcKin.SynYper = 0 : CalcKin.Iekath = 3
                ' Kap0 and Kap1 are locals passed to CalcDays and not read afterwards. The record
                ' then goes through CalcHmAsf and CalcMis mode 0 before being written.
                CalcDays(CalcKin, Kap0, Kap1, False, False, True, True, False, True, True, True)
                CalcHmAsf(CalcKin)
                CalcMis(CalcKin, 0, False, False, False)
                UpdKins(CalcKin)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns CalcKin into the difference between the fresh calculation and the existing Kin, then
    ''' writes it. It sets ExitSub and stops, without writing, when APD days would go negative.
    ''' </summary>
    Private Sub CalcDiff(ByRef Kin As Kinrec, ByRef CalcKin As Kinrec, ByRef ExitSub As Boolean)
        Dim R, I As Integer
        ' Besides Kin.Khmeres, it also subtracts KdtAsth(0) minus KdtAsth(1..5), scaled by 100.
        ' Example: 10,2,0,0,0,0 removes a further 800. The Khour line below does the same with
        ' KhrAsth.
        CalcKin.Khmeres = CalcKin.Khmeres - Kin.Khmeres - (Kin.KdtAsth(0) - Kin.KdtAsth(1) - Kin.KdtAsth(2) - Kin.KdtAsth(3) - Kin.KdtAsth(4) - Kin.KdtAsth(5)) * 100
        CalcKin.Khour = CalcKin.Khour - Kin.Khour - (Kin.KhrAsth(0) - Kin.KhrAsth(1) - Kin.KhrAsth(2) - Kin.KhrAsth(3) - Kin.KhrAsth(4) - Kin.KhrAsth(5)) * 100
        CalcKin.Kdays = CalcKin.Kdays - Kin.Kdays
        ' One loop covers three array sizes: indexes 0 to 11 for hours and values, 0 to 4 for
        ' KepidAxia, and all 30 for Ksposo.
        For R = 0 To 29
            If R <= 11 Then
                CalcKin.Khours(R) = CalcKin.Khours(R) - Kin.Khours(R)
                ' Khours, Kaxia and KepidAxia are clamped at 0, but KposAxia, KergazAx, KergodAx
                ' and Ksposo are left free to go negative.
                If CalcKin.Khours(R) < 0 Then CalcKin.Khours(R) = 0
                CalcKin.Kaxia(R) = CalcKin.Kaxia(R) - Kin.Kaxia(R)
                If CalcKin.Kaxia(R) < 0 Then CalcKin.Kaxia(R) = 0
                ' Both KposAxia statements belong to the single-line If and are skipped for
                ' ProgCode "0001".
                If CalcKin.ProgCode <> "0001" Then CalcKin.KposAxia(R, 0) = CalcKin.KposAxia(R, 0) - Kin.KposAxia(R, 0) : CalcKin.KposAxia(R, 1) = CalcKin.KposAxia(R, 1) - Kin.KposAxia(R, 1)
                ' Column 0 of the new value loses both columns 0 and 1 of the existing one.
                CalcKin.KergazAx(R, 0) = CalcKin.KergazAx(R, 0) - Kin.KergazAx(R, 0) - Kin.KergazAx(R, 1)
                CalcKin.KergodAx(R, 0) = CalcKin.KergodAx(R, 0) - Kin.KergodAx(R, 0) - Kin.KergodAx(R, 1)
            End If
            If R <= 4 Then
                CalcKin.KepidAxia(R) = CalcKin.KepidAxia(R) - Kin.KepidAxia(R)
                If CalcKin.KepidAxia(R) < 0 Then CalcKin.KepidAxia(R) = 0
            End If
            CalcKin.Ksposo(R, 0) = CalcKin.Ksposo(R, 0) - Kin.Ksposo(R, 0) - Kin.Ksposo(R, 1)
        Next
        CalcKin.KepidAx = CalcKin.KepidAx - Kin.KepidAx
        CalcKin.Kmisthos = CalcKin.Kmisthos - Kin.Kmisthos - Kin.Kaxia3 - Kin.Kepidoma
        CalcKin.KprosDoro = CalcKin.KprosDoro - Kin.KprosDoro : If CalcKin.KprosDoro < 0 Then CalcKin.KprosDoro = 0
        CalcKin.Kmee(0) = CalcKin.Kmee(0) - Kin.Kmee(0) : If CalcKin.Kmee(0) < 0 Then CalcKin.Kmee(0) = 0
        CalcKin.Kmee(1) = CalcKin.Kmee(1) - Kin.Kmee(1) : If CalcKin.Kmee(1) < 0 Then CalcKin.Kmee(1) = 0
        CalcKin.KapodTakt = CalcKin.KapodTakt - Kin.KapodTakt : CalcKin.KapodEk = CalcKin.KapodEk - Kin.KapodEk
        ' These fields are zeroed outright rather than differenced.
        CalcKin.Keee = 0 : CalcKin.Kfmy(0) = 0 : CalcKin.Kfmy(1) = 0
        'AΠΔ
        For R = 0 To 58
            If CalcKin.Atype(R) <> -1 Then
                CalcKin.Aeee(R) = 0
                For I = R + 1 To 59
                    If CalcKin.Apaket(R) = CalcKin.Apaket(I) And CalcKin.Atype(I) <> -1 Then
                        CalcKin.Adays(R) = CalcKin.Adays(R) + CalcKin.Adays(I)
                        CalcKin.Aapod(R) = CalcKin.Aapod(R) + CalcKin.Aapod(I)
                        CalcKin.AergazAx(R) = CalcKin.AergazAx(R) + CalcKin.AergazAx(I)
                        CalcKin.AergodAx(R) = CalcKin.AergodAx(R) + CalcKin.AergodAx(I)
                        CalcKin.Amee(R) = CalcKin.Amee(R) + CalcKin.Amee(I)
                        CalcKin.Aapo(R) = "" : CalcKin.Aeos(R) = ""
                        CalcKin.Atype(I) = -1
                    End If
                Next
            End If
        Next
        For R = 0 To 59
            If Trim(CalcKin.Apaket(R)) <> "" Then
                CalcKin.Aeee(R) = 0
                'Αφαίρεση AΠΔ
                For I = 0 To 59
                    ' An existing entry matches on Apaket and either the same Atype or, when the
                    ' existing type is 6 or 11, a new Atype of 0.
                    If CalcKin.Apaket(R) = Kin.Apaket(I) And (CalcKin.Atype(R) = Kin.Atype(I) Or ((Kin.Atype(I) = 6 Or Kin.Atype(I) = 11) And CalcKin.Atype(R) = 0)) Then
                        ' Fewer new days than existing days stops the whole run through ExitSub,
                        ' before UpdKins is reached for this employee.
                        If CalcKin.Adays(R) < Kin.Adays(I) Then
                            MsgBox("Λανθασμένες ημέρες Α.Π.Δ. - Εργαζόμενος " & CalcKin.Ecode, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                            ExitSub = True
                            Exit Sub
                        End If
                        CalcKin.Adays(R) = CalcKin.Adays(R) - Kin.Adays(I)
                        CalcKin.Aapod(R) = CalcKin.Aapod(R) - Kin.Aapod(I)
                        CalcKin.AergazAx(R) = CalcKin.AergazAx(R) - Kin.AergazAx(I)
                        CalcKin.AergodAx(R) = CalcKin.AergodAx(R) - Kin.AergodAx(I)
                        CalcKin.Amee(R) = CalcKin.Amee(R) - Kin.Amee(I)
                        ' An entry whose two contribution values net to zero is dropped by marking
                        ' its Atype -1.
                        If CalcKin.AergazAx(R) + CalcKin.AergodAx(R) = 0 Then CalcKin.Atype(R) = -1
                    End If
                Next
            End If
        Next
        UpdKins(CalcKin)
    End Sub

    ''' <summary>
    ''' Stores the record with Kapod raised by 9, so 0 becomes 9 and 2 becomes 11, the values
    ''' EnhmDiast deletes on the next run.
    ''' </summary>
    Private Sub UpdKins(ByRef CalcKin As Kinrec)
        Dim R As Integer
        For R = 0 To 59
            If Trim(CalcKin.Apaket(R)) <> "" And CalcKin.Kapod = 0 Then
                ' Only Kapod 0 records get Aapo/Aeos. A yyyymmdd date in the record's month is
                ' reordered to ddmmyyyy, e.g. "20200615" with Kmonth 6 becomes "15062020".
                If Val(Mid(CalcKin.Iapenerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Iapenerg, 1, 4)) = CalcKin.Ketos Then CalcKin.Aapo(R) = Mid(CalcKin.Iapenerg, 7, 2) & Mid(CalcKin.Iapenerg, 5, 2) & Mid(CalcKin.Iapenerg, 1, 4)
                If Val(Mid(CalcKin.Ienerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Ienerg, 1, 4)) = CalcKin.Ketos Then CalcKin.Aeos(R) = Mid(CalcKin.Ienerg, 7, 2) & Mid(CalcKin.Ienerg, 5, 2) & Mid(CalcKin.Ienerg, 1, 4)
            End If
        Next
        CalcKin.Kapod = CalcKin.Kapod + 9
        ' A record with zero Khmeres is not written. Otherwise KposDec and KposMon are cleared and
        ' the basic row is inserted before the three table updates.
        If CalcKin.Khmeres <> 0 Then
            CalcKin.KposDec = 0 : CalcKin.KposMon = 0
            InsertBasics(CalcKin)
            UpdateKins(CalcKin)
            UpdateKinsIst(CalcKin)
            UpdateKinsApd(CalcKin)
        End If
    End Sub

    Private Sub UpdBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UpdBut.Click
        ' The run starts only after a Yes. The prompt warns that the month's regular movements
        ' must already be entered, since CalcKins compares against them.
        If MsgBox("Το πρόγραμμα θα ενημερώσει με κινήσεις τις διαφορές των τακτικών του " & Trim(Mon.Text) & "ου μήνα λόγω αναστολών. ΠΡΕΠΕΙ ΝΑ ΕΧΕΤΕ ΚΑΤΑΧΩΡΗΣΕΙ ΗΔΗ ΤΙΣ ΚΙΝΗΣΕΙΣ ΤΑΚΤΙΚΩΝ ΤΟΥ " & Trim(Mon.Text) & "ου ΜΗΝΑ ΠΟΥ ΑΦΟΡΟΥΝ ΤΟΝ ΕΡΓΟΔΟΤΗ.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "") = MsgBoxResult.Yes Then
            EnhmDiast()
        End If
    End Sub
End Class
