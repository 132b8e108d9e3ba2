Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class RepParsDt
	Inherits System.Windows.Forms.Form
	
	Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset 'Recordset για τα αποτελέσματα
	
	Dim KeyPr As Short 'Καταχώριση τελευταίου key για KeyDown, KeyUp
	Dim KeysEnable As Boolean 'True=Ενεργοποίηση KeyDown, KeyUp
	Dim FldCnt As Short 'Αριθμός πεδίων
	Dim Pos As Byte 'Θέση επόμενης φόρμας
	Dim RecUsed As Boolean 'Περιεχόμενο του αρχείου RepDet που σχετίζεται με τη δεδομένη εγγραφή
	Dim Orfile As Short 'Παλαιό αρχείο
	Dim FldEpil As String 'Περιεχόμενο ComboBox Epil επιλογής πεδίου
	Dim IdxEpil As String 'Περιεχόμενο ComboBox Epil επιλογής INDEX
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		If Pfile.SelectedIndex = -1 Then Exit Sub
		Ptype.Focus()
		' F3 opens the list only when Ptype is active, so focus moves there first.
		RepParsDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	'UPGRADE_WARNING: Event RepParsDt.Activate may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub RepParsDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Fld As String
		Dim FileID As Byte
		Dim FldID As Byte
		Dim CrPos As Short
		
		If Me.WindowState = Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		' KeyPr keeps Keys.F3 after F3 opens the field list, so the next
		' activation with Ptype active and ScrSel non-zero inserts the chosen field.
		If KeyPr = System.Windows.Forms.Keys.F3 AndAlso Me.ActiveControl.Name = "Ptype" And Lbprog.ScrSel <> 0 Then
			' FldEpil holds fixed 24-character entries with the field name in characters 4 to 23
			' of each. ScrSel is 1-based, so ScrSel = 3 reads Mid(FldEpil, 52, 20).
			Fld = Mid(FldEpil, ((Lbprog.ScrSel - 1) * 24) + 4, 20)
			Lbreport.FindFld(Fld, FileID, FldID)
			CrPos = Ptype.SelectionStart - (Len(Ptype.Text) - Len(LTrim(Ptype.Text)))
			Ptype.Text = Trim(Ptype.Text)
			If CrPos < 0 Then CrPos = 0
			If CrPos > Len(Ptype.Text) Then CrPos = Len(Ptype.Text)
			' Only fields of type 1 are inserted, and only when the trimmed name still fits within
			' Ptype's 320-character limit.
			If Lbreport.Rep(FileID).FldType(FldID) = 1 And Len(Ptype.Text) + Len(Trim(Fld)) <= Ptype.MaxLength Then
				Ptype.Text = Strings.Left(Ptype.Text, CrPos) & Trim(Fld) & Strings.Right(Ptype.Text, Len(Ptype.Text) - CrPos)
				Ptype.SelectionStart = CrPos + Len(Trim(Fld))
			End If
			' The pick has been used, so a later activation does not insert it again.
			KeyPr = -1
		End If
		
		' KeyPr is 0 only on first activation, so focus goes to the first editable field.
		If KeyPr = 0 Then
			If Pcode.Enabled = False Then
				Pper.Focus()
			Else
				Pcode.Focus()
			End If
		End If
	End Sub
	
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If Strings.Left(sender.Name, 4) = "Find" Then Exit Sub
		If (TypeOf sender Is System.Windows.Forms.Button) Then Exit Sub
		
		Me.Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub
	
	
	Private Sub RepParsDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo L0
		
		'-----------------------------
		Dim ctrls As New List(Of System.Windows.Forms.Control)
		Dim ctl As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
		ctrls.Add(ctl)
		Do While Not (ctl Is Nothing)
			ctl = Me.GetNextControl(ctl, True)
			If Not (ctl Is Nothing) Then
				ctrls.Add(ctl)
			End If
		Loop
		For Each ctl In ctrls
			AddHandler ctl.Click, AddressOf ForAll_Click
		Next
		'------------------------------
		
		
		KeyPr = 0
		KeysEnable = True
		RecUsed = False
		Orfile = -1
		
		CountCtrls(Me, FldCnt)
		
		FindNextWind(False, Pos)
		' 255 means no window slot is free, so the form is centred.
		If Pos = 255 Then 'Αν δεν πρόκειται να ανοίξει άλλη φόρμα
			Me.Left = (MainClWid - Me.Width) / 2
			Me.Top = (MainClHei - Me.Height) / 2
		Else
			Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
			Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
		End If
		
		FixColors(Me)
		
		'Τίτλος φόρμας ανάλογα με την εργασία τις οποίες επιτρέπονται
		Select Case Ergasia(22)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select
		Me.Text = SaveBut.Text & " Τύπων Υπολογισμού"
		
		If Ergasia(22) <> 1 Then
			AdoRslt.Open("Select * From RepPars Where Pcode='" & Replace(Gcode(22), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				' In copy mode the code stays empty, so the user must enter a new key for the
				' Insert.
				If Ergasia(22) <> 4 Then Pcode.Text = Trim(AdoRslt.Fields(0).Value)
				Pper.Text = Trim(AdoRslt.Fields(1).Value)
				Pfile.SelectedIndex = AdoRslt.Fields(2).Value
				' Loads the field list for the stored file so F3 works on an existing formula.
				Pfile_Leave(Pfile, New System.EventArgs())
				' This must follow Pfile_Leave, because Orfile starts at -1, so that call always
				' clears Ptype.Text.
				Ptype.Text = AdoRslt.Fields(3).Value & AdoRslt.Fields(4).Value & AdoRslt.Fields(5).Value & AdoRslt.Fields(6).Value & AdoRslt.Fields(7).Value
			Else
				ErrMess(8, "", "", 0)
				'UPGRADE_NOTE: An Unload statement with the CancelEventArgs parameter is not supported. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="21704262-6BB6-4BC3-90CA-22507BFFAE19"'
				Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
			End If
			AdoRslt.Close()
			
			'Έλεγχος αν ο συγκεκριμένος τύπος υπολογισμού χρησιμοποιείται (από το RepDet)
			If Ergasia(22) = 3 Then
				' A formula referenced by any RepDet row cannot be deleted. RecUsed disables
				' SaveBut only in delete mode.
				AdoRslt.Open("Select Count(*) From RepDet Where RfldPars='" & Replace(Gcode(22), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				RecUsed = AdoRslt.Fields(0).Value > 0
				AdoRslt.Close()
			End If
			
		End If
		
		' Pcode is the key of the Update and Delete, so it can be edited only on insert or copy.
		Pcode.Enabled = (Ergasia(22) = 1 Or Ergasia(22) = 4)
		Pfile.Enabled = (Ergasia(22) = 1 Or Ergasia(22) = 4)
		
		If RecUsed = True Then
			SaveBut.Enabled = (Ergasia(22) <> 3)
		End If
		
		On Error GoTo 0
		Exit Sub
L0: 
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		' Any load error is shown and loading continues with the next statement.
		Resume Next
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub RepParsDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter 'Μετατροπή σε TAB
				eventArgs.Handled = True
				'Έλεγχος αν βρίσκεται στο Ptype
				If Me.ActiveControl.Name <> "Ptype" Then
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					' Resetting KeyCode keeps KeyPr from matching F3 or 0 on the next activation.
					KeyCode = 0
					KeysEnable = True
				End If
			Case System.Windows.Forms.Keys.Up
				If KeysEnable = True Then
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Down
				If KeysEnable = True Then
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F1
				eventArgs.Handled = True
				'Βοήθεια
				ParsHlp.MdiParent = Main
				ParsHlp.Show()
			Case System.Windows.Forms.Keys.F3 'Αναζήτηση
				eventArgs.Handled = True
				'Έλεγχος αν έχει επιλεγεί αρχείο
				If Pfile.SelectedIndex = -1 Then Exit Sub
				'Εμφάνιση ComboBox επιλογής πεδίου
				If Me.ActiveControl.Name = "Ptype" Then
					Lbscroll.MdiParent = Main
					Lbscroll.Show()
					Lbscroll.InitScroll(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Ptype.Left), VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Ptype.Top), "Επιλογή Πεδίου", FldEpil, False)
				End If
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		
		KeyPr = KeyCode
	End Sub
	
	Private Sub RepParsDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Frees this form's window slot.
		If Pos <> 255 Then
			WinPos(1, Pos).Top = 0
			WinPos(1, Pos).Left = 0
		End If
		CompSel = True
		AdoRslt = Nothing
	End Sub
	
	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		'Βοήθεια
		ParsHlp.MdiParent = Main
		ParsHlp.Show()
	End Sub
	
	'Απενεργοποίηση KeyDown, KeyUp
	'UPGRADE_WARNING: Event Ptype.Enter may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub Ptype_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ptype.Enter
		' Up and Down stay inside the multiline formula box instead of moving between fields.
		KeysEnable = False
	End Sub
	
	'Ενεργοποίηση KeyDown, KeyUp
	Private Sub Ptype_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ptype.Leave
		KeysEnable = True
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim Fld As String
		Dim ErrFound As Boolean
		
		' F10 calls this directly, so a disabled button must still be refused here.
		If SaveBut.Enabled = False Then Exit Sub
		
		' Delete skips the required-field check.
		If Ergasia(22) <> 3 Then
			If Trim(Pcode.Text) = "" Or Trim(Pper.Text) = "" Or Pfile.SelectedIndex = -1 Or Trim(Ptype.Text) = "" Then
				'Κάποιο από τα υποχρεωτικά πεδία δεν έχει συμπληρωθεί
				ErrMess(11, "", "", 0)
				Exit Sub
			End If
		End If
		
		ErrFound = False
		Fld = Trim(Ptype.Text)
		' The formula is validated before any write, in every mode including delete.
		If CheckPars(Fld, DtPars) = False Then Exit Sub
		
		On Error GoTo L0
		Select Case Ergasia(22)
			Case 1, 4
				' The formula is split into five 64-character columns (5 × 64 = 320 =
				' Ptype.MaxLength). A 130-character formula fills Ptype1 (1-64) and Ptype2
				' (65-128), puts 2 characters in Ptype3 and leaves the rest empty.
				MisCon.Execute("Insert Into RepPars (Pcode,Pper,Pfile,Ptype1,Ptype2,Ptype3,Ptype4,Ptype5) Values ('" & Replace(Pcode.Text, "'", "''") & "','" & Replace(Pper.Text, "'", "''") & "'," & Pfile.SelectedIndex & ",'" & Replace(Mid(Ptype.Text, 1, 64), "'", "''") & "','" & Replace(Mid(Ptype.Text, 65, 64), "'", "''") & "','" & Replace(Mid(Ptype.Text, 129, 64), "'", "''") & "','" & Replace(Mid(Ptype.Text, 193, 64), "'", "''") & "','" & Replace(Mid(Ptype.Text, 257, 64), "'", "''") & "')", , ADODB.CommandTypeEnum.adCmdText)
			Case 2
				MisCon.Execute("Update RepPars Set Pper='" & Replace(Pper.Text, "'", "''") & "',Pfile=" & Pfile.SelectedIndex & ",Ptype1='" & Replace(Mid(Ptype.Text, 1, 64), "'", "''") & "',Ptype2='" & Replace(Mid(Ptype.Text, 65, 64), "'", "''") & "',Ptype3='" & Replace(Mid(Ptype.Text, 129, 64), "'", "''") & "',Ptype4='" & Replace(Mid(Ptype.Text, 193, 64), "'", "''") & "',Ptype5='" & Replace(Mid(Ptype.Text, 257, 64), "'", "''") & "' Where Pcode='" & Replace(Pcode.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
			Case 3
				MisCon.Execute("Delete From RepPars Where Pcode='" & Replace(Pcode.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
		End Select
		On Error GoTo 0
		
		If ErrFound = False Then Me.Close()
		Exit Sub
L0: 
		' ErrFound keeps the form open after this database error so the save can be retried. Other
		' errors are shown and the form still closes.
		If Err.Number = -2147217900 Then 'Αποτυχία πρόσβασης στη βάση (ίσως μια άλλη εφαρμογή να καταχωρεί)
			'UPGRADE_WARNING: Couldn't resolve default property of object MfgErr.ErrMess. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			ErrMess(7, "", "", 0)
			ErrFound = True
		Else
			MsgBox(Err.Number & " " & ErrorToString, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!")
		End If
		Resume Next
	End Sub
	
	'Απενεργοποιεί το keydown στο combobox όσο αυτό είναι open
	Private Sub Pfile_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pfile.DropDown
		' Arrow keys stay with the open list instead of moving focus.
		KeysEnable = False
	End Sub
	
	Private Sub Pfile_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pfile.Leave
		KeysEnable = True
		'Αν έχει αλλάξει αρχείο
		If Orfile <> Pfile.SelectedIndex Then
			Ptype.Text = "" 'Μηδενισμός των τύπων υπολογισμού
			LoadRep(Pfile.SelectedIndex + 1, FldEpil, IdxEpil)
		End If
		Orfile = Pfile.SelectedIndex
	End Sub
End Class
