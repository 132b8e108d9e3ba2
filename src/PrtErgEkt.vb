' Collects a company code, ranges and patterns for Ycode and Ecode values, a year and month range,
' and a report kind chosen in SelEkt, then builds SQL over Ergaz, Kins and related tables and
' passes the recordset to a printing routine. The Leave handlers on the code boxes look up
' descriptions through the shared RstRslt and call FixAll to enable or reset the dependent boxes.
' F3 opens a search form, and Activated reads the pick back from Gcode while KeyPr still holds F3.
' PrtData, reached by F10 or the toolbar, first turns the employee filters and the ScrStr flags
' into an OR list of Ecode values and then dispatches on SelEkt.SelectedIndex; PrtErgHmerol prints
' the monthly day grid.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class PrtErgEkt
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Scratch SQL text shared by Epilbut_Click and PrtData; each of them overwrites it before use.
    ''' </summary>
    Dim Sql As String
    ''' <summary>
    ''' Shared lookup recordset that every handler opens and closes in turn. FormClosing sets it to
    ''' Nothing, so Leave handlers that fire during closing see IsNothing and skip the query.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
	''' <summary>
	''' KeyPr holds the last key recorded by KeyDown: 0 after a handled key, F4 after Epilbut, -1
	''' once a search pick has been consumed. FldCnt is filled by CountCtrls and passed to Lbmodule
	''' for field navigation.
	''' </summary>
	Dim KeyPr,FldCnt As Short
	''' <summary>
	''' Cleared while the SelEkt list is dropped down so that Up and Down move inside the list
	''' instead of moving focus between fields.
	''' </summary>
	Dim KeysEnable As Boolean
	
	''' <summary>
	''' Lists the company's employees who are still active in the month of Sdate and have a Kins row
	''' for the chosen year, as "surname name|" entries, and shows them in Lbscroll for selection.
	''' </summary>
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		Dim KefTop, KefLef As Short
		Dim Eprompt As String
		Eprompt = ""
        ' An employee counts as active when Dapol is blank or its first six characters, yyyyMM,
        ' are not before Sdate's yyyyMM; text comparison works because yyyyMM sorts in date order.
        ' The year is Etos(0), or Sdate's year when that box is blank.
        Sql = "Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlTxt(Ccode.Text) & "'" & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & IIf(VB.Trim(Etos(0).Text) = "", CStr(Year(Sdate)), CStr(Val(Etos(0).Text))) & ")" & " Order By Eepon"

        With RstRslt
            .Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            ' With a static cursor RecordCount is reliable. An empty result leaves Eprompt empty,
            ' and then no scroll list is shown.
            If .RecordCount > 0 Then
                .MoveFirst()
                Do
                    ' Every entry, the last included, ends with "|"; this is the list format
                    ' passed to InitScroll. Rows come ordered by Eepon, the same order PrtData
                    ' uses when it reads ScrStr.
                    Eprompt = Eprompt & VB.Trim(.Fields(0).Value) & " " & VB.Trim(.Fields(1).Value) & "|"
                    .MoveNext()
                Loop Until .EOF
            End If
            .Close()
        End With
        If Eprompt <> "" Then

            With Lbscroll
                .MdiParent = Main
                .Show()

                ' Centres the list in the main client area; the division result is converted to
                ' Short.
                KefTop = (MainClHei - .Height) / 2
                KefLef = (MainClWid - .Width) / 2
                .InitScroll(KefLef, KefTop, "Επιλογή Εργαζομένων", Eprompt, True)
            End With
        End If
        ' Setting F4 means that when this form is activated again after the list closes, Activated
        ' neither reads a search pick (F3) nor moves focus to Ccode (0).
        KeyPr = System.Windows.Forms.Keys.F4
	End Sub
	
	
	''' <summary>
	''' Disables arrow-key navigation while the list is open; SelEkt_Leave turns it back on.
	''' </summary>
	Private Sub SelEkt_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelEkt.DropDown
		KeysEnable = False
	End Sub
	
	''' <summary>
	''' Enables the period boxes the chosen report needs. Indices 2–7 use Etos(0) and Mon(0), only 2
	''' uses Etos(1), and 2, 3, 5 and 6 use Mon(1) as the end month. Disabled boxes are cleared and
	''' empty enabled ones get defaults. For example, index 4 keeps only Etos(0) and Mon(0) and
	''' fills Mon(0) with Sdate's month. PrtData calls this too, so the defaults are in place before
	''' it reads the boxes.
	''' </summary>
	Private Sub SelEkt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelEkt.Leave
		KeysEnable = True
		Etos(0).Enabled = (SelEkt.SelectedIndex >= 2) And (SelEkt.SelectedIndex <= 7)
		Etos(1).Enabled = (SelEkt.SelectedIndex = 2)
		Mon(0).Enabled = (SelEkt.SelectedIndex >= 2) And (SelEkt.SelectedIndex <= 7)
		Mon(1).Enabled = (SelEkt.SelectedIndex = 2) Or (SelEkt.SelectedIndex = 3) Or (SelEkt.SelectedIndex = 5) Or (SelEkt.SelectedIndex = 6)
		If Not Etos(0).Enabled Then Etos(0).Text = ""
		If Not Etos(1).Enabled Then Etos(1).Text = ""
		If Not Mon(0).Enabled Then Mon(0).Text = ""
		If Not Mon(1).Enabled Then Mon(1).Text = ""
		If (SelEkt.SelectedIndex >= 2) And (SelEkt.SelectedIndex <= 7) Then
            If VB.Trim(Etos(0).Text) = "" Then Etos(0).Text = CStr(Year(Sdate))
            ' Reports that use a month range default to the range 1 to 12; the others default to a
            ' single month, the month of Sdate.
            If SelEkt.SelectedIndex = 2 Or SelEkt.SelectedIndex = 3 Or SelEkt.SelectedIndex = 5 Or SelEkt.SelectedIndex = 6 Then
                If SelEkt.SelectedIndex = 2 And Etos(1).Text = "" Then Etos(1).Text = CStr(Year(Sdate))
                If Mon(0).Text = "" Then Mon(0).Text = "1"
                If Mon(1).Text = "" Then Mon(1).Text = "12"
            Else

                If Mon(0).Text = "" Then Mon(0).Text = CStr(Month(Sdate))
            End If
        End If
	End Sub
	
	''' <summary>
	''' Selects the whole pattern box on entry so that typing replaces the placeholder stars.
	''' </summary>
	Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex((eventSender))
        If Index = 2 Then
            Ycode(2).SelectionStart = 0
            Ycode(2).SelectionLength = Ycode(2).MaxLength
        End If
    End Sub
	
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex((eventSender))
        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub
	
	''' <summary>
	''' Fills Cepon from Company for the typed code. An unknown code clears both boxes, and FixAll
	''' then disables the range boxes. FixAll runs only in the non-blank branch.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		If IsNothing(RstRslt) Then Exit Sub
		If VB.Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
		Else
			With RstRslt
				If IsNothing(RstRslt) Then Exit Sub
                .Open("Select Cepon From Company Where Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If .RecordCount > 0 Then
                    Cepon.Text = .Fields(0).Value
                Else
                    Ccode.Text = ""
                    Cepon.Text = ""
                End If
                .Close()
			End With 
			FixAll()
		End If 
	End Sub
	
	''' <summary>
	''' Indices 0 and 1 are the Ycode range bounds, looked up in Ypo for the current company; an
	''' unknown code is cleared. Index 2 is a pattern padded with stars.
	''' </summary>
	Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim Index As Short = Ycode.GetIndex((eventSender))
        If IsNothing(RstRslt) Then Exit Sub
        Select Case Index
            Case 0, 1
                If VB.Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    ' A blank bound leaves here, so FixAll is not run for it.
                    Exit Sub
                Else
                    With RstRslt
                        .Open("Select Yaddr From Ypo Where Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "' And Ycode='" & SqlTxt(VB.Trim(Ycode(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If .RecordCount > 0 Then
                            Yaddr(Index).Text = .Fields(0).Value
                        Else
                            Ycode(Index).Text = ""
                            Yaddr(Index).Text = ""
                        End If
                        .Close()
                    End With
                End If
            Case 2
                Ycode(2).Text = VB.Trim(Ycode(2).Text)
                ' Pads the pattern to four characters: "A1" becomes "A1**". PrtData treats four
                ' stars as "no pattern".
                Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
        End Select
        FixAll()
	End Sub
	
	''' <summary>
	''' Same scheme as Ycode_Leave, applied to employees in Ergaz; the found description is "surname
	''' name".
	''' </summary>
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex((eventSender))
        If IsNothing(RstRslt) Then Exit Sub
        Select Case Index
            Case 0, 1
                If VB.Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Exit Sub
                Else
                    With RstRslt
                        .Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "' And Ecode='" & SqlTxt(VB.Trim(Ecode(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If .RecordCount > 0 Then
                            Eepon(Index).Text = VB.Trim(.Fields(0).Value) & " " & VB.Trim(.Fields(1).Value)
                        Else
                            Ecode(Index).Text = ""
                            Eepon(Index).Text = ""
                        End If
                        .Close()
                    End With
                End If
            Case 2
                Ecode(2).Text = VB.Trim(Ecode(2).Text)
                ' Pads to ten characters: "12" becomes "12********". PrtData treats ten stars as
                ' "no employee pattern".
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
        FixAll()
	End Sub
	
	Private Sub PrtErgEkt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Reverses the False that Load gave CompSel.
		CompSel = True
		RstRslt = Nothing
	End Sub
	
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	''' <summary>
	''' The index comes from the fifth character of the button name, so "Find3" gives 3, which maps
	''' to Ecode(0). Only one-digit suffixes are read. Focus is moved first because the simulated F3
	''' picks the search form from ActiveControl.
	''' </summary>
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		
        Dim Index As Short = CShort(VB.Mid(eventSender.name, 5, 1))
        If Index = 0 Then
            Ccode.Focus()
            PrtErgEkt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
        If Index = 1 Or Index = 2 Then
            Ycode(Index - 1).Focus()
            PrtErgEkt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
        If Index >= 3 Then
            Ecode(Index - 3).Focus()
            PrtErgEkt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
	End Sub
	
	''' <summary>
	''' After a search form opened by F3 closes, copies the pick from Gcode into the focused box and
	''' runs its Leave handler to fetch the description.
	''' </summary>
	Private Sub PrtErgEkt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Indx As Short

        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Select Case VB.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    If VB.Trim(Gcode(0)) <> "" Then
                        Ccode.Text = VB.Trim(Gcode(0))
                        Ccode_Leave(Ccode, New System.EventArgs())
                    End If
                    Ycode(0).Focus()
                Case "Ycode"
                    Indx = Ycode.GetIndex(Me.ActiveControl)
                    ' Gcode(5) holds a 10-character company code followed by a 4-character Ycode.
                    ' The pick is taken only if its company matches Ccode; focus then moves from
                    ' bound 0 to 1, or from 1 to the pattern.
                    If VB.Trim(VB.Left(Gcode(5), 10)) = VB.Trim(Ccode.Text) Then
                        Ycode(Indx).Text = VB.Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(Indx), New System.EventArgs())
                        If Indx = 0 Then
                            Ycode(1).Focus()
                        Else
                            Ycode(2).Focus()
                        End If
                    End If
                Case "Ecode"
                    Indx = Ecode.GetIndex(Me.ActiveControl)
                    ' Gcode(11) holds a 10-character company code followed by a 10-character
                    ' Ecode, and is checked against Ccode in the same way.
                    If VB.Trim(VB.Left(Gcode(11), 10)) = VB.Trim(Ccode.Text) Then
                        Ecode(Indx).Text = VB.Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Indx), New System.EventArgs())
                        If Indx = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after Load and after a handled key, and activation then returns focus to
        ' Ccode.
        If KeyPr = 0 Then Ccode.Focus()
	End Sub
	
	''' <summary>
	''' Hooked to every control's Click in Load. A click on anything other than a Find or Button
	''' control activates this child form.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim Kontrol As System.Windows.Forms.Control
		
		Kontrol = CType(sender, Control)
		
		If VB.Left(CType(sender, Object).Name, 4) <> "Find" And Not TypeOf sender Is Button Then
			Me.Activate()
		End If
		
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		
		Me.Activate()
		
	End Sub
	
	''' <summary>
	''' Hooks ForAll_Click on every control in tab order, resets the key state, fills the patterns
	''' with stars, preloads Scomp as the company, and selects the first report.
	''' </summary>
	Private Sub PrtErgEkt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ObjList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)()
		Dim p As Control
		Dim objButton As System.Windows.Forms.Control
		
		
		' GetNextControl returns Nothing after the last control, which ends the walk.
		p = Me.GetNextControl(Me, True)
		
		ObjList.Add(p)
		
		Do While Not p Is Nothing
			p = Me.GetNextControl(p, True)
			If Not p Is Nothing Then
				ObjList.Add(p)
			End If
		Loop 
		
		For Each objButton In ObjList
			AddHandler objButton.Click, AddressOf Me.ForAll_Click
		Next objButton
		
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		
		KeysEnable = True
		KeyPr = 0
		CompSel = False
		ScrStr = ""
		
		LoadPrtImages(Me,0,ImgLst,Tools)
		FixColors(Me)
		CountCtrls(Me,FldCnt)
		
		' Starts each pattern as all stars up to MaxLength, the "no pattern" state that PrtData
		' compares against.
		Ycode(2).Text = New String("*",Ycode(2).MaxLength)
		Ecode(2).Text = New String("*",Ecode(2).MaxLength) 
		
		If Scomp <> "" Then
			Ccode.Text = Scomp
			' Runs the company lookup directly, because the preload does not pass through the
			' Leave event.
			Ccode_Leave(Ccode, New System.EventArgs())
		End If
		
		' Hides the second toolbar item; Tools_ButtonClick maps that index to PopSelected 2.
		Tools.Items.Item( 1).Visible = False

		SelEkt.SelectedIndex = 0
        FixAll()

	End Sub
	
	''' <summary>
	''' Handles only keys pressed without modifiers. At the end KeyPr is set to KeyCode: 0 for
	''' navigation and F10, the raw code otherwise. F3 therefore stays recorded, and Activated reads
	''' the pick.
	''' </summary>
	Private Sub PrtErgEkt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier bits sit above bit 16 of KeyData; for example, Shift+F3 gives Shift = 1, so
		' that key is ignored here.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim Indx As Short
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter always moves to the next field. Up and Down do so only when KeysEnable
                    ' is set.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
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
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' Opens the search form that matches the focused box. Pattern boxes (index 2)
                    ' have no search form.
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show
                    End If
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        Indx = Ycode.GetIndex(Me.ActiveControl)
                        If Indx <= 1 Then
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show
                        End If
                    End If
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        Indx = Ecode.GetIndex(Me.ActiveControl)
                        If Indx <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show
                        End If
                    End If
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    ' F6 acts only when Epilbut is enabled, that is, when a company is set.
                    If Epilbut.Enabled Then Call Epilbut_Click(Epilbut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' Same as the first toolbar button.
                    PopSelected = 1
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
	End Sub
	
	''' <summary>
	''' Builds the Ecode filter from the ranges, the patterns and ScrStr, then runs the report
	''' chosen in SelEkt.
	''' </summary>
	Private Sub PrtData()
		Dim RstLocal As New ADODB.Recordset
		Dim Oria(2), Ekso(2) As String
		Dim Ekso12 As String
        Dim Jump As Short
		' Take Care of Errors
		On Error GoTo ErrHandler
		
		' Does nothing until both a report and a company are chosen.
		If SelEkt.SelectedIndex = - 1 Or VB.Trim(Ccode.Text) = "" Then Exit Sub
		SelEkt_Leave(SelEkt,New System.EventArgs())
		KeyPr = 0
		
		Ekso12 = ""
		Oria(0) = Ycode(0).Text
		Oria(1) = Ycode(1).Text
		Oria(2) = Ycode(2).Text
		
		' FixOria receives the bounds and pattern with widths 4 and 10, the same widths the
		' pattern boxes are padded to; the resulting values become the range bounds in the SQL.
		FixOria(Oria(0),Oria(1),Oria(2),4)
		
		Ekso(0) = Ecode(0).Text
		Ekso(1) = Ecode(1).Text
		Ekso(2) = Ecode(2).Text
		
		FixOria(Ekso(0),Ekso(1),Ekso(2),10)
		
		' An Ecode list is built only when there is a selection in ScrStr or an employee filter.
		' Otherwise Ekso12 stays empty and the reports apply no Ecode restriction.
		If ScrStr <> "" Or VB.Trim(Ecode(0).Text) <> "" Or VB.Trim(Ecode(1).Text) <> "" Or VB.Trim(Ecode(2).Text) <> New String("*", 10) Then
            ' Uses the same active-employee and year filter as Epilbut and the same Eepon order,
            ' so row n is tested against character n of ScrStr.
            Sql = "Select Ecode From Ergaz Where Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "'" & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & IIf(VB.Trim(Etos(0).Text) = "", CStr(Year(Sdate)), CStr(Val(Etos(0).Text))) & ")" & "And Ecode>='" & SqlTxt(Ekso(0)) & "'" & " And Ecode<='" & SqlTxt(Ekso(1)) & "' And Eypo>='" & SqlTxt(Oria(0)) & "'" & " And Eypo<='" & SqlTxt(Oria(1)) & "'"
            If Ekso(2) <> New String("*", 10) Then Sql = Sql & " And Ecode Like '" & SqlTxt(VB.Trim(Ekso(2))) & "'"
            If Oria(2) <> New String("*", 4) Then Sql = Sql & " And Eypo Like '" & SqlTxt(VB.Trim(Oria(2))) & "'"
            Sql = Sql & " Order By Ergaz.Eepon"

            With RstLocal
                .Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If .RecordCount > 0 Then
                    .MoveFirst()
                    Ekso12 = "("
                    Jump = 1
                    Do
                        ' Row n is included when ScrStr is empty or its nth character is "1". For
                        ' example, "101" keeps rows 1 and 3.
                        If ((VB.Mid(ScrStr, Jump, 1) = "1") And ScrStr <> "") Or ScrStr = "" Then _
                                Ekso12 = Ekso12 & "Ergaz.Ecode='" & .Fields(0).Value & "' Or "
                        .MoveNext()
                        Jump = Jump + 1
                    Loop Until .EOF
                End If
                .Close()
            End With
            ' Strips the trailing " Or " (4 characters) and closes the parenthesis. If no row was
            ' added, Ekso12 is just "(", length 1, and becomes empty, so no Ecode restriction is
            ' applied.
            If Len(Ekso12) > 1 Then
                Ekso12 = VB.Left(Ekso12, Len(Ekso12) - 4) & ")"
            Else
                Ekso12 = ""
            End If
        End If
		
		Select Case SelEkt.SelectedIndex
			
			Case 0
                Sql = "Select ErgIst.*,(Select Oper From Orario Where Ocode=ErgIst.Iorario) As OrPer From ErgIst Inner Join Ergaz On ErgIst.Ccode=Ergaz.Ccode And ErgIst.Ecode=Ergaz.Ecode Where Ergaz.Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "' And Eypo>='" & SqlTxt(Oria(0)) & "' And Eypo<='" & SqlTxt(Oria(1)) & "'" 
				If Oria(2) <> New String("*",4) Then Sql = Sql & " And Eypo Like '" & SqlTxt(VB.Trim(Oria(2))) & "'"
				If Ekso12 <> ""	Then Sql = Sql & " And " & Ekso12
                ' Energ = 1 limits this report to employees still active in Sdate's month.
                If Energ = 1 Then Sql = Sql & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " 
				' Orders by name and then by year and month.
				Sql = Sql & " Order By Eepon,Ietos,Imon"
				
				With RstLocal
					.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
					If .RecordCount > 0 Then
						PrtErgApod(RstLocal)
					Else
						ErrMess(18,"","",0)
					End If
					.Close()
				End With
			Case 1
                Sql = "Select Company.Cepon,Ergaz.* From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "' And Eypo>='" & SqlTxt(Oria(0)) & "' And Eypo<='" & SqlTxt(Oria(1)) & "'" 
				If Oria(2) <> New String("*",4) Then Sql = Sql & " And Eypo Like '" & SqlTxt(VB.Trim(Oria(2))) & "'"
				If Ekso12 <> ""	Then Sql = Sql & " And " & Ekso12
				Sql = Sql & " Order By Eepon"
				
				With RstLocal
                    .Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If .RecordCount > 0 Then
                        PrtKostos(RstLocal, True)
                    Else
                        ErrMess(18, "", "", 0)
                    End If
                    .Close()
                End With
            Case 2
                Sql = "Select Company.Cepon,Ergaz.* From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "' And Eypo>='" & SqlTxt(Oria(0)) & "' And Eypo<='" & SqlTxt(Oria(1)) & "'" 
				If Oria(2) <> New String("*",4) Then Sql = Sql & " And Eypo Like '" & SqlTxt(VB.Trim(Oria(2))) & "'"
				If Ekso12 <> ""	Then Sql = Sql & " And " & Ekso12
				Sql = Sql & " Order By Eepon"
				
				With RstLocal
                    .Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If .RecordCount > 0 Then
                        ' Passes the year range and the month range; Val of a blank disabled box
                        ' gives 0.
                        PrtKartela(RstLocal, True, Val(Etos(0).Text), Val(Etos(1).Text), Val(Mon(0).Text), Val(Mon(1).Text), "")
                    Else
                        ErrMess(18, "", "", 0)
                    End If
                    .Close()
                End With
            Case 3
                Sql = "Select Company.Cepon,Ergaz.* From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "' And Eypo>='" & SqlTxt(Oria(0)) & "' And Eypo<='" & SqlTxt(Oria(1)) & "'" 
				If Oria(2) <> New String("*",4) Then Sql = Sql & " And Eypo Like '" & SqlTxt(VB.Trim(Oria(2))) & "'"
				If Ekso12 <> ""	Then Sql = Sql & " And " & Ekso12
				Sql = Sql & " Order By Eepon"
				
				With RstLocal
                    .Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If .RecordCount > 0 Then
                        PrtEisfores(RstLocal, True, Val(Etos(0).Text), Val(Mon(0).Text), Val(Mon(1).Text))
                    Else
                        ErrMess(18, "", "", 0)
                    End If
                    .Close()
                End With
            Case 4
                ' Joins Kins to the KinsIst row for the same year, month and Kapod, keeping
                ' Icalctype 0 and Kapod 0 or 6. The order by company and employee keeps each
                ' employee's rows together, which PrtErgHmerol relies on.
                Sql = "Select Kins.Khmerol,Ergaz.Eepon,Ergaz.Eonoma,Kins.Ccode,Kins.Ecode From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod Where KinsIst.Icalctype=0 And (Kins.Kapod=0 Or Kins.Kapod=6) And Kins.Ccode='" & SqlTxt(VB.Trim(Ccode.Text)) & "' And Kins.Kypo>='" & SqlTxt(Oria(0)) & "' And Kins.Kypo<='" & SqlTxt(Oria(1)) & "'" 
				Sql = Sql & " And Kins.Ketos=" & Val(Etos(0).Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
				If Oria(2) <> New String("*",4) Then Sql = Sql & " And Kins.Kypo Like '" & SqlTxt(VB.Trim(Oria(2))) & "'"
				If Ekso12 <> ""	Then Sql = Sql & " And " & Ekso12
				Sql = Sql & " Order By Kins.Ccode,Kins.Ecode,Kins.Kapod"
				
				With RstLocal
					.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
					If .RecordCount > 0 Then
						PrtErgHmerol(RstLocal)
					Else
						ErrMess(18,"","",0)
					End If
					.Close()
				End With
			Case 5,6
				' The last argument is 0 for report 5 and 1 for report 6.
				PrtMisthErg(Ccode.Text,Val(Etos(0).Text),Val(Mon(0).Text),Val(Mon(1).Text),Oria(0),Oria(1),Oria(2),Ekso12, CByte(SelEkt.SelectedIndex-5))
			Case 7
				PrtAsthErg(Ccode.Text,Val(Etos(0).Text),Val(Mon(0).Text),Ekso12)
		End Select
		' Clears the selection so that the next print does not reuse it.
		ScrStr = ""
		On Error GoTo 0
		RstLocal = Nothing
		Exit Sub
		
ErrHandler: 
		' Code 364 continues silently, and other codes continue after a message box through Resume
		' Next. The one code sent to ErrMess 91 ends the print.
		If Err.Number = 364 Then
			GoTo EventExitSub
		ElseIf Err.Number = - 2147467259 Then 
            ErrMess(91, "", "", 0)
            On Error GoTo 0
            Exit Sub
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
EventExitSub: 
		Resume Next
	End Sub
	
	''' <summary>
	''' Prints one line per employee, with a column for each day of the month. The days flagged "1"
	''' in Khmerol across all of that employee's rows are merged into Eidos2, which starts as 31 "O"
	''' characters, with each flagged day turned to "N". A line is written when Ecode changes and
	''' once more after the loop.
	''' </summary>
	Sub PrtErgHmerol(ByRef AdoRslt As ADODB.Recordset)
		Dim Prn As New Lbprint
        Dim RstLocal As New ADODB.Recordset
		Dim Titl(1) As String
		Dim Walue As String
		Dim Eidos As String
		Dim Eidos2 As String
        Dim Ergaz As String
        Dim Imini, MaxMi As Byte
        Dim Eta As Date
		
		Eidos = ""
		Walue = ""
		Prn.MdiParent = Main
		Prn.Show
        Prn.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
		
		AdoRslt.MoveFirst()
        ' Walue is the grouping key passed to PutLine: company code padded to 47, company code
        ' padded to 10, and Ecode padded to 10.
        Walue = AdoRslt.Fields(3).Value & New String(" ", 47 - Len(AdoRslt.Fields(3).Value)) & AdoRslt.Fields(3).Value & New String(" ", 10 - Len(AdoRslt.Fields(3).Value)) & AdoRslt.Fields(4).Value & New String(" ", 10 - Len(AdoRslt.Fields(4).Value))
		
        With RstLocal
            .Open("Select Company.Cepon From Company Where Company.Ccode='" & AdoRslt.Fields(3).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            ' Company header line, padded to the 183-character report width and tagged "1^   ".
            If .RecordCount > 0 Then Prn.PutLine(.Fields(0).Value & New String(" ", 183 - Len(.Fields(0).Value)) & "1^   ", AdoRslt.Fields(3).Value & New String(" ", 10 - Len(AdoRslt.Fields(3).Value)))
            .Close()
            Do

                ' Eidos holds the previous Ecode; a change writes out the previous employee's line
                ' and resets the day flags.
                If Eidos <> Trim(AdoRslt.Fields(4).Value) Then
                    If Eidos <> "" Then
                        Imini = 1
                        Do
                            ' Each day flag is followed by three spaces, making day columns 4 wide
                            ' like the "Δευ " and "dd  " headings.
                            Ergaz = Ergaz & Mid(Eidos2, Imini, 1) & "   "
                            Imini = Imini + 1
                        Loop Until Imini > 31
                        Ergaz = Ergaz & New String(" ", 183 - Len(Ergaz))
                        Prn.PutLine(Ergaz & "2    ", Walue)
                    End If
                    Ergaz = ""
                    Eidos2 = New String("O", 31)
                    Eidos = Trim(AdoRslt.Fields(4).Value)

                    Walue = AdoRslt.Fields(3).Value & New String(" ", 47 - Len(AdoRslt.Fields(3).Value)) & AdoRslt.Fields(3).Value & New String(" ", 10 - Len(AdoRslt.Fields(3).Value)) & AdoRslt.Fields(4).Value & New String(" ", 10 - Len(AdoRslt.Fields(4).Value))
                End If

                ' Rebuilt for every row, so the name columns come from the last row of the
                ' employee: surname 31 wide plus first name 16 wide.
                Ergaz = AdoRslt.Fields(1).Value & New String(" ", 31 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" ", 16 - Len(AdoRslt.Fields(2).Value))

                Imini = 1
                Do
                    ' Only sets flags, never clears them, so a day flagged in any of the
                    ' employee's rows stays "N".
                    If (Mid(AdoRslt.Fields(0).Value, Imini, 1) = "1") Then Mid$(Eidos2, Imini, 1) = "N"
                    Imini = Imini + 1
                Loop Until Imini > 31
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
        End With

        ' Writes the last employee's line, which the loop does not write because no Ecode change
        ' follows it.
        If Ergaz <> "" Then
            Imini = 1
            Do
                Ergaz = Ergaz & Mid(Eidos2, Imini, 1) & "   "
                Imini = Imini + 1
            Loop Until Imini > 31
            Ergaz = Ergaz & New String(" ", 183 - Len(Ergaz))
            Prn.PutLine(Ergaz & "2    ", Walue)
        End If
        Prn.FixTitles("Ημερολογιο Εργαζομένων (Eτος/Μηνας:" & Etos(0).Text & "/" & Mon(0).Text & ")", 0, False)
        Titl(0) = "Εταιρεία                                      |"
        Titl(1) = "Επώνυμο                       |Ονομα          |"
        ' Builds the first day of the month as "01/MM/yyyy" text, which CDate parses in the
        ' current culture's date order.
        Eta = CDate("01/" & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), CStr(Val(Mon(0).Text))) & "/" & Val(Etos(0).Text))
        MaxMi = GetMaxMonthDay(CShort(Val(Etos(0).Text)), CShort(Val(Mon(0).Text)))
        ' Adds one heading column per day. The loop stops at the month's last day or as soon as
        ' the next day falls in another month.
        For Imini = 1 To MaxMi
            ' With Monday as the first day, 1 is Monday and 7 is Sunday.
            Select Case Weekday(Eta, FirstDayOfWeek.Monday)
                Case 1
                    Titl(0) = Titl(0) & "Δευ "
                Case 2
                    Titl(0) = Titl(0) & "Τρι "
                Case 3
                    Titl(0) = Titl(0) & "Τετ "
                Case 4
                    Titl(0) = Titl(0) & "Πεμ "
                Case 5
                    Titl(0) = Titl(0) & "Παρ "
                Case 6
                    Titl(0) = Titl(0) & "Σαβ "
                Case 7
                    Titl(0) = Titl(0) & "Κυρ "
            End Select
            Titl(1) = Titl(1) & Format(Eta, "dd") & "  "
            ' Steps one day forward through the OLE Automation date value.
            Eta = Date.FromOADate(Eta.ToOADate + 1)
            If Month(Eta) <> Val(Mon(0).Text) Then Exit For
        Next Imini
        Titl(0) = Titl(0) & "|          |"
        Titl(1) = Titl(1) & "|  Υπογραφή|"

        Prn.FixTitles(Titl(0) & "|", 1, True, 1)
        Prn.FixTitles(Titl(1) & "|", 2, True, 1, 1)

        ' Uses the same 183-character width as the padded lines.
        Prn.Initprint(183, 3, 0, 0, True, True, False, "", "Example Company Ltd", "")
        Prn.PictPages()
        RstLocal = Nothing
	End Sub
	
	''' <summary>
	''' Items 0 and 1 print with PopSelected 1 or 2; item 2 closes the form.
	''' </summary>
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click,Button2.Click,Button3.Click
		Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender,System.Windows.Forms.ToolStripItem)
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0,1
                PopSelected = CShort(Button.Owner.Items.IndexOf(Button) + 1)
                PrtData()
			Case 2
                Call Exodos()
        End Select
	End Sub
	
	''' <summary>
	''' All range and pattern boxes, Find(1) to Find(4) and Epilbut follow whether a company is set.
	''' When the company is blank or a ScrStr selection exists, the ranges are cleared and the
	''' patterns reset to stars, so a selection replaces any typed ranges.
	''' </summary>
	Private Sub FixAll()
		Ycode(0).Enabled = VB.Trim(ccode.Text) <> ""
		Ycode(1).Enabled = Ycode(0).Enabled 
		Ycode(2).Enabled = Ycode(0).Enabled 
		Ecode(0).Enabled = Ycode(0).Enabled 
		Ecode(1).Enabled = Ycode(0).Enabled 
		Ecode(2).Enabled = Ycode(0).Enabled 
		Find(1).Enabled = Ycode(0).Enabled 
		Find(2).Enabled = Ycode(0).Enabled 
		Find(3).Enabled = Ycode(0).Enabled 
		Find(4).Enabled = Ycode(0).Enabled 
		If VB.Trim(Ccode.Text) = "" or Scrstr<>"" Then
			Ycode(0).Text = ""
			Ycode(1).Text = ""
			Ycode(2).Text = New String("*",Ycode(2).MaxLength)
			Yaddr(0).Text = ""
			Yaddr(1).Text = ""
			Ecode(0).Text = ""
			Ecode(1).Text = ""
			Ecode(2).Text = New String("*",Ecode(2).MaxLength)
			Eepon(0).Text = ""
			Eepon(1).Text = ""
		End If
		Epilbut.Enabled = Ycode(0).Enabled 
	End Sub
	
	Private Function SqlTxt(ByVal Txt As String) As String
		' Doubles single quotes for SQL string literals: "a'b" becomes "a''b".
		SqlTxt = Replace(Txt, "'", "''")
	End Function
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Dim Index As Short = Mon.GetIndex(eventSender)
		' Selects the whole month text so that typing replaces it.
		Mon(Index).SelectionStart = 0
		Mon(Index).SelectionLength = Mon(Index).MaxLength
	End Sub
	
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		Dim Index As Short = Mon.GetIndex(eventSender)
		FixNumTxt(Mon(Index),0,False)
		' An empty, zero or over-12 value falls back to the month of Sdate; for example, "13"
		' becomes Sdate's month.
		If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = CStr(Month(Sdate))
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		Dim Index As Short = Etos.GetIndex(eventSender)
		Etos(Index).SelectionStart = 0
		Etos(Index).SelectionLength = Etos(Index).MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		Dim Index As Short = Etos.GetIndex(eventSender)
		FixNumTxt(Etos(Index),0,False)
		' A year with fewer than four characters falls back to Sdate's year; for example, "24" is
		' replaced.
		If Len(VB.Trim(Etos(Index).Text)) < 4 Then Etos(Index).Text = CStr(Year(Sdate))
	End Sub
End Class
