' Turns codes typed into the form's fields into their descriptions by querying the Codes, Ypo and
' Orario tables. All of them share one recordset, RstRslt, on the connection MisCon. Each loader
' exits when RstRslt is Nothing and blanks the description when the code is empty. Otherwise it
' opens a read-only keyset query and fills the description from the fetched row, or clears both
' code and description when no row matches. It then closes the recordset, so the next loader can
' open it again. Codes rows hold fixed-width text in Cline, cut apart with Mid using the start and
' length tables in Codes(n), where n matches the query's two-digit prefix.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class ErgDt
	Inherits System.Windows.Forms.Form
	
	Private Sub LoadEpid()
		
		If IsNothing(RstRslt) Then Exit Sub
		PosExist = False
		' When EypalOrom is at index 3 or higher, or Etsmede is at index 1, the code is forced
		' empty so the blank branch below resets every dependent field.
		If EypalOrom.SelectedIndex >= 3 Or Etsmede.SelectedIndex = 1 Then Eepid.Text = ""
		If Trim(Eepid.Text) = "" Then
			EepiLekt.Text = ""
			Zero1()
			Zero2()
		Else
			' The key is the category prefix "04" followed by the typed code, so code 12 queries
			' Ccode='0412'. Single quotes are doubled so the value stays inside the SQL literal.
			RstRslt.Open("Select Cline From Codes Where Ccode='04" & Replace(Eepid.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				EepiLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(4).FldStart(0), Codes(4).FldLen(0))
				' Field 12 is parsed with Val and shown with digit grouping, so "1500" shows as
				' 1,500 with the grouping separator of the current culture.
				Eplafon.Text = Format(Val(Mid(RstRslt.Fields(0).Value, Codes(4).FldStart(12), Codes(4).FldLen(12))), "###,##0")
				' Layout fields 4 to 7 fill Eergz(0..3) and fields 8 to 11 fill Eergo(0..3). Any
				' nonzero value among them sets PosExist.
				For Idx As Byte = 0 To 3
					Eergz(Idx).Text = Mid(RstRslt.Fields(0).Value, Codes(4).FldStart(4 + Idx), Codes(4).FldLen(4 + Idx))
					If Val(Mid(RstRslt.Fields(0).Value, Codes(4).FldStart(4 + Idx), Codes(4).FldLen(4 + Idx))) <> 0 Then PosExist = True
					Eergo(Idx).Text = Mid(RstRslt.Fields(0).Value, Codes(4).FldStart(8 + Idx), Codes(4).FldLen(8 + Idx))
					If Val(Mid(RstRslt.Fields(0).Value, Codes(4).FldStart(8 + Idx), Codes(4).FldLen(8 + Idx))) <> 0 Then PosExist = True
				Next Idx
			Else
				Eepid.Text = ""
				EepiLekt.Text = ""
				Zero1()
				Zero2()
			End If
			' This runs after both the found and the not-found branches. With a nonzero amount the
			' Zero1 fields are reset; otherwise Zero2 blanks the amount arrays and Eplafon. When
			' no row was found, PosExist is still False, so Zero2 runs a second time with the same
			' result.
			If PosExist Then
				Zero1()
			Else
				Zero2()
			End If
			RstRslt.Close()
		End If
	End Sub
	
	''' <summary>
	''' Resets the value, period and min/max fields to zero, with the value written using a comma as
	''' decimal separator.
	''' </summary>
	Private Sub Zero1()
		
		EepidAxia.Text = "0,00"
		EstEt.Text = "0"
		EstMhn.Text = "0"
		EendEt.Text = "0"
		EendMhn.Text = "0"
		Emin.Text = "0"
		Emax.Text = "0"
		
	End Sub
	
	''' <summary>
	''' Sets both four-element amount arrays to "0" and blanks Eplafon. The programme fields are
	''' cleared only while Etsmede is at index 0.
	''' </summary>
	Private Sub Zero2()
		
		For I = 0 To 3
			Eergz(I).Text = "0"
			Eergo(I).Text = "0"
		Next I
		Eplafon.Text = ""
		If Etsmede.SelectedIndex = 0 Then
			EstProg.Text = ""
			EendProg.Text = ""
		End If
		
	End Sub
	
	Private Sub LoadEpag()
		
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(Eepag.Text) = "" Then
			EepagLekt.Text = ""
		Else
			' Same pattern with prefix 08, reading only layout field 0 as the description.
			RstRslt.Open("Select Cline From Codes Where Ccode='08" & Replace(Eepag.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				EepagLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(8).FldStart(0), Codes(8).FldLen(0))
			Else
				Eepag.Text = ""
				EepagLekt.Text = ""
			End If
			RstRslt.Close()
		End If
	End Sub
	
	Private Sub LoadShip()
		
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(Eship.Text) = "" Then
			EshipLekt.Text = ""
		Else
			' Prefix 11, description from layout field 0.
			RstRslt.Open("Select Cline From Codes Where Ccode='11" & Replace(Eship.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				EshipLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(11).FldStart(0), Codes(11).FldLen(0))
			Else
				Eship.Text = ""
				EshipLekt.Text = ""
			End If
			RstRslt.Close()
		End If
	End Sub
	
	Private Sub LoadKathg()
		
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(Ekathg.Text) = "" Then
			EkathgLekt.Text = ""
		Else
			' Prefix 02, description from layout field 0.
			RstRslt.Open("Select Cline From Codes Where Ccode='02" & Replace(Ekathg.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				EkathgLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(2).FldStart(0), Codes(2).FldLen(0))
			Else
				Ekathg.Text = ""
				EkathgLekt.Text = ""
			End If
			RstRslt.Close()
		End If
	End Sub
	'Φόρτωμα περιγραφής τρόπου απασχόλησης
	
	Private Sub LoadTrap()
		
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(Etrap.Text) = "" Then
			EtrapLekt.Text = ""
			EtrapYpo.Text = ""
			EtrapLog.Text = ""
		Else
			' Prefix 09. EtrapYpo and EtrapLog are cleared on empty or unknown codes but never
			' filled here.
			RstRslt.Open("Select Cline From Codes Where Ccode='09" & Replace(Etrap.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				EtrapLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(9).FldStart(0), Codes(9).FldLen(0))
			Else
				Etrap.Text = ""
				EtrapLekt.Text = ""
				EtrapYpo.Text = ""
				EtrapLog.Text = ""
			End If
			RstRslt.Close()
		End If
	End Sub
	
	''' <summary>
	''' Index selects one row of the EcostCod, EcostLekt and EcostPos control arrays; codes use
	''' prefix 05.
	''' </summary>
	Private Sub LoadCost(ByRef Index As Short)
		
		If IsNothing(RstRslt) Then Exit Sub
		' An empty code also resets that row's amount to "0,00", as does an unknown code below.
		If Trim(EcostCod(Index).Text) = "" Then
			EcostLekt(Index).Text = ""
			EcostPos(Index).Text = "0,00"
		Else
			RstRslt.Open("Select Cline From Codes Where Ccode='05" & Replace(EcostCod(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				EcostLekt(Index).Text = Mid(RstRslt.Fields(0).Value, Codes(5).FldStart(0), Codes(5).FldLen(0))
			Else
				EcostCod(Index).Text = ""
				EcostLekt(Index).Text = ""
				EcostPos(Index).Text = "0,00"
			End If
			RstRslt.Close()
		End If
	End Sub
	
	'Φόρτωμα διεύθυνσης υπηρεσίας
	
	Private Sub LoadYpo(ByVal Def As Boolean, ByVal Forbit As Boolean)
		
		If IsNothing(RstRslt) Then Exit Sub
		' With Def False the typed Eypo is looked up within the current Ccode. With Def True, Eypo
		' is filled from the row marked Ymain=1, but only when Eypo is still empty.
		If Not Def Then
			If Trim(Eypo.Text) = "" Then
				EypoLekt.Text = ""
			Else
				RstRslt.Open("Select Yaddr,Yenerg,Ykad From Ypo Where Ycode='" & Replace(Eypo.Text, "'", "''") & "' And Ccode='" & Replace(Ccode.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If RstRslt.RecordCount > 0 Then
					EypoLekt.Text = RstRslt.Fields(0).Value
					' The first four characters of Ykad go to Ekad only when they are nonblank,
					' Ekad is empty and Forbit is set.
					If Trim(Mid(RstRslt.Fields(2).Value, 1, 4)) <> "" And Trim(Ekad.Text) = "" And Forbit Then Ekad.Text = Trim(Mid(RstRslt.Fields(2).Value, 1, 4))
					' A zero Yenerg shows message 93. With Forbit the code is also cleared;
					' without it the code stays after the warning.
					If RstRslt.Fields(1).Value = 0 Then
						ErrMess(93, "", "", 0)
						If Forbit Then
							Eypo.Text = ""
							EypoLekt.Text = ""
						End If
					End If
				Else
					Eypo.Text = ""
					EypoLekt.Text = ""
				End If
				RstRslt.Close()
			End If
		Else
			If Eypo.Text = "" Then
				RstRslt.Open("Select Ycode,Yaddr,Yenerg,Ykad From Ypo Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ymain=1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				' When no main row exists, Eypo and EypoLekt are left untouched rather than
				' cleared.
				If RstRslt.RecordCount > 0 Then
					Eypo.Text = RstRslt.Fields(0).Value
					EypoLekt.Text = RstRslt.Fields(1).Value
					If Trim(Mid(RstRslt.Fields(3).Value, 1, 4)) <> "" And Trim(Ekad.Text) = "" And Forbit Then Ekad.Text = Trim(Mid(RstRslt.Fields(3).Value, 1, 4))
					If RstRslt.Fields(2).Value = 0 Then
						ErrMess(93, "", "", 0)
						If Forbit Then
							Eypo.Text = ""
							EypoLekt.Text = ""
						End If
					End If
				End If
				RstRslt.Close()
			End If
		End If
	End Sub
	
	'Φύρτωμα περιγραφής ωραρίου.
	
	Private Sub LoadOrario()
		
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(Eorario.Text) = "" Then
			EorarioLekt.Text = ""
		Else
			' Orario holds the last accepted code. Changing it while EypalOrom is at index 2 or
			' lower shows message 67 before the lookup.
			If Orario <> Trim(Eorario.Text) And EypalOrom.SelectedIndex <= 2 Then ErrMess(67, "", "", 0)
			RstRslt.Open("Select Oper,Oores From Orario Where Ocode='" & Replace(Eorario.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				EorarioLekt.Text = RstRslt.Fields(0).Value
				' Orario is updated only on a successful lookup and is cleared on failure.
				Orario = Trim(Eorario.Text)
				Dim CC As String
				' Oores is read in 5-character slots. Characters 1 to 70 hold the first start-end
				' pair for each label in 10-character steps, and the second pair sits 70
				' characters later. For ΔΕ, the first pair is characters 1-5 and 6-10 and the
				' second is 71-75 and 76-80.
				CC = "ΔΕ " & Mid(RstRslt.Fields(1).Value, 1, 5) & "-" & Mid(RstRslt.Fields(1).Value, 6, 5)
				' The second pair is appended only when either of its slots is nonblank.
				CC = CC & IIf(Trim(Mid(RstRslt.Fields(1).Value, 71, 5) & Mid(RstRslt.Fields(1).Value, 76, 5)) <> "", " " & Mid(RstRslt.Fields(1).Value, 71, 5) & "-" & Mid(RstRslt.Fields(1).Value, 76, 5), "")
				CC = CC & " ΤΡ " & Mid(RstRslt.Fields(1).Value, 11, 5) & "-" & Mid(RstRslt.Fields(1).Value, 16, 5)
				CC = CC & IIf(Trim(Mid(RstRslt.Fields(1).Value, 81, 5) & Mid(RstRslt.Fields(1).Value, 86, 5)) <> "", " " & Mid(RstRslt.Fields(1).Value, 81, 5) & "-" & Mid(RstRslt.Fields(1).Value, 86, 5), "")
				CC = CC & " ΤΕ " & Mid(RstRslt.Fields(1).Value, 21, 5) & "-" & Mid(RstRslt.Fields(1).Value, 26, 5)
				CC = CC & IIf(Trim(Mid(RstRslt.Fields(1).Value, 91, 5) & Mid(RstRslt.Fields(1).Value, 96, 5)) <> "", " " & Mid(RstRslt.Fields(1).Value, 91, 5) & "-" & Mid(RstRslt.Fields(1).Value, 96, 5), "")
				CC = CC & " ΠΕ " & Mid(RstRslt.Fields(1).Value, 31, 5) & "-" & Mid(RstRslt.Fields(1).Value, 36, 5)
				CC = CC & IIf(Trim(Mid(RstRslt.Fields(1).Value, 101, 5) & Mid(RstRslt.Fields(1).Value, 106, 5)) <> "", " " & Mid(RstRslt.Fields(1).Value, 101, 5) & "-" & Mid(RstRslt.Fields(1).Value, 106, 5), "")
				CC = CC & " ΠΑ " & Mid(RstRslt.Fields(1).Value, 41, 5) & "-" & Mid(RstRslt.Fields(1).Value, 46, 5)
				CC = CC & IIf(Trim(Mid(RstRslt.Fields(1).Value, 111, 5) & Mid(RstRslt.Fields(1).Value, 116, 5)) <> "", " " & Mid(RstRslt.Fields(1).Value, 111, 5) & "-" & Mid(RstRslt.Fields(1).Value, 116, 5), "")
				' ΣΑ and ΚΥ are appended only when any of their four slots is nonblank, while the
				' first five labels always appear.
				If Trim(Mid(RstRslt.Fields(1).Value, 51, 5) & Mid(RstRslt.Fields(1).Value, 56, 5) & Mid(RstRslt.Fields(1).Value, 121, 5) & Mid(RstRslt.Fields(1).Value, 126, 5)) <> "" Then CC = CC & " ΣΑ " & Mid(RstRslt.Fields(1).Value, 51, 5) & "-" & Mid(RstRslt.Fields(1).Value, 56, 5) & IIf(Trim(Mid(RstRslt.Fields(1).Value, 121, 5) & Mid(RstRslt.Fields(1).Value, 126, 5)) <> "", " " & Mid(RstRslt.Fields(1).Value, 121, 5) & "-" & Mid(RstRslt.Fields(1).Value, 126, 5), "")
				If Trim(Mid(RstRslt.Fields(1).Value, 61, 5) & Mid(RstRslt.Fields(1).Value, 66, 5) & Mid(RstRslt.Fields(1).Value, 131, 5) & Mid(RstRslt.Fields(1).Value, 136, 5)) <> "" Then CC = CC & " ΚΥ " & Mid(RstRslt.Fields(1).Value, 61, 5) & "-" & Mid(RstRslt.Fields(1).Value, 66, 5) & IIf(Trim(Mid(RstRslt.Fields(1).Value, 131, 5) & Mid(RstRslt.Fields(1).Value, 136, 5)) <> "", " " & Mid(RstRslt.Fields(1).Value, 131, 5) & "-" & Mid(RstRslt.Fields(1).Value, 136, 5), "")
				ToolTip1.SetToolTip(Eorario, CC)
				
			Else
				Eorario.Text = ""
				EorarioLekt.Text = ""
				Orario = ""
				' Clearing the tooltip keeps an old schedule from showing for a rejected code.
				ToolTip1.SetToolTip(Eorario, "")
			End If
			RstRslt.Close()
		End If
	End Sub
	
End Class
