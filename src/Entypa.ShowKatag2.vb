' Fills in a form image for the current record of RstRslt1 and shows it in a scrollable picture
' box. The blank template in Temp(1) is copied into Pict0, then text, dates, labels and "X" marks
' are drawn at fixed pixel positions through the form's CurrentX/CurrentY pair, which every draw
' call reads. Several boxes take their value from one packed code string held at
' RstRslt1.Fields.Count - 30, read one or two characters at a time. Two amounts come from Lbprog
' helpers, one of them over a Kins query for the same period. Font size is switched between 3 and
' 6 along the way, and each switch holds until the next one.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Entypa
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Precondition: RstRslt1 must be on the record to render, and Temp(1) must hold the template.
	''' Lbmodule.Sdate sets the year and month for both amounts. Fields are read two ways: as
	''' Fields.Count - n, counted back from the last column, and as fixed indexes from the first. A
	''' change to the query's column list can shift either group, so both must be checked.
	''' </summary>
	Private Sub ShowKatag2()
		
		' Keyset recordset for the Kins rows of this employee and period. It is opened, summed and
		' closed near the end of the method.
		Dim RstPark As New ADODB.Recordset
		
		' Gets the summed Kins amount from CalcAdoSums, in hundredths, just as Work does.
		Dim Wapod As Integer
		
		' Draws onto a clone, so the template in Temp(1) stays blank and each call starts from an
		' empty form rather than drawing over the previous record.
		Pict0.Image = Temp(1).Image.Clone()
		
		' A WinForms scrollbar can only reach Maximum - LargeChange + 1, so the LargeChange - 1
		' term makes the top value equal the overflow. For example, a 1000-pixel image in a
		' 600-pixel frame with LargeChange 100 gives Maximum 499 and a reachable value of 400.
		HScroll.Maximum = (Pict0.Width - Frame.Width) + (HScroll.LargeChange - 1)
		HScroll.Minimum = 0
		' Both bars are reset to the top-left, so a new record never opens scrolled.
		HScroll.Value = 0
		
		VScroll.Maximum = (Pict0.Height - Frame.Height) + (VScroll.LargeChange - 1)
		VScroll.Minimum = 0
		VScroll.Value = 0
		
		' From here on, each draw uses CurrentX/CurrentY as the top-left corner of its text, so
		' every coordinate is set before its DrawString.
		CurrentY = 27
		' Every read of the packed code string is guarded by this null check. A null code skips
		' all the marks and labels that depend on it.
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
			' Mid past the end of a short string returns an empty string, and Val of that or of a
			' non-digit is 0. So a missing or odd character 4 lands in the Else branch and draws
			' the X at 593, not 518.
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 4, 1)) = 1 Then
				CurrentX = 518
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Else
				CurrentX = 593
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
			
			' Character 5 picks one of four phrases, and 0 draws nothing. Values 5 to 9 pass this
			' check but match no Case, so they also draw nothing, even though the font has already
			' been shrunk.
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 5, 1)) <> 0 Then
				CurrentX = 724
				Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
				Select Case Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 5, 1))
					Case 1
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("για επαγγελματική κατάρτηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 2
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("για σπουδές", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 3
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ως υπότροφοι σε ειδικά προγράμματα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 4
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ως μελος οικογενειας υπηκοου τρίτης χώρας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				End Select
			End If
		End If
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
		CurrentY = 127
		CurrentX = 350
		' Fields counted from the end are null-checked before drawing, so a null leaves the box
		' blank.
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		CurrentX = 820
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value) Then
			' Blank strings are skipped too. Otherwise the slashes below would still print as
			' "//".
			If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value) <> "" Then
				' Takes the value as 2+2+4 characters joined by slashes. For example, "25031999"
				' is drawn as "25/03/1999". This only works if the stored value is at least 8
				' characters with no separators.
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
		
		CurrentY = 140
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 6, 1)) = 1 Then
				CurrentX = 518
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Else
				CurrentX = 593
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		CurrentX = 757
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		CurrentY = 202
		CurrentX = 493
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value) Then
			If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value) <> "" Then
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		CurrentX = 727
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value) Then
			If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value) <> "" Then
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		CurrentY = 241
		' Fields(19) chooses one of four X positions across row 241 for values 0 to 3. Any other
		' value leaves the row empty.
		Select Case RstRslt1.Fields(19).Value
			Case 0
				CurrentX = 240
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Case 1
				CurrentX = 457
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Case 2
				CurrentX = 677
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Case 3
				CurrentX = 890
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End Select
		
		' Fields(45), (43) and (44) are drawn as they are, without the null check the tail fields
		' get.
		CurrentY = 260
		CurrentX = 253
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(45).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 302
		CurrentX = 227
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(43).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		CurrentX = 567
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(44).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 7, 1)) <> 0 Then
				CurrentY = 370
				CurrentX = 477
				Select Case Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 7, 1))
					Case 1
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αλλος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 2
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΕΤΑΠ -ΜΜΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 3
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΚΑ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 4
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤτΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				End Select
			End If
		End If
		
		
		CurrentY = 403
		CurrentX = 277
		' Only the first 10 characters of Fields(61) are printed, so longer values are cut off.
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(61).Value, 1, 10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		CurrentX = 693
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(62).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		
		CurrentY = 429
		CurrentX = 273
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		CurrentX = 693
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(49).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 470
		CurrentX = 387
		' The two fields are trimmed and joined with a single space into one text on row 470.
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(10).Value) & " " & Trim(RstRslt1.Fields(11).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 492
		CurrentX = 133
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(13).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		CurrentX = 387
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(12).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 540
		CurrentX = 200
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(14).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		CurrentX = 480
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		' The font drops to size 6 just before drawing Fields.Count - 19. That size then carries
		' into the label block below.
		CurrentX = 767
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
			' Characters 8-9 form a two-digit code, so "07" gives Val 7 and the seventh label.
			' "00", a missing pair or anything from 18 upward draws nothing.
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 8, 2)) <> 0 Then
				CurrentY = 593
				CurrentX = 223
				Select Case Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 8, 2))
					Case 1
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("AEI", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 2
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αλλο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 3
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Γυμνάσιο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 4
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δεν πηγε καθόλου σχολείο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 5
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δημοτικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 6
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Διδακτορικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 7
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Εναίο Λύκειο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 8
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΕΚ με πιστοποίηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 9
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΕΚ χωρις πιστοποίηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 10
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Μαθητεία", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 11
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Μεταπτυχιακό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 12
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Πολυκλαδικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 13
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΕ Α Κυκλου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 14
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΕ Β Κυκλου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 15
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΙ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 16
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΛ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 17
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				End Select
			End If
		End If
		
		' Resets size 6 explicitly, so row 612 doesn't depend on which branches ran above.
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
		CurrentY = 612
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
			' Unlike characters 4, 6 and 15, any nonzero digit here marks x=393, not just 1. Only
			' 0, or a missing character, marks x=660.
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 10, 1)) <> 0 Then
				CurrentX = 393
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Else
				CurrentX = 660
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		
		CurrentY = 641
		CurrentX = 247
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		' Size 4 applies to both two-digit label blocks that follow, on rows 641 and 671.
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
			' Characters 11-12 give a code from 1 to 10. Values outside that range leave the box
			' empty.
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 11, 2)) <> 0 Then
				CurrentX = 617
				Select Case Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 11, 2))
					Case 1
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αγροτικά", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 2
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΜΜΕ,Πολιτισμός,Αθλητισμός,Επικοινωνία", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 3
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Οικονομία,Διοίκηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 4
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Περιβάλλον", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 5
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Πληροφορική", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 6
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Πράσινα Επαγγελματα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 7
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Προκαταρτιση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 8
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Τεχνικά,Μεταφορές", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 9
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Τουρισμός,Παροχη Υπηρεσιών", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 10
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Υγεια,Προνοια", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				End Select
			End If
			
			' This row sits inside the same null check as the block above, so a null code leaves
			' both rows blank.
			CurrentY = 671
			' Characters 13-14 give a code from 1 to 12, read the same way as characters 11-12.
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 13, 2)) <> 0 Then
				CurrentX = 690
				Select Case Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 13, 2))
					Case 1
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αλλος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 2
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Επαγγελματικές Ενώσεις", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 3
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Επιχειρήσεις", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 4
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Ιδρυμα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 5
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΚΕΚ Πιστοποιημένα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 6
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Κεντρο-Εργαστήρι Ελευθέρων Σπουδών", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 7
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΜΚΟ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 8
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΟΑΕΔ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 9
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Συνδικαλιστικές Οργανώσεις", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 10
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Σχολές Δραματουργικής Τέχνης", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 11
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Σωματεία", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					Case 12
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΦΠΣΥΥ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				End Select
			End If
		End If
		
		' Back to size 6 for the dates and values that follow.
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
		CurrentY = 696
		CurrentX = 410
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value) Then
			If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value) <> "" Then
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		CurrentX = 743
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value) Then
			If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value) <> "" Then
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		
		
		CurrentY = 717
		CurrentX = 220
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		CurrentX = 677
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		' Fields.Count - 32 and - 31 each fill their own row at x=180.
		CurrentY = 743
		CurrentX = 180
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		CurrentY = 770
		CurrentX = 180
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		CurrentY = 867
		' This CurrentX is always replaced in both branches below. Character 15 equal to 1 marks
		' x=125, and anything else marks x=203.
		CurrentX = 223
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
			If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 15, 1)) = 1 Then
				CurrentX = 125
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Else
				CurrentX = 203
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		
		CurrentY = 918
		' This CurrentX is always overwritten. A Fields(58) of 1 marks x=891, and any other value
		' marks x=696. The same field is later passed to GetApodoxes as a byte.
		CurrentX = 49
		If RstRslt1.Fields(58).Value <> 1 Then
			CurrentX = 696
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		Else
			CurrentX = 891
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		CurrentY = 945
		' The mark is placed at Y=940, five pixels above the row value set just before. The 945
		' has no effect on this draw.
		If RstRslt1.Fields(141).Value = 0 Then
			CurrentY = 940
			CurrentX = 891
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		CurrentY = 961
		' Both comparisons are evaluated. A 1 in both fields marks x=561, and a 0 in Fields(87)
		' marks x=661. Any other mix, such as 1 and 0, or 2 with anything, falls through to x=891.
		If RstRslt1.Fields(87).Value = 1 And RstRslt1.Fields(88).Value = 1 Then
			CurrentX = 561
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		ElseIf RstRslt1.Fields(87).Value = 0 Then
			CurrentX = 661
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		Else
			CurrentX = 891
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
		CurrentY = 981
		CurrentX = 290
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) Then
			' Cut to 60 characters so the text stays within its box on row 981.
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 60), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		CurrentX = 796
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
		CurrentY = 1047
		CurrentX = 317
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value) Then
			' These values are taken as year-first: characters 7-8, then 5-6, then 1-4. For
			' example, "19990325" is drawn as "25/03/1999".
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		CurrentX = 720
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		' When Fields.Count - 37 is non-null but blank, the date from Fields.Count - 4 is drawn in
		' its place, in the same year-first layout. When it is null, nothing is drawn here.
		CurrentY = 1067
		CurrentX = 650
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value) Then
			If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value) <> "" Then
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Else
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
		End If
		
		CurrentY = 1107
		CurrentX = 317
		If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value) Then
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
		' GetApodoxes works out an amount for the Sdate year and month and the byte form of
		' Fields(58). The result arrives in Work, in hundredths.
		Lbprog.GetApodoxes(RstRslt1, Year(Lbmodule.Sdate), 0, CByte(Month(Lbmodule.Sdate)), 0, CByte(RstRslt1.Fields(58).Value), "", "", 0, 0, 0, "", "", Work)
		CurrentY = 1087
		CurrentX = 767
		' Divides by 100 and shows two decimals with grouping. For example, Work = 123456 is drawn
		' as 1,234.56, using the current culture's separators.
		Wstr = Format(Work / 100, "###,##0.00")
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		' Ccode and Ecode come trimmed from fields 0 and 1, with single quotes doubled so that
		' they stay inside the SQL literals. Only rows of the Sdate period with Kapod=5 are read.
		RstPark.Open("Select * From Kins Where Ccode='" & Replace(Trim(RstRslt1.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(RstRslt1.Fields(1).Value), "'", "''") & "' And Ketos=" & Year(Lbmodule.Sdate) & " And Kmonth=" & Month(Lbmodule.Sdate) & " And Kapod=5", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		' A keyset cursor reports RecordCount, so this test can skip the amount box entirely when
		' there are no matching rows.
		If RstPark.RecordCount > 0 Then
			' Work fills all six remaining result slots. This doesn't touch the amount on row
			' 1087, which was already drawn from Work above.
			Lbprog.CalcAdoSums(RstPark, False, Wapod, Work, Work, Work, Work, Work, Work)
			CurrentY = 1108
			CurrentX = 767
			Wstr = Format(Wapod / 100, "###,##0.00")
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		RstPark.Close()
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
		CurrentY = 1162
		CurrentX = 53
		' The five Lpar parts are trimmed and joined with spaces. Characters 1-120 go on row 1162
		' and 121-240 on row 1174. For example, a 150-character text puts 30 characters on the
		' second line, and anything beyond 240 is not shown.
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Left(Trim(Lpar(0)) & " " & Trim(Lpar(1)) & " " & Trim(Lpar(2)) & " " & Trim(Lpar(3)) & " " & Trim(Lpar(4)), 120), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		CurrentY = 1174
		CurrentX = 53
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(Trim(Lpar(0)) & " " & Trim(Lpar(1)) & " " & Trim(Lpar(2)) & " " & Trim(Lpar(3)) & " " & Trim(Lpar(4)), 121, 120), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		' Drops the reference once the recordset has been closed above.
		RstPark = Nothing
		
	End Sub
End Class
