' Collects report criteria and passes them to LbEktyp.PrtLogArth. The criteria are company, branch
' and employee ranges with masks, a year and month range, cost and category codes, and a set of
' check boxes. Each code box is checked against the database on Leave through the shared recordset
' RstRslt, which every lookup opens and closes itself. F3 opens a search form and leaves KeyPr at
' F3; on the next activation the Activated handler reads the picked code from Gcode and runs the
' matching Leave handler. FixAll and CheckBut run after most changes, so branch and employee
' filters and some toolbar items are usable only when one company is chosen.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PrtLogArth
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared by every lookup in the form, and each method closes it before returning, so only one
	''' query is open at a time. FormClosing sets it to Nothing, and the lookup methods test for
	''' that and return early.
	''' </summary>
	Private RstRslt As ADODB.Recordset = New ADODB.Recordset
	''' <summary>
	''' Last key stored by KeyDown. It is 0 after Enter, the arrows or F10, F3 after a search form
	''' opens, and F4 after the company list opens. The Activated handler reads it: F3 means a pick
	''' is waiting, and 0 means focus the first company box.
	''' </summary>
	Private KeyPr As Short
	''' <summary>
	''' True only when toolbar item 2 triggered the print; passed through to the report call.
	''' </summary>
	Private ToFile As Boolean
	''' <summary>
	''' Control count filled by CountCtrls at load; Lbmodule uses it to wrap Enter and arrow
	''' navigation.
	''' </summary>
	Private FldCnt As Short
	''' <summary>
	''' Cleared while the Apod list is dropped down, so Up and Down move inside the list instead of
	''' moving focus.
	''' </summary>
	Private KeysEnable As Boolean
	''' <summary>
	''' True only when toolbar item 1 triggered the print; passed through to the report call.
	''' </summary>
	Private EnhmEso As Boolean
	
	Private Sub Ekathg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ekathg.Leave
		
		LoadKathg()
		
	End Sub
	
	''' <summary>
	''' Builds a list of company names in Cepon order, each followed by a pipe: rows "A" and "B"
	''' give "A|B|". It then shows Lbscroll centred in the main client area. PrtData later reads
	''' ScrStr position by position against the same Cepon ordering, so both queries must sort
	''' alike.
	''' </summary>
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim Index As Short
        Dim TopW As Short
		Dim Temp As String
			
        Temp = ""
        RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                Temp = Temp & Trim(RstRslt.Fields(0).Value) & "|"
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
        End If
        RstRslt.Close()
		
        If Temp <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centring offset: with a client width of 800 and a list width of 300, Index is (800 -
            ' 300) / 2 = 250.
            Index = (MainClWid - Lbscroll.Width) / 2
            TopW = (MainClHei - Lbscroll.Height) / 2
            Call Lbscroll.InitScroll(Index, TopW, "Επιλογή Εταιρειών", Temp, True)
        End If

        ' F4 is neither F3 nor 0, so returning from the list neither takes a search pick nor moves
        ' focus back to the first company box.
        KeyPr = System.Windows.Forms.Keys.F4

    End Sub
	
	Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
		
		KeysEnable = False
		
	End Sub
	
	Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
		
		KeysEnable = True
		
	End Sub
	
	''' <summary>
	''' Only the mask box (index 2) selects all its text, so typing replaces the asterisks instead
	''' of adding to them.
	''' </summary>
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If

    End Sub
	
	Private Sub CostCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CostCod.Leave
		
		LoadCost()
		
	End Sub
	
	''' <summary>
	''' Checking clears and disables the four grouped options; unchecking only re-enables them and
	''' leaves them cleared. Each cleared box fires its own CheckStateChanged handler, which runs
	''' CheckBut.
	''' </summary>
	Private Sub OnePage_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OnePage.CheckStateChanged

        If OnePage.CheckState = System.Windows.Forms.CheckState.Checked Then

            PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked
            PerYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
            PerErg.CheckState = System.Windows.Forms.CheckState.Unchecked
            Synol.CheckState = System.Windows.Forms.CheckState.Unchecked

        End If

        ' Each option is enabled exactly while OnePage is unchecked.
        PerCost.Enabled = OnePage.CheckState = System.Windows.Forms.CheckState.Unchecked
        PerYpo.Enabled = OnePage.CheckState = System.Windows.Forms.CheckState.Unchecked
        PerErg.Enabled = OnePage.CheckState = System.Windows.Forms.CheckState.Unchecked
        Synol.Enabled = OnePage.CheckState = System.Windows.Forms.CheckState.Unchecked

    End Sub

    ''' <summary>
    ''' PerCost takes the opposite state of PerKin. Checked maps to 0 (Unchecked) and unchecked maps
    ''' to 1 (Checked).
    ''' </summary>
    Private Sub PerKin_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerKin.CheckStateChanged
        'PerKin.CheckState   checked : Να γίνει ανάλυση
        'PerCost.CheckState  checked : Να μην γίνει ανάλυση
        PerCost.CheckState = IIf(PerKin.CheckState = System.Windows.Forms.CheckState.Checked, 0, 1)
        ' Whatever PerKin's new state, the other options are cleared, and they stay disabled while
        ' PerKin is checked.
        PerCost.Enabled = PerKin.CheckState = System.Windows.Forms.CheckState.Unchecked
        Synol.CheckState = System.Windows.Forms.CheckState.Unchecked
        Synol.Enabled = PerKin.CheckState = System.Windows.Forms.CheckState.Unchecked
        PerErg.CheckState = System.Windows.Forms.CheckState.Unchecked
        PerErg.Enabled = PerKin.CheckState = System.Windows.Forms.CheckState.Unchecked
        OnePage.CheckState = System.Windows.Forms.CheckState.Unchecked
        OnePage.Enabled = PerKin.CheckState = System.Windows.Forms.CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' Per-cost output is the only mode that allows CSV. Unchecking it also empties the cost code
    ''' and its description.
    ''' </summary>
    Private Sub PerCost_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerCost.CheckStateChanged

        If PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            CostCod.Text = ""
            CostLekt.Text = ""
            PrtCsv.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        PrtCsv.Enabled = PerCost.CheckState = System.Windows.Forms.CheckState.Checked

        Call CheckBut()

    End Sub
	
	Private Sub PerErg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerErg.CheckStateChanged
		
		CheckBut()
		
	End Sub
	
	Private Sub PerYpo_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerYpo.CheckStateChanged
		
		CheckBut()
		
	End Sub
	
	''' <summary>
	''' Checking resets the month range to 1–12 and Apod to index 9, the same index Load sets.
	''' Unchecking restores the PerCost and PerYpo defaults from Load and leaves PerErg cleared.
	''' </summary>
	Private Sub Synol_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Synol.CheckStateChanged
		
		If Synol.CheckState = System.Windows.Forms.CheckState.Checked Then
			
			PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked
			PerCost.Enabled = False
			
			PerYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
			PerYpo.Enabled = False
			
			PerErg.CheckState = System.Windows.Forms.CheckState.Unchecked
			PerErg.Enabled = False
			
			Apod.SelectedIndex = 9
			Mon(0).Text = "1"
			Mon(1).Text = "12"
			
		Else
			
			PerCost.CheckState = System.Windows.Forms.CheckState.Checked
			PerCost.Enabled = True
			
			PerYpo.CheckState = System.Windows.Forms.CheckState.Checked
			PerYpo.Enabled = True
			
			PerErg.CheckState = System.Windows.Forms.CheckState.Unchecked
			PerErg.Enabled = True
			
		End If
		
		CheckBut()
		
	End Sub
	
	Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
		Dim Index As Short = Ycode.GetIndex(eventSender)
		
		If Index = 2 Then
			
			Ycode(2).SelectionStart = 0 
			Ycode(2).SelectionLength = Ycode(2).MaxLength 
			
		End If
		
	End Sub
	
	''' <summary>
	''' Bounds 0 and 1 are checked against Company; an unknown code empties both the code and its
	''' description. Box 2 is a 10-character mask padded with asterisks, so "AB" becomes
	''' "AB********". FixAll then re-evaluates whether the range is a single company.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		
		' Leave events that fire after FormClosing find RstRslt set to Nothing and do nothing.
		If IsNothing(RstRslt) Then Exit Sub 
		
		Dim Index As Short = Ccode.GetIndex(eventSender)
		
		Select Case Index
			
			Case 0, 1
				
				If Trim(Ccode(Index).Text) = "" Then
					
					Cepon(Index).Text = ""
					' An empty code clears its description; FixAll below still runs.
					
				Else
					
					' Doubling quotes keeps the typed value inside the SQL literal, so O'K is sent
					' as O''K. A static cursor gives a usable RecordCount for the test below.
					RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
					
					If RstRslt.RecordCount > 0 Then
						
						Cepon(Index).Text = RstRslt.Fields(0).Value
						
					Else
						
						Ccode(Index).Text = ""
						Cepon(Index).Text = ""
						
					End If
					
					RstRslt.Close()
					
				End If
				
			Case 2
				
				Ccode(2).Text = Trim(Ccode(2).Text)
				Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
				
		End Select 
		
		FixAll()
		
	End Sub
	
	''' <summary>
	''' Branch bounds are looked up together with the company in the same slot. FixAll enables these
	''' boxes only when both company bounds are equal, so both slots name one company. An empty
	''' bound returns before FixAll. The mask is 4 characters wide, so "7" becomes "7***".
	''' </summary>
	Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
		
		If IsNothing(RstRslt) Then Exit Sub 
		
		Dim Index As Short = Ycode.GetIndex(eventSender)
		
		Select Case Index
			
			Case 0, 1
				
				If Trim(Ycode(Index).Text) = "" Then
					
					Yaddr(Index).Text = ""
					Exit Sub
					
				Else
					
					RstRslt.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And " & "Ycode='" & Replace(Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
					
					If RstRslt.RecordCount > 0 Then
						
						Yaddr(Index).Text = RstRslt.Fields(0).Value
						
					Else
						
						Ycode(Index).Text = ""
						Yaddr(Index).Text = ""
						
					End If
					
					RstRslt.Close()
					
				End If
				
			Case 2
				
				Ycode(2).Text = Trim(Ycode(2).Text)
				Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
				
		End Select 
		
		FixAll()
		
	End Sub
	
	''' <summary>
	''' Clearing RstRslt makes any later lookup return early; CompSel is set back to True, which
	''' Load had set to False.
	''' </summary>
	Private Sub PrtLogArth_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		RstRslt = Nothing
		CompSel = True
		
	End Sub
	
	Private Sub Exodos()
		
		Me.Close()
		
	End Sub
	
	''' <summary>
	''' The digit at position 5 of the button name picks the box to focus: "Find3" gives 3, which is
	''' Ycode(1). Digits 0–1 are company, 2–3 branch, 4 cost, 5–6 employee and 7 category. A
	''' synthetic F3 then opens the search form for that box.
	''' </summary>
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		Dim KeyAscii As Short
		
		KeyAscii = Mid(eventSender.Name, 5, 1)
		
		If KeyAscii <= 1 Then Ccode(KeyAscii).Focus()
		If KeyAscii = 2 Or KeyAscii = 3 Then Ycode(KeyAscii - 2).Focus()
		If KeyAscii = 4 Then CostCod.Focus()
		If KeyAscii = 5 Or KeyAscii = 6 Then Ecode(KeyAscii - 5).Focus()
		If KeyAscii = 7 Then Ekathg.Focus()
		
		PrtLogArth_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		
	End Sub
	
	''' <summary>
	''' Runs when focus returns, for example after a search form closes. With KeyPr at F3 it copies
	''' the pick from Gcode into the focused box, validates it, and moves focus on. Gcode(5) packs a
	''' 10-character company code and then a 4-character branch code. Gcode(11) packs the company
	''' code and then a 10-character employee code. Both are used only when the company part equals
	''' Ccode(0).
	''' </summary>
	Private Sub PrtLogArth_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Index As Short

        ' A minimized form is skipped, so KeyPr stays untouched until a real activation.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Select Case VB.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    Index = Ccode.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Index).Text = Trim(Gcode(0))
                        Call Ccode_Leave(Ccode(Index), New System.EventArgs())
                    End If
                    If Index = 0 Then
                        Ccode(1).Focus()
                    Else
                        Ccode(2).Focus()
                    End If
                Case "Ycode"
                    Index = Ycode.GetIndex(Me.ActiveControl)
                    If Trim(VB.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                        ' Characters 11–14 are the branch code, so a value of "C1" padded to 10
                        ' and then "0002" yields branch "0002".
                        Ycode(Index).Text = Trim(Mid(Gcode(5), 11, 4))
                        Call Ycode_Leave(Ycode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ycode(1).Focus()
                        Else
                            Ycode(2).Focus()
                        End If
                    End If
                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    If Trim(VB.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Call Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
                ' Cost and category searches both return their pick in Gcode(1); CodeSelected in
                ' KeyDown told the search form which table to use.
                Case "CostC"
                    If Trim(Gcode(1)) <> "" Then
                        CostCod.Text = Trim(Gcode(1))
                        Call LoadCost()
                    End If
                    Oikodom.Focus()
                Case "Ekath"
                    If Trim(Gcode(1)) <> "" Then
                        Ekathg.Text = Trim(Gcode(1))
                    End If
                    Call LoadKathg()
                    Ccode(0).Focus()
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If

        ' Reached on the first activation, since Load sets KeyPr to 0, and after Enter, arrow or
        ' F10 key presses, which leave KeyPr at 0.
        If KeyPr = 0 Then Ccode(0).Focus()

    End Sub

    ''' <summary>
    ''' Attached to every control at load. A click on anything that is neither a Find button nor a
    ''' Button re-activates the form, which runs the Activated handler.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

	''' <summary>
	''' Walks the whole tab order with GetNextControl, starting from the form itself, and hooks
	''' ForAll_Click on each control found.
	''' </summary>
	Private Sub PrtLogArth_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim lstControls As List(Of System.Windows.Forms.Control) = New List(Of System.Windows.Forms.Control)
        Dim ctrl As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        lstControls.Add(ctrl)
        Do While Not ctrl Is Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then
                lstControls.Add(ctrl)
            End If
        Loop
        For Each oneCtrl As System.Windows.Forms.Control In lstControls
            AddHandler oneCtrl.Click, AddressOf ForAll_Click
        Next

		' Places the form at a fixed offset given in twips, converted to pixels.
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		
		' KeyPr 0 makes the first activation focus Ccode(0). An empty ScrStr means no company list
		' has been picked yet.
		KeyPr = 0
		CompSel = False
		ScrStr = ""
		KeysEnable = True
		
		Call LoadPrtImages(Me, 3, ImgLst, Tools)
		Call FixColors(Me)
		Call CountCtrls(Me, FldCnt)
		
		' Masks start as all asterisks at their full MaxLength. The year and both months start
		' from Sdate, so the default range is that single month.
		Apod.SelectedIndex = 9
		Ccode(2).Text = New String("*", Ccode(2).MaxLength)
		Ycode(2).Text = New String("*", Ycode(2).MaxLength)
		Ecode(2).Text = New String("*", Ecode(2).MaxLength)
		Etos.Text = VB.Year(Sdate)
		Mon(0).Text = VB.Month(Sdate)
		Mon(1).Text = VB.Month(Sdate)
		
		PerCost.CheckState = System.Windows.Forms.CheckState.Checked
		PerYpo.CheckState = System.Windows.Forms.CheckState.Checked
		
		' A preset company fills both bounds and validates each one. The range is then a single
		' company, and FixAll enables branch and employee filtering.
		If Scomp <> "" Then
			
			Ccode(0).Text = Scomp
			Call Ccode_Leave(Ccode(0), New System.EventArgs())
			Ccode(1).Text = Scomp
			Call Ccode_Leave(Ccode(1), New System.EventArgs())
			
		End If
		
		' PrtRest(0) starts checked only when the year of Sdate is 2017 or later.
		If VB.Year(Sdate) >= 2017 Then PrtRest(0).CheckState = System.Windows.Forms.CheckState.Checked
		
		Call FixAll()
		
	End Sub
	
	''' <summary>
	''' Shift is KeyData divided by &amp;H10000, which leaves only the modifier bits (Shift,
	''' Control, Alt). Keys are handled only when no modifier is held. Enter always moves forward;
	''' Up and Down move only while KeysEnable is set.
	''' </summary>
	Private Sub PrtLogArth_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
        Dim Index As Short

        If Shift = 0 Then

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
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
                Call Exodos()
            ' Opens the search form matching the focused box; masks (index 2) get none.
            ' CodeSelected 5 and 2 match the "05" and "02" prefixes used by LoadCost and
            ' LoadKathg.
            Case System.Windows.Forms.Keys.F3
                eventArgs.Handled = True
                Select Case VB.Left(Me.ActiveControl.Name, 5)
                    Case "Ccode"
                        Index = Ccode.GetIndex(Me.ActiveControl)
                        If Index <= 1 Then
                            With LbCompSrch
                                .MdiParent = Main
                                .Show()
                            End With
                        End If
                    Case "Ycode"
                        Index = Ycode.GetIndex(Me.ActiveControl)
                        If Index <= 1 Then
                            With YpoSrch
                                .MdiParent = Main
                                .Show()
                            End With
                        End If
                    Case "Ecode"
                        Index = Ecode.GetIndex(Me.ActiveControl)
                        If Index <= 1 Then
                            With ErgSrch
                                .MdiParent = Main
                                .Show()
                            End With
                        End If
                    Case "CostC"
                        CodeSelected = 5
                        With LbCodesSrch
                            .MdiParent = Main
                            .Show()
                        End With
                    Case "Ekath"
                        CodeSelected = 2
                        With LbCodesSrch
                            .MdiParent = Main
                            .Show()
                        End With
                End Select
            Case System.Windows.Forms.Keys.F6
                eventArgs.Handled = True
                Call Epilbut_Click(Epilbut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                Call PrtData()
                KeyCode = 0
        End Select

        End If
		
		' Keys that were consumed for navigation or printing leave 0 here. F3 is kept, so the next
		' activation knows a search pick is waiting.
		KeyPr = KeyCode
		
	End Sub
	
	''' <summary>
	''' Gathers the criteria, builds the selected-company string, asks the optional confirmation,
	''' and calls the report routine. Clearing ScrStr afterwards means a company list from F6
	''' applies to one print only.
	''' </summary>
	Private Sub PrtData()
		
		Dim EcodeVal(2) As String
		Dim CcodeVal(2) As String
		Dim YcodeVal(2) As String
		Dim Temp As String
		Dim CurRec As Integer
		Dim BlnPrtSkop As Boolean
		
		' Resetting KeyPr makes the next activation return focus to the first company box.
		KeyPr = 0
		
		YcodeVal(0) = Ycode(0).Text
		YcodeVal(1) = Ycode(1).Text
		YcodeVal(2) = Ycode(2).Text
		' FixOria works on copies, so nothing it does to them reaches the text boxes. Branch codes
		' use width 4; company and employee codes use width 10.
		Call FixOria(YcodeVal(0), YcodeVal(1), YcodeVal(2), 4)
		
		CcodeVal(0) = Ccode(0).Text
		CcodeVal(1) = Ccode(1).Text
		CcodeVal(2) = Ccode(2).Text
		Call FixOria(CcodeVal(0), CcodeVal(1), CcodeVal(2), 10)
		
		EcodeVal(0) = Ecode(0).Text
		EcodeVal(1) = Ecode(1).Text
		EcodeVal(2) = Ecode(2).Text
		Call FixOria(EcodeVal(0), EcodeVal(1), EcodeVal(2), 10)
		
        ' ScrStr holds one flag per company, in the Cepon order of the query. A "1" at position n
        ' takes the nth row's code padded with spaces to 10 characters. With ScrStr "101" and
        ' codes A, B, C, Temp becomes "A" plus 9 spaces, then "C" plus 9 spaces.
        If ScrStr <> "" Then
            RstRslt.Open("Select Ccode From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                CurRec = 1
                Do
                    If Mid(ScrStr, CurRec, 1) = "1" Then
                        Temp = Temp & RstRslt.Fields(0).Value & New String(Chr(32), 10 - Len(RstRslt.Fields(0).Value))
                    End If
                    RstRslt.MoveNext()
                    CurRec = CurRec + 1
                Loop Until RstRslt.EOF
            End If
            RstRslt.Close()
        End If

		' The prompt appears only when EidSkop is unchecked, the year is 2020, and the start month
		' is 4 or Synol is checked. A Yes answer sets BlnPrtSkop for the report call.
		BlnPrtSkop = False
		If EidSkop.CheckState = System.Windows.Forms.CheckState.Unchecked And Val(Etos.Text) = 2020 And (Val(Mon(0).Text) = 4 Or Synol.CheckState = System.Windows.Forms.CheckState.Checked) Then
			BlnPrtSkop = (MsgBox("Να εκτυπωθεί το ΔΠ ειδικού σκοπού/2020;", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes)
		End If
		
		Call LbEktyp.PrtLogArth(CcodeVal(0), CcodeVal(1), CcodeVal(2), EcodeVal(0), EcodeVal(1), EcodeVal(2), YcodeVal(0), YcodeVal(1), YcodeVal(2), Val(Etos.Text), Val(Mon(0).Text), Val(Mon(1).Text), Apod.SelectedIndex, PerCost.CheckState, PerErg.CheckState, PerYpo.CheckState, Oikodom.CheckState = System.Windows.Forms.CheckState.Checked, PrtRest(0).CheckState = System.Windows.Forms.CheckState.Checked, PrtRest(1).CheckState = System.Windows.Forms.CheckState.Checked, CostCod.Text, Synol.CheckState = System.Windows.Forms.CheckState.Checked, Temp, ToFile, Ekathg.Text, EnhmEso, PrtCsv.CheckState = System.Windows.Forms.CheckState.Checked, PrtRest(2).CheckState = System.Windows.Forms.CheckState.Checked, OnePage.CheckState = System.Windows.Forms.CheckState.Checked, PerKin.CheckState = System.Windows.Forms.CheckState.Checked, EidSkop.CheckState = System.Windows.Forms.CheckState.Checked, BlnPrtSkop)
		
		Temp = ""
		ScrStr = ""
		
	End Sub
	
	''' <summary>
	''' Selects the whole month so a new value replaces the old one.
	''' </summary>
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Dim Index As Short = Mon.GetIndex(eventSender)
		
		Mon(Index).SelectionStart = 0 
		Mon(Index).SelectionLength = Mon(Index).MaxLength 
		
	End Sub
	
	''' <summary>
	''' After FixNumTxt, a month of 0 or above 12 is replaced by the month of Sdate, so "13" becomes
	''' that month. CheckBut follows because toolbar item 1 needs equal start and end months.
	''' </summary>
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		Dim Index As Short = Mon.GetIndex(eventSender)
		
		Call FixNumTxt(Mon(Index), 0, False)
		
		If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then
			Mon(Index).Text = VB.Month(Sdate)
		End If
		
		Call CheckBut()
		
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		
		Etos.SelectionStart = 0 
		Etos.SelectionLength = Etos.MaxLength 
		
	End Sub
	
	''' <summary>
	''' A year shorter than 4 characters, such as "24", is replaced by the year of Sdate.
	''' </summary>
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		
		Call FixNumTxt(Etos, 0, False)
		
		If Len(Trim(Etos.Text)) < 4 Then Etos.Text = VB.Year(Sdate)
		
	End Sub
	
	''' <summary>
	''' The clicked item's position in its toolbar picks the action. Items 0–2 print with different
	''' ToFile and EnhmEso flags, and item 3 closes. Answering No to the item 1 warning returns
	''' without printing.
	''' </summary>
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender

        Select Case Button.Owner.Items.IndexOf(Button)

            Case 0, 1, 2

                ' Item 2 (Αρχείο) writes the file, item 1 (Ενημέρωση Εσόδων-Εξόδων) posts the entry.
                ToFile = (Button.Owner.Items.IndexOf(Button) = 2)
                ' The warning below appears only for toolbar item 1.
                EnhmEso = (Button.Owner.Items.IndexOf(Button) = 1)

                If EnhmEso Then
                    If MsgBox("Οι λογαριασμοί ΠΡΕΠΕΙ να υπάρχουν ήδη στο εσωτερικό λογιστικό σχέδιο της εταιρείας " & "των εσόδων-εξόδων.Συνέχεια;", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
                End If

                Call PrtData()

            Case 3

                Call Exodos()

        End Select

    End Sub

    ''' <summary>
    ''' Branch and employee boxes, with Find buttons 2, 3, 5 and 6, are enabled only when both
    ''' company bounds hold the same non-empty text. When the bounds differ, every branch and
    ''' employee value is cleared and the masks return to all asterisks. Equal but empty bounds
    ''' disable the boxes without clearing them.
    ''' </summary>
    Private Sub FixAll()
		
		Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
		Ycode(1).Enabled = Ycode(0).Enabled
		Ycode(2).Enabled = Ycode(0).Enabled
		Ecode(0).Enabled = Ycode(0).Enabled
		Ecode(1).Enabled = Ycode(0).Enabled
		Ecode(2).Enabled = Ycode(0).Enabled
		Find(2).Enabled = Ycode(0).Enabled
		Find(3).Enabled = Ycode(0).Enabled
		Find(5).Enabled = Ycode(0).Enabled
		Find(6).Enabled = Ycode(0).Enabled
		
		If Ccode(0).Text <> Ccode(1).Text Then
			
			Ycode(0).Text = ""
			Ycode(1).Text = ""
			Ycode(2).Text = New String("*", Ycode(2).MaxLength)
			Yaddr(0).Text = ""
			Yaddr(1).Text = ""
			Ecode(0).Text = ""
			Ecode(1).Text = ""
			Ecode(2).Text = New String("*", Ecode(2).MaxLength)
			Eepon(0).Text = ""
			Eepon(1).Text = ""
			
		End If
		
		Call CheckBut()
		
	End Sub
	
	''' <summary>
	''' Cost codes live in Codes under the prefix "05". The description is cut from Cline at the
	''' offset and length given by Codes(5). An unknown code clears both the code and its
	''' description; an empty code clears only the description.
	''' </summary>
	Private Sub LoadCost()
		
		If IsNothing(RstRslt) Then Exit Sub 
		
		
		If Trim(CostCod.Text) = "" Then
			
			CostLekt.Text = ""
			
		Else
			
			RstRslt.Open("Select Cline From Codes Where Ccode='05" & Replace(CostCod.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
			
			If RstRslt.RecordCount > 0 Then
				
				CostLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(5).FldStart(0), Codes(5).FldLen(0))
				
			Else
				
				CostCod.Text = ""
				CostLekt.Text = ""
				
			End If
			
			RstRslt.Close()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Item 2 is enabled only with Synol, PerCost and PerErg unchecked and PerYpo checked. Item 1
	''' needs those three unchecked, one non-empty company in both bounds, and equal months. With
	''' both bounds "C1" and months 3 and 3, item 1 is enabled; months 3 and 4 disable it.
	''' </summary>
	Private Sub CheckBut()

        Tools.Items(2).Enabled = (Synol.CheckState = System.Windows.Forms.CheckState.Unchecked And PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked And PerErg.CheckState = System.Windows.Forms.CheckState.Unchecked And PerYpo.CheckState = System.Windows.Forms.CheckState.Checked)

        Tools.Items(1).Enabled = (Synol.CheckState = System.Windows.Forms.CheckState.Unchecked And PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked And PerErg.CheckState = System.Windows.Forms.CheckState.Unchecked And Trim(Ccode(0).Text) = Trim(Ccode(1).Text) And Trim(Ccode(0).Text) <> "" And Val(Mon(0).Text) = Val(Mon(1).Text))

    End Sub
	
	''' <summary>
	''' As with the other masks, only box 2 selects all so typing replaces the asterisks.
	''' </summary>
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
		Dim Index As Short = Ecode.GetIndex(eventSender)
		
		If Index = 2 Then
			
			Ecode(2).SelectionStart = 0 
			Ecode(2).SelectionLength = Ecode(2).MaxLength 
			
		End If
		
	End Sub
	
	''' <summary>
	''' Employee bounds are looked up in Ergaz with the company in the same slot. The two returned
	''' fields are shown joined by a space. An empty bound returns before FixAll. The mask is 10
	''' characters, padded with asterisks.
	''' </summary>
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		
		If IsNothing(RstRslt) Then Exit Sub 
		
		Dim Index As Short = Ecode.GetIndex(eventSender)
		
		Select Case Index
			
			Case 0, 1
				
				If Trim(Ecode(Index).Text) = "" Then
					
					Eepon(Index).Text = ""
					Exit Sub
					
				Else
					
					RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And " & "Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
					
					If RstRslt.RecordCount > 0 Then
						
						Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
						
					Else
						
						Ecode(Index).Text = ""
						Eepon(Index).Text = ""
						
					End If
					
					RstRslt.Close()
					
				End If
				
			Case 2
				
				Ecode(2).Text = Trim(Ecode(2).Text)
				Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
				
		End Select 
		
		FixAll()
		
	End Sub
	
	''' <summary>
	''' Category codes live in Codes under the prefix "02", and the description is cut from Cline
	''' using Codes(2). An unknown code clears both boxes.
	''' </summary>
	Private Sub LoadKathg()
		
		If IsNothing(RstRslt) Then Exit Sub 
		
		
		If Trim(Ekathg.Text) = "" Then
			
			EkathgLekt.Text = ""
			
		Else
			
			RstRslt.Open("Select Cline From Codes Where Ccode='02" & Replace(Ekathg.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
			
			If RstRslt.RecordCount > 0 Then
				
				EkathgLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(2).FldStart(0), Codes(2).FldLen(0))
				
			Else
				
				Ekathg.Text = ""
				EkathgLekt.Text = ""
				
			End If
			
			RstRslt.Close()
			
		End If
		
	End Sub
End Class
