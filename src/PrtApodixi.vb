' Drives a Windows form for printing payment receipts. The user sets from/to ranges and wildcard
' masks for company, Ypo and employee codes, a year and month span, and options; the form turns
' them into shared Ent* variables and then opens the Entypa form. Each code field is checked
' against the database when focus leaves it. F3 opens a search form, and its pick comes back
' through Lbprog.Gcode and is applied in the Activated handler, with KeyPr telling which key led
' there. When the summary box is ticked, PrtSyg reads the payroll rows itself and prints one
' summary receipt per employee through Lbprint, with PrtOne writing each receipt.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Public Class PrtApodixi
	''' <summary>
	''' Last key handled by KeyDown, or F4 after the picker list opens. Activated applies a search
	''' pick only when this is F3, focuses the first company field when it is 0, and sets it to -1
	''' once a pick is taken.
	''' </summary>
	Private KeyPr As Short
	''' <summary>
	''' Field count filled by CountCtrls at load and passed to the Lbmodule navigation calls.
	''' </summary>
	Private FldCnt As Short
	''' <summary>
	''' Builds the picker list as "text|" items. If both company bounds hold the same code, it lists
	''' that company's employees that have Kins rows in the chosen year and month span, as Eepon and
	''' Eonoma. Otherwise it lists every company by Cepon. The list is shown only when it is not
	''' empty.
	''' </summary>
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		Dim Rslt As New ADODB.Recordset
		Dim Ktr As Short
		Dim Wop As Short
		Dim Title As String
		Dim Appl As String
		Appl = ""
		' This employee query must keep the same filter and Order By as the one in PrtData,
		' because ticks in ScrStr are matched to rows by position.
		If Trim(Ccode(0).Text) = Trim(Ccode(1).Text) And Trim(Ccode(0).Text) <> "" Then
			Title = "Επιλογή Εργαζομένων"
			Rslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Ccode(0).Text, "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(Etos.Text) & " And Kmonth>=" & Val(Mon(0).Text) & " And Kmonth<=" & Val(Mon(1).Text) & ") Order By Eepon,Ecode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
			If Rslt.RecordCount > 0 Then
				Rslt.MoveFirst()
				Do While Not Rslt.EOF
					Appl = Appl & Trim(Rslt.Fields(0).Value) & " " & Trim(Rslt.Fields(1).Value) & "|"
					Rslt.MoveNext()
				Loop 
			End If
		Else
			Title = "Επιλογή Εταιρειών"
			Rslt.Open("Select Cepon From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
			If Rslt.RecordCount > 0 Then
				Rslt.MoveFirst()
				Do While Not Rslt.EOF
					Appl = Appl & Trim(Rslt.Fields(0).Value) & "|"
					Rslt.MoveNext()
				Loop 
			End If
		End If
		Rslt.Close()
		If Appl <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
			' Centres the picker in the main client area: a width of 1000 and a picker width of
			' 400 give a left of 300.
			Ktr = (Lbmodule.MainClWid - Lbscroll.Width) / 2
			Wop = (Lbmodule.MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(Ktr, Wop, Title, Appl, True)
		End If
		' With F4 in KeyPr, the next activation neither applies a search pick nor moves focus to
		' the first company field.
		KeyPr = System.Windows.Forms.Keys.F4
		Rslt = Nothing
	End Sub
	
	Private Sub Antigrafa_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Antigrafa.Leave
		' Val of blank or non-numeric text is 0, so such input becomes one copy.
		If Val(Antigrafa.Text) = 0 Then Antigrafa.Text = "1"
	End Sub
	
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Index As Short = Ccode.GetIndex(eventSender)
		' Index 2 is the wildcard mask; selecting all of it lets typing replace the asterisks at
		' once.
		If Index = 2 Then
			Ccode(2).SelectionStart = 0
			Ccode(2).SelectionLength = Ccode(2).MaxLength
		End If
	End Sub
	
	Private Sub PrtApodixi_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Lbprog.CompSel = True
	End Sub
	
	Private Sub Taxin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Taxin.Leave
		' Orderings 0–3 clear the cost code, and LoadCost then only clears its label. A valid cost
		' code makes LoadCost force ordering 4, which keeps the two fields consistent.
		If Taxin.SelectedIndex <= 3 Then
			EcostCod.Text = ""
			LoadCost()
		End If
	End Sub
	
	Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
		Dim Index As Short = Ycode.GetIndex(eventSender)
		If Index = 2 Then
			Ycode(2).SelectionStart = 0
			Ycode(2).SelectionLength = Ycode(2).MaxLength
		End If
	End Sub
	
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
		Dim Index As Short = Ecode.GetIndex(eventSender)
		If Index = 2 Then
			Ecode(2).SelectionStart = 0
			Ecode(2).SelectionLength = Ecode(2).MaxLength
		End If
	End Sub
	
	''' <summary>
	''' Indexes 0 and 1 are the from/to company bounds, looked up in Company to show Cepon; an
	''' unknown code is blanked. Index 2 is padded with '*' to 10 characters, so "AB" becomes
	''' "AB********". FixAll then enables or clears the Ypo and employee fields.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Index As Short = Ccode.GetIndex(eventSender)
		Dim Rslt As New ADODB.Recordset
		Select Case Index
			Case 0, 1
				' An empty code clears the name; FixAll below still runs.
				If Trim(Ccode(Index).Text) = "" Then
					Cepon(Index).Text = ""
				Else
					Rslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					If Rslt.RecordCount > 0 Then
						Cepon(Index).Text = Rslt.Fields(0).Value
					Else
						Ccode(Index).Text = ""
						Cepon(Index).Text = ""
					End If
					Rslt.Close()
				End If
			Case 2
				Ccode(2).Text = Trim(Ccode(2).Text)
				Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
		End Select
		Call FixAll()
		Rslt = Nothing
	End Sub
	
	''' <summary>
	''' Same pattern for Ypo codes, looked up under the company code in the same bound, with the
	''' mask padded to 4. A blank bound returns before FixAll runs.
	''' </summary>
	Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
		Dim Index As Short = Ycode.GetIndex(eventSender)
		Dim Rslt As New ADODB.Recordset
		Select Case Index
			Case 0, 1
				If Trim(Ycode(Index).Text) = "" Then
					Yaddr(Index).Text = ""
					Exit Sub
				Else
					Rslt.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					If Rslt.RecordCount > 0 Then
						Yaddr(Index).Text = Rslt.Fields(0).Value
					Else
						Ycode(Index).Text = ""
						Yaddr(Index).Text = ""
					End If
					Rslt.Close()
				End If
			Case 2
				Ycode(2).Text = Trim(Ycode(2).Text)
				Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
		End Select
		Call FixAll()
		Rslt = Nothing
	End Sub
	
	''' <summary>
	''' Same pattern for employees: the found name shows Eepon and Eonoma joined by a space, and the
	''' mask is padded to 10. A blank bound returns before FixAll runs.
	''' </summary>
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		Dim Index As Short = Ecode.GetIndex(eventSender)
		Dim Rslt As New ADODB.Recordset
		Select Case Index
			Case 0, 1
				If Trim(Ecode(Index).Text) = "" Then
					Eepon(Index).Text = ""
					Exit Sub
				Else
					Rslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					If Rslt.RecordCount > 0 Then
						Eepon(Index).Text = Trim(Rslt.Fields(0).Value) & " " & Trim(Rslt.Fields(1).Value)
					Else
						Ecode(Index).Text = ""
						Eepon(Index).Text = ""
					End If
					Rslt.Close()
				End If
			Case 2
				Ecode(2).Text = Trim(Ecode(2).Text)
				Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
		End Select
		Call FixAll()
		Rslt = Nothing
	End Sub
	
	Private Sub Exodos()
		Call Me.Close()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		Dim IndxSt As Short
		' The fifth character of the sender's name is a digit choosing the field: 0–1 company
		' bounds, 2–3 Ypo bounds, 4–5 employee bounds, 6 cost code. Focus moves there first
		' because the F3 handler picks its search form from the active control's name.
		IndxSt = CShort(Mid(eventSender.name, 5, 1))
		If IndxSt <= 1 Then Ccode(IndxSt).Focus()
		If IndxSt = 2 Or IndxSt = 3 Then Ycode(IndxSt - 2).Focus()
		If IndxSt = 4 Or IndxSt = 5 Then Ecode(IndxSt - 4).Focus()
		If IndxSt = 6 Then EcostCod.Focus()
		Call PrtApodixi_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	Private Sub SygPrt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SygPrt.Click
		Tools.Items(1).Enabled = SygPrt.CheckState = System.Windows.Forms.CheckState.Unchecked
		Tools.Items(2).Enabled = Tools.Items(1).Enabled
		' The summary covers a single month, so the end month is set equal to the start month, and
		' printer and PDF output are turned off while it is ticked.
		Mon(1).Text = Mon(0).Text
	End Sub
	
	Private Sub PrtApodixi_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		Dim Indx As Short
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			' The first five characters of the active control's name tell which F3 search was
			' opened.
			Select Case Strings.Left(Me.ActiveControl.Name, 5)
				Case "Ccode"
					Indx = Ccode.GetIndex(Me.ActiveControl)
					' Gcode slot 0 holds the picked company code. Ccode_Leave fills the name and
					' runs FixAll, then focus moves from bound 0 to bound 1, or from bound 1 to
					' the mask.
					If Trim(Lbprog.Gcode(0)) <> "" Then
						Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Lbprog.Gcode(0))
						Call Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
					End If
					If Indx = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
				Case "Ycode"
					Indx = Ycode.GetIndex(Me.ActiveControl)
					' A Ypo pick sits in Gcode slot 5: the first 10 characters are a company code
					' and characters 11–14 the Ypo code. It is applied only if that company
					' matches the from-bound.
					If Trim(Strings.Left(Lbprog.Gcode(5), 10)) = Trim(Ccode(0).Text) Then
						Ycode(Indx).Text = Trim(Mid(Lbprog.Gcode(5), 11, 4))
						Call Ycode_Leave(Ycode(Indx), New System.EventArgs())
						If Indx = 0 Then Ycode(1).Focus() Else Ycode(2).Focus()
					End If
				Case "Ecode"
					Indx = Ecode.GetIndex(Me.ActiveControl)
					' An employee pick sits in slot 11: the company in the first 10 characters and
					' the employee code in characters 11–20.
					If Trim(Strings.Left(Lbprog.Gcode(11), 10)) = Trim(Ccode(0).Text) Then
						Ecode(Indx).Text = Trim(Mid(Lbprog.Gcode(11), 11, 10))
						Call Ecode_Leave(Ecode(Indx), New System.EventArgs())
						If Indx = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
					End If
				Case "Ecost"
					' Slot 1 holds the picked cost code.
					If Trim(Lbprog.Gcode(1)) <> "" Then
						EcostCod.Text = Trim(Lbprog.Gcode(1))
						Call LoadCost()
					End If
					Ccode(0).Focus()
			End Select
			KeyPr = -1 ' The pick is taken once, not again at a later activation.
		End If
		' KeyPr is 0 after load and after Enter, Up, Down or F10, so activation then focuses the
		' first company field.
		If KeyPr = 0 Then Ccode(0).Focus()
	End Sub
	
	''' <summary>
	''' Hooked to every control at load. A click on anything other than a Find-named control or a
	''' Button calls Activate on the form, giving the Activated handler a chance to run.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim C As System.Windows.Forms.Control
		C = sender
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub
	
	Private Sub PrtApodixi_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks the tab order with GetNextControl to collect the controls, then attaches
        ' ForAll_Click to each.
        Dim ControlList As List(Of Control) = New List(Of Control)
        Dim Control As Control = Me.GetNextControl(Me, True)
        ControlList.Add(Control)
        While Not Control Is Nothing
            Control = Me.GetNextControl(Control, True)
            If Not Control Is Nothing Then ControlList.Add(Control)
        End While
        For Each Control In ControlList
            AddHandler Control.Click, AddressOf Me.ForAll_Click
        Next Control
        ' Places the form at fixed twip offsets converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        ' KeyPr 0 makes the first activation focus Ccode(0). CompSel stays false while the form is
        ' open and is set true on closing. ScrStr is emptied so earlier picker ticks do not carry
        ' over.
        KeyPr = 0
        Lbprog.CompSel = False
        ScrStr = ""
        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        Antigrafa.Text = "1"
        Taxin.SelectedIndex = 0
        Anal.CheckState = System.Windows.Forms.CheckState.Checked
        PgChg.CheckState = System.Windows.Forms.CheckState.Checked
        Parat.CheckState = System.Windows.Forms.CheckState.Unchecked
        ' Masks start as asterisks filling MaxLength, the all-asterisk value that makes the
        ' queries skip the Like filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Ycode(2).Text = New String("*", Ycode(2).MaxLength)
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)
        ' Year and both months default to those of Sdate.
        Etos.Text = Year(Sdate)
        Mon(0).Text = Month(Sdate)
        Mon(1).Text = Month(Sdate)
        PageNo.Text = "0"
        ' With Scomp set, both company bounds are preset to it and validated.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Call Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Call Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        Call FixAll()
    End Sub
	
	Private Sub PrtApodixi_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData keeps the modifier bits above the low 16, so dividing by &H10000 leaves only
		' them; only unmodified keys are handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim TxtInd As Short
		If Shift = 0 Then
			Select Case KeyCode
				' Enter and Down move forward through the fields via Lbmodule and Up moves back.
				' Zeroing KeyCode leaves KeyPr at 0.
				Case System.Windows.Forms.Keys.Enter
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
					Call Exodos()
				' F3 opens the search form for the active field; only bounds 0 and 1 have one.
				' KeyPr stays F3, so Activated applies the pick when this form is activated again.
				Case System.Windows.Forms.Keys.F3
					eventArgs.Handled = True
					Select Case Strings.Left(Me.ActiveControl.Name, 5)
						Case "Ccode"
							TxtInd = Ccode.GetIndex(Me.ActiveControl)
							If TxtInd <= 1 Then
                                LbCompSrch.MdiParent = Main
                                LbCompSrch.Show()
                            End If
                        Case "Ycode"
                            TxtInd = Ycode.GetIndex(Me.ActiveControl)
                            If TxtInd <= 1 Then
                                YpoSrch.MdiParent = Main
                                YpoSrch.Show()
                            End If
                        Case "Ecode"
                            TxtInd = Ecode.GetIndex(Me.ActiveControl)
                            If TxtInd <= 1 Then
                                ErgSrch.MdiParent = Main
                                ErgSrch.Show()
                            End If
                        Case "Ecost"
                            ' CodeSelected is set to 5, the same group number LoadCost uses
                            ' through the "05" key prefix and Codes(5).
                            CodeSelected = 5
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                    End Select
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PopSelected = 1 ' F10 runs the first button, the screen.
                    Call PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub
	
	''' <summary>
	''' Turns form values into the shared Ent* settings and then opens Entypa. PopSelected arrives
	''' as the output mode: 1 screen, 2 the second toolbar button, 3 PDF, 4 and 5 the two email
	''' choices.
	''' </summary>
	Private Sub PrtData()
		Dim WantedOne As String
		Dim TblName, TblName1, TblName2 As String
		Dim TestTbl As New ADODB.Recordset
		Dim KtrJa As Integer
		Dim ProkCnt As Byte
		Dim WantEtos As New Entypa
		On Error GoTo LbErrorHandler
		' Warns when exactly one employee bound is filled; both filled or both empty pass without
		' a question.
		If Not ((Trim(Ecode(0).Text) = "" And Trim(Ecode(1).Text) = "") Or (Trim(Ecode(0).Text) <> "" And Trim(Ecode(1).Text) <> "")) Then
			If MsgBox("Δεν έχετε συμληρώσει και τα δύο όρια κωδικών των εργαζομένων." & vbCrLf & "Να συνεχίσω;", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
		End If
        EntCrypt = False
        ' The encryption question is asked only in mode 5 and only when the last five digits of
        ' Appl.SerialNo are in this fixed list; otherwise EntCrypt stays false.
        If PopSelected = 5 Then
            If Strings.Right(Appl.SerialNo, 5) = "50291" Or Strings.Right(Appl.SerialNo, 5) = "50021" Or Strings.Right(Appl.SerialNo, 5) = "51228" Or Strings.Right(Appl.SerialNo, 5) = "50375" Or Strings.Right(Appl.SerialNo, 5) = "51441" Or Strings.Right(Appl.SerialNo, 5) = "50064" Or Strings.Right(Appl.SerialNo, 5) = "50196" Then
                EntCrypt = MsgBox("Θέλετε κρυπτογράφηση των αποδείξεων;", MsgBoxStyle.YesNo + MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2, "Ασφάλεια Δεδομένων") = MsgBoxResult.Yes
            End If
        End If
        EntShow = PopSelected = 1
		KeyPr = 0
		EntProst(0) = 0
		EntProst(1) = 0
		' Modes 3–5 set EntPdf. Modes 4 and 5 give EntEmail 1 and 2.
		EntPdf = PopSelected >= 3
		EntEmail = 0
		If PopSelected >= 4 Then EntEmail = PopSelected - 3
		EntTaxin = CByte(Taxin.SelectedIndex)
		EntKK = Trim(EcostCod.Text)
		EntPrtGen = PrtDat.CheckState = System.Windows.Forms.CheckState.Checked
		' The output mode must be copied into the Ent* values above before this dialog. LbPopUp
		' reuses PopSelected for the receipt type: 1 settlement, 2–5 advances 1–4, 6 exit, and 0
		' also exits.
		PopStr = "Εξωφλητική|Προκαταβολή 1|Προκαταβολή 2|Προκαταβολή 3|Προκαταβολή 4|Εξοδος|"
		Call LbPopUp.ShowDialog()
		If PopSelected = 6 Or PopSelected = 0 Then Exit Sub
		EntEmp = PrtRest(0).CheckState = System.Windows.Forms.CheckState.Checked
		EntEle = PrtRest(1).CheckState = System.Windows.Forms.CheckState.Checked
		EntJpg = PrtJpg.CheckState = System.Windows.Forms.CheckState.Checked
		EntProkat = PopSelected >= 2
		If PopSelected >= 2 Then
			' The advance number is zero-based, so menu choice 3 gives EntProNo 1.
			EntProNo = CByte(PopSelected - 2)
		Else
			EntProNo = 0
		End If
		EntSel = 2
		EntParat = Parat.CheckState = System.Windows.Forms.CheckState.Checked
		' The analysis flag is kept only for the settlement receipt.
		EntAnal = Anal.CheckState = System.Windows.Forms.CheckState.Checked And PopSelected = 1
		EntChgPg = PgChg.CheckState = System.Windows.Forms.CheckState.Checked
		EntDik = PrtAsfal.CheckState = System.Windows.Forms.CheckState.Checked
		EntRedSymb = RedSymb.CheckState = System.Windows.Forms.CheckState.Checked
		EntPageNo = CShort(Val(PageNo.Text))
		TblName1 = Ycode(0).Text
		TblName2 = Ycode(1).Text
		TblName = Ycode(2).Text
		Call FixOria(TblName1, TblName2, TblName, 4)
		' FixOria receives the field width, 4 for Ypo and 10 for companies and employees. EntYpo
		' joins the three Ypo values, and EntRst is "^" followed by the three employee values.
		EntYpo = TblName1 & TblName2 & TblName
		TblName1 = Ecode(0).Text
		TblName2 = Ecode(1).Text
		TblName = Ecode(2).Text
		Call FixOria(TblName1, TblName2, TblName, 10)
		EntRst = "^" & TblName1 & TblName2 & TblName
		TblName1 = Ccode(0).Text
		TblName2 = Ccode(1).Text
		TblName = Ccode(2).Text
		Call FixOria(TblName1, TblName2, TblName, 10)
		EntRec = ""
		EntOikodom = Oikodom.CheckState = System.Windows.Forms.CheckState.Checked
		' One company with picker ticks: EntRec becomes that company code padded to 10, and EntRst
		' is rebuilt from the ticked employees. ScrStr holds one character per list row, and a "1"
		' at position n selects the nth row, so "0110" takes rows 2 and 3.
		If Trim(Ccode(0).Text) = Trim(Ccode(1).Text) And Trim(Ccode(0).Text) <> "" And ScrStr <> "" Then
			EntRec = Ccode(0).Text & New String(" ", 10 - Len(Ccode(0).Text))
			EntRst = ""
			WantedOne = "Select Ecode From Ergaz Where Ccode='" & Replace(Ccode(0).Text, "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(Etos.Text) & " And Kmonth>=" & Val(Mon(0).Text) & " And Kmonth<=" & Val(Mon(1).Text) & ") Order By Eepon,Ecode"
			TestTbl.Open(WantedOne, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If TestTbl.RecordCount > 0 Then
				TestTbl.MoveFirst()
				KtrJa = 0
				Do While Not TestTbl.EOF
					KtrJa = KtrJa + 1
					' Each chosen code fills a 10-character slot, so "E7" is stored with 8
					' trailing spaces.
					If Mid(ScrStr, KtrJa, 1) = "1" Then EntRst = EntRst & Trim(TestTbl.Fields(0).Value) & New String(" ", 10 - Len(Trim(TestTbl.Fields(0).Value)))
					TestTbl.MoveNext()
				Loop 
			End If
		Else
			' Otherwise companies are chosen. Without ticks they are filtered by the range and,
			' unless the mask is all asterisks, by Like. With ticks every company is read in Cepon
			' order, matching Epilbut's list, and ticks select by position.
			WantedOne = "Select Ccode From Company "
			If ScrStr = "" Then
				WantedOne = WantedOne & " Where Ccode>='" & Replace(TblName1, "'", "''") & "' And Ccode<='" & Replace(TblName2, "'", "''") & "'"
				If TblName <> New String("*", 10) Then WantedOne = WantedOne & " And Ccode Like '" & Replace(TblName, "'", "''") & "'"
			End If
			WantedOne = WantedOne & " Order By Cepon"
			TestTbl.Open(WantedOne, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If TestTbl.RecordCount > 0 Then
				TestTbl.MoveFirst()
				KtrJa = 0
				Do While Not TestTbl.EOF
					KtrJa = KtrJa + 1
					' And binds tighter than Or: a row is taken if it is ticked, or if there are
					' no ticks at all.
					If Mid(ScrStr, KtrJa, 1) = "1" And ScrStr <> "" Or ScrStr = "" Then EntRec = EntRec & Trim(TestTbl.Fields(0).Value) & New String(" ", 10 - Len(Trim(TestTbl.Fields(0).Value)))
					TestTbl.MoveNext()
				Loop 
			End If
		End If
		TestTbl.Close()
		EntEtos(0) = CShort(Val(Etos.Text))
		EntApo = CByte(Val(Mon(0).Text))
		EntEos = CByte(Val(Mon(1).Text))
		EntAnt = CByte(Val(Antigrafa.Text))
		EntApodEpil = ""
		For ProkCnt = 0 To 8
			' Appends each period box's CheckState number, giving nine digits; "000000000" means
			' none is ticked.
			EntApodEpil = EntApodEpil & Pperiod(ProkCnt).CheckState
		Next 
		' Entypa opens only when some company was selected and at least one period box is not
		' unchecked.
		If Trim(EntRec) <> "" And EntApodEpil <> (New String("0", 9)) Then
			WantEtos.MdiParent = Main
			Call WantEtos.Show()
		End If
		' Clears the ticks so they apply to one run only.
		ScrStr = ""
		On Error GoTo 0
		TestTbl = Nothing
		Exit Sub
LbErrorHandler: 
		' Every error except number 364 is shown; in all cases Resume Next continues at the
		' following statement.
		If Err.Number <> 364 Then
			Call MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
		Resume Next
	End Sub
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Dim Index As Short = Mon.GetIndex(eventSender)
		Mon(Index).SelectionStart = 0
		Mon(Index).SelectionLength = Mon(Index).MaxLength
	End Sub
	
	''' <summary>
	''' A month of 0 or above 12 falls back to the month of Sdate, so 13 becomes Sdate's month.
	''' </summary>
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		Dim Index As Short = Mon.GetIndex(eventSender)
		Call FixNumTxt(Mon(Index), 0, False)
        If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = CStr(Month(Sdate))
    End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		Call FixNumTxt(Etos, 0, False)
		' Fewer than four characters left after FixNumTxt means the year is replaced by Sdate's.
		If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
	End Sub
	
	''' <summary>
	''' Buttons 0–2 give modes 1–3. Button 2 opens a second menu whose PDF, company email and
	''' employee email choices become modes 3, 4 and 5 (choice + 2); its exit item or a dismissed
	''' dialog cancels. Button 3 closes the form.
	''' </summary>
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        Dim Index As Integer
        Dim Button As System.Windows.Forms.ToolStripItem
        Button = eventSender
        Index = Button.Owner.Items.IndexOf(Button)
        Select Case Index
            Case 0, 1, 2
                PopSelected = Index + 1
                If PopSelected = 3 Then
                    PopStr = "Αρχείο Pdf|Αποστολή Email Εταιρείας|Αποστολή Email Εργ/μενων|Εξοδος|"
                    Call LbPopUp.ShowDialog()
                    If PopSelected = 4 Or PopSelected = 0 Then Exit Sub
                    PopSelected = PopSelected + 2
                End If
                ' With the summary box ticked, PrtSyg runs instead of PrtData, whatever mode was
                ' chosen.
                If SygPrt.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    Call PrtData()
                Else
                    Call PrtSyg()
                End If
            Case 3 : Call Exodos()
        End Select
    End Sub
	
	''' <summary>
	''' Ypo and employee fields, and Find buttons 2–5, are enabled only when both company bounds
	''' hold the same nonblank text. Whenever the bounds differ, those fields are cleared and their
	''' masks reset, so Ypo or employee values entered under another company never remain.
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
		Find(4).Enabled = Ycode(0).Enabled
		Find(5).Enabled = Ycode(0).Enabled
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
	
	Private Sub EcostCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcostCod.Leave
		Call LoadCost()
	End Sub
	
	Private Sub LoadCost()
		Dim Rslt As New ADODB.Recordset
		If Trim(EcostCod.Text) = "" Then
			EcostLekt.Text = ""
		Else
			' Codes rows are keyed by "05" plus the cost code. The description is cut from Cline
			' at the start and length set in Codes(5).
			Rslt.Open("Select Cline From Codes Where Ccode='05" & Replace(EcostCod.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If Rslt.RecordCount > 0 Then
				EcostLekt.Text = Mid(Rslt.Fields(0).Value, Codes(5).FldStart(0), Codes(5).FldLen(0))
			Else
				EcostCod.Text = ""
				EcostLekt.Text = ""
			End If
			Rslt.Close()
			' A valid cost code forces ordering index 4.
			If Trim(EcostCod.Text) <> "" Then Taxin.SelectedIndex = 4
			Rslt = Nothing
		End If
	End Sub
	
	Private Sub PageNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PageNo.Enter
		PageNo.SelectionStart = 0
		PageNo.SelectionLength = PageNo.MaxLength
	End Sub
	
	Private Sub PageNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PageNo.Leave
		Call FixNumTxt(PageNo, 0, False)
	End Sub
	
	''' <summary>
	''' Prints summary receipts directly. Inside it, the local arrays Ccode, Ecode and Ycode and the
	''' Lbprint variable PrtData hide the form controls and the PrtData method, so controls are
	''' reached through Me.
	''' </summary>
	Private Sub PrtSyg()
		Dim CompRec As New ADODB.Recordset
		Dim KinKin As Kinrec
		Dim PrtData As New Lbprint
		Dim Ccode(2) As String
		Dim Ecode(2) As String
		Dim Ycode(2) As String
		Dim WantedOne As String
		Dim CmpCcode As String
		Dim TotNumIm As Byte
		Dim ApodSu(8) As Integer
		Dim ApodPe(8) As Integer
		Dim ApodTot(5) As Integer
		Dim Genkvot As Integer
		KinKin.Initialize()
		Ccode(0) = Me.Ccode(0).Text
		Ccode(1) = Me.Ccode(1).Text
		Ccode(2) = Me.Ccode(2).Text
		Call FixOria(Ccode(0), Ccode(1), Ccode(2), 10)
		Ecode(0) = Me.Ecode(0).Text
		Ecode(1) = Me.Ecode(1).Text
		Ecode(2) = Me.Ecode(2).Text
		Call FixOria(Ecode(0), Ecode(1), Ecode(2), 10)
		Ycode(0) = Me.Ycode(0).Text
		Ycode(1) = Me.Ycode(1).Text
		Ycode(2) = Me.Ycode(2).Text
		Call FixOria(Ycode(0), Ycode(1), Ycode(2), 4)
		' Joins each Kins row to its company, employee and Ypo. Subqueries add the latest Dpros
		' from ErgDates and the EidPer of the employee's Ekadeid.
		WantedOne = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Cepon,Eepon,Eonoma,EonomPat,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros Desc) As Pros,EypalOrom,(Select EidPer From KadEid Where EidCode=Ergaz.Ekadeid) As Eid,Yaddr From ((Kins Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo Where Kins.Ccode>='" & Replace(Ccode(0), "'", "''") & "' And Kins.Ccode<='" & Replace(Ccode(1), "'", "''") & "' And Kins.Ecode>='" & Replace(Ecode(0), "'", "''") & "' And Kins.Ecode<='" & Replace(Ecode(1), "'", "''") & "' And Kins.Kypo>='" & Replace(Ycode(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Ycode(1), "'", "''") & "' And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth>=" & Val(Mon(0).Text) & " And Kins.Kmonth<=" & Val(Mon(1).Text)
		' A mask left all asterisks adds no Like filter.
		If Ccode(2) <> New String("*", 10) Then WantedOne = WantedOne & " And Kins.Ccode Like '" & Replace(Ccode(2), "'", "''") & "'"
		If Ecode(2) <> New String("*", 10) Then WantedOne = WantedOne & " And Kins.Ecode Like '" & Replace(Ecode(2), "'", "''") & "'"
		If Ycode(2) <> New String("*", 4) Then WantedOne = WantedOne & " And Kins.Kypo Like '" & Replace(Ycode(2), "'", "''") & "'"
		' This ordering keeps each employee's rows together, which the group break below depends
		' on.
		WantedOne = WantedOne & " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
		CompRec.Open(WantedOne, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If CompRec.RecordCount > 0 Then
            PrtData.MdiParent = Main
            PrtData.Show()
			PrtData.InitTitles("LbCompDt", "Εταιρεία")
			CmpCcode = ""
			CompRec.MoveFirst()
			Do While Not CompRec.EOF
				' A change of employee code in Fields(1) closes the previous group: PrtOne prints
				' it, then its sums are cleared.
				If CmpCcode <> CompRec.Fields(1).Value Then
					If CmpCcode <> "" Then Call PrtOne(PrtData, CompRec, ApodSu, ApodPe, ApodTot)
					For TotNumIm = 0 To 8
						ApodSu(TotNumIm) = 0
						ApodPe(TotNumIm) = 0
						If TotNumIm <= 2 Then ApodTot(TotNumIm) = 0
					Next 
					CmpCcode = CompRec.Fields(1).Value
				End If
				KinKin.Ccode = CompRec.Fields(0).Value
				KinKin.Ecode = CompRec.Fields(1).Value
				KinKin.Ketos = CompRec.Fields(2).Value
				KinKin.Kmonth = CompRec.Fields(3).Value
				KinKin.Kapod = CompRec.Fields(4).Value
				' LoadKinKin and CalcKinSums fill the record's totals before they are added up.
				Call LoadKinKin(KinKin, False, True, True, False, False, False, False, False)

				Call CalcKinSums(KinKin)
				' A Kapod above 8 folds back by 9, so Kapod 10 adds into slot 1 and Kapod 9 into
				' slot 0. The days value is Khmeres plus the six KdtAsth values times 100.
				ApodSu(IIf(KinKin.Kapod > 8, KinKin.Kapod - 9, KinKin.Kapod)) = ApodSu(IIf(KinKin.Kapod > 8, KinKin.Kapod - 9, KinKin.Kapod)) + KinKin.Khmeres + (KinKin.KdtAsth(0) + KinKin.KdtAsth(1) + KinKin.KdtAsth(2) + KinKin.KdtAsth(3) + KinKin.KdtAsth(4) + KinKin.KdtAsth(5)) * 100
				ApodPe(IIf(KinKin.Kapod > 8, KinKin.Kapod - 9, KinKin.Kapod)) = ApodPe(IIf(KinKin.Kapod > 8, KinKin.Kapod - 9, KinKin.Kapod)) + KinKin.Sapod
				For TotNumIm = 0 To 11
					' ApodTot slot 0 sums both columns of the 12 KergazAx rows, slot 1 the two
					' Kfmy values, and slot 2 KeisfAll.
					ApodTot(0) = ApodTot(0) + KinKin.KergazAx(TotNumIm, 0) + KinKin.KergazAx(TotNumIm, 1)
				Next 
				ApodTot(1) = ApodTot(1) + KinKin.Kfmy(0) + KinKin.Kfmy(1)
				ApodTot(2) = ApodTot(2) + KinKin.KeisfAll
				Genkvot = KinKin.Sapod - KinKin.Skrat - KinKin.Kdaneio
				' Applies only when KposDec is nonzero and either Kapod is 0 or 6 in months 6/2020
				' to 5/2022, or Kapod is 1–3.
				If KinKin.KposDec <> 0 And ((KinKin.Kapod = 0 Or KinKin.Kapod = 6) And (KinKin.Ketos = 2020 And KinKin.Kmonth >= 6 And KinKin.Kmonth <= 12 Or KinKin.Ketos = 2021 And KinKin.Kmonth <= 12 Or KinKin.Ketos = 2022 And KinKin.Kmonth <= 5) Or (KinKin.Kapod >= 1 And KinKin.Kapod <= 3)) Then
					' With m = KposMon/10000 and d = KposDec/10000, the paid amount is divided by
					' 1 − m + m(1 − d), multiplied by m·d, and split 60/40 into slots 4 and 5.
					' Example: amount 100000, KposMon 5000, KposDec 4000 give a divisor of 0.8,
					' then 125000 × 0.2 = 25000, split as 15000 and 10000.
					ApodTot(4) = ApodTot(4) + ((KinKin.KapodTakt + KinKin.KapodEk) / ((10000 - KinKin.KposMon) / 10000 + (KinKin.KposMon / 10000) * ((10000 - KinKin.KposDec) / 10000)) * (KinKin.KposMon / 10000) * (KinKin.KposDec / 10000) * 0.6)
					ApodTot(5) = ApodTot(5) + ((KinKin.KapodTakt + KinKin.KapodEk) / ((10000 - KinKin.KposMon) / 10000 + (KinKin.KposMon / 10000) * ((10000 - KinKin.KposDec) / 10000)) * (KinKin.KposMon / 10000) * (KinKin.KposDec / 10000) * 0.4)
				End If
				CompRec.MoveNext()
			Loop 
			' The last group has no following break, so it is printed after the loop with the
			' recordset at EOF.
			Call PrtOne(PrtData, CompRec, ApodSu, ApodPe, ApodTot)
			Call PrtData.FixTitles(New String(" ", 80) & "|", 0, True)
            Call PrtData.Initprint(80, 1, 0, 0, False, False, False, "", "", "")
            PrtData.PictPages()
		Else
			' No matching rows shows message 18.
			Call ErrMess(18, "", "", 0)
		End If
		CompRec.Close()
	End Sub
	
	''' <summary>
	''' Writes one employee's receipt as 80-column lines, each with a five-character suffix, through
	''' Prt.PutLine together with the company code. It expects the cursor one row past the group, or
	''' at EOF, and leaves it there again.
	''' </summary>
	Private Sub PrtOne(ByRef Prt As Lbprint, ByRef Rslt As ADODB.Recordset, ByRef Xdays() As Integer, ByRef Xsums() As Integer, ByRef Psums() As Integer)
		Dim TxtLine As String
		Dim TestTyp As String
		Dim WhatSum As Short
		' Steps back onto the group's last row so Fields describe that employee; at EOF, MoveLast
		' does the same.
		If Rslt.EOF Then
			Rslt.MoveLast()
		Else
			Rslt.MovePrevious()
		End If
        TxtLine = (New String(" ", 20)) & "Ενημερωτική Απόδειξη Πληρωμής Εκκαθάρισης " & Trim(Mon(0).Text) & "/" & Etos.Text
		TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
		Call Prt.PutLine(TxtLine & "0^   ", Rslt.Fields(0).Value)
		TxtLine = "ΣΤΟΙΧΕΙΑ ΕΤΑΙΡΕΙΑΣ                       ΣΤΟΙΧΕΙΑ ΕΡΓΑΖΟΜΕΝΟΥ"
		TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
		Call Prt.PutLine(TxtLine & "0^   ", Rslt.Fields(0).Value)
		TxtLine = Rslt.Fields(5).Value & New String(" ", 41 - Len(Rslt.Fields(5).Value)) & "Μητρώο          " & Rslt.Fields(1).Value
		Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
		TxtLine = New String(" ", 41) & "Ονοματεπώνυμο   " & Trim(Rslt.Fields(6).Value) & " " & Trim(Rslt.Fields(7).Value) & "     "
		Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
		TxtLine = New String(" ", 41) & "Πατρός          " & Trim(Rslt.Fields(8).Value)
		TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
		Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
		' Pros is read as YYYYMMDD text, so "20190315" prints as 15/03/2019.
		TxtLine = New String(" ", 41) & "Ημ.Προσληψης    " & Mid(Rslt.Fields(9).Value, 7, 2) & "/" & Mid(Rslt.Fields(9).Value, 5, 2) & "/" & Mid(Rslt.Fields(9).Value, 1, 4)
		TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
		Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
		TxtLine = New String(" ", 41) & "Εργασιακή Σχέση "
		' Values 0–5 get a label; any other value leaves the label empty.
		Select Case Rslt.Fields(10).Value
			Case 0 : TxtLine = TxtLine & "Ημερομίσθιος"
			Case 1 : TxtLine = TxtLine & "Υπαλληλος"
			Case 2 : TxtLine = TxtLine & "Ωρομισθιος"
			Case 3 : TxtLine = TxtLine & "Ελευθ.Επαγγ."
			Case 4 : TxtLine = TxtLine & "Αμοιβές ΔΣ"
			Case 5 : TxtLine = TxtLine & "Τρίτοι"
		End Select
		Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
		' A missing specialty prints 37 blanks to keep the column width.
		If Not IsDBNull(Rslt.Fields(11).Value) Then
			TxtLine = New String(" ", 41) & "Ειδικότητα      " & Strings.Left(Rslt.Fields(11).Value, 37)
		Else
			TxtLine = New String(" ", 41) & "Ειδικότητα      " & New String(" ", 37)
		End If
		Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
		TxtLine = New String(" ", 41) & "Πληρωμή         Τραπεζα"
		TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
		Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
		TxtLine = New String(" ", 41) & "Υποκατάστημα    " & Strings.Left(Rslt.Fields(12).Value, 37)
		Call Prt.PutLine(TxtLine & "0^   ", Rslt.Fields(0).Value)
		TxtLine = "ΣΤΟΙΧΕΙΑ ΜΙΣΘΟΔΟΣΊΑΣ                                        ΑΠΟΔΟΧΈΣ  ΚΡΑΤΗΣΕΙΣ"
		TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
		Call Prt.PutLine(TxtLine & "0^   ", Rslt.Fields(0).Value)
		For WhatSum = 0 To 8
			' Only amount slots that are not zero are printed.
			If Xsums(WhatSum) <> 0 Then
				Select Case WhatSum
					Case 0 : TxtLine = "ΤΑΚΤΙΚΕΣ ΑΠΟΔΟΧΕΣ  " & New String(" ", 24)
					Case 1 : TxtLine = "ΔΩΡΟ ΠΑΣΧΑ         " & New String(" ", 24)
					Case 2 : TxtLine = "ΔΩΡΟ ΧΡΙΣΟΥΓΕΝΝΩΝ  " & New String(" ", 24)
					Case 3 : TxtLine = "ΕΠΙΔΟΜΑ ΑΔΕΙΑΣ     " & New String(" ", 24)
					Case 4 : TxtLine = "ΑΠΟΖΗΜΙΩΣΗ ΑΔΕΙΑΣ  " & New String(" ", 24)
					Case 5 : TxtLine = "ΑΠΟΖΗΜΙΩΣΗ ΑΠΟΛΥΣΗΣ" & New String(" ", 24)
					Case 6 : TxtLine = "ΑΔΕΙΑ ΛΗΦΘΕΙΣΑ     " & New String(" ", 24)
					Case 7 : TxtLine = "ΜΗ ΛΗΦΘΕΙΣΑ ΑΔΕΙΑ  " & New String(" ", 24)
					Case 8 : TxtLine = "ΑΝΑΔΡΟΜΙΚΑ         " & New String(" ", 24)
				End Select
				' Days are divided by 1000 and amounts by 100, right-aligned in 7 and 12 columns,
				' so 25000 and 123456 print as "25.00" and "1,234.56".
				TestTyp = Format(Xdays(WhatSum) / 1000, "##0.00")
				TestTyp = New String(" ", 7 - Len(TestTyp)) & TestTyp
				TxtLine = TxtLine & TestTyp & " Ημερ."
                TestTyp = Format(Xsums(WhatSum) / 100, "###,##0.00")
                TestTyp = New String(" ", 12 - Len(TestTyp)) & TestTyp
                TxtLine = TxtLine & TestTyp
                TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
                Call Prt.PutLine(TxtLine & "0   ", Rslt.Fields(0).Value)
            End If
        Next
        ' The three deduction lines print ApodTot slots 0–2 in 14-column fields.
        TxtLine = "ΚΡΑΤΗΣΕΙΣ TAMEΙΩΝ  " & New String(" ", 47)
        TestTyp = Format(Psums(0) / 100, "###,##0.00")
        TestTyp = New String(" ", 14 - Len(TestTyp)) & TestTyp
        TxtLine = TxtLine & TestTyp
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
        TxtLine = "ΦΟΡΟΣ              " & New String(" ", 47)
        TestTyp = Format(Psums(1) / 100, "###,##0.00")
        TestTyp = New String(" ", 14 - Len(TestTyp)) & TestTyp
        TxtLine = TxtLine & TestTyp
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
        TxtLine = "ΕΙΣΦΟΡΑ ΑΛΛΗΛΛΕΓΥΗΣ" & New String(" ", 47)
        TestTyp = Format(Psums(2) / 100, "###,##0.00")
        TestTyp = New String(" ", 14 - Len(TestTyp)) & TestTyp
        TxtLine = TxtLine & TestTyp
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0^   ", Rslt.Fields(0).Value)
        ' Total earnings are the nine slots added together, and the payable amount is earnings
        ' minus the three deductions. For example, 150000 and 30000 print as 1,500.00, 300.00 and
        ' 1,200.00.
        TxtLine = New String(" ", 53) & "ΣΥΝΟΛΟ ΑΠΟΔΟΧΩΝ  "
        TestTyp = Format((Xsums(0) + Xsums(1) + Xsums(2) + Xsums(3) + Xsums(4) + Xsums(5) + Xsums(6) + Xsums(7) + Xsums(8)) / 100, "###,##0.00")
        TestTyp = New String(" ", 10 - Len(TestTyp)) & TestTyp
        TxtLine = TxtLine & TestTyp
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
        TxtLine = New String(" ", 53) & "ΣΥΝΟΛΟ ΚΡΑΤΗΣΕΩΝ "
        TestTyp = Format((Psums(0) + Psums(1) + Psums(2)) / 100, "###,##0.00")
        TestTyp = New String(" ", 10 - Len(TestTyp)) & TestTyp
        TxtLine = TxtLine & TestTyp
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
        TxtLine = New String(" ", 53) & "ΠΛΗΡΩΤΕΟ         "
        TestTyp = Format((Xsums(0) + Xsums(1) + Xsums(2) + Xsums(3) + Xsums(4) + Xsums(5) + Xsums(6) + Xsums(7) + Xsums(8) - Psums(0) - Psums(1) - Psums(2)) / 100, "###,##0.00")
        TestTyp = New String(" ", 10 - Len(TestTyp)) & TestTyp
        TxtLine = TxtLine & TestTyp
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0^   ", Rslt.Fields(0).Value)
        TxtLine = "Το παρόν αφορά την εξόφληση μισθοδοσίας σας για την προαναφερόμενη περίοδο"
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0^   ", Rslt.Fields(0).Value)
        TxtLine = New String(" ", 63) & Format(Sdate, "dd/MM/yyyy")
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
        TxtLine = New String(" ", 60) & "Ο/Η ΛΑΒΩΝ/ΛΑΒΟΥΣΑ"
        TxtLine = TxtLine & New String(" ", 80 - Len(TxtLine))
        Call Prt.PutLine(TxtLine & "0    ", Rslt.Fields(0).Value)
        Call Prt.PutLine(New String(" ", 80) & "0#   ", Rslt.Fields(0).Value)
        ' Returns the cursor to the row that triggered the break, so the caller's loop resumes
        ' there.
        Rslt.MoveNext()
    End Sub
End Class
