' Collects the parameters for printing a stored report: two company codes checked against the
' Company table, a code mask, and nine field filters with lower and upper bounds, grouped as rows
' 0–2 for text fields, 3–5 for numeric and 6–8 for date fields. Load reads the report row into
' RepRslt and builds the three pipe-separated field lists that F3 offers in a picker window. The
' shared Keypr value links KeyDown to Activated: after F3, the next activation copies the pick
' back into the focused field. F10 or the first two toolbar buttons call PrtData; Escape or the
' third button calls Exodos.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Partial Public Class PrtYpReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared exit path for Escape and the third toolbar button. The report recordset opened in
    ''' Load is closed and released before the form closes, so it is not left open after the form is
    ''' gone.
    ''' </summary>
    Private Sub Exodos()
        RepRslt.Close()
        RepRslt = Nothing
        Close()
    End Sub
    ''' <summary>
    ''' Only the third code box selects its whole content on entry, so typing replaces the asterisk
    ''' mask instead of adding to it.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Ccode(2).SelectionStart = 0
                Ccode(2).SelectionLength = Ccode(2).MaxLength
        End Select
    End Sub
    ''' <summary>
    ''' For boxes 0 and 1 the typed code is looked up in Company, and the first column of the match
    ''' is shown in the Cepon box with the same index. A blank code clears only the Cepon box; an
    ''' unknown code clears both, so a code that stays on screen always has a match. Single quotes
    ''' are doubled so that a code containing an apostrophe stays inside the SQL literal.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim RecSet As ADODB.Recordset
        RecSet = New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    RecSet.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RecSet.RecordCount > 0 Then
                        Cepon(Index).Text = RecSet.Fields(0).Value
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    RecSet.Close()
                    RecSet = Nothing
                End If
            ' Box 2 is a mask padded to 10 characters with asterisks, so "AB" becomes
            ' "AB********".
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index is read from the sender's name, from the fifth character on, the digits right
        ' after "Find". It is not taken from the control array.
        Dim Index As Short = CShort(Mid(eventSender.name, 5))
        Select Case Index
            Case 0, 1
                Ccode(Index).Focus()
            ' Find buttons 2 to 10 map to filter rows 0 to 8.
            Case 2, 3, 4, 5, 6, 7, 8, 9, 10
                FldFilt(Index - 2).Focus()
        End Select
        ' The F3 keystroke is simulated after focus has moved, so KeyDown sees the chosen field as
        ' the active control and opens the matching picker; it also leaves Keypr at F3 for
        ' Activated.
        PrtYpReport_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub

    Private Sub PrtYpReport_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' Keypr holds the last key seen by KeyDown, so this branch runs only when the
        ' form is activated again after an F3 lookup. The selection is then copied back into the
        ' field that had focus.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            Select Case VB.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                    ' Gcode(0) holds the code picked in the company search window; a blank pick
                    ' leaves the box as it was. Calling Ccode_Leave directly checks the code and
                    ' fills Cepon just as leaving the box would.
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Index).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode.Item(Index), New System.EventArgs())
                    End If
                    ' Focus moves from the first code box to the second, and from any other code
                    ' box to the mask box.
                    If Index = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
                Case "FldFi"
                    Dim FldRec As Byte
                    Dim FldMember As Byte
                    Dim Index As Short = FldFilt.GetIndex(Me.ActiveControl)
                    ' Each list entry is "NN-" plus the field name plus "|", and the arithmetic
                    ' assumes 24 characters per entry, i.e. a 20-character name. Starting at
                    ' (ScrSel - 1) * 24 + 4 skips the file number and hyphen: for ScrSel = 2 the
                    ' name starts at character 28. A ScrSel of 0 means nothing was picked and the
                    ' text is kept.
                    Select Case Index
                        Case 0, 1, 2
                            If ScrSel Then
                                FldFilt(Index).Text = Mid(FldStr, (ScrSel - 1) * 24 + 4, 20)
                            End If
                        Case 3, 4, 5
                            If ScrSel Then
                                FldFilt(Index).Text = Mid(FldNum, (ScrSel - 1) * 24 + 4, 20)
                            End If
                        Case 6, 7, 8
                            If ScrSel Then
                                FldFilt(Index).Text = Mid(FldDate, (ScrSel - 1) * 24 + 4, 20)
                            End If
                    End Select
                    ' The picked name is resolved to a record and member number; when
                    ' Rep(0).FileGetLast for that record number returns 1, the pick is rejected
                    ' and the row cleared.
                    FindFld(FldFilt(Index).Text, FldRec, FldMember)
                    If FldRec > 0 Then
                        If Rep(0).FileGetLast(FldRec - 1) = 1 Then FldFilt(Index).Text = ""
                    End If
                    ' For numeric rows, both bounds are formatted again so they take the decimal
                    ' places of the field now in the row.
                    If Index >= 3 And Index <= 5 Then
                        Apo_Leave(Apo.Item(Index), New System.EventArgs())
                        Eos_Leave(Eos.Item(Index), New System.EventArgs())
                    End If
                    Apo(Index).Focus()
            End Select
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 after Load and after Enter, Up, Down or F10, so a later activation puts focus
        ' on the first company code.
        If Keypr = 0 Then Ccode(0).Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ctrl As Control
        Ctrl = CType(sender, Control)
        ' Clicks on Find controls and buttons are skipped here because those have their own
        ' handlers; any other click re-activates the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    ''' <summary>
    ''' Every control reached through GetNextControl in tab order gets ForAll_Click, so clicks on
    ''' child controls are handled like clicks on the form.
    ''' </summary>
    Private Sub PrtYpReport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim RepCode, RepName As String
        Dim ctlList As New List(Of Control)
        Dim oControl As Windows.Forms.Control = MyBase.GetNextControl(Me, True)
        ctlList.Add(oControl)
        Do Until oControl Is Nothing
            oControl = MyBase.GetNextControl(oControl, True)
            If Not oControl Is Nothing Then ctlList.Add(oControl)
        Loop
        For Each ctl As Control In ctlList
            AddHandler CType(ctl, Control).Click, New System.EventHandler(AddressOf ForAll_Click)
        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        ' Starting Keypr at 0 makes the first activation focus the first company code.
        Keypr = 0
        CompSel = False
        FldStr = ""
        FldNum = ""
        FldDate = ""
        Tools.Items.Item(1).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' The mask box starts as all asterisks for its full MaxLength.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        ' When Scomp is set, both company codes start as that company and are validated through
        ' Ccode_Leave so their Cepon boxes are filled.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        InitRepDet(GlRep)
        ' Gcode(20) names the report to print; if no Rep row matches, an error is shown and the
        ' form closes before any field list is built.
        RepRslt.Open("Select * From Rep Where Rcode='" & Replace(Gcode(20), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RepRslt.RecordCount > 0 Then
            LoadRep(RepRslt.Fields(2).Value + 1, RepCode, RepName)
            LoadRepDet(RepRslt.Fields(0).Value, GlRep)
            ' Scans the 30 column slots of the report. Slots with no file or field number, file
            ' 15, and fields whose FldRep entry is not 0 are left out. Field type 0 goes to the
            ' text list, 1 and 3 to the numeric list and 2 to the date list; other types are left
            ' out. The file number is padded to two digits, so file 7 gives "07-" and file 12
            ' gives "12-".
            For I = 0 To 30 - 1
                If GlRep.RfileNo(I) Then
                    If GlRep.RfldNo(I) Then
                        If GlRep.RfileNo(I) <> 15 Then
                            If Rep(GlRep.RfileNo(I) - 1).FldRep(GlRep.RfldNo(I) - 1) = 0 Then
                                Select Case Rep(GlRep.RfileNo(I) - 1).FldType(GlRep.RfldNo(I) - 1)
                                    Case 0
                                        FldStr = FldStr & IIf(GlRep.RfileNo(I) <= 9, "0", "") & GlRep.RfileNo(I) & "-" & Rep(GlRep.RfileNo(I) - 1).FldName(GlRep.RfldNo(I) - 1, 0) & "|"
                                    Case 1, 3
                                        FldNum = FldNum & IIf(GlRep.RfileNo(I) <= 9, "0", "") & GlRep.RfileNo(I) & "-" & Rep(GlRep.RfileNo(I) - 1).FldName(GlRep.RfldNo(I) - 1, 0) & "|"
                                    Case 2
                                        FldDate = FldDate & IIf(GlRep.RfileNo(I) <= 9, "0", "") & GlRep.RfileNo(I) & "-" & Rep(GlRep.RfileNo(I) - 1).FldName(GlRep.RfldNo(I) - 1, 0) & "|"
                                End Select
                            End If
                        End If
                    End If
                End If
            Next I
        Else
            ErrMess(8, "", "", 0)
            Me.Close()
            Exit Sub
        End If
        ' The report name from the second column is appended to the window title.
        Text = Text & " (" & Trim(RepRslt.Fields(1).Value) & ")"
        For I = 0 To 2
            Msk(I).Text = New String("*", Msk(I).MaxLength)
            ' Numeric bounds start as "0,00", with a comma as decimal separator; Insert and Delete
            ' reset numeric rows to the same text.
            Apo(I + 3).Text = "0,00"
            Eos(I + 3).Text = "0,00"
        Next I
    End Sub
    Private Sub PrtYpReport_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so dividing by &H10000 leaves them
        ' alone; only keys pressed without Shift, Ctrl or Alt are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter moves forward through the fields like Down, via Lbmodule and the field
                    ' count set in Load.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                ' Insert opens an empty row at the focused filter inside its own group of three,
                ' but only when the group's last row is blank, so no filled row is pushed out.
                ' Rows move down from the end: at row 3, row 5 takes row 4 and row 4 takes row 3,
                ' then row 3 is cleared. Text rows also move and reset their mask, numeric rows
                ' reset to "0,00" and date rows to blank.
                Case System.Windows.Forms.Keys.Insert
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "FldFi" Then
                        Dim Index As Short = FldFilt.GetIndex(Me.ActiveControl)
                        Select Case Index
                            Case 0, 1, 2
                                If Trim(FldFilt(2).Text) = "" Then
                                    For I = 1 To Index Step -1
                                        FldFilt(I + 1).Text = FldFilt(I).Text
                                        Apo(I + 1).Text = Apo(I).Text
                                        Eos(I + 1).Text = Eos(I).Text
                                        Msk(I + 1).Text = Msk(I).Text
                                    Next I
                                    FldFilt(Index).Text = ""
                                    Apo(Index).Text = ""
                                    Eos(Index).Text = ""
                                    Msk(Index).Text = New String("*", Msk(Index).MaxLength)
                                End If
                            Case 3, 4, 5
                                If Trim(FldFilt(5).Text) = "" Then
                                    For I = 4 To Index Step -1
                                        FldFilt(I + 1).Text = FldFilt(I).Text
                                        Apo(I + 1).Text = Apo(I).Text
                                        Eos(I + 1).Text = Eos(I).Text
                                    Next I
                                    FldFilt(Index).Text = ""
                                    Apo(Index).Text = "0,00"
                                    Eos(Index).Text = "0,00"
                                End If
                            Case 6, 7, 8
                                If Trim(FldFilt(8).Text) = "" Then
                                    For I = 7 To Index Step -1
                                        FldFilt(I + 1).Text = FldFilt(I).Text
                                        Apo(I + 1).Text = Apo(I).Text
                                        Eos(I + 1).Text = Eos(I).Text
                                    Next I
                                    FldFilt(Index).Text = ""
                                    Apo(Index).Text = ""
                                    Eos(Index).Text = ""
                                End If
                        End Select
                    End If
                ' Delete removes the focused row by pulling the rows below it up within its group,
                ' then clears the group's last row. At row 6, row 6 takes row 7 and row 7 takes
                ' row 8, then row 8 is emptied; at the last row only the clearing happens.
                Case System.Windows.Forms.Keys.Delete
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "FldFi" Then
                        Dim Index As Short = FldFilt.GetIndex(Me.ActiveControl)
                        Select Case Index
                            Case 0, 1, 2
                                If Index <> 2 Then
                                    For I = Index To 1
                                        FldFilt(I).Text = FldFilt(I + 1).Text
                                        Apo(I).Text = Apo(I + 1).Text
                                        Eos(I).Text = Eos(I + 1).Text
                                        Msk(I).Text = Msk(I + 1).Text
                                    Next I
                                End If
                                FldFilt(2).Text = ""
                                Apo(2).Text = ""
                                Eos(2).Text = ""
                                Msk(2).Text = New String("*", Msk(2).MaxLength)
                            Case 3, 4, 5
                                If Index <> 5 Then
                                    For I = Index To 4
                                        FldFilt(I).Text = FldFilt(I + 1).Text
                                        Apo(I).Text = Apo(I + 1).Text
                                        Eos(I).Text = Eos(I + 1).Text
                                    Next I
                                End If
                                FldFilt(5).Text = ""
                                Apo(5).Text = "0,00"
                                Eos(5).Text = "0,00"
                            Case 6, 7, 8
                                If Index <> 8 Then
                                    For I = Index To 7
                                        FldFilt(I).Text = FldFilt(I + 1).Text
                                        Apo(I).Text = Apo(I + 1).Text
                                        Eos(I).Text = Eos(I + 1).Text
                                    Next I
                                End If
                                FldFilt(8).Text = ""
                                Apo(8).Text = ""
                                Eos(8).Text = ""
                        End Select
                    End If
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    Select Case VB.Left(Me.ActiveControl.Name, 5)
                        Case "Ccode"
                            Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                            ' Only the two company codes have a lookup; F3 on the mask box opens
                            ' nothing.
                            If Index <= 1 Then LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                        Case "FldFi"
                            Dim HejsX, HejsY As Short
                            Dim Index As Short = FldFilt.GetIndex(Me.ActiveControl)
                            Select Case Index
                                Case 0, 1, 2
                                    ' The picker opens only when Load found fields of this type,
                                    ' so an empty list never opens the window.
                                    If Trim(FldStr) <> "" Then
                                        Lbscroll.MdiParent = Main : Lbscroll.Show()
                                        ' The picker is placed at the filter box's screen
                                        ' position, form offset plus control offset, converted to
                                        ' twips for InitScroll.
                                        HejsX = VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(FldFilt(Index).Left)
                                        HejsY = VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(FldFilt(Index).Top)
                                        Lbscroll.InitScroll(HejsX, HejsY, "Επιλογή Πεδίου", FldStr, False)
                                    End If
                                Case 3, 4, 5
                                    If Trim(FldNum) <> "" Then
                                        Lbscroll.MdiParent = Main : Lbscroll.Show()
                                        HejsX = VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(FldFilt(Index).Left)
                                        HejsY = VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(FldFilt(Index).Top)
                                        Lbscroll.InitScroll(HejsX, HejsY, "Επιλογή Πεδίου", FldNum, False)
                                    End If
                                Case 6, 7, 8
                                    If Trim(FldDate) <> "" Then
                                        Lbscroll.MdiParent = Main : Lbscroll.Show()
                                        HejsX = VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(FldFilt(Index).Left)
                                        HejsY = VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(FldFilt(Index).Top)
                                        Lbscroll.InitScroll(HejsX, HejsY, "Επιλογή Πεδίου", FldDate, False)
                                    End If
                            End Select
                    End Select
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Keypr records the last key for Activated; keys reset to 0 above are recorded as 0, and
        ' with Shift, Ctrl or Alt held the raw key code is recorded.
        Keypr = KeyCode
    End Sub
    Private Sub Msk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Msk.Leave
        Dim Index As Short = Msk.GetIndex(eventSender)
        ' The mask is trimmed and padded with asterisks back to its MaxLength, as Load first fills
        ' it.
        Msk(Index).Text = Trim(Msk(Index).Text)
        Msk(Index).Text = Msk(Index).Text & New String("*", Msk(Index).MaxLength - Len(Msk(Index).Text))
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Butt As System.Windows.Forms.ToolStripItem = eventSender
        ' The position of the clicked item in its toolbar selects the action. Items 0 and 1 set
        ' PopSelected to 1 or 2 before printing; Load hides item 1, so only item 0 normally shows.
        Select Case Butt.Owner.Items.IndexOf(Butt)
            Case 0, 1
                PopSelected = Butt.Owner.Items.IndexOf(Butt) + 1
                PrtData()
            Case 2
                Exodos()
        End Select
    End Sub
    Private Sub Msk_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Msk.Enter
        Dim Index As Short = Msk.GetIndex(eventSender)
        Msk(Index).SelectionStart = 0
        Msk(Index).SelectionLength = Msk(Index).MaxLength
    End Sub
    Private Sub Apo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apo.Enter
        Dim Index As Short = Apo.GetIndex(eventSender)
        ' Only numeric and date bounds select all on entry; text rows keep the caret where it
        ' lands.
        If Index >= 3 Then
            Apo(Index).SelectionStart = 0
            Apo(Index).SelectionLength = Apo(Index).MaxLength
        End If
    End Sub
    Private Sub Apo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apo.Leave
        Dim Index As Short = Apo.GetIndex(eventSender)
        Dim FldRec As Byte
        Dim FldMember As Byte
        Dim FldDatTxt As String
        ' Numeric bounds are formatted with the decimal places of the field named in the row, or
        ' two decimals when the row has no field. Date bounds that FixDate rejects are cleared; a
        ' blank date stays blank. Bounds of text rows are left as typed.
        Select Case Index
            Case 3, 4, 5
                If Trim(FldFilt.Item(Index).Text) <> "" Then
                    FindFld(FldFilt.Item(Index).Text, FldRec, FldMember)
                    FixNumTxt(Apo.Item(Index), Rep(FldRec).FldDec(FldMember), CBool(IIf(Rep(FldRec).FldDec(FldMember) <> 0, True, False)))
                Else
                    FixNumTxt(Apo.Item(Index), 2, True)
                End If
            Case 6, 7, 8
                FldDatTxt = Trim(Apo(Index).Text)
                If FldDatTxt <> "" And Not FixDate(FldDatTxt) Then FldDatTxt = ""
                Apo(Index).Text = FldDatTxt
        End Select
    End Sub
    Private Sub Eos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eos.Enter
        Dim Index As Short = Eos.GetIndex(eventSender)
        If Index >= 3 Then
            Eos(Index).SelectionStart = 0
            Eos(Index).SelectionLength = Eos(Index).MaxLength
        End If
    End Sub
    ''' <summary>
    ''' Upper bound counterpart of Apo_Leave, with the same formatting per row group, so both bounds
    ''' of a row always use the same decimals.
    ''' </summary>
    Private Sub Eos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eos.Leave
        Dim Index As Short = Eos.GetIndex(eventSender)
        Dim FldRec As Byte
        Dim FldMember As Byte
        Dim FldDatTxt As String
        Select Case Index
            Case 3, 4, 5
                If Trim(FldFilt.Item(Index).Text) <> "" Then
                    FindFld(FldFilt.Item(Index).Text, FldRec, FldMember)
                    FixNumTxt(Eos.Item(Index), Rep(FldRec).FldDec(FldMember), CBool(IIf(Rep(FldRec).FldDec(FldMember) <> 0, True, False)))
                Else
                    FixNumTxt(Eos.Item(Index), 2, True)
                End If
            Case 6, 7, 8
                FldDatTxt = Trim(Eos(Index).Text)
                If FldDatTxt <> "" And Not FixDate(FldDatTxt) Then FldDatTxt = ""
                Eos(Index).Text = FldDatTxt
        End Select
    End Sub
End Class
