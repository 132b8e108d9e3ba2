' A print-selection form. It gathers a company, a fund, a year and month range, employee code
' bounds and options. PrtData then builds a fixed-width list of matching employee codes and passes
' it, with the other settings, through shared variables (EntRec, EntRst, EntEtos, EntApo, EntEos
' and others) to an Entypa window that it shows. F3 and the Find buttons open search windows. On
' return, the Activated handler reads the picked value from Gcode and fills the field. Epilbut and
' ErgBut open Lbscroll, and its selection string ScrStr is kept in PrgStr or ErgStr as per-row "1"
' flags for PrtData. RstRslt is one recordset shared by the Leave handlers and PrtData, so each
' opens it and closes it before anything else can use it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Partial Public Class PrtEpidEisf
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' FormClosing sets this to Nothing, and Ccode_Leave and Ecode_Leave then exit early instead of
	''' querying.
	''' </summary>
	Dim RstRslt As New Recordset
	''' <summary>
	''' Holds the last key handled by KeyDown, F4 after a list window is opened, -1 once an F3 pick
	''' is consumed, and 0 after Load. The Activated handler branches on it.
	''' </summary>
	Dim Keypr As Short
	''' <summary>
	''' Filled by CountCtrls and passed to Lbmodule for Enter/Up/Down field navigation.
	''' </summary>
	Dim FldCnt As Short
	Dim ErgStr As String
	''' <summary>
	''' One character per Codes row whose Ccode starts with '04', in Ccode order. Both Epilbut and
	''' PrtData walk those rows in that order, so positions line up.
	''' </summary>
	Dim PrgStr As String
	
	''' <summary>
	''' Doubles single quotes so a value can sit inside a '...' SQL literal, e.g. O'Neil becomes
	''' O''Neil.
	''' </summary>
	Private Function SqlText(ByVal Value As String) As String
		Return Replace(Value, "'", "''")
	End Function
	
	''' <summary>
	''' Checked gives a calendar quarter with no second year; unchecked gives a two-month period
	''' with Etos1 set to the year. For a Sdate in May, checked presets months 4 to 6 and unchecked
	''' presets 5 to 6. Load also calls this to set the first defaults.
	''' </summary>
	Private Sub EpidEisf_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpidEisf.CheckStateChanged
		If EpidEisf.CheckState = System.Windows.Forms.CheckState.Checked Then
			EpidEisf.Text = "Επιδότηση Εισφορών"
			Etos1.Enabled = False
			Etos1.Text = ""
			
			Select Case Month(Sdate)
				Case 1, 2, 3
					ApoMon.Text = "1"
					EosMon.Text = "3"
				Case 4, 5, 6
					ApoMon.Text = "4"
					EosMon.Text = "6"
				Case 7, 8, 9
					ApoMon.Text = "7"
					EosMon.Text = "9"
				Case 10, 11, 12
					ApoMon.Text = "10"
					EosMon.Text = "12"
			End Select
			
		Else
			EpidEisf.Text = "Επιδότηση Κόστους 50%"
			Etos1.Enabled = True
			Etos1.Text = CStr(Year(Sdate))
			
			Select Case Month(Sdate)
				Case 1, 2
					ApoMon.Text = "1"
					EosMon.Text = "2"
				Case 3, 4
					ApoMon.Text = "3"
					EosMon.Text = "4"
				Case 5, 6
					ApoMon.Text = "5"
					EosMon.Text = "6"
				Case 7, 8
					ApoMon.Text = "7"
					EosMon.Text = "8"
				Case 9, 10
					ApoMon.Text = "9"
					EosMon.Text = "10"
				Case 11, 12
					ApoMon.Text = "11"
					EosMon.Text = "12"
			End Select
		End If
	End Sub
	
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		Dim RstCode As New Recordset
		Dim Vres As Short
		Dim EpiStr, Lcapt As String
		Dim VersHei As Short
		EpiStr = ""
		Lcapt = "Επιλογή Προγράμματος"
		RstCode.Open("Select Cline From Codes Where Left(Ccode,2)='04' Order By Ccode", (MisCon), CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If RstCode.RecordCount > 0 Then
			RstCode.MoveFirst()
			Do 
				' Takes the part of Cline given by the Codes(4) field 0 start and length, joining
				' the entries with "|" as Lbscroll expects.
				EpiStr = EpiStr & Trim(Mid(RstCode.Fields(0).Value, Codes(4).FldStart(0), Codes(4).FldLen(0))) & "|"
				RstCode.MoveNext()
			Loop Until RstCode.EOF
		End If
		RstCode.Close()
		
		If EpiStr <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			Vres = (MainClWid - Lbscroll.Width) / 2
			VersHei = (MainClHei - Lbscroll.Height) / 2
			Lbscroll.InitScroll(Vres, VersHei, Lcapt, EpiStr, True)
		End If
		' Not F3 and not 0, so the activation that follows closing Lbscroll neither fills a search
		' field nor jumps to Ccode.
		Keypr = System.Windows.Forms.Keys.F4
		RstCode = Nothing
	End Sub
	
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Ccode.SelectionStart = 0
		Ccode.SelectionLength = Ccode.MaxLength
	End Sub
	
	''' <summary>
	''' An unknown company code clears both the code and the name, so a stale code cannot reach
	''' PrtData.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
		Else
			RstRslt.Open("Select Cepon From Company Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", (MisCon), CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				Cepon.Text = RstRslt.Fields(0).Value
			Else 
				Ccode.Text = ""
				Cepon.Text = ""
			End If
			RstRslt.Close()
		End If
	End Sub
	
	Private Sub EpilEteam_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilEteam.CheckStateChanged
		If EpilEteam.CheckState = System.Windows.Forms.CheckState.Checked Then
			EpilEteam.Text = "Ταμεία με ΕΤΕΑΜ"
		Else 
			EpilEteam.Text = "Ταμεία χωρίς ΕΤΕΑΜ"
		End If
	End Sub
	
	Private Sub TamCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TamCod.Leave
		LoadTam()
	End Sub
	
	Private Sub PrtEpidEisf_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		CompSel = True
		RstRslt = Nothing
	End Sub
	
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The index is the fifth character of the button name, so "Find2" gives 2 and focuses
		' Ecode(0). The fake F3 then makes KeyDown open the search window for the field that now
		' has focus.
		Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
		If Index = 0 Then Ccode.Focus()
		If Index = 1 Then TamCod.Focus()
		If Index = 2 Or Index = 3 Then Ecode(Index - 2).Focus()
		PrtEpidEisf_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		
	End Sub
	
	Private Sub PrtEpidEisf_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		' On return from Lbscroll, the button that opened it still has focus, which tells which
		' selection ScrStr belongs to.
		If Me.ActiveControl.Name = "Epilbut" Then PrgStr = ScrStr 'Αποθήκευση μεταβλητής
		If Me.ActiveControl.Name = "ErgBut" Then ErgStr = ScrStr 'Αποθήκευση μεταβλητής
		
		If Keypr = System.Windows.Forms.Keys.F3 Then
			' Matches on the first five characters of the control name, so TamCod appears as
			' "TamCo".
			Select Case VB.Left(Me.ActiveControl.Name, 5)
				Case "Ccode"
					If Trim(Gcode(0)) <> "" Then
						Ccode.Text = Trim(Gcode(0))
						Ccode_Leave(Ccode, New System.EventArgs())
					End If
					Etos0.Focus()
				Case "TamCo"
					If Trim(Gcode(1)) <> "" Then
						TamCod.Text = Trim(Gcode(1))
						LoadTam()
					End If
					Ccode.Focus()
				Case "Ecode"
					Dim Index As Short = Ecode.GetIndex(Me.ActiveControl)
					' Gcode(11) holds a company code in characters 1 to 10 and an employee code in
					' 11 to 20. The pick is used only when its company matches Ccode.
					If Trim(VB.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
						Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
						Ecode_Leave(Ecode(Index), New System.EventArgs())
						If Index = 0 Then
							Ecode(1).Focus()
						Else
							Ecode(2).Focus()
						End If
					End If
			End Select
			Keypr = -1 ' The pick is taken once, not again at a later activation.
		End If
		
		' Keypr is 0 after Load and after Enter, Up, Down or F10 zeroed KeyCode. In those cases
		' activation puts focus on Ccode.
		If Keypr = 0 Then Ccode.Focus()
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim Control As Control = CType(sender, Control)
		' Clicks on controls other than Find buttons and Buttons reactivate the form, which runs
		' the Activated handler.
		If VB.Left(CStr(sender.Name), 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
			Me.Activate()
		End If
		
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
	
	Private Sub PrtEpidEisf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim ListOf As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
		' GetNextControl walks every control in tab order, nested ones included, so each gets
		' ForAll_Click.
		Dim ctl As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
		ListOf.Add(ctl)
		Do Until ctl Is Nothing
			ctl = Me.GetNextControl(ctl, True)
			If Not ctl Is Nothing Then
				ListOf.Add(ctl)
			End If
		Loop
		For Each c As Control In ListOf
			AddHandler c.Click, AddressOf ForAll_Click
		Next c
		
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		Keypr = 0
		CompSel = False
		ErgStr = ""
		PrgStr = ""
		
		Tools.Items.Item(1).Visible = False
		LoadPrtImages(Me, 0, ImgLst, Tools)
		FixColors(Me)
		
		CountCtrls(Me, FldCnt)
		
		Etos0.Text = CStr(Year(Sdate))
		' Ten-star mask in Ecode(2), which PrtData treats as no Like pattern.
		Ecode(2).Text = StrDup(Ecode(2).MaxLength, "*")
		
		If Scomp <> "" Then
			Ccode.Text = Scomp
			Ccode_Leave(Ccode, New System.EventArgs())
		End If
		
		TamCod.Text = "0001"
		LoadTam()
		' Runs after LoadTam so the month defaults match the initial checkbox state.
		EpidEisf_CheckStateChanged(EpidEisf, New System.EventArgs())
		
	End Sub
	
	'UPGRADE_WARNING: Event PrtEpidEisf.KeyDown may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub PrtEpidEisf_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 leaves only the modifier bits, so only unmodified keys are
		' handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				Case System.Windows.Forms.Keys.Up
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Exodos()
				Case System.Windows.Forms.Keys.F3
					eventArgs.Handled = True
					Select Case VB.Left(Me.ActiveControl.Name, 5)
						Case "Ccode"
							LbCompSrch.MdiParent = Main
							LbCompSrch.Show()
						Case "TamCo"
							' 10 is the same group that LoadTam queries with the '10' code prefix
							' and Codes(10).
							CodeSelected = 10
							LbCodesSrch.MdiParent = Main
							LbCodesSrch.Show()
						Case "Ecode"
							ErgSrch.MdiParent = Main
							ErgSrch.Show()
					End Select
					
				Case System.Windows.Forms.Keys.F6
					eventArgs.Handled = True
					Epilbut_Click(Epilbut, New System.EventArgs())
					
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					PrtData()
					KeyCode = 0
			End Select
		End If
		' An F3 stays in Keypr so that the Activated handler, on return from the search window,
		' copies the pick.
		Keypr = KeyCode
	End Sub
	
	Private Sub PrtData()
		Dim Query, EpidStr As String
		Dim PrtStr, EEStr As String
		Dim I As Integer
		Dim J As Byte
		Dim EntypaArr(2) As String
		Dim Prt05 As New Entypa
		
		' And binds tighter than Or. In unchecked mode the span |(Etos1-Etos0)*12 - ApoMon +
		' EosMon| must be at most 1: same year 5 to 6 gives 1 and passes, 5 to 8 gives 3 and
		' fails, and December to January of the next year gives 12-12+1 = 1 and passes. In checked
		' mode EosMon-ApoMon may be at most 2, so 1 to 3 passes and 1 to 4 fails. An empty company
		' or fund also fails.
		If Math.Abs((Val(Etos1.Text) - Val(Etos0.Text)) * 12 - Val(ApoMon.Text) + Val(EosMon.Text)) > 1 And EpidEisf.CheckState = System.Windows.Forms.CheckState.Unchecked Or Val(EosMon.Text) - Val(ApoMon.Text) > 2 And EpidEisf.CheckState = System.Windows.Forms.CheckState.Checked Or Trim(Ccode.Text) = "" Or Trim(TamCod.Text) = "" Then
			ErrMess(11, "", "", 0)
			Exit Sub
		End If
		
		' The handler at err_handler shows the error, and Resume Next carries on with the
		' following statement.
		On Error GoTo err_handler
		'------------------------------Ολική Εκτύπωση
		EntypaArr(0) = Ecode(0).Text
		EntypaArr(1) = Ecode(1).Text
		EntypaArr(2) = Ecode(2).Text
		FixOria(EntypaArr(0), EntypaArr(1), EntypaArr(2), 10)
		
		PrtStr = ""
		EpidStr = ""
		If EpidEisf.CheckState = System.Windows.Forms.CheckState.Checked Then
			EEStr = "'101','102','105','106','109','110','115','116','117','118','119','120','125','126','129','130','133','481','502','504','506','511','513','515','518','520','522','524','526','528','531','535','536','539','540','543','544','547','548','551','552'"
			' Builds EpidStr from the last four characters of each '04' code flagged "1" in
			' PrgStr. With no program selection, EpidStr stays empty and no program filter is
			' applied later.
			RstRslt.Open("Select Ccode From Codes Where Left(Ccode,2)='04' Order By Ccode", (MisCon), CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				RstRslt.MoveFirst()
				I = 0
				Do 
					I = I + 1
					If Mid(PrgStr, I, 1) = "1" Then
						EpidStr = EpidStr & VB.Right(RstRslt.Fields(0).Value, 4)
					End If
					RstRslt.MoveNext()
				Loop Until RstRslt.EOF
			End If
			RstRslt.Close()
			If TamCod.Text = "0001" Then
				'Οι ανταποδοτικοί ΟΑ επιλέγονται από τους ΟΑ με επιδότηση εισφορών
				RstRslt.Open("Select Tcode From Tam " & "Where Ttameio='0001' And " & IIf(EpilEteam.CheckState = System.Windows.Forms.CheckState.Checked, "", " Not ") & "Right(RTrim(Tpaket),3) In (" & EEStr & ") Order By Tcode", (MisCon), CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If RstRslt.RecordCount > 0 Then
					RstRslt.MoveFirst()
					Do 
						' Each Tcode is padded to four characters and followed by "-", e.g. "12"
						' becomes "12  -".
						PrtStr = PrtStr & Trim(RstRslt.Fields(0).Value) & New String(" "c, 4 - Len(Trim(RstRslt.Fields(0).Value))) & "-"
						RstRslt.MoveNext()
					Loop Until RstRslt.EOF
				End If
				RstRslt.Close()
			End If
		Else 
			EpidStr = "9999" 'Άσχετο να τον αναγνώριζε
		End If
		
		Keypr = 0
		EntRec = Ccode.Text
		EntRst = ""
		
		'ΦΙΛΤΡΑ
		Query = "Select Ecode,Eepid,EtamCod,(Select Cline From Codes Where Ccode='04' + Eepid) From Ergaz Where Ccode='" & SqlText(Ccode.Text) & "' And Rtrim(Eepid)<>'' "
		' Precedence makes this A Or B Or (C And D): the bound filter is added when either bound
		' is set, or when a mask other than ten stars is set.
		If EntypaArr(0) <> "" Or EntypaArr(1) <> "" Or EntypaArr(2) <> "" And EntypaArr(2) <> New String("*"c, 10) Then
			Query = Query & " And Ecode>='" & SqlText(Trim(EntypaArr(0))) & "' And Ecode<='" & SqlText(Trim(EntypaArr(1))) & "'"
			If EntypaArr(2) <> "" And EntypaArr(2) <> New String("*"c, 10) Then Query = Query & " And Ecode Like '" & SqlText(Trim(EntypaArr(2))) & "'"
		End If
		Query = Query & " Order By Eepon,Ecode"
		RstRslt.Open(Query, (MisCon), CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveFirst()
			I = 1
			Do 
				If Not IsDBNull(RstRslt.Fields(3).Value) Then
					If ((Val(Mid(RstRslt.Fields(3).Value, Codes(4).FldStart(4), Codes(4).FldLen(4))) <> 0 Or Val(Mid(RstRslt.Fields(3).Value, Codes(4).FldStart(8), Codes(4).FldLen(8))) <> 0) And EpidEisf.CheckState = System.Windows.Forms.CheckState.Checked Or EpidEisf.CheckState = System.Windows.Forms.CheckState.Unchecked) And (InStr(1, EpidStr, RstRslt.Fields(1).Value, CompareMethod.Text) Mod 4 = 1 Or EpidStr = "") And (ErgStr = "" Or Mid(ErgStr, I, 1) = "1") Then
						' EtamCod is read as up to twelve four-character fund codes. Slot J starts
						' at J*4+1, e.g. 5 for the second. The row qualifies on the first code
						' found in PrtStr, or at once when PrtStr is empty.
						For J = 0 To 11
							If InStr(1, PrtStr, Mid(RstRslt.Fields(2).Value, (J * 4) + 1, 4), CompareMethod.Text) - 1 <> -1 Or PrtStr = "" Then
								' Pads each code to ten characters, so EntRst is a fixed-width
								' list.
								EntRst = EntRst & Trim(RstRslt.Fields(0).Value) & StrDup(10 - Len(Trim(RstRslt.Fields(0).Value)), " ")
								Exit For
							End If
						Next J
					End If
				End If
				I = I + 1
				RstRslt.MoveNext()
			Loop Until RstRslt.EOF
		End If
		RstRslt.Close()
		EntEtos(0) = Val(Etos0.Text)
		' In checked mode Etos1 is blank, so the end year equals the start year.
		EntEtos(1) = IIf(Trim(Etos1.Text) = "", Val(Etos0.Text), Val(Etos1.Text))
		
		EntApo = Val(ApoMon.Text)
		EntEos = Val(EosMon.Text)
		
		' EntSel depends only on the EpidEisf checkbox.
		If EpidEisf.CheckState = System.Windows.Forms.CheckState.Checked Then
			EntSel = 7
		Else
			EntSel = 36
		End If
		EntShow = True
		EntAnt = 1
		EntPdf = False
		EntPrtGen = PerYpo.CheckState = System.Windows.Forms.CheckState.Checked
		EntEteam = 2
		
		' For fund 0001 this becomes the checkbox state, 0 or 1. For any other fund it stays 2.
		If TamCod.Text = "0001" Then EntEteam = EpilEteam.CheckState
		EntTam = TamCod.Text & TamLekt.Text
		EntA3 = Me.PaperA3.CheckState = System.Windows.Forms.CheckState.Checked
		' Entypa is shown only when at least one employee made it into EntRst.
		If Trim(EntRec) <> "" And Trim(EntRst) <> "" Then
			Prt05.MdiParent = Main
			Prt05.Show()
		Else 
			ErrMess(18, "", "", 0)
		End If
		
		On Error GoTo 0
		Exit Sub
err_handler: 
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		Resume Next
	End Sub
	
	Private Sub ApoMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoMon.Enter
		ApoMon.SelectionStart = 0
		ApoMon.SelectionLength = ApoMon.MaxLength
	End Sub
	
	''' <summary>
	''' Out-of-range months fall back to 1. A span over 6 pulls EosMon back to ApoMon+5, so 1 to 9
	''' becomes 1 to 6, while 1 to 7 is kept.
	''' </summary>
	Private Sub ApoMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoMon.Leave
		FixNumTxt(ApoMon, 0, False)
		If Val(ApoMon.Text) = 0 Or Val(ApoMon.Text) > 12 Then ApoMon.Text = "1"
		If Val(EosMon.Text) - Val(ApoMon.Text) > 6 Then EosMon.Text = CStr(Val(ApoMon.Text) + 5)
	End Sub
	
	Private Sub EosMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosMon.Enter
		EosMon.SelectionStart = 0
		EosMon.SelectionLength = EosMon.MaxLength
	End Sub
	
	Private Sub EosMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosMon.Leave
		FixNumTxt(EosMon, 0, False)
		If Val(EosMon.Text) = 0 Or Val(EosMon.Text) > 12 Then EosMon.Text = "12"
		' Same span limit as ApoMon_Leave, e.g. ApoMon 3 with EosMon 11 becomes 8.
		If Val(EosMon.Text) - Val(ApoMon.Text) > 6 Then EosMon.Text = CStr(Val(ApoMon.Text) + 5)
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos0.Enter, Etos1.Enter
		eventSender.SelectionStart = 0
		eventSender.SelectionLength = eventSender.MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos0.Leave, Etos1.Leave
		FixNumTxt(eventSender, 0, False)
		' A year shorter than four characters is replaced by the year of Sdate.
		If Len(Trim(eventSender.Text)) < 4 Then
			eventSender.Text = CStr(Year(Sdate))
		End If
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
		Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
		Dim Index As Integer = Button.Owner.Items.IndexOf(Button)
		' Load hides item 1, so in use index 0 prints and index 2 closes.
		Select Case Index
			Case 0, 1
				PrtData()
			Case 2
				Exodos()
		End Select
	End Sub
	
	Private Sub LoadTam()
		Dim RstTam As New Recordset
		If Trim(TamCod.Text) = "" Then
			TamLekt.Text = ""
		Else 
			' Fund descriptions are Codes rows keyed '10' plus the fund code. An unknown code
			' clears the code and its description.
			RstTam.Open("Select Cline From Codes Where Ccode='10" & SqlText(TamCod.Text) & "'", (MisCon), CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If RstTam.RecordCount > 0 Then
				TamLekt.Text = Mid(RstTam.Fields(0).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
			Else 
				TamCod.Text = ""
				TamLekt.Text = ""
			End If
			RstTam.Close()
			' The EpilEteam option is used by PrtData only for fund 0001, so it is enabled only
			' then.
			EpilEteam.Enabled = (TamCod.Text = "0001")
			RstTam = Nothing
		End If
	End Sub
	
	Private Sub ErgBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErgBut.Click
		Dim RstCode As New Recordset
		Dim EpiStr, Lcapt As String
		Dim Vres, VersHei As Integer
		EpiStr = ""
		Lcapt = "Επιλογή Εργαζομένων"
		' Same Ccode and Eepid condition and Eepon,Ecode order as the base query in PrtData, which
		' keeps the ErgStr positions matched to its rows.
		RstCode.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlText(Ccode.Text) & "' And Rtrim(Eepid)<>'' Order By Eepon,Ecode", (MisCon), CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If RstCode.RecordCount > 0 Then
			RstCode.MoveFirst()
			Do 
				EpiStr = EpiStr & Trim(RstCode.Fields(0).Value) & " " & Trim(RstCode.Fields(1).Value) & "|"
				RstCode.MoveNext()
			Loop Until RstCode.EOF
		End If
		RstCode.Close()
		If EpiStr <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			Vres = (MainClWid - Lbscroll.Width) / 2
			VersHei = (MainClHei - Lbscroll.Height) / 2
			Lbscroll.InitScroll(Vres, VersHei, Lcapt, EpiStr, True)
		End If
		Keypr = System.Windows.Forms.Keys.F4
	End Sub
	
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
		Dim Index As Short = Ecode.GetIndex(eventSender)
		' Only the mask field selects all its text on entry.
		If Index = 2 Then
			Ecode(2).SelectionStart = 0
			Ecode(2).SelectionLength = Ecode(2).MaxLength
		End If
		
	End Sub
	
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		If IsNothing(RstRslt) Then Exit Sub
		Dim Index As Short = Ecode.GetIndex(eventSender)
		
		Select Case Index
			Case 0, 1
				If Trim(Ecode(Index).Text) = "" Then
					Eepon(Index).Text = ""
				Else 
					RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlText(Trim(Ccode.Text)) & "' And Ecode='" & SqlText(Trim(Ecode(Index).Text)) & "'", (MisCon), CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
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
				' Pads the mask to ten characters with stars, e.g. "AB" becomes "AB********",
				' which PrtData compares against the all-star value.
				Ecode(2).Text = Ecode(2).Text & StrDup(10 - Len(Ecode(2).Text), "*")
		End Select
	End Sub
End Class
