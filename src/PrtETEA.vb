' Exports one company's monthly contribution data for one chosen period to fixed-width text files,
' taking company code, year, month, an EidTam code and a ScrStr selection of Tam entries from the
' form. F10 or toolbar button 1 routes control to WrtTEAYEK when TamEpil is checked, and otherwise
' to WrtRest once per Kapod type chosen in Apod. Both paths call GetTameia to fill Tcod from
' ScrStr and read joined Kins/Ergaz/Company rows ordered by employee. SumOne_* add each matching
' slot into ten buckets, and WrtOne_* write the bucket lines whenever the Ecode changes. The
' routines share the class-level counter I, the file number 1 and FlExtName, so they must run in
' this order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class PrtETEA
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Filled by GetTameia with the Tcode and Tper of each Tam row whose position in ScrStr is "1",
	''' packed from index 0; unused entries stay "".
	''' </summary>
	Dim Tcod(99) As String
	Dim Tpers(99) As String
	''' <summary>
	''' Tnum and Tsum are only cleared, in GetTameia.
	''' </summary>
	Dim Tnum(99) As Byte
	Dim Tsum(99) As Integer
	''' <summary>
	''' Reset before a WrtRest run and set by SumOne_Rest, so after the runs it tells whether any
	''' line was written; it chooses between messages 43 and 18.
	''' </summary>
	Dim AtLeast As Boolean
	Dim KeyPr, FldCnt, I As Short
	Dim KeysEnabled As Boolean
	''' <summary>
	''' Built by WrtTEAYEK and WrtRest just before they open their recordset.
	''' </summary>
	Dim Sql As String

	''' <summary>
	''' Used by the Escape key and by toolbar button 2.
	''' </summary>
	Private Sub Exodos()
		Close()
	End Sub

	Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
		' The dialog is modal, so Lbprog.Wdate is read only after the user closes it.
		Lbcalendar.ShowDialog()
		DtKatab.Text = Lbprog.Wdate
	End Sub

    Private Sub DtKatab_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DtKatab.Enter
        ' Selecting all of the text on entry lets new typing replace the old date.
        DtKatab.SelectionStart = 0
        DtKatab.SelectionLength = DtKatab.MaxLength
    End Sub

    Private Sub DtKatab_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DtKatab.Leave
        ' A blank date stays blank, and a non-blank text that FixDate rejects is cleared, so
        ' DtKatab holds either "" or text that FixDate accepted.
        Dim ActDt As String = Trim(DtKatab.Text)
        ' VB's And evaluates both sides, so FixDate also runs on an empty value, but its result is
        ' ignored in that case.
        If (ActDt <> "") And (FixDate(ActDt) = False) Then
            ActDt = ""
        End If
        DtKatab.Text = ActDt
    End Sub

	Private Sub PrtETEA_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' A minimised form is skipped so that the focus is not moved while it is hidden.
		If Me.WindowState = FormWindowState.Minimized Then Exit Sub
		' KeyPr is still F3 when the form is activated again after F3 opened a search form, so the
		' code picked there, in Gcode(0) or Gcode(1), is copied into the field that had focus and
		' checked by that field's Leave handler.
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			' Only the first five characters are compared, so "EidTa" matches EidTam.
			Select Case VB.Left(Me.ActiveControl.Name, 5)
				Case "Ccode"
					If Trim(Gcode(0)) <> "" Then
						Ccode.Text = Trim(Gcode(0))
						Ccode_Leave(Ccode, New System.EventArgs())
					End If
					Etos.Focus()
				Case "EidTa"
					If Trim(Gcode(1)) <> "" Then
						EidTam.Text = Trim(Gcode(1))
						EidTam_Leave(EidTam, New System.EventArgs())
						TamEpil.Focus()
					End If
			End Select
			KeyPr = -1 ' The pick is taken once, not again at a later activation.
		End If
		' KeyPr is 0 after Load and after Return, Up, Down or F10, because KeyDown stores the
		' KeyCode those keys reset to 0; activation then puts the focus back on Ccode.
		If KeyPr = 0 Then Ccode.Focus()
	End Sub

	''' <summary>
	''' Wired to every control in Load, so that a click on any control except the Find buttons and
	''' Buttons activates the form, as a click on the form itself does.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If (Strings.Left(sender.Name, 4) <> "Find") And TypeOf sender IsNot Button Then Me.Activate()
	End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub

	Private Sub PrtETEA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim WR As List(Of System.Windows.Forms.Control)
		WR = New List(Of System.Windows.Forms.Control)
		' GetNextControl with True walks the tab order and enters child containers, so the list
		' gathers nested controls as well as top-level ones.
		Dim NextControl As Control = Me.GetNextControl(Me, True)
		WR.Add(NextControl)
		While NextControl IsNot Nothing
			NextControl = Me.GetNextControl(NextControl, True)
			If NextControl IsNot Nothing Then WR.Add(NextControl)
		End While
		For Each ctrl As Control In WR
			AddHandler ctrl.Click, AddressOf ForAll_Click
		Next
		'--------------------------------------
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		KeyPr = 0
		CompSel = False
		ScrStr = ""
		KeysEnabled = True
		' Toolbar item 0 is hidden, leaving items 1 (export) and 2 (close) that Tools_ButtonClick
		' handles.
		Tools.Items.Item(0).Visible = False
		FixColors(Me)
		CountCtrls(Me, FldCnt)
		LoadPrtImages(Me, 2, ImgLst, Tools)
		' The year and month default to those of Sdate; the Leave handlers fall back to the same
		' values.
		Etos.Text = CStr(Year(Sdate))
		Mon.Text = CStr(Month(Sdate))
        ' Index 5 makes F10 run WrtRest for every type in turn and leaves the Kapod filter out of
        ' WrtTEAYEK's query.
        Apod.SelectedIndex = 5
		Warn.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
		' A preset company code in Scomp is filled in and looked up at once, as if the user had
		' typed it and left the field.
		If Scomp <> "" Then
			Ccode.Text = Scomp
			Ccode_Leave(Ccode, New System.EventArgs())
		End If
	End Sub

	Private Sub PrtETEA_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 keeps only the modifier bits: Shift, Ctrl and Alt give 1, 2
		' and 4. For example, Shift+Down has KeyData &H10028, which gives 1, so the key is
		' ignored; only keys pressed without modifiers are handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
					' Return moves to the next field the same way Down does and sets KeysEnabled
					' again.
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0 : KeysEnabled = True
				Case System.Windows.Forms.Keys.Up
					eventArgs.Handled = True
					If KeysEnabled Then
						Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Down
					eventArgs.Handled = True
					If KeysEnabled Then
						Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Exodos()
				' F3 only opens a search form for Ccode or EidTam; the picked value is taken up in
				' Activated, because KeyPr is left at F3.
				Case System.Windows.Forms.Keys.F3
					eventArgs.Handled = True
					If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
						LbCompSrch.MdiParent = Main
						LbCompSrch.Show()
					End If
					If VB.Left(Me.ActiveControl.Name, 6) = "EidTam" Then
						' CodeSelected is set to 10 to match the "10" prefix that EidTam_Leave
						' adds to the Codes key.
						CodeSelected = 10
						LbCodesSrch.MdiParent = Main
						LbCodesSrch.Show()
					End If
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					' Company, year, month, EidTam and a non-empty ScrStr are all required; if any
					' is missing the key does nothing.
					If Trim(Ccode.Text) = "" Or Trim(Etos.Text) = "" Or Trim(Mon.Text) = "" Or Trim(EidTam.Text) = "" Or ScrStr = "" Then Exit Sub
					If TamEpil.CheckState = System.Windows.Forms.CheckState.Checked Then
						WrtTEAYEK()
					Else
						AtLeast = False
						' Indexes 0 to 3 pass themselves as the Kapod type, index 4 passes 8, and
						' index 5 runs types 0, 1, 2, 3 and 8 one after another. Each run builds
						' its own file name in FixOneApod.
						Select Case Apod.SelectedIndex
							Case 0, 1, 2, 3
								WrtRest(CByte(Apod.SelectedIndex))
							Case 4
								WrtRest(8)
							Case 5
								WrtRest(0)
								WrtRest(1)
								WrtRest(2)
								WrtRest(3)
								WrtRest(8)
						End Select
						' AtLeast is True if SumOne_Rest ran in any of the runs, so one message is
						' shown for the whole batch.
						If AtLeast Then
							ErrMess(43, "", "", 0)
						Else
							ErrMess(18, "", "", 0)
						End If
					End If
					KeyCode = 0
			End Select
		End If
		' Return, Up, Down and F10 reset KeyCode to 0 first, so only the F3 and other keys reach
		' Activated with their own code.
		KeyPr = KeyCode
	End Sub

	Private Sub TamEpil_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TamEpil.CheckStateChanged
		' The caption shows which export path is selected.
		If TamEpil.CheckState = System.Windows.Forms.CheckState.Checked Then
			TamEpil.Text = "ΤΕΑΥΕΚ"
		Else
			TamEpil.Text = "Λοιπών Ταμείων"
		End If
		' Unchecking clears and disables YpoTrap, DtKatab and ArParast, the fields that only the
		' WrtSums header of the checked path uses.
		If TamEpil.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			YpoTrap.Text = ""
			DtKatab.Text = ""
			ArParast.Text = ""
		End If
		YpoTrap.Enabled = TamEpil.CheckState = System.Windows.Forms.CheckState.Checked
		DtKatab.Enabled = TamEpil.CheckState = System.Windows.Forms.CheckState.Checked
		ArParast.Enabled = TamEpil.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub


	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The fifth character of the button's name gives its index, so "Find1" gives 1. CShort
		' fails if that character is not a digit.
		Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
		' The target field gets the focus before the F3 is faked, because KeyDown chooses the
		' search form by ActiveControl's name.
		If Index = 0 Then Ccode.Focus()
		If Index = 1 Then EidTam.Focus()
		PrtETEA_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub

	Private Sub Tools_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
		Dim Btn As System.Windows.Forms.ToolStripItem = CType(sender, System.Windows.Forms.ToolStripItem)
		' The action depends on the button's position in its ToolStrip, not on its name: position
		' 1 exports and position 2 closes the form.
		Select Case Btn.Owner.Items.IndexOf(Btn)
			Case 1
				PopSelected = Btn.Owner.Items.IndexOf(Btn) + 1
				' The same fields as for F10 are required, except ScrStr.
				If Trim(Ccode.Text) = "" Or Trim(Etos.Text) = "" Or Trim(Mon.Text) = "" Or Trim(EidTam.Text) = "" Then Exit Sub
				If TamEpil.CheckState = System.Windows.Forms.CheckState.Checked Then
					WrtTEAYEK()
				Else
					AtLeast = False
					Select Case Apod.SelectedIndex
						Case 0, 1, 2, 3
							WrtRest(CByte(Apod.SelectedIndex))
						Case 4
							WrtRest(8)
						Case 5
							WrtRest(0)
							WrtRest(1)
							WrtRest(2)
							WrtRest(3)
							WrtRest(8)
					End Select
					If AtLeast Then
						ErrMess(43, "", "", 0)
					Else
						ErrMess(18, "", "", 0)
					End If
				End If
			Case 2
				Exodos()
		End Select
	End Sub

	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Rslt As New Recordset
		' A blank company code only clears the shown name and does no lookup.
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
			Exit Sub
		End If
		' Single quotes are doubled so that the typed code stays inside the SQL string literal.
		Rslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Cepon.Text = Rslt.Fields(0).Value
        Else
            ' An unknown company code clears both fields, so a code that is not in Company never
            ' stays in Ccode.
            Ccode.Text = "" : Cepon.Text = ""
        End If
		Rslt.Close()
		Rslt = Nothing
	End Sub

	Private Sub EidTam_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EidTam.Leave
		Dim Rslt As New Recordset
		' Codes rows are keyed by "10" followed by the code, so EidTam "05" looks up Ccode '1005'.
		' A blank EidTam still runs the query, with key '10'.
		Rslt.Open("Select Cline From Codes Where Ccode='10" & Replace(Trim(EidTam.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            ' The description is cut out of the Cline record at the start and length stored in
            ' Codes(10) for its first field.
            EidPer.Text = Mid(Rslt.Fields(0).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
        Else
            EidTam.Text = "" : EidPer.Text = ""
        End If
		Rslt.Close()
		Rslt = Nothing
	End Sub

	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub

	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
        ' FixNumTxt runs first; any year shorter than four characters, including a blank one,
        ' falls back to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
	End Sub

	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Mon.SelectionStart = 0
		Mon.SelectionLength = Mon.MaxLength
	End Sub

	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		FixNumTxt(Mon, 0, False)
		' Val gives 0 for blank or non-numeric text, so such input, like 0 or any value above 12,
		' falls back to the month of Sdate.
		If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = CStr(Month(Sdate))
	End Sub

	''' <summary>
	''' The Tam query here uses the same Tper order as Epilbut_Click's list, so position K in ScrStr
	''' refers to the K-th row. For example, ScrStr "0101" puts the second row's codes in Tcod(0)
	''' and the fourth row's in Tcod(1).
	''' </summary>
	Private Sub GetTameia()
		Dim Rslt As New Recordset
		For I = 0 To 99
			Tcod(I) = ""
			Tpers(I) = ""
			Tsum(I) = 0
			Tnum(I) = 0
		Next
		' A static cursor is used so that RecordCount is known before the loop.
		Rslt.Open("Select Tcode,Tper From Tam Order By Tper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            I = 0
            Dim K As Integer = 0
            While (Rslt.EOF = False) And (I <= 99)
                ' Rows beyond the length of ScrStr get "" from Mid and are skipped; at most 100
                ' rows are stored.
                If Mid(ScrStr, K + 1, 1) = "1" Then
                    Tcod(I) = Rslt.Fields(0).Value
                    Tpers(I) = Rslt.Fields(1).Value
                    I = I + 1
                End If
                K = K + 1
                Rslt.MoveNext()
            End While
        End If
		Rslt.Close()
		Rslt = Nothing
	End Sub

	''' <summary>
	''' Makes two passes over the same rows, because the type "1" header needs the company total
	''' before any employee line. Pass 0 only sums into Seisf and writes the header through WrtSums.
	''' Pass 1 sums again per employee and writes each employee's lines through WrtOne_TEAYEK when
	''' the Ecode changes.
	''' </summary>
	Private Sub WrtTEAYEK()
		Dim Prtkin As Kinrec
		Prtkin.Initialize()
		Dim Rslt As Recordset
		Rslt = New Recordset
		'********************************************************
		Dim ComFnd As Boolean = False
		Dim Kod As Byte
		Dim PrtOne As Byte
		Dim Eisf(9, 1) As Integer
		Dim TotDays(9) As Short
		Dim Hmeres(9) As Short
		Dim Apods(9) As Integer
		Dim Posost(1) As Integer
		Dim ArMhtrErg, ApodEis As String
		Dim Barea As Byte
		Dim Seisf As Integer
		'--------------------------------------------------------------
		On Error GoTo ErrOpn
		ApodEis = ""
		Seisf = 0
		For I = 0 To 9
			TotDays(I) = 0 : Hmeres(I) = 0 : Apods(I) = 0 : Eisf(I, 0) = 0 : Eisf(I, 1) = 0
		Next
		GetTameia()
		' Later code reads columns by their position from the end, so this column order must stay:
		' Count-1 Camt, -2 EariMhtr, -3 Eamk, -4 Eafm, -5 EonomMht, -6 EonomPat, -7 Eonoma, -8
		' Eepon, -9 Egenos, -10 EorioAsf, -11 CafmTayf, -12 Cepon.
		Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Company.Cepon,Company.CafmTayf," & _
			"Ergaz.EorioAsf,Ergaz.Egenos,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht,Ergaz.Eafm,Ergaz.Eamk," & _
			"Ergaz.EariMhtr,Company.Camt From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode" & _
			" Where Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text) & " And Kins.Ccode='" & Replace(Ccode.Text, "'", "''") & "'"
		If Apod.SelectedIndex <> 5 Then
			Select Case Apod.SelectedIndex
				Case 0
					' Type index 0 also takes Kapod 6, the same pairing that WrtRest makes for
					' ApodNo 0.
					Sql = Sql & " And (Kapod=0 Or Kapod=6)"
				Case 1, 2, 3
					Sql = Sql & " And Kapod=" & Apod.SelectedIndex
				Case 4
					Sql = Sql & " And Kapod=8"
			End Select
		End If
		Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"
		Rslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			Dim PrtLine As String
			' Camt is read as up to ten 24-character blocks, each made of a 4-character code
			' followed by a number. Block 2, for example, starts at character 49 and its number at
			' 53. The number of the block whose code equals EidTam is zero-padded to 9 characters.
			For Kod = 0 To 9
				If EidTam.Text = Mid(Rslt.Fields(Rslt.Fields.Count - 1).Value, Kod * 24 + 1, 4) Then
					PrtLine = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 1).Value, Kod * 24 + 5, 9))
					If Len(PrtLine) < 9 Then PrtLine = New String("0", 9 - Len(PrtLine)) & PrtLine
					Exit For
				End If
			Next
			' The file name is the padded number, "_", the year, the month as two digits (3
			' becomes "03"), "_" and a two-digit code chosen from the Apod index.
			FlExtName = "C:\" & PrtLine & "_" & Etos.Text & IIf(Val(Mon.Text) <= 9, "0" & CStr(Val(Mon.Text)), CStr(Val(Mon.Text))) & "_"
			Select Case Apod.SelectedIndex
				Case 0, 5
					FlExtName = FlExtName & "01"
				Case 1
					FlExtName = FlExtName & "04"
				Case 2
					FlExtName = FlExtName & "03"
				Case 3
					FlExtName = FlExtName & "05"
				Case 4
					FlExtName = FlExtName & "09"
			End Select
			' When GetFile returns False for this company, cleanup runs and no file is written.
			If GetFile(Rslt.Fields(0).Value, "") = False Then GoTo LastOne
			FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
			For PrtOne = 0 To 1
				Rslt.MoveFirst()
				Do While Rslt.EOF = False
					' The rows are ordered by Ccode and Ecode, so each employee's rows are
					' adjacent; a change of Ecode ends the previous employee, whose lines are
					' written only in pass 1.
					If (ApodEis <> "") And (ApodEis <> Rslt.Fields(1).Value) Then
						If PrtOne = 1 Then WrtOne_TEAYEK(Apods, Prtkin, Rslt, Posost, Barea, TotDays, Hmeres, ArMhtrErg, Eisf)
						For I = 0 To 9
							TotDays(I) = 0 : Hmeres(I) = 0 : Apods(I) = 0 : Eisf(I, 0) = 0 : Eisf(I, 1) = 0
						Next
					End If
					ApodEis = Rslt.Fields(1).Value
					Prtkin.Ccode = Rslt.Fields(0).Value
					Prtkin.Ecode = Rslt.Fields(1).Value
					Prtkin.Ketos = Rslt.Fields(2).Value : Prtkin.Kmonth = Rslt.Fields(3).Value : Prtkin.Kapod = Rslt.Fields(4).Value
					LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
					' Each of the 12 slots of the loaded record is added once for every selected
					' Tcod it equals, provided the slot code is not blank and at least one of its
					' four amounts is non-zero.
					For I = 0 To 11
						For Kod = 0 To 99
							If (Prtkin.KtamCod(I) = Tcod(Kod)) And (Trim(Prtkin.KtamCod(I)) <> "") And (Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0) Then
								SumOne_TEAYEK(Prtkin, Rslt, Seisf, Eisf, Apods, TotDays, Hmeres, Posost, Barea, ArMhtrErg, ComFnd)
							End If
						Next
					Next
					Rslt.MoveNext()
				Loop
				If PrtOne = 0 Then
					' The header is taken from the last row; every row has the same company
					' fields, because the query is limited to one Ccode.
					Rslt.MoveLast()
					WrtSums(Rslt, Seisf)
					' The buckets are cleared before pass 1, but Seisf keeps growing in pass 1
					' after its value has been written.
					For I = 0 To 9
						TotDays(I) = 0 : Hmeres(I) = 0 : Apods(I) = 0 : Eisf(I, 0) = 0 : Eisf(I, 1) = 0
					Next
					ApodEis = ""
				End If
			Next
			' The last employee has no following Ecode change, so it is written here. If no slot
			' matched at all, the empty file is closed and deleted and message 18 is shown.
			If ComFnd = True Then
				WrtOne_TEAYEK(Apods, Prtkin, Rslt, Posost, Barea, TotDays, Hmeres, ArMhtrErg, Eisf)
				FileClose(1)
				ErrMess(43, "", "", 0)
			Else
				FileClose(1) : Kill(FlExtName) : ErrMess(18, "", "", 0)
			End If
		End If
		GoTo LastOne
ErrOpn:
		' Any error shows its text and then falls through to the same cleanup as a normal run.
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
LastOne:
		Rslt.Close()
		On Error GoTo 0
		Rslt = Nothing
	End Sub

	''' <summary>
	''' Adds one matching slot, whose number the caller leaves in the class-level I, into the
	''' buckets of the current employee. Kapod picks the base bucket Ypoloip: 0 or 6 go to 0, 1 to
	''' 3, 2 to 2, 3 to 4 and 8 to 1. Bucket 5 takes the KdtAsth part, 6 Kprim, 7 Kaxia, 8 Kisol and
	''' 9 the KepidAxia amounts whose KepTakt is not 1.
	''' </summary>
	Private Sub SumOne_TEAYEK(ByRef Prtkin As Kinrec, ByRef Rslt As ADODB.Recordset, ByRef Seisf As Integer, ByRef Eisf(,) As Integer, ByRef Apods() As Integer, ByRef Days() As Short, ByRef Hmeres() As Short, ByRef Posost() As Integer, ByRef Barea As Byte, ByRef ArMhtrErg As String, ByRef ComFnd As Boolean)
		Dim Ekm As Byte
		Dim TotKanon As Integer
		Dim Npd As Integer

		ComFnd = True
		' Rate, Barea and ArMhtrErg come from the last matching slot, and WrtOne_TEAYEK uses them
		' for the whole employee.
		Posost(0) = Prtkin.Kposost(I, 0) : Posost(1) = Prtkin.Kposost(I, 1) : Barea = Prtkin.Kbarea(I)
		' EariMhtr holds one 10-character block per slot; slot 2, for example, reads characters 21
		' to 30.
		ArMhtrErg = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 2).Value, I * 10 + 1, 10))
		Dim Ypoloip As Byte
		Select Case Prtkin.Kapod
			Case 0, 6 : Ypoloip = 0
			Case 1 : Ypoloip = 3
			Case 2 : Ypoloip = 2
			Case 3 : Ypoloip = 4
			Case 8 : Ypoloip = 1
		End Select
		TotKanon = 0 : Npd = 0
		If Prtkin.Kapod <> 8 Then
			TotKanon = Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)
			' Each KdtAsth entry is divided by 10 and rounded. For example, KdtAsth(0) = 30 with
			' the others 0 gives TotKanon 30 and Npd 3, so Hmeres(5) gains 3000, Days(5) gains 3
			' and Days(0) gains Kdays − 3.
			Npd = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) + RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) + RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)
			If (Npd <> 0) Then
				Hmeres(5) = Hmeres(5) + (TotKanon * 100)
				Days(5) = Days(5) + Npd
				Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
				For Ekm = 0 To 28
					' Ksposo entries whose Kstype flag, one character per entry starting at
					' character 2, is "Α" are left out of the amounts.
					If Mid(Prtkin.Kstype, Ekm + 2, 1) <> "Α" Then
						Apods(5) = Apods(5) + Prtkin.Ksposo(Ekm, 1)
					End If
				Next
				' Bucket 5 contributions are assigned, not added, so a later matching slot
				' replaces those of an earlier one.
				Eisf(5, 0) = Prtkin.KergazAx(I, 1) : Eisf(5, 1) = Prtkin.KergodAx(I, 1)
			End If
			Hmeres(Ypoloip) = Hmeres(Ypoloip) + Prtkin.Khmeres
			' Only bucket 0 counts days, with the Npd days that moved to bucket 5 taken off.
			If Ypoloip = 0 Then Days(Ypoloip) = (Days(Ypoloip) + Prtkin.Kdays) - Npd
			Apods(Ypoloip) = Apods(Ypoloip) + Prtkin.Kmisthos + Prtkin.KprosDoro
			For Ekm = 0 To 28
				If Mid(Prtkin.Kstype, Ekm + 2, 1) <> "Α" Then
					Apods(Ypoloip) = Apods(Ypoloip) + Prtkin.Ksposo(Ekm, 0)
				End If
				If Ekm <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(Ekm)
				' In this one-line nested If the Else belongs to the inner If, so for Ekm 0 to 4
				' the KepidAxia amount goes to the base bucket when KepTakt is 1 and to bucket 9
				' otherwise.
				If Ekm <= 4 Then If Prtkin.KepTakt(Ekm) = 1 Then Apods(Ypoloip) = Apods(Ypoloip) + Prtkin.KepidAxia(Ekm) Else Apods(9) = Apods(9) + Prtkin.KepidAxia(Ekm)
			Next
			Apods(6) = Apods(6) + Prtkin.Kprim : Apods(8) = Apods(8) + Prtkin.Kisol
			Eisf(Ypoloip, 0) = Eisf(Ypoloip, 0) + Prtkin.KergazAx(I, 0) : Eisf(Ypoloip, 1) = Eisf(Ypoloip, 1) + Prtkin.KergodAx(I, 0)
		Else
			' Kapod 8 sets its bucket from Kanadrom less KanNoEisf instead of adding to it.
			Apods(Ypoloip) = Prtkin.Kanadrom - Prtkin.KanNoEisf
			Eisf(Ypoloip, 0) = Prtkin.KergazAx(I, 0) : Eisf(Ypoloip, 1) = Prtkin.KergodAx(I, 0)
		End If
		' Seisf, the header total, is the sum of both columns of KergazAx and KergodAx for the
		' slot.
		Seisf = Seisf + Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1)
	End Sub

	''' <summary>
	''' Writes the type "1" header. It holds the number from the Camt block whose code is "0001",
	''' zero-padded to 10 characters, then CafmTayf, Cepon padded with spaces to 50, Seisf as 10
	''' digits, YpoTrap followed by zeros to 3 characters, the date, and ArParast zero-padded to 10.
	''' A value longer than its width makes the New String count negative, and New String then
	''' throws.
	''' </summary>
	Private Sub WrtSums(ByRef Rslt As Recordset, ByRef Seisf As Integer)
		Dim DtStr As String
		Dim Kod As Byte
		Dim StrOut As String

		StrOut = "1"
		For Kod = 0 To 9
			If "0001" = Mid(Rslt.Fields(Rslt.Fields.Count - 1).Value, Kod * 24 + 1, 4) Then
				StrOut = StrOut & New String("0", 10 - Len(Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 1).Value, Kod * 24 + 5, 10)))) & Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 1).Value, Kod * 24 + 5, 10))
				Exit For
			End If
		Next
		StrOut = StrOut & Trim(Rslt.Fields(Rslt.Fields.Count - 11).Value)
		StrOut = StrOut & Trim(Rslt.Fields(Rslt.Fields.Count - 12).Value) & New String(" ", 50 - Len(Trim(Rslt.Fields(Rslt.Fields.Count - 12).Value)))

		DtStr = Format(Seisf, "#########0")
        If Len(DtStr) < 10 Then DtStr = New String("0", 10 - Len(DtStr)) & DtStr
		StrOut = StrOut & DtStr
		StrOut = StrOut & YpoTrap.Text & New String("0", 3 - Len(YpoTrap.Text))
        If Trim(DtKatab.Text) <> "" Then
            ' Characters 7–10, 4–5 and 1–2 of DtKatab are joined as year, month and day; a blank
            ' date becomes 8 spaces.
            StrOut = StrOut & Mid(DtKatab.Text, 7, 4) & Mid(DtKatab.Text, 4, 2) & Mid(DtKatab.Text, 1, 2)
        Else
            StrOut = StrOut & New String(" ", 8)
        End If
        StrOut = StrOut & New String("0", 10 - Len(ArParast.Text)) & ArParast.Text
		PrintLine(1, StrOut)
	End Sub

	''' <summary>
	''' Writes the type "2" lines of one employee from the buckets filled by SumOne_TEAYEK. The
	''' caller is already on the next employee's first row or at EOF, so the cursor steps back to
	''' read this employee's fields and steps forward again at the end.
	''' </summary>
	Private Sub WrtOne_TEAYEK(ByRef Apods() As Integer, ByRef PrtKin As Kinrec, ByRef Rslt As ADODB.Recordset, ByRef Posost() As Integer, ByRef Barea As Byte, ByRef Days() As Short, ByRef Hmeres() As Short, ByRef ArMhtrErg As String, ByRef Eisf(,) As Integer)
		Dim Kod As Byte
		If Rslt.EOF Then Rslt.MoveLast() Else Rslt.MovePrevious()
		If Posost(0) + Posost(1) <> 0 Then
			For Kod = 2 To 5
				' For buckets 2 to 5 the amount is worked back from the contributions using the
				' combined rate, in millionths. For example, rates 150000 and 50000 give a factor
				' of 5, so contributions of 200 give 1000.
				Apods(Kod) = RoundNum((Eisf(Kod, 0) + Eisf(Kod, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
			Next
		End If
		' OldEisf starts as the bucket 0 contributions and is shared, in order, by buckets 0 and 6
		' to 9. For example, with 300 available and a combined rate of 200000, bucket 0 with 1000
		' takes 150 and 50, leaving 100; bucket 7 with 1000 would need 200, so it is cut to 500
		' with 75 and 25, and nothing is left for later buckets.
		Dim OldEisf(1) As Integer : OldEisf(0) = Eisf(0, 0) : OldEisf(1) = Eisf(0, 1)
		For Kod = 0 To 9
			If (Apods(Kod) <> 0) And ((Kod = 0) Or (Kod >= 6)) Then
				If RoundNum(CDbl(Apods(Kod)) * (Posost(0) + Posost(1)) / 1000000, 0) > OldEisf(0) + OldEisf(1) Then
					Apods(Kod) = RoundNum((OldEisf(0) + OldEisf(1)) * (1000000 / (Posost(0) + Posost(1))), 0)
					Eisf(Kod, 0) = RoundNum(Apods(Kod) * (Posost(0) / 1000000), 0) : Eisf(Kod, 1) = RoundNum(Apods(Kod) * (Posost(1) / 1000000), 0)
					OldEisf(0) = 0 : OldEisf(1) = 0
				Else
					Eisf(Kod, 0) = RoundNum(Apods(Kod) * (Posost(0) / 1000000), 0) : Eisf(Kod, 1) = RoundNum(Apods(Kod) * (Posost(1) / 1000000), 0)
					OldEisf(0) = OldEisf(0) - Eisf(Kod, 0) : OldEisf(1) = OldEisf(1) - Eisf(Kod, 1)
				End If
			End If
		Next
		' Whatever is left after the sharing, from rounding or because no cap was reached, goes to
		' the first non-zero bucket among 0 and 6 to 9.
		If OldEisf(0) + OldEisf(1) <> 0 Then
			For Kod = 0 To 9
				If (Apods(Kod) <> 0) And ((Kod = 0) Or (Kod >= 6)) Then
					Eisf(Kod, 0) = Eisf(Kod, 0) + OldEisf(0) : Eisf(Kod, 1) = Eisf(Kod, 1) + OldEisf(1)
					Exit For
				End If
			Next
		End If
		For Kod = 0 To 9
			' Only buckets with non-zero contributions produce a line.
			If Eisf(Kod, 0) + Eisf(Kod, 1) <> 0 Then
				Dim DtStr As String
				Dim StrOut As String

				StrOut = "2"
				' The line holds ArMhtrErg to 12, the first EariMhtr block to 10, Eafm cut to 9,
				' Eamk, Eepon to 40, Eonoma to 20, EonomPat and EonomMht to 15 each, Egenos plus
				' 1, and "0" when EorioAsf is 1 and "1" otherwise.
				StrOut = StrOut & New String("0", 12 - Len(ArMhtrErg)) & Trim(ArMhtrErg)
				StrOut = StrOut & New String("0", 10 - Len(Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 2).Value, 1, 10)))) & Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 2).Value, 1, 10))
				StrOut = StrOut & VB.Left(Rslt.Fields(Rslt.Fields.Count - 4).Value, 9)
				StrOut = StrOut & Rslt.Fields(Rslt.Fields.Count - 3).Value
				StrOut = StrOut & Rslt.Fields(Rslt.Fields.Count - 8).Value & New String(" ", 40 - Len(Rslt.Fields(Rslt.Fields.Count - 8).Value))
				StrOut = StrOut & Rslt.Fields(Rslt.Fields.Count - 7).Value & New String(" ", 20 - Len(Rslt.Fields(Rslt.Fields.Count - 7).Value))
				StrOut = StrOut & Rslt.Fields(Rslt.Fields.Count - 6).Value & New String(" ", 15 - Len(Rslt.Fields(Rslt.Fields.Count - 6).Value))
				StrOut = StrOut & Rslt.Fields(Rslt.Fields.Count - 5).Value & New String(" ", 15 - Len(Rslt.Fields(Rslt.Fields.Count - 5).Value))
				StrOut = StrOut & CStr(Rslt.Fields(Rslt.Fields.Count - 9).Value + 1)
				StrOut = StrOut & IIf(Rslt.Fields(Rslt.Fields.Count - 10).Value = 1, "0", "1")
				' The bucket index maps to a two-digit code in the file; the order is not the
				' index order (bucket 1 gives "09", bucket 5 gives "08").
				Select Case Kod
					Case 0 : StrOut = StrOut & "01"
					Case 1 : StrOut = StrOut & "09"
					Case 2 : StrOut = StrOut & "03"
					Case 3 : StrOut = StrOut & "04"
					Case 4 : StrOut = StrOut & "05"
					Case 5 : StrOut = StrOut & "08"
					Case 6 : StrOut = StrOut & "10"
					Case 7 : StrOut = StrOut & "11"
					Case 8 : StrOut = StrOut & "06"
					Case 9 : StrOut = StrOut & "14"
				End Select
				If Barea = 1 Then
					StrOut = StrOut & "2"
				Else
					StrOut = StrOut & "1"
				End If
				' Buckets 1, 6 and 8 carry a period: the first day of the start month and the last
				' day, from GetMaxMonthDay, of the end month, with months padded to two digits.
				' Other buckets get 16 zeros.
				If (Kod = 1) Or (Kod = 6) Or (Kod = 8) Then
					Select Case Kod
						Case 1
							StrOut = StrOut & CStr(PrtKin.KanEt(0)) & IIf(PrtKin.KanMon(0) <= 9, "0" & CStr(PrtKin.KanMon(0)), CStr(PrtKin.KanMon(0))) & "01"
							StrOut = StrOut & CStr(PrtKin.KanEt(1)) & IIf(PrtKin.KanMon(1) <= 9, "0" & CStr(PrtKin.KanMon(1)), CStr(PrtKin.KanMon(1))) & CStr(GetMaxMonthDay(PrtKin.KanEt(1), PrtKin.KanMon(1)))
						Case 6
							StrOut = StrOut & CStr(PrtKin.KprEt(0)) & IIf(PrtKin.KprMon(0) <= 9, "0" & CStr(PrtKin.KprMon(0)), CStr(PrtKin.KprMon(0))) & "01"
                            StrOut = StrOut & CStr(PrtKin.KprEt(1)) & IIf(PrtKin.KprMon(1) <= 9, "0" & CStr(PrtKin.KprMon(1)), CStr(PrtKin.KprMon(1))) & CStr(GetMaxMonthDay(PrtKin.KprEt(1), PrtKin.KprMon(1)))
						Case 8
							StrOut = StrOut & CStr(PrtKin.KisEt(0)) & IIf(PrtKin.KisMon(0) <= 9, "0" & CStr(PrtKin.KisMon(0)), CStr(PrtKin.KisMon(0))) & "01"
							StrOut = StrOut & CStr(PrtKin.KisEt(1)) & IIf(PrtKin.KisMon(1) <= 9, "0" & CStr(PrtKin.KisMon(1)), CStr(PrtKin.KisMon(1))) & CStr(GetMaxMonthDay(PrtKin.KisEt(1), PrtKin.KisMon(1)))
					End Select
				Else
					StrOut = StrOut & New String("0", 16)
				End If
				If Kod = 0 Or Kod = 5 Then
                    ' Days are written times 1000 in 6 digits, so 22 days becomes "022000"; only
                    ' buckets 0 and 5 carry days.
                    DtStr = Format(Days(Kod) * 1000, "#####0")
					If Len(DtStr) < 6 Then DtStr = New String("0", 6 - Len(DtStr)) & DtStr
					StrOut = StrOut & DtStr
				Else
					StrOut = StrOut & New String("0", 6)
				End If
                DtStr = Format(Hmeres(Kod), "#####0")
				If Len(DtStr) < 6 Then DtStr = New String("0", 6 - Len(DtStr)) & DtStr
				StrOut = StrOut & DtStr
                DtStr = Format(Apods(Kod), "#######0")
				If Len(DtStr) < 8 Then DtStr = New String("0", 8 - Len(DtStr)) & DtStr
				StrOut = StrOut & DtStr
                DtStr = Format(Eisf(Kod, 0), "#######0")
				If Len(DtStr) < 8 Then DtStr = New String("0", 8 - Len(DtStr)) & DtStr
				StrOut = StrOut & DtStr
                DtStr = Format(Eisf(Kod, 1), "#######0")
				If Len(DtStr) < 8 Then DtStr = New String("0", 8 - Len(DtStr)) & DtStr
				StrOut = StrOut & DtStr
				PrintLine(1, StrOut)
			End If
		Next Kod
		' The buckets are cleared so that the next employee starts from zero.
		For I = 0 To 9
			Hmeres(I) = 0 : Days(I) = 0 : Apods(I) = 0 : Eisf(I, 0) = 0 : Eisf(I, 1) = 0
		Next
		' At EOF the MoveLast above followed by this MoveNext leaves the cursor at EOF again,
		' which ends the caller's loop.
		Rslt.MoveNext()
	End Sub

	''' <summary>
	''' Exports a single Kapod type, with ApodNo 0 also taking Kapod 6, to its own file, and clears
	''' the buckets and totals for each run.
	''' </summary>
	Private Sub WrtRest(ByVal ApodNo As Byte)
		Dim Prtkin As Kinrec
		Prtkin.Initialize()
		Dim Rslt As New Recordset
		Dim ComFnd As Boolean
		Dim TotDays As Short
		Dim Days(9) As Short
		Dim TotApod, Apods(9), Eisf(9, 1), Posost(1), TotEisf(1) As Integer
		Dim ArMhtrErg, ArMhtrCmp, Oerg As String
		Dim Barea As Byte
		'------------------------------------------------
		On Error GoTo ErrOpn

		ComFnd = False
		TotDays = 0
		TotApod = 0
		Oerg = ""
		For I = 0 To 9
			Days(I) = 0
			Apods(I) = 0
			Eisf(I, 0) = 0
			Eisf(I, 1) = 0
		Next
		GetTameia()
		Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Company.Cepon,Company.CafmTayf," & _
			"Ergaz.EorioAsf,Ergaz.Egenos,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht,Ergaz.Eafm,Ergaz.Eamk," & _
			"Ergaz.EariMhtr,Company.Camt From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode" & _
			" Where Kins.Kapod In " & IIf(ApodNo = 0, "(0,6)", "(" & CStr(ApodNo) & ")") & " And " & _
			" Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text) & " And Kins.Ccode='" & Replace(Ccode.Text, "'", "''") & "'"
		Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"
		Rslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			Rslt.MoveFirst()
			Call FixOneApod(Rslt, ApodNo, Prtkin, ComFnd, TotEisf, Posost, Apods, Eisf, TotDays, Days, Barea, TotApod, ArMhtrErg, ArMhtrCmp, Oerg)
			'------------------------------------------------------------
			If ComFnd = False Then FileClose(1) : Kill(FlExtName)
		End If
		GoTo LastOne
ErrOpn:
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
LastOne:
		Rslt.Close()
		Rslt = Nothing
		On Error GoTo 0
	End Sub

	''' <summary>
	''' Finds the company number in Camt the same way WrtTEAYEK does, builds the file name, then
	''' writes a type "1" line per employee and a closing type "2" totals line. For example, month
	''' 7, ApodNo 2 and number "000012345" give "C:\K", the last two year characters, "07", "03" and
	''' "000012345".
	''' </summary>
	Private Sub FixOneApod(ByRef Rslt As Recordset, ByVal ApodNo As Byte, ByRef Prtkin As Kinrec, ByRef ComFnd As Boolean, ByRef TotEisf() As Integer, ByRef Posost() As Integer, ByRef Apods() As Integer, ByRef Eisf(,) As Integer, ByRef TotDays As Short, ByRef Days() As Short, ByRef Barea As Byte, ByRef TotApod As Integer, ByRef ArMhtrErg As String, ByRef ArMhtrCmp As String, ByRef Oerg As String)
		Dim Kod As Byte
		For Kod = 0 To 9
			If EidTam.Text = Mid(Rslt.Fields(Rslt.Fields.Count - 1).Value, Kod * 24 + 1, 4) Then
				ArMhtrCmp = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 1).Value, Kod * 24 + 5, 9))
				If Len(ArMhtrCmp) < 9 Then ArMhtrCmp = New String("0", 9 - Len(ArMhtrCmp)) & ArMhtrCmp
				Exit For
			End If
		Next
		FlExtName = "C:\K" & Strings.Right(Etos.Text, 2) & IIf(Val(Mon.Text) <= 9, "0" & CStr(Val(Mon.Text)), CStr(Val(Mon.Text)))
		Select Case ApodNo
			Case 0
				FlExtName = FlExtName & "01"
			Case 1
				FlExtName = FlExtName & "04"
			Case 2
				FlExtName = FlExtName & "03"
			Case 3
				FlExtName = FlExtName & "05"
			Case 4, 8
				FlExtName = FlExtName & "02"
		End Select
		FlExtName = FlExtName & ArMhtrCmp
		' When GetFile returns False, no file is opened and no line is written.
		If GetFile(Rslt.Fields(0).Value, "") = False Then Exit Sub

		FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

		Do While Rslt.EOF = False
			' One pass is enough here because the totals line comes last; an Ecode change writes
			' the previous employee through WrtOne_Rest.
			If (Oerg <> "") And (Oerg <> Rslt.Fields(1).Value) Then WrtOne_Rest(Rslt, Posost, TotDays, Days, Prtkin, Barea, ArMhtrErg, ArMhtrCmp, TotApod, Eisf, Apods)
			Oerg = Rslt.Fields(1).Value
			Prtkin.Ccode = Rslt.Fields(0).Value
			Prtkin.Ecode = Rslt.Fields(1).Value
			Prtkin.Ketos = Rslt.Fields(2).Value : Prtkin.Kmonth = Rslt.Fields(3).Value : Prtkin.Kapod = Rslt.Fields(4).Value
			LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
			For I = 0 To 11
				For Kod = 0 To 99
					If (Prtkin.KtamCod(I) = Tcod(Kod)) And (Trim(Prtkin.KtamCod(I)) <> "") And (Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0) Then
						SumOne_Rest(ComFnd, Prtkin, Rslt, TotEisf, Eisf, Apods, Days, ArMhtrErg, Barea, Posost)
					End If
				Next
			Next
			Rslt.MoveNext()
		Loop
		' The last employee is written after the loop, because no Ecode change follows it.
		If ComFnd = True Then
			WrtOne_Rest(Rslt, Posost, TotDays, Days, Prtkin, Barea, ArMhtrErg, ArMhtrCmp, TotApod, Eisf, Apods)
			' WrtOne_Rest has left the cursor past the last row; MoveLast makes the fields
			' readable again.
			Rslt.MoveLast()
			Dim StrOut As String
			' The totals line holds the company number to 9, nine zeros, year and month, the type
			' code, "1", TotDays to 6, TotApod to 11, both TotEisf sides to 10, 90 zeros, Sdate as
			' yyyyMMdd and 64 spaces.
			StrOut = "2" & New String("0", 9 - Len(ArMhtrCmp)) & Trim(ArMhtrCmp)
            StrOut = StrOut & New String("0", 9)
			StrOut = StrOut & Etos.Text & IIf(Val(Mon.Text) <= 9, "0" & CStr(Val(Mon.Text)), CStr(Val(Mon.Text)))
            Select Case ApodNo
				Case 0, 5
					StrOut = StrOut & "01"
				Case 1
					StrOut = StrOut & "04"
				Case 2
					StrOut = StrOut & "03"
				Case 3
					StrOut = StrOut & "05"
				Case 4, 8
					StrOut = StrOut & "02"
			End Select
			StrOut = StrOut & "1"
            Dim DtStr As String = Format(TotDays, "#####0")
			If Len(DtStr) < 6 Then DtStr = New String("0", 6 - Len(DtStr)) & DtStr
			StrOut = StrOut & DtStr
            DtStr = Format(TotApod, "#########0")
            If Len(DtStr) < 11 Then DtStr = New String("0", 11 - Len(DtStr)) & DtStr
            StrOut = StrOut & DtStr
            DtStr = Format(TotEisf(0), "########0")
            If Len(DtStr) < 10 Then DtStr = New String("0", 10 - Len(DtStr)) & DtStr
            StrOut = StrOut & DtStr
            DtStr = Format(TotEisf(1), "########0")
            If Len(DtStr) < 10 Then DtStr = New String("0", 10 - Len(DtStr)) & DtStr
            StrOut = StrOut & DtStr
			StrOut = StrOut & New String("0", 90)
			StrOut = StrOut & Format(Sdate, "yyyyMMdd")
			StrOut = StrOut & New String(" ", 64)
			PrintLine(1, StrOut)
			FileClose(1)
		End If
	End Sub

	''' <summary>
	''' Works like SumOne_TEAYEK, with three differences: there is no Hmeres bucket, AtLeast is set,
	''' and the contributions are added per side into TotEisf for the totals line.
	''' </summary>
	Private Sub SumOne_Rest(ByRef ComFnd As Boolean, ByRef Prtkin As Kinrec, ByRef Rslt As Recordset, ByRef TotEisf() As Integer, ByRef Eisf(,) As Integer, ByRef Apods() As Integer, ByRef Days() As Short, ByRef ArMhtrErg As String, ByRef Barea As Byte, ByRef Posost() As Integer)
		Dim Ekm As Byte
		Dim TotKanon As Integer
		Dim Npd As Integer

		AtLeast = True : ComFnd = True
		Posost(0) = Prtkin.Kposost(I, 0) : Posost(1) = Prtkin.Kposost(I, 1) : Barea = Prtkin.Kbarea(I)
		ArMhtrErg = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 2).Value, I * 10 + 1, 10))
		Dim Ypoloip As Byte
		Select Case Prtkin.Kapod
			Case 0, 6 : Ypoloip = 0
			Case 1 : Ypoloip = 3
			Case 2 : Ypoloip = 2
			Case 3 : Ypoloip = 4
			Case 8 : Ypoloip = 1
		End Select
		TotKanon = 0 : Npd = 0
		If Prtkin.Kapod <> 8 Then
			TotKanon = Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)
			Npd = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) + RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) + RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)
			If (Npd <> 0) Then
				Days(5) = Days(5) + Npd
				Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
				For Ekm = 0 To 28
					If Mid(Prtkin.Kstype, Ekm + 2, 1) <> "Α" Then
						Apods(5) = Apods(5) + Prtkin.Ksposo(Ekm, 1)
					End If
				Next
				Eisf(5, 0) = Prtkin.KergazAx(I, 1) : Eisf(5, 1) = Prtkin.KergodAx(I, 1)
			End If
			If Ypoloip = 0 Then Days(Ypoloip) = (Days(Ypoloip) + Prtkin.Kdays) - Npd
			Apods(Ypoloip) = Apods(Ypoloip) + Prtkin.Kmisthos + Prtkin.KprosDoro
			For Ekm = 0 To 28
				If Mid(Prtkin.Kstype, Ekm + 2, 1) <> "Α" Then
					Apods(Ypoloip) = Apods(Ypoloip) + Prtkin.Ksposo(Ekm, 0)
				End If
				If Ekm <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(Ekm)
				If Ekm <= 4 Then If Prtkin.KepTakt(Ekm) = 1 Then Apods(Ypoloip) = Apods(Ypoloip) + Prtkin.KepidAxia(Ekm) Else Apods(9) = Apods(9) + Prtkin.KepidAxia(Ekm)
			Next
			Apods(6) = Apods(6) + Prtkin.Kprim : Apods(8) = Apods(8) + Prtkin.Kisol
			Eisf(Ypoloip, 0) = Eisf(Ypoloip, 0) + Prtkin.KergazAx(I, 0) : Eisf(Ypoloip, 1) = Eisf(Ypoloip, 1) + Prtkin.KergodAx(I, 0)
		Else
			Apods(Ypoloip) = Prtkin.Kanadrom - Prtkin.KanNoEisf
			Eisf(Ypoloip, 0) = Prtkin.KergazAx(I, 0) : Eisf(Ypoloip, 1) = Prtkin.KergodAx(I, 0)
		End If
		' TotEisf(0) takes both KergazAx columns and TotEisf(1) both KergodAx columns.
		TotEisf(0) = TotEisf(0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) : TotEisf(1) = TotEisf(1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
	End Sub

	''' <summary>
	''' Writes the type "1" lines of one employee, with the same cursor step back and forward as
	''' WrtOne_TEAYEK. When a bucket would need more than what remains of bucket 0's contributions,
	''' it is cut to what remains and the sharing stops, so later buckets keep their own amounts and
	''' leftovers are not given out again.
	''' </summary>
	Private Sub WrtOne_Rest(ByRef Rslt As ADODB.Recordset, ByRef Posost() As Integer, ByRef TotDays As Short, ByRef Days() As Short, ByRef Prtkin As Kinrec, ByRef Barea As Byte, ByRef ArMhtrErg As String, ByRef ArMhtrCmp As String, ByRef TotApod As Integer, ByRef Eisf(,) As Integer, ByRef Apods() As Integer)
		Dim Eis As Integer
		Dim Kod As Byte
		If Rslt.EOF Then Rslt.MoveLast() Else Rslt.MovePrevious()
		If Posost(0) + Posost(1) <> 0 Then
			For Kod = 2 To 5
				Apods(Kod) = RoundNum((Eisf(Kod, 0) + Eisf(Kod, 1)) * (1000000 / (Posost(0) + Posost(1))), 0)
			Next
		End If
		Eis = Eisf(0, 0) + Eisf(0, 1)
		For Kod = 0 To 9
			If (Apods(Kod) <> 0) And ((Kod = 0) Or (Kod >= 6)) Then
				' The needed contribution is compared before rounding, unlike in WrtOne_TEAYEK.
				If ((CDbl(Apods(Kod)) * (Posost(0) + Posost(1)) / 1000000) > Eis) Then
					Apods(Kod) = RoundNum((Eis) * (1000000 / (Posost(0) + Posost(1))), 0)
					Eisf(Kod, 0) = RoundNum(Apods(Kod) * (Posost(0) / 1000000), 0) : Eisf(Kod, 1) = RoundNum(Apods(Kod) * (Posost(1) / 1000000), 0)
					Exit For
				Else
					Eisf(Kod, 0) = RoundNum(Apods(Kod) * (Posost(0) / 1000000), 0) : Eisf(Kod, 1) = RoundNum(Apods(Kod) * (Posost(1) / 1000000), 0)
					Eis = Eis - Eisf(Kod, 0) - Eisf(Kod, 1)
				End If
			End If
		Next
		For Kod = 0 To 9
			' TotDays and TotApod add all ten buckets before the zero test, so buckets that are
			' not written still count in the totals.
			TotDays = TotDays + Days(Kod) : TotApod = TotApod + Apods(Kod)
			If Eisf(Kod, 0) + Eisf(Kod, 1) <> 0 Then
				Dim StrOut As String : StrOut = "1"
				' The line holds the company number to 9, nine zeros, the employee number to 9,
				' year and month, a bucket code from its own table (bucket 5 gives "07"), "1", the
				' period or 16 zeros, "01" and the Barea flag.
				StrOut = StrOut & New String("0", 9 - Len(ArMhtrCmp)) & Trim(ArMhtrCmp) & New String("0", 9)
				StrOut = StrOut & New String("0", 9 - Len(ArMhtrErg)) & Trim(ArMhtrErg)
				StrOut = StrOut & Etos.Text & IIf(Val(Mon.Text) <= 9, "0" & CStr(Val(Mon.Text)), CStr(Val(Mon.Text)))
                Select Case Kod
                    Case 0
                        StrOut = StrOut & "01"
                    Case 1
                        StrOut = StrOut & "02"
                    Case 2
                        StrOut = StrOut & "03"
                    Case 3
                        StrOut = StrOut & "04"
                    Case 4
                        StrOut = StrOut & "05"
                    Case 5
                        StrOut = StrOut & "07"
                    Case 6
                        StrOut = StrOut & "08"
                    Case 7
                        StrOut = StrOut & "09"
                    Case 8
                        StrOut = StrOut & "10"
                    Case 9
                        StrOut = StrOut & "11"
                End Select
                StrOut = StrOut & "1"
				If (Kod = 1) Or (Kod = 6) Or (Kod = 8) Then
					Select Case Kod
						Case 1
                            StrOut = StrOut & CStr(Prtkin.KanEt(0)) & IIf(Prtkin.KanMon(0) <= 9, "0" & CStr(Prtkin.KanMon(0)), CStr(Prtkin.KanMon(0))) & "01"
                            StrOut = StrOut & CStr(Prtkin.KanEt(1)) & IIf(Prtkin.KanMon(1) <= 9, "0" & CStr(Prtkin.KanMon(1)), CStr(Prtkin.KanMon(1))) & CStr(GetMaxMonthDay(Prtkin.KanEt(1), Prtkin.KanMon(1)))
						Case 6
                            StrOut = StrOut & CStr(Prtkin.KprEt(0)) & IIf(Prtkin.KprMon(0) <= 9, "0" & CStr(Prtkin.KprMon(0)), CStr(Prtkin.KprMon(0))) & "01"
                            StrOut = StrOut & CStr(Prtkin.KprEt(1)) & IIf(Prtkin.KprMon(1) <= 9, "0" & CStr(Prtkin.KprMon(1)), CStr(Prtkin.KprMon(1))) & CStr(GetMaxMonthDay(Prtkin.KprEt(1), Prtkin.KprMon(1)))
						Case 8
                            StrOut = StrOut & CStr(Prtkin.KisEt(0)) & IIf(Prtkin.KisMon(0) <= 9, "0" & CStr(Prtkin.KisMon(0)), CStr(Prtkin.KisMon(0))) & "01"
                            StrOut = StrOut & CStr(Prtkin.KisEt(1)) & IIf(Prtkin.KisMon(1) <= 9, "0" & CStr(Prtkin.KisMon(1)), CStr(Prtkin.KisMon(1))) & CStr(GetMaxMonthDay(Prtkin.KisEt(1), Prtkin.KisMon(1)))
					End Select
                Else
                    StrOut = StrOut & New String("0", 16)
				End If
                StrOut = StrOut & "01"
                If Barea = 1 Then StrOut = StrOut & "2" Else StrOut = StrOut & "1"
                Dim DtStr As String
                If Kod = 0 Or Kod = 5 Then
                    ' Days are written as plain 3-digit counts here, not times 1000 as in
                    ' WrtOne_TEAYEK.
                    DtStr = Format(Days(Kod), "##0")
                    If Len(DtStr) < 3 Then DtStr = New String("0", 3 - Len(DtStr)) & DtStr
                    StrOut = StrOut & DtStr
                Else
                    StrOut = StrOut & "000"
                End If
                ' Followed by the amount to 9, both contribution sides to 8, 72 zeros, the
                ' EorioAsf flag, 9 zeros, Eepon to 30, Eonoma to 20 and Eamk.
                DtStr = Format(Apods(Kod), "#######0")
                If Len(DtStr) < 9 Then DtStr = New String("0", 9 - Len(DtStr)) & DtStr
                StrOut = StrOut & DtStr
                DtStr = Format(Eisf(Kod, 0), "#######0")
                If Len(DtStr) < 8 Then DtStr = New String("0", 8 - Len(DtStr)) & DtStr
                StrOut = StrOut & DtStr
                DtStr = Format(Eisf(Kod, 1), "#######0")
                If Len(DtStr) < 8 Then DtStr = New String("0", 8 - Len(DtStr)) & DtStr
                StrOut = StrOut & DtStr
                StrOut = StrOut & New String("0", 72)
                StrOut = StrOut & IIf(Rslt.Fields(Rslt.Fields.Count - 10).Value = 1, "0", "1")
				StrOut = StrOut & New String("0", 9)
				StrOut = StrOut & Rslt.Fields(Rslt.Fields.Count - 8).Value & New String(" ", 30 - Len(Rslt.Fields(Rslt.Fields.Count - 8).Value))
				StrOut = StrOut & Rslt.Fields(Rslt.Fields.Count - 7).Value & New String(" ", 20 - Len(Rslt.Fields(Rslt.Fields.Count - 7).Value))
				StrOut = StrOut & Rslt.Fields(Rslt.Fields.Count - 3).Value
				PrintLine(1, StrOut)
			End If
		Next Kod
		For I = 0 To 9
			Days(I) = 0 : Apods(I) = 0 : Eisf(I, 0) = 0 : Eisf(I, 1) = 0
		Next
		Rslt.MoveNext()
	End Sub

	''' <summary>
	''' Lists every Tam row as "code name|" in Tper order, the same order GetTameia reads, so
	''' position K in ScrStr lines up with the K-th entry. ScrStr is cleared first, so F10 stays
	''' blocked until a new selection is made.
	''' </summary>
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		Dim Rslt As New Recordset
		Dim List As String = ""
		Dim Caption As String
		Dim X, Y As Short
		ScrStr = ""
		Caption = "Επιλογή Ταμείων"
		Rslt.Open("Select Tcode,Tper From Tam Order By Tper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			Rslt.MoveFirst()
			While Rslt.EOF = False
				List = List & Trim(Rslt.Fields(0).Value) & " " & Trim(Rslt.Fields(1).Value) & "|"
				Rslt.MoveNext()
			End While
		End If
		Rslt.Close()
		If List <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			' Centres Lbscroll in the main window's client area.
			X = (MainClWid - Lbscroll.Width) / 2 : Y = (MainClHei - Lbscroll.Height) / 2
			Lbscroll.InitScroll(X, Y, Caption, List, True)
		End If
		' F4 keeps Activated from taking up an F3 pick or moving the focus to Ccode when the form
		' becomes active again.
		KeyPr = System.Windows.Forms.Keys.F4
		Rslt = Nothing
	End Sub
End Class
