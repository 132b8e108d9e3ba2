' Renders one page of a form listing persons and their work entries, by drawing record values at
' fixed pixel positions onto a copy of a template image held in Pict0. The header values come from
' the current record of RstRslt1, with fields addressed by their offset from the last field. The
' main loop then prints up to ten rows, and each row merges all adjacent records that share the
' value of field 0. The recordset is left on the first record of the next page, or at EOF, so
' repeated calls with an increasing RecPg page through it.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
	Inherits System.Windows.Forms.Form
	
	Private Sub ShowApogrApasx()
		'ΕΜΦΑΝΙΣΗ ΑΠΟΓΡΑΦΗΣ ΠΑΣΧΟΝΤΩΝ
		Dim OnomaEp As String
		Dim OnomaPr As String
		Dim Patrwnymo As String
		
		Pict0.Image = Temp(1).Image.Clone
		Dim Gr As System.Drawing.Graphics = Graphics.FromImage(Pict0.Image)
		' Setting Maximum to the size difference plus LargeChange minus 1 makes the highest value
		' a user can scroll to equal exactly the part of the image hidden by Frame.
		HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
		HScroll.Minimum = 0
		HScroll.Value = 0
		VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
		VScroll.Minimum = 0
		VScroll.Value = 0
		
		If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value) <> "" Then
			'ΕΠΩΝΥΜΟ ΑΤΟΜΟΥ
			OnomaEp = RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value
			OnomaPr = RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value 'ΟΝΟΜΑ ΑΤΟΜΟΥ
			Patrwnymo = RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value 'ΠΑΤΡΩΝΥΜΟ
		Else
			' Fallback used when the separate name fields are blank. Field -11 holds the full
			' name, which is split at its first space: "AAA BBB CC" gives surname "AAA" and first
			' name Mid(..., 3+2) = "BBB CC". When field -24 is also blank, OnomaPr is never
			' assigned.
			If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value) <> "" Then
				OnomaEp = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value)
				If InStr(1, OnomaEp, " ") > 0 Then OnomaEp = Mid(OnomaEp, 1, InStr(1, OnomaEp, " ") - 1) 'ΕΠΩΝΥΜΙΑ ΑΤΟΜΟΥ
				OnomaPr = Trim(Mid(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value), Len(OnomaEp) + 2)) 'ΟΝΟΜΑ ΑΤΟΜΟΥ
			Else
				OnomaEp = RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value 'ΕΠΩΝΥΜΟ ΑΤΟΜΟΥ
			End If
			Patrwnymo = RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value 'ΠΑΤΡΩΝΥΜΟ
		End If
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
		
		CurrentY = 113
		CurrentX = 255
		Gr.DrawString(VB.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value, 38) & New String(" ", 32) & RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΑΦΜ
		
		CurrentX = 940
		Gr.DrawString(CStr(Letos(0)) & New String(" ", 33) & CStr(Lapo), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		'Έτος - Περίοδος
		
		CurrentY = 167
		CurrentX = 377
		' Each of the first ten characters is spaced three blanks apart so it lands in its own
		' printed box. Mid returns "" past the end, so a shorter value leaves the remaining boxes
		' empty.
		Gr.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 1, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 2, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 3, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 4, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 5, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 6, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 7, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 8, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 9, 1) & "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, 10, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'Αρ.Μητρωου
		
		CurrentY = 195
		CurrentX = 280
		Gr.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'Δ.Ο.Υ. 
		
		CurrentY = 221
		CurrentX = 280
		Gr.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value & " " & RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value & " " & RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'Επάγγελμα_Δραστηριότητα
		
		CurrentY = 247
		CurrentX = 283
		Gr.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value & New String(" ", 90) & RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΕΠΩΝΥΜΙΑ ΥΠΑΛΛΗΛΟΥ - ΟΔΩΝ - ΤΗΛΕΦΩΝΟ
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
		
		CurrentY = 421
		' Row numbers continue across pages. With RecPg = 2 the rows are numbered 21 to 30, and
		' the outer loop stops when the count reaches a multiple of 10.
		ErgCnt = RecPg * 10
		Do
			ErgCnt = ErgCnt + 1
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
			' Records with the same key in field 0 form one row, so the recordset must be ordered
			' with each key's records adjacent.
			Dim KeyVal As String = RstRslt1.Fields(0).Value
			Dim Meres As Short = 0
			Dim Synolo As Integer = 0
			CurrentX = 30
			' Right-aligns the row number within 4 characters.
			Gr.DrawString(New String(" ", 4 - Len(CStr(ErgCnt))) & CStr(ErgCnt), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) '# ΕΡΓΑΖΟΜΕΝΟΥ
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
			
			CurrentX = 90
			Gr.DrawString(VB.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 9), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΜΗΝΑΣ ΜΙΣΘΟΔΟΣΙΑΣ
			
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
			CurrentX = 184
			Gr.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΤΥΠΟΣ ΜΙΣΘ:
			
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3.5!)
			CurrentX = 253
			Gr.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, 1, 15), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΑΡΙΘΜΟΣ ΕΓΓΡΑΦΗΣ
			
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3.5!)
			CurrentX = 367
			Gr.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΑΡΙΘΜΟΣ ΣΥΛΛΟΓΗΣ
			
			CurrentX = 469
			Gr.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΑΡΙΘΜΟΣ ΠΑΡΑΣΤ:
			
			CurrentX = 536
			Gr.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΠΑΡΟΞΥΣΜΟΣ
			
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3.5!)
			If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) <> "" Then
				CurrentX = 633
				' The stored value is reordered from year-month-day digits into day/month/year, so
				' "ABCDEFGH" prints as "GH/EF/ABCD".
				Gr.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΗΜ. ΛΗΞΗΣ
			End If
			
			CurrentX = 739
			Gr.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΤΟΠΟΣ ΕΡΓΑΣΙΑΣ
			
			Do
				' Field 1 accumulates the days and fields 2 to 73 accumulate the amounts, over
				' every record of the current key.
				Meres += RstRslt1.Fields(1).Value
				For C As Short = 2 To 73
					Synolo += RstRslt1.Fields(C).Value
				Next C
				RstRslt1.MoveNext()
				' EOF is tested before the key comparison, because reading Fields(0) after the
				' last record is not possible.
				If RstRslt1.EOF Then Exit Do
			Loop Until KeyVal <> RstRslt1.Fields(0).Value
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4.5!)
			' Amounts are summed in hundredths. For example, 123456 formats as "1,234.56" and is
			' padded to "  1,234.56" so the column stays right-aligned.
			Wstr = Format(Synolo / 100, "###,##0.00")
			Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
			CurrentX = 847
			Gr.DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΜΗΝΙΑΙΕΣ ΑΜΟΙΒΕΣ
			Wstr = CStr(Meres)
			Wstr = New String(" ", 5 - Len(Wstr)) & Wstr
			CurrentX = 987
			Gr.DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'ΜΕΡΕΣ ΑΠΑΣΧΟΛΗΣΗΣ
			
			' Each row sits 28 pixels below the previous one, so ten rows span y = 421 to 673,
			' above the footer at 765.
			CurrentY = CurrentY + 28#
		Loop Until ErgCnt Mod 10 = 0 Or RstRslt1.EOF
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4.5!)
		CurrentY = 765
		CurrentX = 147
		' Padding the surname to 48 characters keeps the first name at a fixed column regardless
		' of the surname's length.
		Gr.DrawString(Trim(Patrwnymo) & New String(" ", 15) & Trim(OnomaEp) & New String(" ", 48 - Len(Trim(OnomaEp))) & OnomaPr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'Φάκελλος-Ονομα-Επωνυμο
		' The drawings remain on Pict0.Image after the Graphics object is released.
		Gr.Dispose()
		
	End Sub
End Class
