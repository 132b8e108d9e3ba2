' Validates and saves one employee record for a period from this form. SaveBut_Click copies the
' form into the shared Kin structure with LoadFrmToKin, checks totals, time ranges and leave
' dates, and then calls RecordOk for the field rules. Next it checks LastUpd against the stored
' row and writes through the Update* routines. It ends by moving to the next record. The value of
' Ergasia(16) decides whether a row is inserted, whether RecordOk runs, and whether LastUpd is
' checked. Any runtime error jumps to ProcSaveError, which shows a message and skips the remaining
' writes.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Public Class KinDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set during each save from Kapod, Kprim and Kisol, then passed to UpdateKinsAna.
	''' </summary>
	Dim AnaType As Short
	
	''' <summary>
	''' Returns True only when every check below passes. Each failed check shows a message and
	''' leaves the result False.
	''' </summary>
	Private Function RecordOk() As Boolean
		
		Dim I As Byte
		
		'έγινε κάποια αναθεώρηση στο RecordOk
		'κατά στα Ετος, Μήνας, Κ.Αποχ., Ειδικότητα, ΚΑΔ, Εκηρ. κλπ
		'απο εδώ ...
		'κατα τα αλλα πάνε στο SaveBut
		
		RecordOk = False
		If Kin.Ketos = 0 Or Kin.Kmonth = 0 Or Kin.Ccode = "" Or Kin.Ecode = "" Or Kin.Khmeres = 0 And Kin.Khour <> 0 And Kin.IypalOrom = 2 Then
			Call ErrMess(11)
			Exit Function
		End If
		'... εως εδώ
		
		For I = 0 To 5
			' Six sickness entries. A nonzero KdtAsth entry needs both of its date slots, I*2 and
			' I*2+1, to be filled.
			If (Kin.KdtAsth(I) <> 0 And (Trim(Kin.KasthDt(I * 2)) = "" Or Trim(Kin.KasthDt(I * 2 + 1)) = "")) Then
				MsgBox("Ελλειπή στοιχεία ασθενειών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
				Exit Function
			End If
		Next I
		' The bonus, back-pay and balance-sheet branches form one ElseIf chain. A failed branch
		' skips the Else block, so RecordOk stays False without an explicit Exit.
		If Kin.Kprim <> 0 And (Kin.KprEt(0) = 0 Or Kin.KprEt(1) = 0 Or Kin.KprMon(0) = 0 Or Kin.KprMon(1) = 0) Then
			MsgBox("Ελλειπή στοιχεία πρίμ.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
		ElseIf Kin.Kanadrom <> 0 And (Kin.KanEt(0) = 0 Or Kin.KanEt(1) = 0 Or Kin.KanMon(0) = 0 Or Kin.KanMon(1) = 0) Then 
			MsgBox("Ελλειπή στοιχεία αναδρομικών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
		ElseIf Kin.Kisol <> 0 And (Kin.KisEt(0) = 0 Or Kin.KisEt(1) = 0 Or Kin.KisMon(0) = 0 Or Kin.KisMon(1) = 0) Then 
			MsgBox("Ελλειπή στοιχεία ισολογισμού.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
			
		Else
			If Kin.Kapod = 6 Then
				' For Kapod 6, at least one leave pair (0-1, 2-3 or 4-5) must have both its dates
				' filled.
				If Not (Trim(Kin.Kadeia(0)) <> "" And Trim(Kin.Kadeia(1)) <> "" Or Trim(Kin.Kadeia(2)) <> "" And Trim(Kin.Kadeia(3)) <> "" Or Trim(Kin.Kadeia(4)) <> "" And Trim(Kin.Kadeia(5)) <> "") Then 
					MsgBox("Ελλειπή στοιχεία αδειών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
					Exit Function
				End If
				' Each pair must be either fully filled or fully empty. A single date such as
				' Kadeia(2) without Kadeia(3) is rejected.
				If Not ((Trim(Kin.Kadeia(0)) <> "" And Trim(Kin.Kadeia(1)) <> "" Or Trim(Kin.Kadeia(0)) = "" And Trim(Kin.Kadeia(1)) = "") And (Trim(Kin.Kadeia(2)) <> "" And Trim(Kin.Kadeia(3)) <> "" Or Trim(Kin.Kadeia(2)) = "" And Trim(Kin.Kadeia(3)) = "") And (Trim(Kin.Kadeia(4)) <> "" And Trim(Kin.Kadeia(5)) <> "" Or Trim(Kin.Kadeia(4)) = "" And Trim(Kin.Kadeia(5)) = "")) Then
					MsgBox("Λαθος στοιχεία ημερομηνιών αδειών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
					Exit Function
				End If
			End If
			
			For I = 0 To 11
				If (Kin.Atype(I) <> -1) Then
					' Types 0, 6 and 10 need nonzero insured days, except when the package is
					' "1720".
					If (Kin.Atype(I) = 0 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10) And Kin.Adays(I) = 0 And Kin.Apaket(I) <> "1720" Then
						MsgBox("Μηδενικές ασφαλιστικές ημέρες.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
						Exit Function
					ElseIf Trim(Kin.Ikad) = "" Or Trim(Kin.IkadEid) = "" Then 
						MsgBox("Κενό ΚΑΔ-Ειδικότητα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
						Exit Function
					ElseIf Trim(Kin.Kypo) = "" Then 
						MsgBox("Κενό υποκατάστημα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
						Exit Function
					ElseIf Trim(Kin.Apaket(I)) = "" Then 
						MsgBox("Κενό πακέτο κάλυψης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
						Exit Function
					ElseIf (Kin.Atype(I) = 12 Or Kin.Atype(I) = 13) And (Trim(Kin.Aapo(I)) = "" Or Trim(Kin.Aeos(I)) = "") Then 
						MsgBox("Ελλειπή στοιχεία εφάπαξ αμοιβών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
						Exit Function
					ElseIf Kin.Atype(I) = 5 And Kin.IergMonth <= 100 And Trim(Kin.Apaket(I)) <> "025" And (Trim(Kin.Aapo(I)) = "" Or Trim(Kin.Aeos(I)) = "") Then 
						MsgBox("Ελλειπή στοιχεία αδειών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
						Exit Function
					End If
				End If
			Next I
			
			' A negative payable amount can still be saved after a Yes answer, and Kapod 8 skips
			' the question.
			If Kin.Splhr < 0 And Kin.Kapod <> 8 Then 
				If MsgBox("Αρνητικό πληρωτεό. Να καταχωρηθεί η κίνηση;", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then
					Exit Function
				End If
			End If
			
			'ελλενχος τυχόν κάκης καταχωρησης
			'αναφορικα με εργαζ που συμμετεχουν με γονικη αδεια στο ΕΙΔ
			'και εχει αντισοιχη σκέδιαση
			If Kin.IadEidSk = 1 Then
				
				' CalcHmAdeias fills Hmeres. When IcalcType is 0, Hmeres(1) must be a multiple of
				' 4. Otherwise Khmeres must be a multiple of 4800 or 4000, depending on Ipenth.
				' For example, 8000 passes the 4000 test but fails the 4800 test.
				Call CalcHmAdeias(Kin, False, True, Hmeres)
				
				If Kin.IcalcType = 0 Then
					If Hmeres(1) Mod 4 <> 0 Then
						Call ErrMess(141)
						Exit Function
					End If
				Else
					If Kin.Ipenth = True Then
						If Kin.Khmeres Mod 4800 <> 0 Then
							Call ErrMess(141)
							Exit Function
						End If
					Else
						If Kin.Khmeres Mod 4000 <> 0 Then
							Call ErrMess(141)
							Exit Function
						End If
					End If
				End If
				
			End If
			
			RecordOk = True
		End If
	End Function
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		
		Dim rs As Recordset
		Dim kodd As Boolean
		Dim I, J As Byte
		Dim k As Integer
		Dim nKod(1) As Integer
		Dim h1, m1, h2, m2 As Byte
		Dim he_Kin As Single
		Dim he_Oik As Single
		
		rs = New Recordset
		
		If Demo() = False Then
			Exit Sub
		End If
		
		If SaveBut.Enabled = False Then
			Exit Sub
		End If
		
		SaveBut.Focus()
		
		' Ergasia(16) = 1 is also the mode that inserts a new row further down.
		If (GlComp.Cactive = 0 And Trim(Ccode.Text) <> "") And Ergasia(16) = 1 Then
			Call ErrMess(50)
			Exit Sub
		End If
		
		On Error GoTo ProcSaveError
		Call LoadFrmToKin()
		
		nKod(0) = 0
		nKod(1) = 0
		' The sum of KposAxia over the first 12 entries with Ktameio "0001" must equal the sum of
		' Amee over all 60 entries. A mismatch stops the save.
		If (Kin.KposUsed(0) <> 0 Or Kin.KposUsed(1) <> 0) And MasterCode Then
			For I = 0 To 59
				If I <= 11 Then
					If Kin.Ktameio(I) = "0001" Then
						nKod(0) = nKod(0) + Kin.KposAxia(I, 0) + Kin.KposAxia(I, 1)
					End If
				End If
				
				nKod(1) = nKod(1) + Kin.Amee(I)
				
			Next I
			
			If nKod(0) <> nKod(1) Then
				Call ErrMess(95)
				
				GoTo ProcExit
				
			End If
		End If
		
		For I = 0 To 59 'είτε σε 12 είτε σε 60 μέρες
			If Kin.Yday(I) <> 0 Then
				If (Trim(Kin.Yapo(I)) <> "" And Trim(Kin.Yeos(I)) <> "") Then
					' Times are read as "hh:mm" from character positions 1-2 and 4-5. If the end
					' hour is earlier than the start hour, the range crosses midnight. Example:
					' 22:30 to 01:15 gives h2 = 25, then (3 - 0.25) * 100 = 275.
					h1 = Val(Mid(Kin.Yapo(I), 1, 2))
					m1 = Val(Mid(Kin.Yapo(I), 4, 2))
					h2 = Val(Mid(Kin.Yeos(I), 1, 2))
					m2 = Val(Mid(Kin.Yeos(I), 4, 2))
					If h1 > h2 Then
						h2 = h2 + 24
					End If
					' The minute difference can be negative, so it is computed as Integer. The
					' total is scaled by 100 so it can be compared with the Khours values.
					he_Kin = he_Kin + ((h2 - h1) + ((CInt(m2) - CInt(m1)) / 60)) * 100
				End If
				If (Trim(Kin.Oapo(I)) <> "" And Trim(Kin.Oeos(I)) <> "") Then
					h1 = Val(Mid(Kin.Oapo(I), 1, 2))
					m1 = Val(Mid(Kin.Oapo(I), 4, 2))
					h2 = Val(Mid(Kin.Oeos(I), 1, 2))
					m2 = Val(Mid(Kin.Oeos(I), 4, 2))
					If h1 > h2 Then
						h2 = h2 + 24
					End If
					he_Oik = he_Oik + ((h2 - h1) + ((CInt(m2) - CInt(m1)) / 60)) * 100
				End If
			End If
		Next I
		
		' The hour totals are compared only when time ranges were entered. A mismatch shows
		' ErrMess(77) but does not stop the save.
		If (Kin.Khours(2) + Kin.Khours(3) + Kin.Khours(8) + Kin.Khours(9) + Kin.Khours(10) + Kin.Khours(11) <> Math.Round(he_Kin, 0) And he_Kin <> 0) Or (Kin.Khours(0) <> Math.Round(he_Oik, 0) And he_Oik <> 0) Then
			Call ErrMess(77)
		End If
		
		If (Kin.Khours(2) + Kin.Khours(3) + Kin.Khours(8) <> 0 And he_Kin = 0) Then
			Call ErrMess(78)
		End If
		
		If (Kin.Kapod = 0 Or Kin.Kapod = 6) Then 
			
			' Moves leave pairs down into empty earlier slots. Two passes let a pair in 4-5 reach
			' 0-1: the first pass moves it to 2-3 and the second moves it to 0-1.
			For J = 0 To 1
				For I = 0 To 1
					If (Trim(Kin.Kadeia(I * 2)) = "" And Trim(Kin.Kadeia(I * 2 + 2)) <> "") Then
						Kin.Kadeia(I * 2) = Kin.Kadeia(I * 2 + 2)
						Kin.Kadeia(I * 2 + 2) = ""
						Kin.Kadeia(I * 2 + 1) = Kin.Kadeia(I * 2 + 3)
						Kin.Kadeia(I * 2 + 3) = ""
					End If
				Next I
			Next J
			
		End If
		
		AnaType = 0
		kodd = False
		k = 0
		
		For I = 0 To 11
			k = k + Kin.KergodAx(I, 0) + Kin.KergodAx(I, 1)
		Next I
		
		' When all totals are zero, the save ends without writing or showing a message.
		If (Kin.Sapod = 0 And Kin.Skrat = 0 And Kin.Splhr = 0 And k = 0) Then
			GoTo ProcExit
		End If
		
		If Ergasia(16) <> 3 Then
			If RecordOk() = False Then
				GoTo ProcExit
			End If
		End If
		
		If Ergasia(16) = 2 Or Ergasia(16) = 3 Then
			' Quotes are doubled in the codes. If the row is missing, or its LastUpd differs from
			' the value loaded in Kin, the save stops.
			rs.Open("Select LastUpd From Kins" & " Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & CStr(Kin.Ketos) & " And Kmonth=" & CStr(Kin.Kmonth) & " And Kapod=" & CStr(Kin.Kapod), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If rs.RecordCount <= 0 Then
				Call ErrMess(8)
				kodd = True
			End If
			If kodd = False Then
				If Kin.LastUpd <> rs.Fields(0).Value Then
					Call ErrMess(12)
					kodd = True
				End If
			End If
			rs.Close()
			
			If kodd = True Then
				GoTo ProcExit
			End If
		End If
		
		DatChng = False
		
		' Later assignments override earlier ones, so Kisol takes precedence over Kprim, and Kprim
		' over Kapod 8.
		If Kin.Kapod = 8 Then
			AnaType = 1
		End If
		If Kin.Kprim <> 0 Then
			AnaType = 2
		End If
		If Kin.Kisol <> 0 Then
			AnaType = 3
		End If
		
		' KhmerCh is set when any of the 31 day entries differs from the Ohmerol copy.
		For I = 0 To 30
			If Kin.Khmerol(I) <> Kin.Ohmerol(I) Then
				Kin.KhmerCh = 1
				Exit For
			End If
		Next I
		
		If Ergasia(16) = 1 Then
			Call InsertBasics(Kin)
		End If
		
		Call UpdateKins(Kin)
		Call UpdateKinsIst(Kin)
		Call UpdateKinsApd(Kin)
		Call UpdateKinsAna(Kin, AnaType)
		
		' Day and overtime tables are written only for Kapod 0.
		If Kin.Kapod = 0 Then
			Call UpdateKinsHmer(Kin)
			Call UpdateKinsYper(Kin)
		End If
		
		If Kin.Kapod = 5 And Ergasia(16) = 1 Then
			KinRst.ShowDialog()
		End If
		
		Call RecChanged(False)
		
		Call Reposition()
		' After a successful save, the form moves to the next record.
		Call NextKin_Click(NextKin, New System.EventArgs())
		
		GoTo ProcExit
		
ProcSaveError: 
		
		' This specific error number gets ErrMess(7). Any other error shows its number and
		' description.
		If Err.Number = -2147217900 Then
			Call ErrMess(7)
		Else
			MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
		
		' After an error message the save stops at ProcExit, so later updates, Reposition and
		' NextKin do not run.
		Resume ProcExit
		
ProcExit: 
		' Turns error handling off and releases the recordset on both the success path and the
		' error path.
		On Error GoTo 0
		rs = Nothing
		
	End Sub
End Class
