' Gathers print criteria for a report and sends them to LbEktyp.PrtMisthKat when F10 or a toolbar
' print button is used. The criteria are company, branch, employee and cost-code ranges, each a
' from/to pair plus a star-padded mask, together with a year, a month range, periods and option
' checkboxes. Leave handlers fill the description boxes through the shared recordset RstRslt,
' which every use opens and closes again before returning. F3 opens a search form and records
' KeyPr, and the next Activated event reads the chosen code from Lbprog.Gcode and replays the
' matching Leave handler. FixAll enables the branch and employee fields only when a single company
' is selected.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PrtMisthKat
    ''' <summary>
    ''' One recordset is shared by every lookup, so each use must Close it before another Open.
    ''' FormClosing sets it to Nothing, and the Leave handlers then return early instead of
    ''' querying.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Holds the last KeyCode left by KeyDown, or F4 after the list button. Activated treats F3 as
    ''' "take the search pick" and 0 as "refocus the first company field".
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Filled by CountCtrls at load and passed to Lbmodule, which moves between fields on Return,
    ''' Up and Down.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' False while the Taxin list is dropped down, so that Up and Down stay in the list instead of
    ''' moving between fields. Taxin_Leave and Return set it back to True.
    ''' </summary>
    Dim KeysEnable As Boolean

    ''' <summary>
    ''' Only index 2, the mask box, selects its whole text on entry, so typing replaces the stars.
    ''' The Ccode, Ycode and Ecode Enter handlers behave the same way.
    ''' </summary>
    Private Sub EcostCod_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcostCod.Enter
        Dim Index As Short = EcostCod.GetIndex(eventSender)
        Select Case Index
            Case 2
                EcostCod(2).SelectionStart = 0
                EcostCod(2).SelectionLength = EcostCod(2).MaxLength
        End Select
    End Sub
    ''' <summary>
    ''' Indexes 0 and 1 load their description through LoadCost. The mask is trimmed and padded with
    ''' '*' to 4 characters, so "12" becomes "12**". Any mask other than "****" forces Taxin to
    ''' index 2, the same choice LoadCost makes when a cost code is found.
    ''' </summary>
    Private Sub EcostCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcostCod.Leave
        Dim Index As Short = EcostCod.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                LoadCost(Index)
            Case 2
                EcostCod(2).Text = VB.Trim(EcostCod(2).Text)
                EcostCod(2).Text = EcostCod(2).Text & New String("*", 4 - Len(EcostCod(2).Text))
                If EcostCod(2).Text <> New String("*", 4) Then Taxin.SelectedIndex = 2
        End Select
    End Sub

    ''' <summary>
    ''' Checking EidSkop also checks EidosKin, whose own handler then unchecks Synola.
    ''' </summary>
    Private Sub EidSkop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EidSkop.Click
        If EidSkop.CheckState = CheckState.Checked Then EidosKin.CheckState = CheckState.Checked
    End Sub

    ''' <summary>
    ''' When the from and to company codes are equal and not empty, lists that company's employees
    ''' as "Eepon Eonoma" items; otherwise lists every company by Cepon. Items are joined with '|'
    ''' (the last one included) and shown in Lbscroll. Nothing is shown when the query returns no
    ''' rows. The orderings here (Eepon, Cepon) are the same ones PrtData uses to map the positions
    ''' of ScrStr back to rows.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim ConvTmp As String = ""
        Dim PosX, PosY As Short
        If VB.Trim(Ccode(0).Text) = VB.Trim(Ccode(1).Text) And VB.Trim(Ccode(0).Text) <> "" Then
            RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(VB.Trim(Ccode(0).Text), "'", "''") & "'" & " Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Do While RstRslt.EOF = False
                    ConvTmp = ConvTmp & VB.Trim(RstRslt.Fields(0).Value) & " " & _
                                        VB.Trim(RstRslt.Fields(1).Value) & "|"
                    RstRslt.MoveNext()
                Loop
            End If
            RstRslt.Close()
            If ConvTmp <> "" Then
                Lbscroll.MdiParent = Main
                Lbscroll.Show()
                ' Centres the list in the main client area; for example MainClWid 800 and a width
                ' of 300 give PosX 250.
                PosX = (MainClWid - Lbscroll.Width) / 2
                PosY = (MainClHei - Lbscroll.Height) / 2
                Lbscroll.InitScroll(PosX, PosY, "Επιλογή Εργαζομένων", ConvTmp, True)
            End If
        Else
            RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Do While RstRslt.EOF = False
                    ConvTmp = ConvTmp & VB.Trim(RstRslt.Fields(0).Value) & "|"
                    RstRslt.MoveNext()
                Loop
            End If
            RstRslt.Close()
            If ConvTmp <> "" Then
                Lbscroll.MdiParent = Main
                Lbscroll.Show()
                PosX = (MainClWid - Lbscroll.Width) / 2
                PosY = (MainClHei - Lbscroll.Height) / 2
                Lbscroll.InitScroll(PosX, PosY, "Επιλογή Εταιρειών", ConvTmp, True)
            End If
        End If
        ' Leaves KeyPr at neither F3 nor 0, so the next activation neither takes a search pick nor
        ' moves focus.
        KeyPr = Keys.F4
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Ccode(2).SelectionStart = 0
                Ccode(2).SelectionLength = Ccode(2).MaxLength
        End Select
    End Sub

    ''' <summary>
    ''' Indexes 0 and 1 put the company's Cepon into the matching box; an unknown code clears both
    ''' boxes and an empty code clears the name. Both of those paths return before FixAll, so only
    ''' the mask path (index 2) reaches FixAll from here.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If IsNothing(RstRslt) = True Then Exit Sub
        Select Case Index
            Case 0, 1
                If VB.Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If
                RstRslt.Open("Select Cepon From Company" & " Where Ccode='" & Replace(VB.Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Cepon(Index).Text = RstRslt.Fields(0).Value
                Else
                    Ccode(Index).Text = "" : Cepon(Index).Text = ""
                End If
                RstRslt.Close()
                Exit Sub
            Case 2
                Ccode(2).Text = VB.Trim(Ccode(2).Text)
                ' Pads the mask with '*' to 10 characters, so "A1" becomes "A1********".
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        FixAll()
    End Sub

    ''' <summary>
    ''' EidosKin and Synola exclude each other; checking either one unchecks the other.
    ''' </summary>
    Private Sub EidosKin_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EidosKin.CheckStateChanged
        If EidosKin.CheckState = CheckState.Checked Then Synola.CheckState = CheckState.Unchecked
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        ' FixNumTxt runs first. Any result shorter than 4 characters is replaced by the year of
        ' Sdate, so "24" becomes the full year of Sdate.
        FixNumTxt(Etos, 0, False)
        If Len(VB.Trim(Etos.Text)) < 4 Then Etos.Text = DateAndTime.Year(Sdate)
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)
        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        FixNumTxt(Mon(Index), 0, False)
        ' A month of 0 or above 12, for example "13", is reset to the month of Sdate.
        If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = DateAndTime.Month(Sdate)
    End Sub

    Private Sub Synola_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Synola.CheckStateChanged
        If Synola.CheckState = CheckState.Checked Then
            EidosKin.CheckState = CheckState.Unchecked
            ' Checking Synola also sets Taxin to index 1.
            Taxin.SelectedIndex = 1
        End If
    End Sub

    Private Sub Taxin_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Taxin.DropDown
        KeysEnable = False
    End Sub
    Private Sub Taxin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Taxin.Leave
        ' Only Taxin index 2 keeps the cost-code criteria, and it clears Synola. Any other choice
        ' empties both cost-code ranges and resets their mask to "****".
        If Taxin.SelectedIndex = 2 Then
            Synola.CheckState = CheckState.Unchecked
        Else
            EcostCod(0).Text = "" : EcostLekt(0).Text = ""
            EcostCod(1).Text = "" : EcostLekt(1).Text = ""
            EcostCod(2).Text = New String("*", 4)
        End If
        KeysEnable = True
    End Sub

    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Ycode(2).SelectionStart = 0
                Ycode(2).SelectionLength = Ycode(2).MaxLength
        End Select
    End Sub

    ''' <summary>
    ''' Indexes 0 and 1 look the branch up by both the company code of the same index and the branch
    ''' code; an unknown branch clears both boxes. Unlike Ccode_Leave, every path except an empty
    ''' code falls through to FixAll.
    ''' </summary>
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim Index As Short = Ycode.GetIndex(eventSender)
        If IsNothing(RstRslt) = True Then Exit Sub
        Select Case Index
            Case 0, 1
                If VB.Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    Exit Sub
                End If
                ' FixAll enables Ycode only when Ccode(0) equals Ccode(1), so either index names
                ' the same company here.
                RstRslt.Open("Select Yaddr From Ypo" & " Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'" & " And Ycode='" & Replace(VB.Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Yaddr(Index).Text = RstRslt.Fields(0).Value
                Else
                    Ycode(Index).Text = "" : Yaddr(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ycode(2).Text = VB.Trim(Ycode(2).Text)
                ' Pads the mask with '*' to 4 characters, so "3" becomes "3***".
                Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
        End Select
        FixAll()
    End Sub
    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Ecode(2).SelectionStart = 0
                Ecode(2).SelectionLength = Ecode(2).MaxLength

        End Select
    End Sub

    ''' <summary>
    ''' Works like Ycode_Leave, but fills Eepon with Eepon and Eonoma joined by a space. The mask is
    ''' padded to 10 characters.
    ''' </summary>
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)
        If IsNothing(RstRslt) = True Then Exit Sub
        Select Case Index
            Case 0, 1
                If VB.Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Exit Sub
                End If
                RstRslt.Open("Select Eepon,Eonoma From Ergaz" & " Where Ccode='" & Replace(VB.Trim(Ccode(Index).Text), "'", "''") & "'" & " And Ecode='" & Replace(VB.Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    Ecode(Index).Text = "" : Eepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ecode(2).Text = VB.Trim(Ecode(2).Text)
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
        FixAll()
    End Sub

    Private Sub PrtMisthKat_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Because RstRslt becomes Nothing, any Leave event raised while the form closes returns
        ' before it runs a query.
        CompSel = True : RstRslt = Nothing
    End Sub
    '
    '   Έξοδος απο τη Φόρμα
    '
    Private Sub Exodos()
        Me.Close()
    End Sub
    '
    '   Αναζήτηση εταιρειών
    '
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index comes from the fifth character of the button name, so "Find3" gives 3. Buttons
        ' 0–1 go to company, 2–3 to branch, 4–5 to employee and 6–7 to cost code; each pair
        ' focuses its from and to box.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        If Index <= 1 Then Ccode(Index).Focus()
        If Index = 2 Or Index = 3 Then Ycode(Index - 2).Focus()
        If Index = 4 Or Index = 5 Then Ecode(Index - 4).Focus()
        If Index = 6 Or Index = 7 Then EcostCod(Index - 6).Focus()
        ' Sends a synthetic F3 so the search form opens for the field just focused. KeyDown also
        ' leaves KeyPr at F3 for Activated.
        PrtMisthKat_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub

    Private Sub PrtMisthKat_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If KeyPr = Keys.F3 Then
            Dim Index As Short
            ' The pick is chosen by the first five characters of the active control's name.
            ' Gcode(0) holds a company code. Gcode(5) holds a company in characters 1–10 and a
            ' branch in characters 11–14. Gcode(11) holds a company in characters 1–10 and an
            ' employee in characters 11–20. Gcode(1) holds a cost code.
            Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    Index = Ccode.GetIndex(Me.ActiveControl)
                    If Trim(Lbprog.Gcode(0)) <> "" Then
                        Ccode(Index).Text = VB.Trim(Lbprog.Gcode(0)) : Ccode_Leave(Ccode(Index), New System.EventArgs())
                    End If
                    ' A company pick always moves focus on, from the "from" box to the "to" box
                    ' and from the "to" box to the mask, even when the pick was empty.
                    If Index = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
                Case "Ycode"
                    Index = Ycode.GetIndex(Me.ActiveControl)
                    ' A branch pick is taken only when its company part matches Ccode(0). A pick
                    ' from another company is ignored and focus stays where it is.
                    If Trim(VB.Left(Lbprog.Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                        Ycode(Index).Text = Trim(VB.Mid(Lbprog.Gcode(5), 11, 4)) : Ycode_Leave(Ycode(Index), New System.EventArgs())
                        If Index = 0 Then Ycode(1).Focus() Else Ycode(2).Focus()
                    End If
                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    If Trim(VB.Left(Lbprog.Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        Ecode(Index).Text = Trim(VB.Mid(Lbprog.Gcode(11), 11, 10)) : Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
                    End If
                Case "Ecost"
                    Index = EcostCod.GetIndex(Me.ActiveControl)
                    If VB.Trim(Lbprog.Gcode(1)) <> "" Then
                        EcostCod(Index).Text = VB.Trim(Lbprog.Gcode(1)) : LoadCost(Index)
                    End If
                    ' After a cost-code pick, focus returns to the first company field.
                    Ccode(0).Focus()
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after load, printing, Return or arrow navigation, so activation then focuses
        ' the first company field.
        If KeyPr = 0 Then Ccode(0).Focus()

    End Sub

    '
    '   Φόρτωση της Φόρμας και των Controls
    '
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Attached to every control at load. Clicking anything other than the Find buttons or a
        ' Button re-activates the form.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Walks the tab order with GetNextControl to collect every control for ForAll_Click. It then
    ''' sets the defaults: the year and month of Sdate for both months, all masks filled with stars
    ''' up to their MaxLength, Taxin at 1 and Hours at 0.
    ''' </summary>
    Private Sub PrtMisthKat_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ctlList As New List(Of Control)
        Dim ctl As Control = Me.GetNextControl(Me, True)
        Dim rctl As Control
        ctlList.Add(ctl)
        While ctl IsNot Nothing
            ctl = Me.GetNextControl(ctl, True)
            If Not ctl Is Nothing Then ctlList.Add(ctl)
        End While
        For Each rctl In ctlList
            AddHandler rctl.Click, AddressOf ForAll_Click
        Next
        Me.Top = VB6.TwipsToPixelsY(150) : Me.Left = VB6.TwipsToPixelsX(160) : KeyPr = 0
        CompSel = False : ScrStr = "" : KeysEnable = True
        Tools.Items(1).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me) : CountCtrls(Me, FldCnt)
        Taxin.SelectedIndex = 1
        Hours.SelectedIndex = 0
        Synola.CheckState = CheckState.Unchecked : Analysh.CheckState = CheckState.Checked
        EidosKin.CheckState = CheckState.Unchecked : AsfHm.CheckState = CheckState.Checked
        EktParat.CheckState = CheckState.Unchecked
        Etos.Text = DateAndTime.Year(Sdate)
        Mon(0).Text = DateAndTime.Month(Sdate) : Mon(1).Text = DateAndTime.Month(Sdate)
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Ycode(2).Text = New String("*", Ycode(2).MaxLength)
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)
        EcostCod(2).Text = New String("*", EcostCod(2).MaxLength)
        ' A preselected Scomp becomes both the from and the to company, so the FixAll at the end
        ' enables the branch and employee fields.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp : Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp : Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()
    End Sub

    Private Sub PrtMisthKat_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData holds the modifier keys above the key code: Shift is &H10000, Control is &H20000
        ' and Alt is &H40000. Dividing by &H10000 therefore gives 0 only when no modifier is held,
        ' and only then are the keys handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case Keys.Return
                    eventArgs.Handled = True
                    ' Return always navigates, even with the Taxin list open, and re-enables the
                    ' arrow keys.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0 : KeysEnable = True
                Case Keys.Up
                    If KeysEnable = True Then eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case Keys.Down
                    If KeysEnable = True Then eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case Keys.F3
                    eventArgs.Handled = True
                    ' For company, branch and employee, only the from and to boxes (index 0 and 1)
                    ' open a search form. The cost-code search opens from any control whose name
                    ' starts with "Ecost".
                    Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                        Case "Ccode"
                            If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                                LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                            End If
                        Case "Ycode"
                            If Ycode.GetIndex(Me.ActiveControl) <= 1 Then
                                YpoSrch.MdiParent = Main : YpoSrch.Show()
                            End If
                        Case "Ecode"
                            If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                                ErgSrch.MdiParent = Main : ErgSrch.Show()
                            End If
                        Case "Ecost"
                            CodeSelected = 5
                            LbCodesSrch.MdiParent = Main : LbCodesSrch.Show()
                    End Select
                Case Keys.F6 '** λιστα εταιρειων 
                    eventArgs.Handled = True
                    Epilbut_Click(Epilbut, New System.EventArgs())
                Case Keys.F10
                    eventArgs.Handled = True
                    PrtData() : KeyCode = 0
            End Select
        End If
        ' KeyCode is zeroed after navigation and printing, so those keys leave KeyPr at 0.
        KeyPr = KeyCode
    End Sub

    ''' <summary>
    ''' Copies each criterion's from, to and mask, normalised by FixOria with widths of 4 for
    ''' branch, 10 for employee, 10 for company and 4 for cost code. It then builds the period list,
    ''' turns the list selection in ScrStr into padded codes, and calls the report.
    ''' </summary>
    Private Sub PrtData()
        Dim TempYcode(2), TempEcode(2), TempCcode(2), TempCCost(2) As String
        Dim Tmp As String
        Dim StrTemp As String = Nothing
        Dim Index As Integer
        Dim Per As Byte
        KeyPr = 0
        TempYcode(0) = Ycode(0).Text : TempYcode(1) = Ycode(1).Text : TempYcode(2) = Ycode(2).Text
        FixOria(TempYcode(0), TempYcode(1), TempYcode(2), 4)
        TempEcode(0) = Ecode(0).Text : TempEcode(1) = Ecode(1).Text : TempEcode(2) = Ecode(2).Text
        FixOria(TempEcode(0), TempEcode(1), TempEcode(2), 10)
        TempCcode(0) = Ccode(0).Text : TempCcode(1) = Ccode(1).Text : TempCcode(2) = Ccode(2).Text
        FixOria(TempCcode(0), TempCcode(1), TempCcode(2), 10)
        TempCCost(0) = EcostCod(0).Text : TempCCost(1) = EcostCod(1).Text : TempCCost(2) = EcostCod(2).Text
        FixOria(TempCCost(0), TempCCost(1), TempCCost(2), 4)

        Dim StrTmp As String = "("
        ' Adds the index of each checked Pperiod 0–8. When EidSkop is checked, Pperiod 0, 1 and 2
        ' also add 9, 10 and 11. For example, with periods 0 and 3 and EidSkop checked the list is
        ' "(0,3,9)".
        For Per = 0 To 8
            If Pperiod(Per).CheckState = CheckState.Checked Then StrTmp = StrTmp & Per & ","
        Next Per
        If Pperiod(0).CheckState = CheckState.Checked And EidSkop.CheckState = CheckState.Checked Then StrTmp = StrTmp & "9,"
        If Pperiod(1).CheckState = CheckState.Checked And EidSkop.CheckState = CheckState.Checked Then StrTmp = StrTmp & "10,"
        If Pperiod(2).CheckState = CheckState.Checked And EidSkop.CheckState = CheckState.Checked Then StrTmp = StrTmp & "11,"
        ' Drops the trailing comma. With nothing checked, "(" becomes ")", which blocks printing
        ' unless EidSkop alone turns it into "(9,10,11)".
        StrTmp = Microsoft.VisualBasic.Left(StrTmp, Len(StrTmp) - 1) & ")"
        If StrTmp = ")" And EidSkop.CheckState = CheckState.Checked Then StrTmp = "(9,10,11)"

        ' ScrStr holds one character per row listed by Epilbut, where '1' means selected. The same
        ' query is run again in the same order, so position n matches row n. For example, "101"
        ' over rows A, B and C yields A and C, each padded to 10 characters. A single company
        ' gives employee codes in StrTemp; otherwise company codes go into Tmp.
        If ScrStr <> "" Then
            If VB.Trim(Ccode(0).Text) = VB.Trim(Ccode(1).Text) And VB.Trim(Ccode(0).Text) <> "" Then
                RstRslt.Open("Select Ecode From Ergaz Where Ccode='" & Replace(VB.Trim(Ccode(0).Text), "'", "''") & "'" & " Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    Index = 1
                    Do While RstRslt.EOF = False
                        If Mid(ScrStr, Index, 1) = "1" Then
                            StrTemp = StrTemp & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value))
                        End If
                        RstRslt.MoveNext() : Index = Index + 1
                    Loop
                End If
                RstRslt.Close()
            Else
                RstRslt.Open("Select Ccode From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    Index = 1
                    Do While RstRslt.EOF = False
                        If Mid(ScrStr, Index, 1) = "1" Then
                            Tmp = Tmp & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value))
                        End If
                        RstRslt.MoveNext() : Index = Index + 1
                    Loop
                End If
                RstRslt.Close()
            End If
        End If

        ' Prints only when the period list is not empty. DuplexPrt.CheckState + 1 gives 1 when
        ' unchecked and 2 when checked.
        If StrTmp <> ")" Then LbEktyp.PrtMisthKat(TempCcode(0), TempCcode(1), TempCcode(2), TempEcode(0), TempEcode(1), TempEcode(2), TempYcode(0), TempYcode(1), TempYcode(2), Val(Etos.Text), Val(Mon(0).Text), Val(Mon(1).Text), StrTmp, Taxin.SelectedIndex, Analysh.CheckState = CheckState.Checked, Synola.CheckState = CheckState.Checked, EidosKin.CheckState = CheckState.Checked, AsfHm.CheckState = CheckState.Checked, EktParat.CheckState = CheckState.Checked, Oikodom.CheckState = CheckState.Checked, PrtRest.CheckState = CheckState.Checked, Tmp, DuplexPrt.CheckState + 1, TempCCost(0), TempCCost(1), TempCCost(2), PerYpo.CheckState = CheckState.Checked, PrtKat.CheckState = CheckState.Checked, PrtOrar.CheckState = CheckState.Checked, Hours.SelectedIndex, PrtGdbr.CheckState = CheckState.Checked, StrTemp)
        ' The lists and ScrStr are cleared after each print, so the next print without a new
        ' selection sends no chosen codes.
        Tmp = "" : StrTemp = ""
        ScrStr = ""

    End Sub
    '
    '   Αντίστοιχες Επιλογές για το Rebar σαν διεπαφή.
    '
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button3.Click, Button2.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The toolbar position decides the action: items 0 and 1 print and item 2 closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                PrtData()
            Case 2
                Exodos()
        End Select
    End Sub
    '
    '   Γενική που γινεται το Fix των Controls.
    '
    Private Sub FixAll()
        ' Branch and employee fields and Find buttons 2–5 are enabled only when both company codes
        ' are equal and not blank.
        Ycode(0).Enabled = (Ccode(0).Text = Ccode(1).Text And VB.Trim(Ccode(0).Text) <> "")
        Ycode(1).Enabled = Ycode(0).Enabled : Ycode(2).Enabled = Ycode(0).Enabled
        Ecode(0).Enabled = Ycode(0).Enabled : Ecode(1).Enabled = Ycode(0).Enabled
        Ecode(2).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled : Find(3).Enabled = Ycode(0).Enabled
        Find(4).Enabled = Ycode(0).Enabled : Find(5).Enabled = Ycode(0).Enabled
        ' While they are disabled, the branch and employee codes and descriptions are cleared and
        ' their masks reset to all stars, so that no stale criteria reach PrtData.
        If Not Ycode(0).Enabled Then
            Ycode(0).Text = "" : Ycode(1).Text = "" : Ycode(2).Text = New String("*", Ycode(2).MaxLength)
            Yaddr(0).Text = "" : Yaddr(1).Text = ""
            Ecode(0).Text = "" : Ecode(1).Text = "" : Ecode(2).Text = New String("*", Ecode(2).MaxLength)
            Eepon(0).Text = "" : Eepon(1).Text = ""
        End If

    End Sub
    ''' <summary>
    ''' An empty code clears the description. Otherwise the code is looked up in Codes under the
    ''' prefix "05". The description is cut from Cline at Codes(5).FldStart(0) for
    ''' Codes(5).FldLen(0) characters, and an unknown code clears both boxes.
    ''' </summary>
    Private Sub LoadCost(ByVal Index As Short)
        If VB.Trim(EcostCod(Index).Text) = "" Then
            EcostLekt(Index).Text = ""
        Else
            If IsNothing(RstRslt) = True Then Exit Sub
            RstRslt.Open("Select Cline From Codes" & " Where Ccode='" & "05" & Replace(EcostCod(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                EcostLekt(Index).Text = Mid(RstRslt.Fields(0).Value, Codes(5).FldStart(0), Codes(5).FldLen(0))
            Else
                EcostCod(Index).Text = "": EcostLekt(Index).Text = ""
            End If
            RstRslt.Close()
            ' A cost code found here forces Taxin to index 2, the only choice that Taxin_Leave
            ' lets keep cost-code criteria.
            If VB.Trim(EcostCod(Index).Text) <> "" Then Taxin.SelectedIndex = 2
        End If

    End Sub
End Class
