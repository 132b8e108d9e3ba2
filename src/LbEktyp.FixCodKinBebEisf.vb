Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Module LbEktyp
	
	' Κωδικοποιεί τα προγραμματισμένα επώνυμα των εγγραφών, της ΕΕ του ΠΙΣ.
	' Αρα δεν αποδίδεται κωδικός στα προγραμματισμένα επώνυμα
	' επαναλαμβανόμενα στα Tyxaia. Εξάλλου αυτό γίνεται και στο STRUCT.
	Private Sub FixCodKin_BebEisf(ByRef RstRslt As ADODB.Recordset, ByRef CodKin As String, ByVal Eapod As Integer, ByRef ProgEpid As String, ByRef EpidDt() As Date)

		Dim CodOld As String
		Dim YpoxEpid(1) As String
		Dim EpidSt As Byte
		
		' CodOld keeps the incoming code. The programme step and the family-allowance step below
		' run only if no fund rule changed it. A fund rule that sets the same value as the
		' incoming code also counts as no change.
		CodOld = CodKin
		
		'Διαφοροποίηση των 6320/ΑΝΚ από τις 9320/ΑΝΚ
		If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "0620" And RstRslt.Fields(RstRslt.Fields.Count - 22).Value = "000401" And RstRslt.Fields(5).Value = 0 Then
			CodKin = "94"
		End If
		
		If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "9231" And RstRslt.Fields(RstRslt.Fields.Count - 22).Value = "275091" And RstRslt.Fields(5).Value = 0 Then
			CodKin = "93"
		End If
		
		'Ο ΕΦΕΚΑ χαρακτηρίζεται ASw
		If RstRslt.Fields(14).Value = "1720" Then
			CodKin = "98"
		End If
		'09/06/2001 Διαφοροποίηση του ΑΝΚ930 απο τον ΦΚΑ133.
		'Πριν έπαιρνε κωδικό 40-47 όπως ΦΚΑ 133
		Select Case RstRslt.Fields(14).Value
			Case "4171"
				' Any Fields(5) value not listed, such as 10, keeps CodKin unchanged, so the later
				' steps still apply to that record.
				Select Case RstRslt.Fields(5).Value
					Case 0
						CodKin = "36"
					Case 1
						CodKin = "37"
					Case 2
						CodKin = "38"
					Case 3
						CodKin = "39"
					Case 4
						CodKin = "91" '04.11.2001 - Μετά από έγγραφο του ΠΙΣ.
					Case 5
						CodKin = "50"
					Case 6
						CodKin = "89"
					Case 7
						If Eapod <> 0 Then
							CodKin = "48"
						Else
							CodKin = "92"
						End If
					Case 8
						CodKin = "49"
					Case 9
						CodKin = "90" ' 18.01.2005 - Άλλαξε σε 90, μετά από ηλεκτρ.απ. του ΠΙΣ
					Case 11
						CodKin = "51"
				End Select
		End Select
		
		'Αλλάζει το CodKin για επώνυμα ΦΚΑ 135 - Δευτερεύον, κλάδου ΝΑΤ
		If Trim(RstRslt.Fields(14).Value) = "135" Then
			Select Case RstRslt.Fields(5).Value
				Case 0
					CodKin = "01"
				Case 1
					CodKin = "23"
				Case 2
					CodKin = "22"
				Case 3
					CodKin = "24"
				Case 4
					CodKin = "25"
				Case 6
					CodKin = "26"
				Case 7
					If Eapod <> 0 Then
						CodKin = "27"
					Else
						CodKin = "31"
					End If
				Case 8
					CodKin = "28"
				Case 9
					CodKin = "29"
				Case 11
					CodKin = "30"
			End Select
		End If
		
		'Αλλάζει το CodKin για επώνυμα ΦΚΑ 133 κλάδου ΝΑΤ
		If Trim(RstRslt.Fields(14).Value) = "133" Then
			Select Case RstRslt.Fields(5).Value
				Case 0
					CodKin = "44"
				Case 1
					CodKin = "46"
				Case 2
					CodKin = "45"
				Case 3
					CodKin = "47"
				Case 4
					CodKin = "40"
				' If Eapod is zero, case 7 leaves CodKin unchanged. The 011/1011-1014 block
				' behaves the same way.
				Case 7
					If Eapod <> 0 Then
						CodKin = "42"
					End If
				Case 8
					CodKin = "43"
				Case 9
					CodKin = "41"
			End Select
		End If
		
		'Αλλάζει το CodKin του ΦΚΑ 176 ΝΑΤ σε 55 κι' ένσημα
		If Trim(RstRslt.Fields(14).Value) = "178" Or Trim(RstRslt.Fields(14).Value) = "176" Then
			Select Case RstRslt.Fields(5).Value
				Case 0
					CodKin = "56"
				Case 1
					CodKin = "58"
				Case 2
					CodKin = "57"
				Case 3
					CodKin = "59"
				Case 4
					CodKin = "60"
				Case 6
					CodKin = "61"
				Case 7
					If Eapod <> 0 Then
						CodKin = "62"
					Else
						CodKin = "66"
					End If
				Case 8
					CodKin = "63"
				Case 9
					CodKin = "64"
				Case 11
					CodKin = "65"
			End Select
		End If
		
		'Αλλάζει το CodKin του ΦΚΑ 248 ΝΑΤ σε 67-77 κι' ένσημα
		If Trim(RstRslt.Fields(14).Value) = "248" Then
			Select Case RstRslt.Fields(5).Value
				Case 0
					CodKin = "67"
				Case 1
					CodKin = "69"
				Case 2
					CodKin = "68"
				Case 3
					CodKin = "70"
				Case 4
					CodKin = "71"
				Case 6
					CodKin = "72"
				Case 7
					If Eapod <> 0 Then
						CodKin = "73"
					Else
						CodKin = "77"
					End If
				Case 8
					CodKin = "74"
				Case 9
					CodKin = "75"
				Case 11
					CodKin = "76"
			End Select
		End If
		
		'Αλλάζει το CodKin του ΙΚΑ - ΜΤΠΥ σε 78-88 κι' ένσημα
		If Trim(RstRslt.Fields(14).Value) = "011" Or Trim(RstRslt.Fields(14).Value) = "1011" Or Trim(RstRslt.Fields(14).Value) = "1012" Or Trim(RstRslt.Fields(14).Value) = "1013" Or Trim(RstRslt.Fields(14).Value) = "1014" Then
			Select Case RstRslt.Fields(5).Value
				Case 0
					CodKin = "78"
				Case 1
					CodKin = "80"
				Case 2
					CodKin = "79"
				Case 3
					CodKin = "81"
				Case 4
					CodKin = "82"
				Case 6
					CodKin = "83"
				Case 7
					If Eapod <> 0 Then
						CodKin = "84"
					End If
				Case 8
					CodKin = "85"
				Case 9
					CodKin = "86"
				Case 11
					CodKin = "87"
			End Select
		End If
		
		'26/09/2002
		'Αλλάζει το CodKin του Ν.Δ. 3863/58 - 025 και το βάζει στο  99
		If Trim(RstRslt.Fields(14).Value) = "025" Then
			CodKin = "99"
		End If
		
		If CodKin = CodOld Then
			'Αλλάζει το CodKin των ειδικά προγραμματισμένων επωνύμων σε ? για 10μηνο
			If RstRslt.Fields(4).Value = 9 And (RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10) Then
				' Only EpidSt from this call is used below. YpoxEpid is filled but not read again
				' in this routine.
				Call LoadEnergDates(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, RstRslt.Fields(2).Value, RstRslt.Fields(3).Value, YpoxEpid(0), YpoxEpid(1), True, EpidSt)

				' Code 74 applies only to months 6 to 9 of 2020, with EpidSt returned as 1. Every
				' other record in this programme gets 18.
				If RstRslt.Fields(2).Value = 2020 And RstRslt.Fields(3).Value >= 6 And RstRslt.Fields(3).Value <= 9 And Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" And EpidSt = 1 Then
					CodKin = "74"
				Else
					CodKin = "18"
				End If
			End If
			'Αλλάζει το CodKin των ειδικά προγραμματισμένων επωνύμων σε 16/48μηνο
			If RstRslt.Fields(4).Value = 10 And RstRslt.Fields(5).Value = 1 Then
				CodKin = "19"
			End If
			'Αλλάζει το CodKin των ειδικά προγραμματισμένων επωνύμων Παιέ σε 65/72μηνο
			If RstRslt.Fields(4).Value = 11 And RstRslt.Fields(5).Value = 2 Then
				CodKin = "116"
			End If
		End If
		
		'Αλλάζει το CodKin της περικοπής Οικ.Επιδ.
		If CodOld = CodKin And ProgEpid = "0001" Then
			' EpidDt must hold at least two dates. With a window from 11/2019 to 2/2020, records
			' for 11/2019, 12/2019, 1/2020 and 2/2020 qualify. Fields(12) must also be non-zero.
			If (RstRslt.Fields(2).Value * 12 + RstRslt.Fields(3).Value >= Year(EpidDt(0)) * 12 + Month(EpidDt(0)) And RstRslt.Fields(2).Value * 12 + RstRslt.Fields(3).Value <= Year(EpidDt(1)) * 12 + Month(EpidDt(1))) And RstRslt.Fields(12).Value <> 0 Then
				Select Case RstRslt.Fields(5).Value
					Case 0
						CodKin = "901"
					Case 1
						CodKin = "903"
					Case 2
						CodKin = "902"
					Case 3
						CodKin = "904"
					Case 4
						CodKin = "905"
					Case 5
						CodKin = "906"
					Case 6
						CodKin = "907"
					Case 7
						CodKin = "908"
					Case 8
						CodKin = "909"
					Case 9
						CodKin = "910"
					Case 10
						CodKin = "912"
					Case 11
						CodKin = "913"
					Case 12
						CodKin = "914"
					Case 13
						CodKin = "911"
				End Select
			End If
		End If
	End Sub
End Module
