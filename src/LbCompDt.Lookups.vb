' Supports the company-details form. LoadPros and SavePros copy twelve date/number pairs between
' the Hmerom and Arithmos boxes and the Dats and Darth arrays at position Pos. SavePros stores
' fixed-width strings (8-character dates, 12-character numbers), and LoadPros trims them back for
' display. The lookup routines read a description from the Ika or Codes table over MisCon. When no
' row matches, they blank the typed code along with its description. The Enter handlers select a
' box's whole text, and the Leave handlers normalise or reset it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class LbCompDt
	Inherits System.Windows.Forms.Form
	
	Private Sub LoadPros(ByVal Pos As Short)
		
		'τρέχουσα εγγραφή - εβδομαδιαίες
		For I = 0 To 11
			' Stored values are trimmed before display, and FixNumTxt then normalises the box with
			' no decimals.
			Arithmos(I).Text = Trim(Darth(Pos, I))
			FixNumTxt(Arithmos(I), 0, False)
			Dim TmpDate As String = Trim(Dats(Pos, I))
			' A stored date that FixDate rejects is shown blank rather than as raw text.
			If TmpDate = "" Or FixDate(TmpDate) = True Then
				Hmerom(I).Text = TmpDate
			Else
				Hmerom(I).Text = ""
			End If
		Next 
		
	End Sub
	
	Private Sub SavePros(ByVal Pos As Short)
		
		'τρέχουσα εγγρ - εβδομαδιαίες
		For I = 0 To 11
			If Trim(Hmerom(I).Text) <> "" Then
				' Keeps characters 1-2, 4-5 and 7-10 of the box text, dropping the separators, so
				' text shaped like dd/mm/yyyy is stored as the eight characters ddmmyyyy.
				Dats(Pos, I) = Mid(Hmerom(I).Text, 1, 2) & Mid(Hmerom(I).Text, 4, 2) & Mid(Hmerom(I).Text, 7, 4)
			Else
				' Eight spaces keep the stored date the same width as a filled one.
				Dats(Pos, I) = Space(8)
			End If
			If Trim(Arithmos(I).Text) <> "" Then
				' Right-pads the trimmed number to 12 characters, for example "150" followed by
				' nine spaces.
				Darth(Pos, I) = Trim(Arithmos(I).Text) & Space(12 - Len(Trim(Arithmos(I).Text)))
			Else
				Darth(Pos, I) = Space(12)
			End If
		Next 
		
	End Sub
	
	Private Sub LoadIka()
		
		'ανάγνωση στοιχείων ίκα
		Dim RstIka As New ADODB.Recordset
		
		' A blank code clears the description without querying the database.
		If Trim(CypokIka.Text) = "" Then
			CypokPer.Text = ""
		Else
			' Single quotes are doubled so the typed code stays inside the SQL string literal; the
			' keyset cursor lets RecordCount report the real row count.
			RstIka.Open("Select Iper From Ika Where Icode='" & Replace(CypokIka.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstIka.RecordCount > 0 Then
				CypokPer.Text = RstIka.Fields(0).Value
			Else
				' An unknown code is removed as well as its description, so the box keeps only
				' codes found in Ika.
				CypokIka.Text = ""
				CypokPer.Text = ""
			End If
			RstIka.Close()
			RstIka = Nothing
		End If
		
	End Sub
	
	Private Sub LoadTamCod(ByVal Index As Short)
		
		'ανάγνωση στοιχείων ταμείου
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(TamCod(Index).Text) = "" Then
			TamPer(Index).Text = ""
			Mhtroo(Index).Text = ""
		Else
			' The Codes key is "10" followed by the typed code, so code "3" looks up "103"; the
			' description is cut out of Cline from Codes(10).FldStart(0) for Codes(10).FldLen(0)
			' characters.
			RstRslt.Open("Select Cline From Codes Where Ccode='10" & Replace(TamCod(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				TamPer(Index).Text = Mid(RstRslt.Fields(0).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
			Else
				TamCod(Index).Text = ""
				TamPer(Index).Text = ""
				Mhtroo(Index).Text = ""
			End If
			RstRslt.Close()
		End If
		
	End Sub
	
	Private Sub YesNo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YesNo.DropDown
		' KeysEnable stays off while the YesNo list is dropped down and is turned back on when
		' focus leaves it.
		KeysEnable = False
		
	End Sub
	
	Private Sub YesNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YesNo.Leave
		KeysEnable = True
		
	End Sub
	
	Private Sub LoadHelp()
		
		'φορτώνει το help
		HlpFlName = "CompDt" 'όνομα αρχείου
		HlpScrName = "Διαχείριση Εταιρειών" 'όνομα οθόνης
		' HlpFlName and HlpScrName are set before either form opens; MasterCode picks HelpEdit or
		' HelpShow, and both are shown as MDI children of Main.
		If MasterCode Then
			HelpEdit.MdiParent = Main
			HelpEdit.Show()
		Else
			HelpShow.MdiParent = Main
			HelpShow.Show()
		End If
		
	End Sub
	
	Private Sub LoadFile(ByRef Index As Short)
		
		On Error GoTo L0
		ComDlgOpen.FileName = ""
		
		' Index 12 asks for an image for Clogo, while 11 and 18 ask for text files for CapoKeim
		' and Cfile; any other Index still shows the dialog but fills no box.
		If Index = 12 Then
			ComDlgOpen.Filter = "Εικόνες (Bmp, Jpg, Ico)|*.bmp;*.jpg;*.ico"
		Else
			ComDlgOpen.Filter = "Κείμενα (Txt, Rtf)|*.txt;*.rtf"
		End If
		ComDlgOpen.FilterIndex = 1
		If ComDlgOpen.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
		' A chosen path longer than 25 characters is rejected through ErrMess and no box is
		' changed.
		If Len(ComDlgOpen.FileName) > 25 Then
			ErrMess(15, "", "", 0)
		Else
			Select Case Index
				Case 11
					CapoKeim.Text = ComDlgOpen.FileName
				Case 12
					Clogo.Text = ComDlgOpen.FileName
				Case 18
					Cfile.Text = ComDlgOpen.FileName
			End Select
		End If
		
		GoTo L1
' Any runtime error here is shown as a message; both paths end at L1, which restores default error
' handling.
L0: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
L1: 
		On Error GoTo 0
		
	End Sub
	
	Private Sub ClogoWid_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClogoWid.Enter
		
		'Πεδίό επιλεγμένο ολόκληρο
		ClogoWid.SelectionStart = 0
		' Selecting MaxLength characters from the start covers the whole text, so typing replaces
		' it.
		ClogoWid.SelectionLength = ClogoWid.MaxLength
		
	End Sub
	
	Private Sub ClogoWid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClogoWid.Leave
		
		'έλεγχος εγκυρότητας
		FixNumTxt(ClogoWid, 0, False)
		
	End Sub
	
	Private Sub ClogoHei_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClogoHei.Enter
		
		'Πεδίό επιλεγμένο ολόκληρο
		ClogoHei.SelectionStart = 0
		ClogoHei.SelectionLength = ClogoHei.MaxLength
		
	End Sub
	
	Private Sub ClogoHei_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClogoHei.Leave
		
		'έλεγχος εγκυρότητας
		FixNumTxt(ClogoHei, 0, False)
		
	End Sub
	
	Private Sub CorEtos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CorEtos.Enter
		
		'Πεδίό επιλεγμένο ολόκληρο
		CorEtos.SelectionStart = 0
		CorEtos.SelectionLength = CorEtos.MaxLength
		
	End Sub
	
	Private Sub CorEtos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CorEtos.Leave
		
		'έλεγχος εγκυρότητας
		If Len(CorEtos.Text) <> 4 Then CorEtos.Text = "0"
		FixNumTxt(CorEtos, 0, False)
		If Len(CorEtos.Text) <> 4 Then CorEtos.Text = "0"
		' The notice appears only when both year and month are non-zero; it is repeated when
		' leaving either box.
		If CorEtos.Text <> "0" And CorMhn.Text <> "0" Then
			MsgBox("Οι αποδοχές των εργαζομένων θα διατηρηθούν ως έχουν τον " & CorMhn.Text & "ο μήνα του " & CorEtos.Text & ".", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
		End If
		
	End Sub
	
	Private Sub CorMhn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CorMhn.Enter
		
		'Πεδίό επιλεγμένο ολόκληρο
		CorMhn.SelectionStart = 0
		CorMhn.SelectionLength = CorMhn.MaxLength
		
	End Sub
	
	Private Sub CorMhn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CorMhn.Leave
		
		'έλεγχος εγκυρότητας
		FixNumTxt(CorMhn, 0, False)
		' Months above 12 are reset to "0", which also suppresses the notice below.
		If Val(CorMhn.Text) > 12 Then CorMhn.Text = "0"
		If CorEtos.Text <> "0" And CorMhn.Text <> "0" Then
			MsgBox("Οι αποδοχές των εργαζομένων θα διατηρηθούν ως έχουν τον " & CorMhn.Text & "ο μήνα του " & CorEtos.Text & ".", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
		End If
		
	End Sub
	
	Private Sub LoadTrap()
		
		'ανάγνωση στοιχείων τράπεζας
		Dim RstTrap As New ADODB.Recordset
		
		If Trim(Ctrap.Text) = "" Then
			CtrapLekt.Text = ""
		Else
			' Bank codes use the "09" prefix and Codes(9) offsets, in the same way the fund lookup
			' uses "10".
			RstTrap.Open("Select Cline From Codes Where Ccode='09" & Replace(Ctrap.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstTrap.RecordCount > 0 Then
				CtrapLekt.Text = Mid(RstTrap.Fields(0).Value, Codes(9).FldStart(0), Codes(9).FldLen(0))
			Else
				Ctrap.Text = ""
				CtrapLekt.Text = ""
			End If
			RstTrap.Close()
			RstTrap = Nothing
		End If
		
	End Sub
	
	Private Sub LoadTrapKey(ByVal Index As Byte)
		
		'ανάγνωση στοιχείων τράπεζας
		Dim RstTrap As New ADODB.Recordset
		
		' Works like LoadTrap for row Index of the Tcode array, and also clears TkryptKey whenever
		' the code is blank or unknown.
		If Trim(Tcode(Index).Text) = "" Then
			Tper(Index).Text = ""
			TkryptKey(Index).Text = ""
		Else
			RstTrap.Open("Select Cline From Codes Where Ccode='09" & Replace(Tcode(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstTrap.RecordCount > 0 Then
				Tper(Index).Text = Mid(RstTrap.Fields(0).Value, Codes(9).FldStart(0), Codes(9).FldLen(0))
			Else
				Tcode(Index).Text = ""
				Tper(Index).Text = ""
				TkryptKey(Index).Text = ""
			End If
			RstTrap.Close()
			RstTrap = Nothing
		End If
		
	End Sub
	
	Private Sub Thour_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Thour.Enter
		
		'Πεδίό επιλεγμένο ολόκληρο
		Thour.SelectionStart = 0
		Thour.SelectionLength = Thour.MaxLength
		
	End Sub
	
	Private Sub Thour_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Thour.Leave
		
		'έλεγχος εγκυρότητας
		FixNumTxt(Thour, 1, False)
		' FixNumTxt keeps one decimal; values above 3277 are replaced with a comma-decimal zero.
		If CDbl(Thour.Text) > 3277 Then Thour.Text = "0,0"
		
	End Sub
	
	Private Sub Ihour_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihour.Enter
		
		'Πεδίό επιλεγμένο ολόκληρο
		Ihour.SelectionStart = 0
		Ihour.SelectionLength = Ihour.MaxLength
		
	End Sub
	
	Private Sub Ihour_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihour.Leave
		
		'έλεγχος εγκυρότητας
		FixNumTxt(Ihour, 1, False)
		If CDbl(Ihour.Text) > 3277 Then Ihour.Text = "0,0"
		
	End Sub
	
	Private Sub TrapAa_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TrapAa.Enter
		' TrapAa is a control array, so GetIndex finds which element raised the event.
		Dim Index As Short = TrapAa.GetIndex(eventSender)
		
		'Πεδίό επιλεγμένο ολόκληρο
		TrapAa(Index).SelectionStart = 0
		TrapAa(Index).SelectionLength = TrapAa(Index).MaxLength
		
	End Sub
	
	Private Sub TrapAa_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TrapAa.Leave
		Dim Index As Short = TrapAa.GetIndex(eventSender)
		
		'έλεγχος εγκυρότητας
		FixNumTxt(TrapAa(Index), 0, False)
		
	End Sub
	
	Private Sub CsynApo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CsynApo.Enter
		
		'Πεδίό επιλεγμένο ολόκληρο
		CsynApo.SelectionStart = 0
		CsynApo.SelectionLength = CsynApo.MaxLength
		
	End Sub
	
	Private Sub CsynApo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CsynApo.Leave
		
		'έλεγχος εγκυρότητας
		Dim TmpDate As String = Trim(CsynApo.Text)
		' Same rule as LoadPros: an empty date stays empty and a date FixDate rejects is cleared.
		If TmpDate = "" Or FixDate(TmpDate) = True Then
			CsynApo.Text = TmpDate
		Else
			CsynApo.Text = ""
		End If
		
	End Sub
	
	Private Sub CsynEos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CsynEos.Enter
		
		'Πεδίό επιλεγμένο ολόκληρο
		CsynEos.SelectionStart = 0
		CsynEos.SelectionLength = CsynEos.MaxLength
		
	End Sub
	
	Private Sub CsynEos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CsynEos.Leave
		
		'έλεγχος εγκυρότητας
		Dim TmpDate As String = Trim(CsynEos.Text)
		If TmpDate = "" Or FixDate(TmpDate) = True Then
			CsynEos.Text = TmpDate
		Else
			CsynEos.Text = ""
		End If
		
	End Sub
	
	
End Class
