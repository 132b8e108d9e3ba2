' Collects the filters for a payments report and hands them to LbEktyp.PrtKartPlhr when F10 or a
' toolbar print button is used. The filters are a from/to range plus a '*'-padded mask for
' companies, branches and employees, a year, a month range, period checkboxes and grouping
' options. Leaving a code field looks up its description through OpenRslt and the one shared
' recordset RstRslt. Each lookup then calls FixAll, which allows branch and employee input only
' while both company codes are equal. F3 opens a search form, and the pick is read back from
' Lbprog.Gcode in Activated, with KeyPr carrying the pending key between KeyDown and Activated.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class PrtKartPlhr
	' Εκτυπώσεις Καταστάσεων Πληρωμών

    Dim RstRslt As New ADODB.Recordset

	''' <summary>
	''' Holds the last unmodified key code from KeyDown. It is 0 after load, after navigation keys
	''' and after PrtData, and in that case Activated focuses Ccode(0). Keys.F3 makes Activated read
	''' a search pick, and -1 marks a pick already taken.
	''' </summary>
	Dim KeyPr As Short ' Ρυθμιστής Πλήκτρου
	''' <summary>
	''' Filled by CountCtrls at load and passed to Lbmodule.KeyDown/KeyUp on every Return, Up and
	''' Down.
	''' </summary>
	Dim FldCnt As Short ' Ο αριθμός των πεδίων (contols) που συμμετέχουν στο πήδημα (Tab) με πληκτρολόγιο

	''' <summary>
	''' Makes the form an MDI child of Main and shows Main so the child has a visible parent.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
		Me.MdiParent = Main
		Main.Show()
	End Sub

	''' <summary>
	''' Binds each value, in order, to the next ? placeholder as an adVarWChar input parameter.
	''' Math.Max gives an empty value a size of 1 rather than 0. The result opens into the shared
	''' RstRslt as a keyset cursor, which is what lets callers test RecordCount. Each caller closes
	''' RstRslt after reading, so the next call finds it closed.
	''' </summary>
	Private Sub OpenRslt(ByVal Sql As String, ByVal ParamArray Vals() As String)
		Dim Cmd As New ADODB.Command
		Dim V As String

		Cmd.ActiveConnection = MisCon
		Cmd.CommandText = Sql
		For Each V In Vals
			Cmd.Parameters.Append(Cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(V), 1), V))
		Next V
		RstRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
	End Sub

	''' <summary>
	''' Selecting the whole mask on entry lets typing replace the '*' padding instead of appending
	''' to it.
	''' </summary>
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
		Dim Cindex As Short = Ecode.GetIndex(eventSender)
		If Cindex = 2 Then
			'Μάσκα
			Ecode(2).SelectionStart = 0 : Ecode(2).SelectionLength = Ecode(2).MaxLength
		End If
	End Sub

	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		' RstRslt is set to Nothing in FormClosing, so Leave events raised while the form closes
		' do no lookup.
		If IsNothing(RstRslt) Then
			Exit Sub
		End If
		
		Dim Cindex As Short = Ecode.GetIndex(eventSender)
		
		Select Case Cindex
			Case 0, 1 ' Εργαζόμενος
				
				' A blank code clears its description and exits before FixAll, unlike the company
				' handler.
				If Trim(Ecode(Cindex).Text) = "" Then
					Eepon(Cindex).Text = ""
					Exit Sub
				Else
					' The lookup always uses company Ccode(0). That holds because FixAll enables
					' the employee fields only while Ccode(0) and Ccode(1) are equal.
					OpenRslt("Select Eepon,Eonoma From Ergaz Where Ccode=? And Ecode=?", Trim(Ccode(0).Text), Trim(Ecode(Cindex).Text))
					
					If RstRslt.RecordCount > 0 Then
						Eepon(Cindex).Text = Trim(CStr(RstRslt.Fields(0).Value)) & " " & Trim(CStr(RstRslt.Fields(1).Value))
					Else
						' An unknown code is wiped along with its description, so only codes found
						' in Ergaz stay in the field.
						Ecode(Cindex).Text = ""
						Eepon(Cindex).Text = ""
					End If
					RstRslt.Close()
				End If
				
			Case 2 ' Μάσκα
				Ecode(2).Text = Trim(Ecode(2).Text)
				' Pads the mask with '*' up to 10 characters: "12" becomes "12********", and a
				' 10-character entry gets no padding.
				Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
		End Select
		
		FixAll()
	End Sub

	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Cindex As Short = Ccode.GetIndex(eventSender)
		If Cindex = 2 Then
			'Μάσκα
			Ccode(2).SelectionStart = 0 : Ccode(2).SelectionLength = Ccode(2).MaxLength
		End If
	End Sub

	''' <summary>
	''' Only the caption follows the check state; PrtData reads the check state itself.
	''' </summary>
	Private Sub PerEid_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerEid.CheckStateChanged
		If PerEid.CheckState = System.Windows.Forms.CheckState.Checked Then
			PerEid.Text = "Ανα είδος κίνησης"
		Else
			PerEid.Text = "Συγκεντρωτικά"
		End If
	End Sub

	''' <summary>
	''' PerKat and PerKathg exclude each other: checking one unchecks the other, while unchecking
	''' changes nothing.
	''' </summary>
	Private Sub PerKat_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerKat.CheckStateChanged
		If PerKat.CheckState = System.Windows.Forms.CheckState.Checked Then PerKathg.CheckState = System.Windows.Forms.CheckState.Unchecked
	End Sub

	Private Sub PerKathg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerKathg.CheckStateChanged
		If PerKathg.CheckState = System.Windows.Forms.CheckState.Checked Then PerKat.CheckState = System.Windows.Forms.CheckState.Unchecked
	End Sub

	''' <summary>
	''' When SynMhn is checked, the four grouping options are cleared and disabled. Unchecking it
	''' enables them again but leaves them unchecked.
	''' </summary>
	Private Sub SynMhn_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SynMhn.CheckStateChanged

        If SynMhn.CheckState = System.Windows.Forms.CheckState.Checked Then

            PerEid.CheckState = System.Windows.Forms.CheckState.Unchecked
            PerKat.CheckState = System.Windows.Forms.CheckState.Unchecked
            PerYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
            PerKathg.CheckState = System.Windows.Forms.CheckState.Unchecked

        End If

        PerEid.Enabled = (SynMhn.CheckState = System.Windows.Forms.CheckState.Unchecked)
        PerKat.Enabled = (SynMhn.CheckState = System.Windows.Forms.CheckState.Unchecked)
        PerYpo.Enabled = (SynMhn.CheckState = System.Windows.Forms.CheckState.Unchecked)
        PerKathg.Enabled = (SynMhn.CheckState = System.Windows.Forms.CheckState.Unchecked)
	End Sub

	Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
		Dim Cindex As Short = Ycode.GetIndex(eventSender)
		If Cindex = 2 Then
			'Μάσκα
			Ycode(2).SelectionStart = 0 : Ycode(2).SelectionLength = Ycode(2).MaxLength
		End If
	End Sub

	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		If IsNothing(RstRslt) Then
			Exit Sub
		End If
		
		Dim Cindex As Short = Ccode.GetIndex(eventSender)
		
		Select Case Cindex
			Case 0, 1 ' Εταιρεία
				
				' Unlike the branch and employee handlers, a blank company falls through to
				' FixAll, so clearing a company disables and resets the branch and employee
				' fields.
				If Trim(Ccode(Cindex).Text) = "" Then
					Cepon(Cindex).Text = ""
				Else
					OpenRslt("Select Cepon From Company Where Ccode=?", Trim(Ccode(Cindex).Text))
					
					If RstRslt.RecordCount > 0 Then
						Cepon(Cindex).Text = CStr(RstRslt.Fields(0).Value)
					Else
						Ccode(Cindex).Text = ""
						Cepon(Cindex).Text = ""
					End If
					RstRslt.Close()
				End If
				
			Case 2 ' Μάσκα
				Ccode(2).Text = Trim(Ccode(2).Text)
				Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
		End Select
		
		FixAll()
	End Sub

	Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
		If IsNothing(RstRslt) Then
			Exit Sub
		End If
		
		Dim Cindex As Short = Ycode.GetIndex(eventSender)
		
		Select Case Cindex
			Case 0, 1 ' Υποκατάστημα
				
				If Trim(Ycode(Cindex).Text) = "" Then
					Yaddr(Cindex).Text = ""
					Exit Sub
				Else
					' Uses Ccode(Cindex), so the "to" branch is checked against Ccode(1); while
					' these fields are enabled it equals Ccode(0).
					OpenRslt("Select Yaddr From Ypo Where Ccode=? And Ycode=?", Trim(Ccode(Cindex).Text), Trim(Ycode(Cindex).Text))
					
					If RstRslt.RecordCount > 0 Then
						Yaddr(Cindex).Text = CStr(RstRslt.Fields(0).Value)
					Else
						Ycode(Cindex).Text = ""
						Yaddr(Cindex).Text = ""
					End If
					RstRslt.Close()
				End If
				
			Case 2 ' Μάσκα
				Ycode(2).Text = Trim(Ycode(2).Text)
				' Branch masks are 4 wide: "A" becomes "A***".
				Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
		End Select
		
		FixAll()
	End Sub

	Private Sub PrtKartPlhr_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Sets Lbprog.CompSel back to True, the reverse of the False set at load, and drops
		' RstRslt so later Leave events exit early.
		Lbprog.CompSel = True

		RstRslt = Nothing
	End Sub

	Private Sub Exodos()
		Me.Close()
	End Sub

	''' <summary>
	''' The fifth character of the button name picks the field. 0 and 1 go to Ccode, 2 and 3 to
	''' Ycode(I-2), and 4 and 5 to Ecode(I-4); "Find3", for example, focuses Ycode(1). The field
	''' gets focus first, then F3 is simulated through KeyDown so the matching search form opens for
	''' it.
	''' </summary>
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		Dim I As Short

        I = CShort(Mid(eventSender.name, 5, 1))
		If I > 1 Then GoTo L1
		Ccode(I).Focus()
		PrtKartPlhr_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
L1: 
		If I = 2 Or I = 3 Then
			Ycode(I - 2).Focus()
			PrtKartPlhr_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		End If
		If I < 4 Then Exit Sub
		Ecode(I - 4).Focus()
		PrtKartPlhr_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub

	''' <summary>
	''' Runs when focus comes back from a search form opened with F3. The pick is taken from
	''' Lbprog.Gcode slot 0 for a company, slot 5 for a branch and slot 11 for an employee. For
	''' slots 5 and 11, characters 1–10 must equal Ccode(0), and the code follows from character 11
	''' (4 long for branches, 10 for employees). An accepted pick runs the Leave handler to fill the
	''' description, then moves focus from field 0 to 1 or from 1 to the mask.
	''' </summary>
	Private Sub PrtKartPlhr_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Gindex As Short
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			Select Case VB.Left(Me.ActiveControl.Name, 5)
				Case "Ccode"
					Gindex = Ccode.GetIndex(Me.ActiveControl)
					If Trim(Lbprog.Gcode(0)) <> "" Then
						Ccode(Gindex).Text = Trim(Lbprog.Gcode(0))
						Ccode_Leave(Ccode.Item(Gindex), New System.EventArgs())
					End If
					If Gindex = 0 Then 
						Ccode(1).Focus()
					Else 
						Ccode(2).Focus()
					End If
				Case "Ycode"
					Gindex = Ycode.GetIndex(Me.ActiveControl)
					If Trim(VB.Left(Lbprog.Gcode(5), 10)) = Trim(Ccode(0).Text) Then
						Ycode(Gindex).Text = Trim(Mid(Lbprog.Gcode(5), 11, 4))
						Ycode_Leave(Ycode.Item(Gindex), New System.EventArgs())
						If Gindex = 0 Then 
							Ycode(1).Focus()
						Else 
							Ycode(2).Focus()
						End If
					End If
				Case "Ecode"
					Gindex = Ecode.GetIndex(Me.ActiveControl)
					If Trim(VB.Left(Lbprog.Gcode(11), 10)) = Trim(Ccode(0).Text) Then
						Ecode(Gindex).Text = Trim(Mid(Lbprog.Gcode(11), 11, 10))
						Ecode_Leave(Ecode.Item(Gindex), New System.EventArgs())
						If Gindex = 0 Then 
							Ecode(1).Focus()
						Else 
							Ecode(2).Focus()
						End If
					End If
			End Select
			KeyPr = -1 ' The pick is taken once, not again at a later activation.
		End If
		
		' Focuses the first company field whenever the last recorded key left KeyPr at 0.
		If KeyPr = 0 Then Ccode(0).Focus()
	End Sub

	''' <summary>
	''' Added to every control's Click at load, so clicking any control other than a Find or Button
	''' control brings this MDI child to the front.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' ForAll_Click :Activate για όλα τα κομπιούτο's εκτός απο
		' αυτό του find
		Dim Lholder As System.Windows.Forms.Control
		Dim holder As System.Object

		holder = sender
		Lholder = holder
		' Find buttons are excluded so their own click handling is not interrupted by Activate.
		If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf holder Is System.Windows.Forms.Button Then
			Activate()
		End If
	End Sub

	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Activate()
	End Sub

	Private Sub PrtKartPlhr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim ctrls As New List(Of Control)
        ' Walks the tab order with GetNextControl until it returns Nothing, collecting each
        ' control to hook its Click.
        Dim item As Control = Me.GetNextControl(Me, True)
        ctrls.Add(item)
        Do While Not item Is Nothing
            item = Me.GetNextControl(item, True)
            If Not (item Is Nothing) Then ctrls.Add(item)
        Loop
        For Each itemx As Control In ctrls
            AddHandler itemx.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

		KeyPr = 0
		Lbprog.CompSel = False
		Tools.Items(1).Visible = False
		LoadPrtImages(Me, 0, ImgLst, Tools)
		FixColors(Me)
		CountCtrls(Me, FldCnt)


		' Masks start fully padded with '*' to their MaxLength, the same form the Leave handlers
		' produce.
		Ccode(2).Text = New String("*", Ccode(2).MaxLength)
		Ycode(2).Text = New String("*", Ycode(2).MaxLength)
		Ecode(2).Text = New String("*", Ecode(2).MaxLength)

		' Year and both months default to Sdate, so an untouched form reports a single month.
		Etos.Text = CStr(Year(Sdate))
		Mon(0).Text = CStr(Month(Sdate))
		Mon(1).Text = CStr(Month(Sdate))

        ' Putting the same Scomp in both company fields, and running their Leave handlers, fills
        ' the descriptions and lets FixAll enable branch and employee input at once.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode.Item(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode.Item(1), New System.EventArgs())
        End If

        FixAll()

	End Sub

	Private Sub PrtKartPlhr_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier bits sit above bit 16 of KeyData. Shift+Return gives Shift = 1 and is
		' ignored, so only unmodified keys are handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If Shift = 0 Then
			Select Case KeyCode
				' Return and Down both move forward through the FldCnt fields, Up moves back.
				' KeyCode is zeroed so KeyPr becomes 0.
				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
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
				' Search forms open only for the from/to fields (index 0 or 1), never for a mask.
				' KeyPr keeps F3 so Activated reads the pick.
				Case System.Windows.Forms.Keys.F3
					eventArgs.Handled = True
					If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
						If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
							LbCompSrch.MdiParent  =  Main
							LbCompSrch.Show()
						End If
					End If
					If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
						If Ycode.GetIndex(Me.ActiveControl) <= 1 Then
							YpoSrch.MdiParent  =  Main
							YpoSrch.Show()
						End If
					End If
					If VB.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
						If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
							ErgSrch.MdiParent  =  Main
							ErgSrch.Show()
						End If
					End If
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					PrtData()
					KeyCode = 0
			End Select
		End If
		
		KeyPr = KeyCode

	End Sub

	''' <summary>
	''' Copies each from/to/mask triple and passes it to FixOria with width 4 for branches and 10
	''' for companies and employees. It then builds the period list and sends everything, with the
	''' grouping flags, to LbEktyp.PrtKartPlhr.
	''' </summary>
	Private Sub PrtData()
		Dim Lycode(2) As String
		Dim Lccode(2) As String
		Dim Lecode(2) As String
		Dim Lpperiod As String
		Dim I As Byte
		Dim Ccd0 As String
		Dim Ccd1 As String
		Dim Ccd2 As String
		Dim Yea As Short
		Dim Mon0 As Byte
		Dim Mon1 As Byte
		
		Lycode(0) = Ycode(0).Text
		Lycode(1) = Ycode(1).Text
		Lycode(2) = Ycode(2).Text
		FixOria(Lycode(0), Lycode(1), Lycode(2), 4)
		
		Lccode(0) = Ccode(0).Text
		Lccode(1) = Ccode(1).Text
		Lccode(2) = Ccode(2).Text
		FixOria(Lccode(0), Lccode(1), Lccode(2), 10)
		
		Lecode(0) = Ecode(0).Text
		Lecode(1) = Ecode(1).Text
		Lecode(2) = Ecode(2).Text
		FixOria(Lecode(0), Lecode(1), Lecode(2), 10)
		
		' Reset before the period check, so even a print that stops early leaves KeyPr at 0.
		KeyPr = 0
		Lpperiod = "("
		' Adds each checked Pperiod index. When PrtAnast is checked, 9, 10 and 11 are added after
		' indices 0, 1 and 2, whether or not those are checked. With Pperiod(0) and Pperiod(3)
		' plus PrtAnast checked, the list becomes "(0,9,10,11,3,", then "(0,9,10,11,3)".
		For I = 0 To 8
			If Pperiod(I).CheckState = System.Windows.Forms.CheckState.Checked Then Lpperiod = Lpperiod & CStr(I) & ","
			
			If I = 0 And PrtAnast.CheckState = System.Windows.Forms.CheckState.Checked Then Lpperiod = Lpperiod & "9,"
			If I = 1 And PrtAnast.CheckState = System.Windows.Forms.CheckState.Checked Then Lpperiod = Lpperiod & "10,"
			If I = 2 And PrtAnast.CheckState = System.Windows.Forms.CheckState.Checked Then Lpperiod = Lpperiod & "11,"
		Next I
		' With no period and no PrtAnast selected, nothing is printed.
		If Lpperiod = "(" Then Exit Sub
		' Drops the trailing comma.
		Lpperiod = VB.Left(Lpperiod, Len(Lpperiod) - 1) & ")"
		
		
		Ccd0 = Lccode(0)
		Ccd1 = Lccode(1)
		Ccd2 = Lccode(2)
		' Val returns 0 for text that is not numeric. Etos_Leave and Mon_Leave keep these fields
		' to a 4-character year and a month from 1 to 12.
		Yea = CShort(Val(Etos.Text))
		Mon0 = CByte(Val(Mon(0).Text))
		Mon1 = CByte(Val(Mon(1).Text))
		LbEktyp.PrtKartPlhr(Ccd0, Ccd1, Ccd2, Yea, Mon0, Mon1, Lpperiod, Lycode(0), Lycode(1), Lycode(2), PerEid.CheckState = System.Windows.Forms.CheckState.Checked, Lecode(0), Lecode(1), Lecode(2), PerKat.CheckState = System.Windows.Forms.CheckState.Checked, PerYpo.CheckState = System.Windows.Forms.CheckState.Checked, PerKathg.CheckState = System.Windows.Forms.CheckState.Checked, SynMhn.CheckState = System.Windows.Forms.CheckState.Checked)
		
	End Sub

	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Dim Mindex As Short = Mon.GetIndex(eventSender)
		
		Mon(Mindex).SelectionStart = 0 : Mon(Mindex).SelectionLength = Mon(Mindex).MaxLength
		
	End Sub

	''' <summary>
	''' FixNumTxt runs first; then a month of 0 or above 12 becomes the Sdate month, so "13" is
	''' replaced.
	''' </summary>
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		Dim Mindex As Short = Mon.GetIndex(eventSender)
		
		FixNumTxt(Mon(Mindex), 0, False)
		
		If Val(Mon(Mindex).Text) = 0 Or Val(Mon(Mindex).Text) > 12 Then Mon(Mindex).Text = CStr(Month(Sdate))
	End Sub

	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		Etos.SelectionStart = 0 : Etos.SelectionLength = Etos.MaxLength
	End Sub

	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
		
		' A year shorter than 4 characters, such as "25", is replaced by the year of Sdate.
		If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
	End Sub

	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' Acts on the clicked item's position in its ToolStrip. Items 0 and 1 print, and item 2
		' closes the form. Load hides item 1.
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0, 1
				PrtData()
			Case 2
				Exodos()
		End Select
	End Sub

	''' <summary>
	''' Branch and employee fields, and Find buttons 2–5, are enabled only when both company codes
	''' are non-blank and match exactly. For example, "01" and "01" enable them; "01" and "02"
	''' disable and clear them.
	''' </summary>
	Private Sub FixAll()
		' The equality test uses the untrimmed text, while only the blank check trims.
		Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
		Ycode(1).Enabled = Ycode(0).Enabled
		Ycode(2).Enabled = Ycode(0).Enabled
		
		Ecode(0).Enabled = Ycode(0).Enabled
		Ecode(1).Enabled = Ycode(0).Enabled
		Ecode(2).Enabled = Ycode(0).Enabled
		
		Find(2).Enabled = Ycode(0).Enabled
		Find(3).Enabled = Ycode(0).Enabled
		Find(4).Enabled = Ycode(0).Enabled
		Find(5).Enabled = Ycode(0).Enabled
		
		' When the companies differ, the branch and employee ranges and masks are reset so old
		' codes do not reach PrtData.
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
	End Sub
End Class
