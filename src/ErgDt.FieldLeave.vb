' Event handlers for a data-entry form. Most Leave handlers strip one trailing CR/LF pair from a
' text box, and a few also validate or transform the text. The combo DropDown/Leave pairs switch
' the shared KeysEnabled flag off while a list is open and back on when focus leaves. Click
' handlers show other forms as MDI children of Main. Ecode_Leave checks that the Ccode/Ecode pair
' is not already in table Ergaz over MisCon, locks the key fields and stores the padded key in
' Gcode(11). KodBut_Click finds the next free Ecode and then calls Ecode_Leave directly, so both
' paths share the same checks and locking.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Partial Public Class ErgDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Controls declared WithEvents so that Handles clauses in this class can bind to their events.
	''' </summary>
	Public WithEvents Egdbr As System.Windows.Forms.CheckBox
	Public WithEvents E4690 As System.Windows.Forms.CheckBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents EkadEid1 As System.Windows.Forms.TextBox
	Public WithEvents EkadEidLekt1 As System.Windows.Forms.Label
	Public WithEvents EergTyp As System.Windows.Forms.ComboBox
	Public WithEvents Lbl128 As System.Windows.Forms.Label
	Public WithEvents ApodFrm3 As System.Windows.Forms.GroupBox
	Public WithEvents Exora As System.Windows.Forms.ComboBox
	Public WithEvents Lbl130 As System.Windows.Forms.Label
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Eship As System.Windows.Forms.TextBox
	Public WithEvents EshipLekt As System.Windows.Forms.Label
	Public WithEvents Lbl129 As System.Windows.Forms.Label
	Public WithEvents Eown As System.Windows.Forms.CheckBox
	Public WithEvents Lbl131 As System.Windows.Forms.Label
	Public WithEvents Emoto As System.Windows.Forms.TextBox
	Public WithEvents Find34 As System.Windows.Forms.PictureBox
	Public WithEvents EkadEid2 As System.Windows.Forms.TextBox
	Public WithEvents EkadEidLekt2 As System.Windows.Forms.Label
	Public WithEvents EsynErg As System.Windows.Forms.CheckBox
	Public WithEvents Find35 As System.Windows.Forms.PictureBox
	Public WithEvents TeKad As System.Windows.Forms.TextBox
	Public WithEvents Find36 As System.Windows.Forms.PictureBox
	Public WithEvents TeKadEid As System.Windows.Forms.TextBox
	Public WithEvents TeKadEidLekt As System.Windows.Forms.Label
	Public WithEvents Eplafon As System.Windows.Forms.TextBox
	Public WithEvents Lbl132 As System.Windows.Forms.Label
#End Region 
	
	''' <summary>
	''' Removes exactly one trailing vbCrLf. For example "abc" &amp; vbCrLf (length 5) gives
	''' Mid(text, 4, 2) = vbCrLf, and Left(text, 3) = "abc". Text ending in two pairs keeps one of
	''' them.
	''' </summary>
	Private Sub Eepon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eepon.Leave
		' Mid needs a start position of at least 1, and Len - 1 would be 0 for one-character text,
		' so short text is skipped.
		If Len(Eepon.Text) < 2 Then Exit Sub
		If Mid(Eepon.Text, Len(Eepon.Text) - 1, 2) = vbCrLf Then Eepon.Text = VB.Left(Eepon.Text, Len(Eepon.Text) - 2)
	End Sub
	
	''' <summary>
	''' Same single trailing-CR/LF trim as Eepon_Leave, applied to this field; the handlers down to
	''' Etaft_Leave repeat it.
	''' </summary>
	Private Sub Eonoma_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eonoma.Leave
		If Len(Eonoma.Text) < 2 Then Exit Sub
		If Mid(Eonoma.Text, Len(Eonoma.Text) - 1, 2) = vbCrLf Then Eonoma.Text = VB.Left(Eonoma.Text, Len(Eonoma.Text) - 2)
	End Sub
	
	Private Sub EonomPat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EonomPat.Leave
		If Len(EonomPat.Text) < 2 Then Exit Sub
		If Mid(EonomPat.Text, Len(EonomPat.Text) - 1, 2) = vbCrLf Then EonomPat.Text = VB.Left(EonomPat.Text, Len(EonomPat.Text) - 2)
	End Sub
	
	Private Sub EonomMht_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EonomMht.Leave
		If Len(EonomMht.Text) < 2 Then Exit Sub
		If Mid(EonomMht.Text, Len(EonomMht.Text) - 1, 2) = vbCrLf Then EonomMht.Text = VB.Left(EonomMht.Text, Len(EonomMht.Text) - 2)
	End Sub
	
	Private Sub Eodos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eodos.Leave
		If Len(Eodos.Text) < 2 Then Exit Sub
		If Mid(Eodos.Text, Len(Eodos.Text) - 1, 2) = vbCrLf Then Eodos.Text = VB.Left(Eodos.Text, Len(Eodos.Text) - 2)
	End Sub
	
	Private Sub Epolh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epolh.Leave
		If Len(Epolh.Text) < 2 Then Exit Sub
		If Mid(Epolh.Text, Len(Epolh.Text) - 1, 2) = vbCrLf Then Epolh.Text = VB.Left(Epolh.Text, Len(Epolh.Text) - 2)
	End Sub
	
	Private Sub Etk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etk.Leave
		If Len(Etk.Text) < 2 Then Exit Sub
		If Mid(Etk.Text, Len(Etk.Text) - 1, 2) = vbCrLf Then Etk.Text = VB.Left(Etk.Text, Len(Etk.Text) - 2)
	End Sub
	
	Private Sub Ethl1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ethl1.Leave
		If Len(Ethl1.Text) < 2 Then Exit Sub
		If Mid(Ethl1.Text, Len(Ethl1.Text) - 1, 2) = vbCrLf Then Ethl1.Text = VB.Left(Ethl1.Text, Len(Ethl1.Text) - 2)
	End Sub
	
	Private Sub Ethl2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ethl2.Leave
		If Len(Ethl2.Text) < 2 Then Exit Sub
		If Mid(Ethl2.Text, Len(Ethl2.Text) - 1, 2) = vbCrLf Then Ethl2.Text = VB.Left(Ethl2.Text, Len(Ethl2.Text) - 2)
	End Sub
	
	Private Sub Etaft_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etaft.Leave
		If Len(Etaft.Text) < 2 Then Exit Sub
		If Mid(Etaft.Text, Len(Etaft.Text) - 1, 2) = vbCrLf Then Etaft.Text = VB.Left(Etaft.Text, Len(Etaft.Text) - 2)
	End Sub
	
	''' <summary>
	''' Unlike the plain trim handlers, this one does not exit on short text, so CheckAfm runs on
	''' every leave, even with empty text.
	''' </summary>
	Private Sub Eafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eafm.Leave
		If Len(Eafm.Text) >= 2 Then
			If Mid(Eafm.Text, Len(Eafm.Text) - 1, 2) = vbCrLf Then Eafm.Text = VB.Left(Eafm.Text, Len(Eafm.Text) - 2)
		End If
		CheckAfm(Eafm.Text, True)
	End Sub
	
	''' <summary>
	''' After the CR/LF trim, every apostrophe becomes a backtick. The start is 1 and the count
	''' equals the length, so the whole string is kept and all matches are replaced.
	''' </summary>
	Private Sub Edoy_Leave() Handles Edoy.Leave
		If Len(Edoy.Text) >= 2 Then
			If Mid(Edoy.Text, Len(Edoy.Text) - 1, 2) = vbCrLf Then Edoy.Text = VB.Left(Edoy.Text, Len(Edoy.Text) - 2)
		End If
		Edoy.Text = Replace(Edoy.Text, "'", "`", 1, Len(Edoy.Text), CompareMethod.Binary)
	End Sub
	
	Private Sub Eamk_Leave() Handles Eamk.Leave
		If Len(Eamk.Text) < 2 Then Exit Sub
		If Mid(Eamk.Text, Len(Eamk.Text) - 1, 2) = vbCrLf Then Eamk.Text = VB.Left(Eamk.Text, Len(Eamk.Text) - 2)
	End Sub
	
	''' <summary>
	''' Shows ErgEap inside the Main MDI container.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		ErgEap.MdiParent = Main
		ErgEap.Show()
	End Sub
	
	''' <summary>
	''' KeysEnabled stays False from the moment the list opens until the control loses focus, even
	''' if the list is closed without leaving.
	''' </summary>
	Private Sub Eaitia_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eaitia.DropDown
		KeysEnabled = False
	End Sub
	
	Private Sub Eaitia_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eaitia.Leave
		KeysEnabled = True
	End Sub
	
	Private Sub EapolTyp_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EapolTyp.DropDown
		KeysEnabled = False
	End Sub
	
	Private Sub EapolTyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EapolTyp.Leave
		KeysEnabled = True
	End Sub
	
	''' <summary>
	''' Launches Explorer on the trimmed path in the box, minimized with focus. The process id
	''' returned by Shell is ignored.
	''' </summary>
	Private Sub Efile1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Efile1.DoubleClick
		Shell("Explorer " & Trim(Efile1.Text), AppWinStyle.MinimizedFocus)
	End Sub
	
	Private Sub Efile2_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Efile2.DoubleClick
		Shell("Explorer " & Trim(Efile2.Text), AppWinStyle.MinimizedFocus)
	End Sub
	
	''' <summary>
	''' Ordinal string comparison, not numeric. "990005" is kept and "990013" is cleared.
	''' </summary>
	Private Sub EidEdoeap_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EidEdoeap.Leave
		If EidEdoeap.Text >= "990000" And EidEdoeap.Text <= "990012" Then Exit Sub
		EidEdoeap.Text = ""
	End Sub

	
	''' <summary>
	''' Choosing item 1 in Eorism forces Eekath back to item 0, unless Eekath is already at item 0
	''' or item 3.
	''' </summary>
	Private Sub Eorism_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eorism.SelectedIndexChanged
		If Eorism.SelectedIndex = 1 And Eekath.SelectedIndex <> 0 And Eekath.SelectedIndex <> 3 Then Eekath.SelectedIndex = 0
	End Sub
	
	Private Sub ErgAdeies_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgAdeies.Click
		ErgAdiaSrch.MdiParent = Main
		ErgAdiaSrch.Show()
	End Sub
	
	''' <summary>
	''' AutoRent is set before Show so the shared ErgAutoSrch form sees the mode. ErgRent_Click sets
	''' it False for the other mode.
	''' </summary>
	Private Sub ErgAuto_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgAuto.Click
		AutoRent = True
		ErgAutoSrch.MdiParent = Main
		ErgAutoSrch.Show()
	End Sub
	
	Private Sub ErgRent_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgRent.Click
		AutoRent = False
		ErgAutoSrch.MdiParent = Main
		ErgAutoSrch.Show()
	End Sub
	
	''' <summary>
	''' The index picks the checkbox in the EsEpid array; string positions are 1-based, hence index
	''' + 1. The handler acts only where ErgKin.Kstype has "Μ" at that position. It then writes
	''' CheckState + 2 into the same position of Epids: unchecked gives "2", checked "3",
	''' indeterminate "4". The Mid statement overwrites in place, so Epids must be at least index +
	''' 1 characters long.
	''' </summary>
	Private Sub EsEpid_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles EsEpid.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Dim index As Short = EsEpid.GetIndex(eventSender)
		If Mid(ErgKin.Kstype, index + 1, 1) <> "Μ" Then Exit Sub 
		Mid(Epids, index + 1, 1) = CStr(EsEpid(index).CheckState + 2)
	End Sub
	
	''' <summary>
	''' Changing Etos reloads the list through LoadKins.
	''' </summary>
	Private Sub Etos_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.SelectedIndexChanged
		LoadKins()
	End Sub
	
	Private Sub Etsmede_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etsmede.DropDown
		KeysEnabled = False
	End Sub
	
	''' <summary>
	''' Re-enables keys and refreshes the data that depends on the chosen Etsmede value through
	''' LoadEpid.
	''' </summary>
	Private Sub Etsmede_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etsmede.Leave
		KeysEnabled = True
		LoadEpid()
	End Sub
	
	Private Sub Edaskal_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Edaskal.DropDown
		KeysEnabled = False
	End Sub
	
	Private Sub Edaskal_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Edaskal.Leave
		KeysEnabled = True
	End Sub
	
	Private Sub E45_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles E45.DropDown
		KeysEnabled = False
	End Sub
	
	Private Sub E45_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles E45.Leave
		KeysEnabled = True
	End Sub
	
	
	''' <summary>
	''' Copies the edited text into TamAriMhtr at an offset of IndexNo. For example, IndexNo 10 and
	''' array index 2 write slot 12.
	''' </summary>
	Private Sub EariMhtr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EariMhtr.Leave
		Dim index As Short = EariMhtr.GetIndex(eventSender)
		TamAriMhtr(IndexNo + index) = EariMhtr(index).Text
	End Sub
	
	''' <summary>
	''' Runs only when both codes are non-blank. A duplicate pair raises message 7 and clears Ecode.
	''' In either case Ccode, Ecode and KodBut are disabled, so the key cannot be changed after this
	''' runs, even when it was cleared. The shared AdoRslt must be closed on entry; it is closed
	''' again before leaving.
	''' </summary>
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		If Trim(Ecode.Text) <> "" And Trim(Ccode.Text) <> "" Then
			' Single quotes are doubled so that typed codes cannot break the SQL string literal.
			AdoRslt.Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				Call ErrMess(7, "", "", 0)
				Ecode.Text = ""
			End If
			AdoRslt.Close()
			Ccode.Enabled = False
			KodBut.Enabled = False
			Ecode.Enabled = False
			' The three buttons become usable only if Ecode survived the duplicate check.
			ApodBut.Enabled = Trim(Ecode.Text) <> "" And Trim(Ccode.Text) <> ""
			DatesBut.Enabled = Trim(Ecode.Text) <> "" And Trim(Ccode.Text) <> ""
			DanBut.Enabled = Trim(Ecode.Text) <> "" And Trim(Ccode.Text) <> ""
			' Each code is padded with spaces to 10 characters: "AB" and "0000000001" give "AB
			' 0000000001". Untrimmed text is used here, and a code longer than 10 characters makes
			' Space get a negative count, which raises an error.
			Gcode(11) = Ccode.Text & Space(10 - Len(Ccode.Text)) & Ecode.Text & Space(10 - Len(Ecode.Text))
		End If
	End Sub
	
	''' <summary>
	''' Only exactly two characters with a non-zero Val are kept. "05" stays, while "5", "00" and
	''' "ab" are cleared. LoadKadEid(0) runs only for a kept value.
	''' </summary>
	Private Sub EeidAsf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EeidAsf.Leave
		If Len(EeidAsf.Text) <> 2 Or Val(EeidAsf.Text) = 0 Then EeidAsf.Text = ""
		If Trim(EeidAsf.Text) = "" Then Exit Sub
		Call LoadKadEid(0)
	End Sub
	
	''' <summary>
	''' The search starts at the row count for this Ccode plus 1 and moves upward until a 10-digit
	''' code is unused. With existing codes 1, 2 and 4 the count is 3, so 4 is tried and found
	''' taken, and "0000000005" is chosen. Each probe is a separate Count(*) query.
	''' </summary>
	Private Sub KodBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KodBut.Click
		Dim NewCode As String
		Dim xCode As Integer
		Dim Rs As New ADODB.Recordset
		Dim CodeExists As Boolean
		
		NewCode = ""
		xCode = 0
		Rs.Open("Select Count(*) From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		xCode = Rs.Fields(0).Value + 1
		Rs.Close()
		Do 
			' Left-pads with zeros to 10 digits: 7 becomes "0000000007". More than 10 digits would
			' give a negative length and raise an error.
			NewCode = New String("0"c, 10 - Len(CStr(xCode))) & CStr(xCode)
			' NewCode holds only digits, so only Ccode needs quote doubling.
			Rs.Open("Select Count(*) From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode='" & NewCode & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			CodeExists = Rs.Fields(0).Value <> 0
			Rs.Close()
			If Not CodeExists Then Exit Do 
			xCode = xCode + 1
		Loop 
		Ecode.Text = NewCode
		' Setting Text does not raise Leave, so the handler is called directly. This runs the
		' duplicate check, locks the key fields, enables the buttons and fills Gcode(11).
		Call Ecode_Leave(Ecode, New System.EventArgs())
		' Moves the user on to the first data field after the key is locked.
		Eepon.Focus()
		Rs = Nothing
	End Sub
End Class
