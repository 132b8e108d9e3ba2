' Edits one row of the Tam table in the mode held in Ergasia(9): 1 inserts, 2 changes, 3 deletes
' and 4 copies an existing row under a new Tcode. TamDt_Load reads the row for Gcode(9) and fills
' the fields. Unless MasterCode is set, it also locks most fields once that code is found inside
' Ergaz or Kins rows. SaveBut_Click then writes the fields back with a single Insert, Update or
' Delete. TamDt_KeyDown drives field and tab navigation and opens the code search. The last key it
' saw, kept in KeyPr, tells TamDt_Activated whether to take the picked code from Gcode(1) or to
' reset focus.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class TamDt
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Key code left by the last TamDt_KeyDown call; Enter, F10 and the handled Up/Down set it to
	''' 0, and F3 leaves it at Keys.F3 so activation after the search reads Gcode(1).
	''' </summary>
	Dim KeyPr As Short
	''' <summary>
	''' False while a YesNo list is dropped down, so Up/Down move inside the list instead of between
	''' fields.
	''' </summary>
	Dim KeysEnable As Boolean
	Dim FldCnt As Short
	''' <summary>
	''' True when Gcode(9) occurs in any Ergaz.EtamCod or Kins.KtamCod value; then most fields are
	''' locked and deleting is blocked.
	''' </summary>
	Dim RecUsed As Boolean
	''' <summary>
	''' Window slot filled by FindNextWind; 255 means no slot, so the form is centred and no slot is
	''' cleared on close.
	''' </summary>
	Dim Pos As Byte
	Dim AdoRslt As Recordset = New ADODB.Recordset
	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		Dim LinksFrm As InterLinks = New InterLinks()
		' Menu entries are separated by "|" and LbPopUp returns the chosen 1-based entry in
		' PopSelected; Exit or a cancelled menu falls to Case Else.
		PopStr = "OnLine Βοήθεια|Εργατικά (Internet)|Ασφαλιστικά (Internet)|Συχνές Ερωτήσεις (Internet)|Εκπαιδευτικά Βίντεο (Internet)|Εξοδος|"
		LbPopUp.ShowDialog()
		Select Case PopSelected
			Case 1
				LoadHelp()
			Case 2
				InterLink = 6
				LinksFrm.MdiParent = Main
				LinksFrm.Show()
			Case 3
				InterLink = 7
				LinksFrm.MdiParent = Main
				LinksFrm.Show()
			Case 4
				InterLink = 8
				LinksFrm.MdiParent = Main
				LinksFrm.Show()
			Case 5
				InterLink = 9
				InterVideo = True
				LoadHelp()
			Case Else
				Exit Sub
		End Select
		' Every choice except plain help (1) is also passed to InterReport.
		If PopSelected > 1 Then
			InterReport()
		End If
	End Sub
	''' <summary>
	''' Only enabled in change mode (see the end of TamDt_Load).
	''' </summary>
	Private Sub IstBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IstBut.Click
		TamIstSrch.MdiParent = Main
		TamIstSrch.Show()
	End Sub
	Private Sub KrCode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KrCode.Enter
		KrCode.SelectionStart = 0
		KrCode.SelectionLength = KrCode.MaxLength
	End Sub
	Private Sub KrCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KrCode.Leave
		' An empty box becomes "0" so the CLng(KrCode.Text) in SaveBut_Click gets a number.
		If Trim(KrCode.Text) = "" Then
			KrCode.Text = "0"
		End If
		FixNumTxt(KrCode, 0, False)
	End Sub
	Private Sub TamTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TamTab.SelectedIndexChanged
		Static LastTab As Short = TamTab.SelectedIndex
		' When the user switches tab, focus moves into the new page unless the active control
		' already sits there (TabIndex 0–5 for page 0, 6–9 for page 1).
		Select Case TamTab.SelectedIndex
			Case 0
				If ActiveControl.TabIndex >= 0 And ActiveControl.TabIndex <= 5 Then
				Else
					' In copy mode Tcode must be typed first, so focus goes there; otherwise Tper
					' is the first editable field.
					If Ergasia(9) = 4 Then
						Tcode.Focus()
					Else
						Tper.Focus()
					End If
				End If
			Case 1
				If ActiveControl.TabIndex >= 6 And ActiveControl.TabIndex <= 9 Then
				Else
					If YesNo(0).Enabled Then
						YesNo(0).Focus()
					End If
				End If
		End Select
		LastTab = TamTab.SelectedIndex
	End Sub
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' Focus is moved to Ttameio first because the F3 branch only opens the search when the
		' active control's name starts with "Ttameio".
		Ttameio.Focus()
		TamDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
	End Sub
	Private Sub TamDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If WindowState = FormWindowState.Minimized Then
			Exit Sub
		End If
		' When the form is reactivated after the fund-code search, Gcode(1) is
		' looked up as the fund code.
		If KeyPr = Keys.F3 Then
			If Trim(Gcode(1)) <> "" Then
				Ttameio.Text = Trim(Gcode(1))
				LoadTamCod()
			End If
			Tpaket.Focus()
		End If
		' KeyPr is 0 on first load and after Enter, F10 or a handled Up/Down, so activation then
		' returns to page 0 and the first enabled field.
		If KeyPr = 0 Then
			TamTab.SelectedIndex = 0
			If Tcode.Enabled = False Then
				Tper.Focus()
			Else
				Tcode.Focus()
			End If
		End If
	End Sub
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Clicking any inner control reactivates the form, except Find and buttons, whose own
		' handlers manage focus.
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
	End Sub
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		Activate()
	End Sub
	Private Sub TamDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrHnd
		' Προσθήκη click events σε όλα τα controls για το activate της φόρμας
		Dim ctrlList As New List(Of Control)
		' GetNextControl walks every control in tab order, nested ones included, until it returns
		' Nothing.
		Dim nextGroupBox As Control = GetNextControl(Me, True)
		ctrlList.Add(nextGroupBox)
		Do While nextGroupBox IsNot Nothing
			nextGroupBox = GetNextControl(nextGroupBox, True)
			If nextGroupBox IsNot Nothing Then
				ctrlList.Add(nextGroupBox)
			End If
		Loop
		For Each ctrl As Control In ctrlList
			AddHandler ctrl.Click, AddressOf ForAll_Click
		Next
		KeyPr = 0
		KeysEnable = True
		RecUsed = False
		FindNextWind(False, Pos)
		' Without a free slot the form is centred in the main client area; otherwise the slot's
		' stored twip position is converted to pixels.
		If Pos = 255 Then
			Left = (MainClWid - Width) / 2
			Top = (MainClHei - Height) / 2
		Else
			Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
			Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
		End If
		FixColors(Me)
		Select Case Ergasia(9)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select
		Me.Text = SaveBut.Text + " Ταμείου"
		' FldCnt is what Lbmodule.KeyDown/KeyUp use to wrap field navigation.
		CountCtrls(Me, FldCnt)
		If Ergasia(9) <> 1 Then
			' The outer join adds Codes.Cline as the last column; the Codes key is "10" followed
			' by the fund code, e.g. Ttameio "0001" matches Ccode "100001". Cline is Null when no
			' code row exists.
			AdoRslt.Open("Select Tam.*,Codes.Cline From Tam Left Outer Join Codes On '10'+Tam.Ttameio=Codes.Ccode Where Tcode='" + SqlText(Gcode(9)) + "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				' In copy mode Tcode stays empty so the user must enter the new key.
				If Ergasia(9) <> 4 Then
					Tcode.Text = Trim(AdoRslt.Fields(0).Value)
				End If
				Tper.Text = Trim(AdoRslt.Fields(1).Value)
				Ttameio.Text = AdoRslt.Fields(5).Value
				If IsDBNull(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value) = False Then
					' The description is cut out of Cline at the start and length configured for
					' code table 10.
					TtamLekt.Text = Mid(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
				End If
				Tpaket.Text = AdoRslt.Fields(7).Value
				YesNo(0).SelectedIndex = AdoRslt.Fields(2).Value
				YesNo(1).SelectedIndex = AdoRslt.Fields(3).Value
				YesNo(2).SelectedIndex = AdoRslt.Fields(4).Value
				YesNo(3).SelectedIndex = AdoRslt.Fields(6).Value
				YesNo(4).SelectedIndex = AdoRslt.Fields(8).Value
				YesNo(5).SelectedIndex = AdoRslt.Fields(9).Value
				YesNo(6).SelectedIndex = AdoRslt.Fields(10).Value
				YesNo(7).SelectedIndex = AdoRslt.Fields(11).Value
				KrKae.Text = Trim(AdoRslt.Fields(12).Value)
				KrCode.Text = AdoRslt.Fields(13).Value
				Dpaket.Text = Trim(AdoRslt.Fields(14).Value)
			Else
				ErrMess(8, "", "", 0)
				' Close is posted with BeginInvoke because the form cannot be closed while its
				' Load handler is still running.
				BeginInvoke(New MethodInvoker(AddressOf Close))
			End If
			AdoRslt.Close()
			' A usage check only matters for change and delete; copy creates a new key.
			If Ergasia(9) <> 4 Then
				Select Case Appl.AccSql
					Case 0
						' Both branches count rows whose code column contains Gcode(9) as a
						' substring, using Instr for AccSql 0 and PatIndex for AccSql 1.
						AdoRslt.Open("Select Count(*) From Ergaz Where Instr(1,EtamCod,'" + SqlText(Gcode(9)) + "')<>0", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
					Case 1
						AdoRslt.Open("Select Count(*) From Ergaz Where PatIndex('%" + SqlText(Gcode(9)) + "%',EtamCod)<>0", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				End Select
				RecUsed = AdoRslt.Fields(0).Value > 0
				AdoRslt.Close()
				' Kins is only queried when Ergaz found no use.
				If RecUsed = False Then
					Select Case Appl.AccSql
						Case 0
							AdoRslt.Open("Select Count(*) From Kins Where Instr(1,KtamCod,'" + SqlText(Gcode(9)) + "')<>0", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
						Case 1
							AdoRslt.Open("Select Count(*) From Kins Where PatIndex('%" + SqlText(Gcode(9)) + "%',KtamCod)<>0", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
					End Select
					RecUsed = AdoRslt.Fields(0).Value > 0
					AdoRslt.Close()
				End If
				If RecUsed = True And MasterCode = False Then
					Ttameio.Enabled = False
					' With Option Strict Off, 0 Or True gives -1 (True) and 0 Or False gives 0, so
					' Tpaket stays editable only for fund "0001" with an empty Tpaket.
					Tpaket.Enabled = (0 Or (Ttameio.Text = "0001" And Trim(Tpaket.Text) = ""))
					TtamLekt.Enabled = False
					Find.Enabled = False
					YesNo(0).Enabled = False
					YesNo(3).Enabled = False
					YesNo(4).Enabled = False
					YesNo(5).Enabled = False
					YesNo(6).Enabled = False
					YesNo(7).Enabled = False
				End If
			End If
		Else
			KrCode.Text = "0"
		End If
		' The key field is editable only when a new row is created (insert or copy).
		Tcode.Enabled = Ergasia(9) = 1 Or Ergasia(9) = 4
		If RecUsed = True Then
			' A record in use cannot be deleted; in the other modes saving stays allowed.
			SaveBut.Enabled = Ergasia(9) <> 3
		End If
		If Ergasia(9) = 1 Then
			YesNo(0).SelectedIndex = 0 'Πιό χρήσιμο η αρχικοποίηση σε 0 για το νέο
			YesNo(1).SelectedIndex = 0
			YesNo(2).SelectedIndex = 0
			YesNo(3).SelectedIndex = 1
			YesNo(4).SelectedIndex = 1
			YesNo(5).SelectedIndex = 0
			YesNo(6).SelectedIndex = 1
			YesNo(7).SelectedIndex = 1
		End If
		IstBut.Enabled = Ergasia(9) = 2
		On Error GoTo 0
		Exit Sub
ErrHnd:
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		' Any error is shown and execution continues with the next statement, so the form still
		' opens with whatever was loaded.
		Resume Next
	End Sub
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	Private Sub TamDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case Keys.Enter
				eventArgs.Handled = True
				' Lbmodule moves focus to the next field, and FindTab then shows the tab page
				' holding that field.
				Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
				FindTab()
				KeyCode = 0
				KeysEnable = True
			Case Keys.Down
				If KeysEnable = True Then
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
					FindTab()
					KeyCode = 0
				End If
			Case Keys.Up
				If KeysEnable = True Then
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
					FindTab()
					KeyCode = 0
				End If
			Case Keys.PageUp
				eventArgs.Handled = True
				' Tab paging wraps: PageUp on page 0 goes to the last page, and PageDown on the
				' last page goes to page 0.
				If TamTab.SelectedIndex > 0 Then
					TamTab.SelectedIndex = TamTab.SelectedIndex - 1
				Else
					TamTab.SelectedIndex = TamTab.TabPages.Count - 1
				End If
			Case Keys.PageDown
				eventArgs.Handled = True
				If TamTab.SelectedIndex < TamTab.TabPages.Count - 1 Then
					TamTab.SelectedIndex = TamTab.SelectedIndex + 1
				Else
					TamTab.SelectedIndex = 0
				End If
			Case Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case Keys.F1
				eventArgs.Handled = True
				LoadHelp()
			Case Keys.F3
				eventArgs.Handled = True
				If Strings.Left(ActiveControl.Name, 7) = "Ttameio" Then
					' CodeSelected 10 tells the search form which code table to list; the chosen
					' code comes back in Gcode(1) and is read in TamDt_Activated.
					CodeSelected = 10
					LbCodesSrch.MdiParent = Main
					LbCodesSrch.Show()
				End If
			Case Keys.F6
				eventArgs.Handled = True
				If IstBut.Enabled = True Then
					TamIstSrch.MdiParent = Main
					TamIstSrch.Show()
				End If
			Case Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		KeyPr = KeyCode
	End Sub
	Private Sub TamDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If Pos <> 255 Then
			' Clearing the slot position frees it for the next window that FindNextWind places.
			WinPos(1, Pos).Top = 0
			WinPos(1, Pos).Left = 0
		End If
		TamIstSrch.Close()
		AdoRslt = Nothing
		' TamIstDt is only closed when Ergasia(10) is nonzero.
		If Ergasia(10) <> 0 Then
			TamIstDt.Close()
		End If
	End Sub
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim RecInv As Boolean
		If Ergasia(9) <> 3 Then
			' And binds tighter than Or, so Tcode, Tper and Ttameio are always required, and
			' Tpaket only when Ttameio is "0001".
			If Trim(Tcode.Text) = "" Or Trim(Tper.Text) = "" Or Trim(Ttameio.Text) = "" Or Trim(Tpaket.Text) = "" And Trim(Ttameio.Text) = "0001" Then
				ErrMess(11, "", "", 0)
				Exit Sub
			End If
		End If
		RecInv = False
		On Error GoTo ErrHnd
		Select Case Ergasia(9)
			Case 1, 4
				' Insert and copy write the same statement; an empty Tpaket is stored as a single
				' space, as in the Update.
				MisCon.Execute("Insert Into Tam (Tcode,Tper,TtamEpag,Tbarea,TtamEpik,Ttameio,TallKin,Tpaket,Ttekm,Tcalc,Tplaf,Tasf,KrKae,KrCode,Dpaket) " + "Values ('" & SqlText(Tcode.Text) & "','" & SqlText(Tper.Text) & "'," & YesNo(0).SelectedIndex & "," & YesNo(1).SelectedIndex & "," & YesNo(2).SelectedIndex & ",'" & SqlText(Ttameio.Text) & "'," & YesNo(3).SelectedIndex & ",'" & IIf(Tpaket.Text <> "", SqlText(Tpaket.Text), " ") & "'," & YesNo(4).SelectedIndex & "," & YesNo(5).SelectedIndex & "," & YesNo(6).SelectedIndex & "," & YesNo(7).SelectedIndex & ",'" & SqlText(KrKae.Text) & "'," & CLng(KrCode.Text) & ",'" & SqlText(Dpaket.Text) & "')", , CommandTypeEnum.adCmdText)
			Case 2
				MisCon.Execute("Update Tam Set Tper='" & SqlText(Tper.Text) & "',Ttameio='" & SqlText(Ttameio.Text) & "',Tpaket='" & IIf(Tpaket.Text <> "", SqlText(Tpaket.Text), " ") & "',TtamEpag=" & YesNo(0).SelectedIndex & ",Tbarea=" & YesNo(1).SelectedIndex & ",TtamEpik=" & YesNo(2).SelectedIndex & ",TallKin=" & YesNo(3).SelectedIndex & ",Ttekm=" & YesNo(4).SelectedIndex & ",Tcalc=" & YesNo(5).SelectedIndex & ",Tplaf=" & YesNo(6).SelectedIndex & ",Tasf=" & YesNo(7).SelectedIndex & ",KrKae='" & SqlText(KrKae.Text) & "',KrCode=" & CLng(KrCode.Text) & ",Dpaket='" & SqlText(Dpaket.Text) & "' Where Tcode='" & SqlText(Tcode.Text) & "'", , CommandTypeEnum.adCmdText)
			Case 3
				MisCon.Execute("Delete From Tam Where Tcode='" & SqlText(Tcode.Text) & "'", , CommandTypeEnum.adCmdText)
				' If the Tam delete raised an error, the handler set RecInv and Resume Next lands
				' here, so the TamIst rows are kept.
				If RecInv = False Then
					MisCon.Execute("Delete From TamIst Where Icode='" & SqlText(Tcode.Text) & "'", , CommandTypeEnum.adCmdText)
				End If
		End Select
		On Error GoTo 0
		' The form closes only when no statement failed, leaving failed input on screen.
		If RecInv = False Then
			Me.Close()
		End If
		Exit Sub
ErrHnd:
		' For this error number message 7 is shown and RecInv keeps the form open for correction.
		' Any other error is reported, execution resumes, and the form also stays open.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
		Else
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
		RecInv = True
		Resume Next
	End Sub
	Private Sub FindTab()
		' Tab indexes 0–6 belong to page 0 and 7–14 to page 1; other indexes leave the page
		' unchanged.
		Select Case ActiveControl.TabIndex
			Case 0 To 6
				TamTab.SelectedIndex = 0
			Case 7 To 14
				TamTab.SelectedIndex = 1
		End Select
	End Sub
	Private Sub LoadTamCod()
		Dim TamCode As Recordset = New ADODB.Recordset
		' An empty code only clears the description; a code missing from Codes clears both boxes.
		If Trim(Ttameio.Text) = "" Then
			TtamLekt.Text = ""
		Else
			TamCode.Open("Select Cline From Codes Where Ccode='10" + SqlText(Ttameio.Text) + "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If TamCode.RecordCount > 0 Then
				TtamLekt.Text = Mid(TamCode.Fields(0).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
			Else
				Ttameio.Text = ""
				TtamLekt.Text = ""
			End If
			TamCode.Close()
			TamCode = Nothing
		End If
	End Sub
	Private Sub Tcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Leave
		' Short codes are left-padded with zeros to four characters, e.g. "7" becomes "0007";
		' longer codes are left as typed.
		If Len(Tcode.Text) < 4 Then
			Tcode.Text = New String("0"c, 4 - Len(Tcode.Text)) + Tcode.Text
		End If
	End Sub
	Private Sub Ttameio_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ttameio.Leave
		LoadTamCod()
	End Sub
	Private Sub YesNo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YesNo.DropDown
		KeysEnable = False
	End Sub
	Private Sub YesNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YesNo.Leave
		KeysEnable = True
	End Sub
	Private Sub LoadHelp()
		HlpFlName = "TamDt"
		HlpScrName = "Διαχείριση Ταμείων"
		' MasterCode opens the help text for editing; other users get the viewer.
		If MasterCode = True Then
			HelpEdit.MdiParent = Main
			HelpEdit.Show()
		Else
			HelpShow.MdiParent = Main
			HelpShow.Show()
		End If
	End Sub
	Private Function SqlText(ByVal Value As String) As String
		' Each single quote is doubled so the value can sit inside a quoted SQL literal, e.g.
		' O'Neil becomes O''Neil.
		Return Replace(Value, "'", "''")
	End Function
End Class
