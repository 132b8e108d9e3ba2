' Drives a selection form where the user sets ranges of company, Ypo and Tam codes, a code-table
' value, a year and a month, then prints or passes the selection on. When a code field loses
' focus, it is checked against its table through MisCon. If a row matches, the description appears
' beside it; if not, the code is cleared. F3 opens a search form and leaves the key in KeyPr, and
' on the next activation the pick is read back from Gcode and run through the same leave handler.
' FixAll runs after every company change, and PrtData dispatches on CheckSel.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Partial Public Class PrtTapit
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each code array works the same way. Elements 0 and 1 are the lower and upper bound, as the
    ''' Company query in PrtData shows, and are checked on leave. Element 2 is a pattern padded with
    ''' '*' and is never looked up.
    ''' </summary>
    Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    ''' <summary>
    ''' Cepon, Tper and Yaddr show the text found for bounds 0 and 1 of Ccode, Tcode and Ycode. They
    ''' are cleared together with a code that has no match.
    ''' </summary>
    Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    ''' <summary>
    ''' The Find pictures are told apart by the fifth character of their names in Find_Click, not by
    ''' array index.
    ''' </summary>
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Tcode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tper As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Yaddr As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ycode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray

    ''' <summary>
    ''' Only the pattern element selects all its text, so the user types straight over the '*'
    ''' filler.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then Ccode(2).SelectionStart = 0 : Ccode(2).SelectionLength = Ccode(2).MaxLength
    End Sub

    ''' <summary>
    ''' The typed code is looked up in Codes with "10" put in front, so entering 5 queries
    ''' Ccode='105'. The description is cut out of Cline using the start and length held by
    ''' Codes(10). A code with no row clears both boxes.
    ''' </summary>
    Private Sub EidTam_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EidTam.Leave
        Dim Rs As New ADODB.Recordset
        Rs.Open("Select Cline From Codes Where Ccode='10" & Replace(VB.Trim(EidTam.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            EidPer.Text = Mid(Rs.Fields(0).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
        Else
            EidTam.Text = "" : EidPer.Text = ""
        End If
        Rs.Close() : Rs = Nothing
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0 : Etos.SelectionLength = Etos.MaxLength
    End Sub

    ''' <summary>
    ''' Any year still shorter than four characters after FixNumTxt, such as "24", falls back to the
    ''' year of Sdate.
    ''' </summary>
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False) : If VB.Len(VB.Trim(Etos.Text)) < 4 Then Etos.Text = YEAR(Sdate)
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0 : Mon.SelectionLength = Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        ' A month of 0 or above 12 falls back to the month of Sdate. This includes text that Val
        ' reads as 0.
        FixNumTxt(Mon, 0, False) : If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = MONTH(Sdate)
    End Sub

    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)
        If Index = 2 Then Ycode(2).SelectionStart = 0 : Ycode(2).SelectionLength = Ycode(2).MaxLength
    End Sub

    Private Sub Tcode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Enter
        Dim Index As Short = Tcode.GetIndex(eventSender)
        If Index = 2 Then Tcode(2).SelectionStart = 0 : Tcode(2).SelectionLength = Tcode(2).MaxLength
    End Sub

    ''' <summary>
    ''' KeysEnable gates the Up/Down handling in PrtTapit_KeyDown. It is off while the Apod list is
    ''' dropped, so the form leaves the arrows alone, and it comes back on when Apod loses focus or
    ''' Return is pressed.
    ''' </summary>
    Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
        KeysEnable = True
    End Sub

    Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
        KeysEnable = False
    End Sub

    ''' <summary>
    ''' Bounds 0 and 1 are checked against Company and show its Cepon. The pattern is trimmed and
    ''' padded with '*' to ten characters, so "AB" becomes "AB********". FixAll runs afterwards
    ''' because the Ypo fields depend on both company bounds.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rs As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If VB.Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    Rs.Open("Select Cepon From Company Where Ccode='" & Replace(VB.Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        Cepon(Index).Text = Rs.Fields(0).Value
                    Else
                        Ccode(Index).Text = "" : Cepon(Index).Text = ""
                    End If
                    Rs.Close()
                End If
            Case 2
                Ccode(2).Text = VB.Trim(Ccode(2).Text) : Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        FixAll() : Rs = Nothing
    End Sub

    ''' <summary>
    ''' Ypo rows are keyed by company and code together, so each bound is looked up with the company
    ''' bound of the same index. The pattern is padded to four characters, so "7" becomes "7***".
    ''' </summary>
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Dim Rs As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If VB.Trim(Ycode(Index).Text) = "" Then
                    ' An empty bound returns here, before FixAll runs.
                    Yaddr(Index).Text = "" : Exit Sub
                Else
                    Rs.Open("Select Yaddr From Ypo Where Ccode='" & Replace(VB.Trim(Ccode(Index).Text), "'", "''") & "' And Ycode='" & Replace(VB.Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        Yaddr(Index).Text = Rs.Fields(0).Value
                    Else
                        Ycode(Index).Text = "" : Yaddr(Index).Text = ""
                    End If
                    Rs.Close()
                End If
            Case 2
                Ycode(2).Text = VB.Trim(Ycode(2).Text) : Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
        End Select
        FixAll() : Rs = Nothing
    End Sub

    ''' <summary>
    ''' Tcode bounds show the trimmed Tper from Tam. The pattern is padded with '*' to ten
    ''' characters.
    ''' </summary>
    Private Sub Tcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Leave
        Dim Index As Short = Tcode.GetIndex(eventSender)
        Dim Rs As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If VB.Trim(Tcode(Index).Text) = "" Then
                    Tper(Index).Text = "" : Exit Sub
                Else
                    Rs.Open("Select Tper From Tam Where Tcode='" & Replace(VB.Trim(Tcode(Index).Text), "'", "''") & "' And Tcode='" & Replace(VB.Trim(Tcode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        Tper(Index).Text = VB.Trim(Rs.Fields(0).Value)
                    Else
                        Tcode(Index).Text = "" : Tper(Index).Text = ""
                    End If
                    Rs.Close()
                End If
            Case 2
                Tcode(2).Text = VB.Trim(Tcode(2).Text) : Tcode(2).Text = Tcode(2).Text & New String("*", 10 - Len(Tcode(2).Text))
        End Select
        FixAll() : Rs = Nothing
    End Sub

    Private Sub PrtTapit_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is False from Load onward and becomes True as the form closes.
        CompSel = True
    End Sub

    Private Sub Exodos()
        Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index is the fifth character of the name, so "Find3" gives 3 and focuses Ycode(1),
        ' and Find6 targets EidTam. Focus moves first so that the simulated key 114 (Keys.F3, no
        ' modifiers) opens the search matching that field.
        Dim Index As Short = CShort(VB.Mid(eventSender.name, 5, 1))
        If Index <= 1 Then Ccode(Index).Focus() : PrtTapit_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(114))
        If Index = 2 Or Index = 3 Then Ycode(Index - 2).Focus() : PrtTapit_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(114))
        If Index = 4 Or Index = 5 Then Tcode(Index - 4).Focus() : PrtTapit_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(114))
        If Index = 6 Then EidTam.Focus() : PrtTapit_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(114))
    End Sub

    Private Sub PrtTapit_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Dividing MouseButtons by &H100000 gives the VB6 button number, so Right (&H200000)
        ' becomes 2. A right click with both toolbar items visible offers the three-entry menu,
        ' where a choice of 3 or 0 stops. Any other mouse-up on the form goes straight to PrtData.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        If Button = VB6.MouseButtonConstants.RightButton And Tools.Items.Item(0).Visible And Tools.Items.Item(1).Visible Then
            PopStr = "Εκτύπωση|Αρχείο|Εξοδος|"
            LbPopUp.ShowDialog() : If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
        End If
        PrtData()
    End Sub

    Private Sub PrtTapit_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If WindowState = FormWindowState.Minimized Then Exit Sub
        ' KeyPr still holds F3 when a search form opened from KeyDown hands activation back. The
        ' active field decides which Gcode slot holds the pick. Each pick is run through that
        ' field's leave handler, then focus moves on, for example from bound 0 to bound 1 and from
        ' bound 1 to the pattern.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Dim Index As Short
            Select Case VB.Left(ActiveControl.Name, 5)
                Case "Ccode"
                    Index = Ccode.GetIndex(ActiveControl)
                    If Not VB.Trim(Gcode(0)) = "" Then Ccode(Index).Text = Trim(Gcode(0)) : Ccode_Leave(Ccode.Item(Index), New System.EventArgs())
                    If Index = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
                Case "Ycode"
                    Index = Ycode.GetIndex(ActiveControl)
                    ' Gcode(5) holds a ten-character company code followed by a four-character Ypo
                    ' code. It is taken only when its company part matches Ccode(0).
                    If VB.Trim(Microsoft.VisualBasic.Left(Gcode(5), 10)) = VB.Trim(Ccode(0).Text) Then
                        Ycode(Index).Text = VB.Trim(Mid(Gcode(5), 11, 4)) : Ycode_Leave(Ycode.Item(Index), New System.EventArgs())
                        If Index = 0 Then Ycode(1).Focus() Else Ycode(2).Focus()
                    End If
                Case "Tcode"
                    Index = Tcode.GetIndex(ActiveControl)
                    If Not VB.Trim(Gcode(9)) = "" Then Tcode(Index).Text = VB.Trim(Gcode(9)) : Tcode_Leave(Tcode.Item(Index), New System.EventArgs())
                    If Index = 0 Then Tcode(1).Focus() Else Tcode(2).Focus()
                ' "EidTa" is the first five letters of EidTam, the code-table field.
                Case "EidTa"
                    If Not VB.Trim(Gcode(1)) = "" Then EidTam.Text = VB.Trim(Gcode(1)) : EidTam_Leave(EidTam, New System.EventArgs())
                    If SumYpo.Visible Then SumYpo.Focus() Else Ccode(0).Focus()
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after Load and after every key that KeyDown zeroes, so those activations put
        ' focus on the first company bound.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub

    ''' <summary>
    ''' Load attaches this handler to every control. Clicks on anything except Find pictures and
    ''' buttons reactivate the form.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Microsoft.VisualBasic.Left(sender.Name, 4) = "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub PrtTapit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' GetNextControl walks the tab order through the form's controls, nested ones included, so
        ' every control gets ForAll_Click.
        Dim ctrllist As New List(Of System.Windows.Forms.Control)
        Dim ctrl As System.Windows.Forms.Control
        ctrl = GetNextControl(Me, True)
        ctrllist.Add(ctrl)
        While Not ctrl Is Nothing
            ctrl = GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then ctrllist.Add(ctrl)
        End While
        For Each contr As System.Windows.Forms.Control In ctrllist
            AddHandler contr.Click, AddressOf ForAll_Click
        Next
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0 : CompSel = False : KeysEnable = True
        FixColors(Me) : CountCtrls(Me, FldCnt)
        LoadPrtImages(Me, 2, ImgLst, Tools)
        ' CheckSel picks the title and the toolbar. Value 1 hides item 0 and value 2 hides item 1,
        ' so only CheckSel 0 keeps both and brings up the menu in MouseUp and on F10.
        Select Case CheckSel
            Case 0 : Me.Text = Me.Text & "-ΤΕΑΥΦΕ"
            Case 1 : Me.Text = Me.Text & "-ΤΕΑΙΓΕ"
            Case 2 : Me.Text = "Αίτηση Καταβολής Εισφορών ΤΕΑΙΤ-ΤΕΑΥΦΕ"
        End Select
        ' Apod starts on index 9, and its index later goes into EntPar(1).
        Apod.SelectedIndex = 9 : SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
        Tools.Items.Item(0).Visible = Not CheckSel = 1 : Tools.Items.Item(1).Visible = Not CheckSel = 2
        Etos.Text = YEAR(Sdate) : Mon.Text = MONTH(Sdate)
        ' The pattern fields start as all '*' at MaxLength. PrtData compares Ccode(2) with ten '*'
        ' to decide whether to add the Like filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Ycode(2).Text = New String("*", Ycode(2).MaxLength)
        Tcode(2).Text = New String("*", Tcode(2).MaxLength)
        ' A preset Scomp fills both company bounds with the same code, so FixAll then enables the
        ' Ypo fields.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp : Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp : Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()
    End Sub

    Private Sub PrtTapit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits (Shift 1, Control 2, Alt 4), so
        ' only keys pressed without modifiers are handled. The final KeyCode lands in KeyPr:
        ' navigation and F10 set it to 0, while F3 keeps 114 for PrtTapit_Activated.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Return moves to the next field even while the Apod list is open, and it
                    ' switches KeysEnable back on.
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0 : KeysEnable = True
                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    If KeysEnable Then eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True : Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' Search forms open only for bounds 0 and 1, not for the pattern. EidTam sets
                    ' CodeSelected to 10, the same group that EidTam_Leave looks up.
                    If Not VB.Left(ActiveControl.Name, 6) = "EidTam" Then
                        Dim Index As Short
                        If VB.Left(ActiveControl.Name, 5) = "Ccode" Then Index = Ccode.GetIndex(ActiveControl) : If Index <= 1 Then LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                        If VB.Left(ActiveControl.Name, 5) = "Ycode" Then Index = Ycode.GetIndex(ActiveControl) : If Index <= 1 Then YpoSrch.MdiParent = Main : YpoSrch.Show()
                        If VB.Left(ActiveControl.Name, 5) = "Tcode" Then Index = Tcode.GetIndex(ActiveControl) : If Index <= 1 Then TamSrch.MdiParent = Main : TamSrch.Show()
                    Else
                        CodeSelected = 10 : LbCodesSrch.MdiParent = Main : LbCodesSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' F10 follows the same menu rule as a right click.
                    If Tools.Items.Item(0).Visible And Tools.Items.Item(1).Visible Then
                        PopStr = "Εκτύπωση|Αρχείο|Εξοδος|"
                        LbPopUp.ShowDialog() : If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                    End If
                    PrtData() : KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim btn As System.Windows.Forms.ToolStripItem = eventSender
        Dim sts As System.Windows.Forms.ToolStrip = btn.Owner
        ' Items 0 and 1 set PopSelected to 1 or 2 directly, skipping the menu. With CheckSel 0,
        ' PrtData calls PrtTAPIT for 1 and WrtTAPIT otherwise. Item 2 closes the form.
        Dim Index As Short = sts.Items.IndexOf(btn)
        Select Case Index
            Case 0, 1
                PopSelected = sts.Items.IndexOf(btn) + 1 : PrtData()
            Case 2
                Exodos()
        End Select
    End Sub

    Private Sub FixAll()
        ' The Ycode fields and Find pictures 2 and 3 are enabled only when both company bounds
        ' hold the same non-blank code, such as "100" and "100". If the bounds differ, the Ypo
        ' bounds and labels are cleared and the pattern reset, so no Ypo filter outlives a company
        ' change.
        Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And VB.Trim(Ccode(0).Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled : Ycode(2).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled : Find(3).Enabled = Ycode(0).Enabled
        If Ccode(0).Text <> Ccode(1).Text Then Ycode(0).Text = "" : Ycode(1).Text = "" : Ycode(2).Text = New String("*", Ycode(2).MaxLength) : Yaddr(0).Text = "" : Yaddr(1).Text = ""
    End Sub

    Private Sub PrtData()
        Dim Rs As New ADODB.Recordset
        ' Nothing runs while EidTam is blank. Each group's three fields are copied and passed to
        ' LbEktyp.FixOria with width 4 or 10 before CheckSel picks the path.
        If Trim(EidTam.Text) = "" Then Exit Sub
        KeyPr = 0 : EntRec = ""
        Y(0) = Ycode(0).Text : Y(1) = Ycode(1).Text : Y(2) = Ycode(2).Text : LbEktyp.FixOria(Y(0), Y(1), Y(2), 4)
        T(0) = Tcode(0).Text : T(1) = Tcode(1).Text : T(2) = Tcode(2).Text : LbEktyp.FixOria(T(0), T(1), T(2), 4)
        C(0) = Ccode(0).Text : C(1) = Ccode(1).Text : C(2) = Ccode(2).Text : LbEktyp.FixOria(C(0), C(1), C(2), 10)
        Select Case CheckSel
            Case 0 : If PopSelected = 1 Then PrtTAPIT() Else WrtTAPIT()
            Case 1 : WrtTEAIGE()
            Case 2
                ' The Ent path takes the year and month from Etos and Mon and fixes the other Ent
                ' settings.
                EntSel = 40 : EntA3 = False : EntAnt = 1 : EntShow = True : EntPdf = False
                EntEtos(0) = Val(Etos.Text) : EntApo = Val(Mon.Text) : EntEos = 0 : EntAnal = False : EntChgPg = False
                EntProst(0) = 0 : EntProst(1) = 0
                Sql = "Select Ccode From Company "
                ' The Where clause is added only when a company field is non-blank. The Like part
                ' is added only when the pattern differs from ten '*'.
                If Not Trim(C(0)) = "" Or Not Trim(C(1)) = "" Or Not Trim(C(2)) = "" Then
                    Sql = Sql & " Where Ccode>='" & Replace(C(0), "'", "''") & "' And Ccode<='" & Replace(C(1), "'", "''") & "'"
                    If Not Ccode(2).Text = New String("*", 10) Then Sql = Sql & " And Ccode Like '" & Replace(C(2), "'", "''") & "'"
                End If
                Sql = Sql & " Order By Cepon"
                Rs.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    Rs.MoveFirst()
                    Do
                        ' Each company code is padded to ten characters, so codes "A1" and "B22"
                        ' give "A1        B22       ".
                        EntRec = EntRec & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value))
                        Rs.MoveNext()
                    Loop Until Rs.EOF = True
                End If
                Rs.Close()
                EntYpo = Y(0) & Y(1) & Y(2) : EntRst = "" : EntDates(0) = "" : EntDates(1) = "" : EntApodoxes = True
                ' EntPar(1) joins the Apod index and the EidTam text, so index 9 with "5" gives
                ' "95".
                EntPar(0) = T(0) & T(1) & T(2) : EntPar(1) = Apod.SelectedIndex & EidTam.Text
                Ent.MdiParent = Main : Ent.Show()
        End Select
    End Sub
End Class
