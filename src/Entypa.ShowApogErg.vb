' Fills in a printed form for display by drawing values from the current row of the RstRslt1
' recordset onto a copy of a stored template image shown in Pict0. Pages selects the template and
' field set: zero draws the first page from Temp(0), and any other value draws the second page
' from Temp(1). Each value is placed at fixed pixel coordinates held in CurrentX and CurrentY,
' which are set before each DrawString call. The recordset must already be on a row, because
' fields are read by ordinal position.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Fields are read by index, so the column order of RstRslt1 decides what appears where. Both
	''' branches set the font to 16 points first, because the first branch leaves it at 11 for the
	''' next call.
	''' </summary>
	Private Sub ShowApogErg()

		' Zero draws the first page; any other value draws the second page.
		If Pages = 0 Then
			
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 16)
			' The template is cloned so drawing writes on the copy and Temp(0) stays blank for
			' later calls.
			Pict0.Image = CType(Temp(0).Image.Clone, System.Drawing.Image)
			
			' A WinForms scrollbar only reaches Maximum - LargeChange + 1, so the top value equals
			' the part of the picture wider than Frame. For example, width 1000, frame 600 and
			' LargeChange 50 give Maximum 449 and a reachable value of 400.
			HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
			HScroll.Minimum = 0
			HScroll.Value = 0
			VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
			VScroll.Minimum = 0
			VScroll.Value = 0

			'ΕΑΣ
			CurrentY = 323
			CurrentX = 253
			' DrawString puts the top-left corner of the text at CurrentX, CurrentY in image
			' pixels, and the field value reaches it through late binding under Option Strict Off.
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(0).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'Τ Κ Α
			CurrentY = 362
			CurrentX = 253
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(1).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΝΑΥΤΙΚΟΣ ΔΙΚΤΥΟΣ
			CurrentY = 405
			CurrentX = 253
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(4).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΗΜΕΡΟΜΗΝΙΑ ΚΑΤΑΣΤΡΟΦΗΣ
			CurrentX = 650
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(5).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΗΜΕΡΟΜΗΝΙΑ ΣΥΝΤΑΞΗΣ
			CurrentY = 441
			CurrentX = 720
			' Field 6 is split into characters 1-2, 3-4 and 5-8 with spaces so each group lands in
			' its own printed box, so "12345678" becomes "12  34 5678".
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields.Item(6).Value, 1, 2) & "  " & VB.Mid(RstRslt1.Fields.Item(6).Value, 3, 2) & " " & VB.Mid(RstRslt1.Fields.Item(6).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΕΤΟΣ ΑΠΟΘΗΚ.
			CurrentY = 449
			CurrentX = 253
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(2).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΕΠΩΝΥΜΙΑ ΠΛΟΙΟΚΤΗΤΡΙΑΣ
			CurrentY = 565
			CurrentX = 233
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(2).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΤΡΟΠΟΣ ΠΛΟΙΟΚΤΗΣΙΑΣ
			CurrentX = 660
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(3).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΑΔΕΙΑ
			CurrentY = 640
			' Field 7 chooses which of two boxes gets the mark: 0 puts the X at 730, and any other
			' value puts it at 847.
			If RstRslt1.Fields.Item(7).Value = 0 Then
				CurrentX = 730
			Else
				CurrentX = 847
			End If
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΕΤΟΣ
			CurrentY = 649
			CurrentX = 233
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields.Item(26).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΠΑΡΑΣΤΑΤΙΚΟ
			CurrentY = 712
			CurrentX = 307
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(8).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΑΡΙΘΜΟΣ ΝΕΟΥ ΝΑΥΤΙΚΟΥ ΔΙΚΤΥΟΥ
			CurrentY = 779
			CurrentX = 200
			' The first nine characters of field 9 each go in a box 32 pixels apart, from 200 to
			' 456, so the value drawn at 497 starts clear of them. Mid returns an empty string
			' past the end, so a shorter value leaves trailing boxes empty.
			For I = 1 To 9
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields.Item(9).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentX = CurrentX + 32
			Next 
			
			'ΜΗΚΟΣ
			CurrentX = 497
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(10).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΘΕΣΗ ΚΤΗΣΗΣ
			CurrentY = 819
			CurrentX = 533
			' Eleven characters are spaced 24 pixels apart, with an extra 12 after the sixth and
			' tenth to step over box gaps. Character 6 lands at 653, character 7 at 689, character
			' 10 at 761 and character 11 at 797.
			For I = 1 To 11
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields.Item(11).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				If I = 6 Or I = 10 Then
					CurrentX = CurrentX + 12
				End If
				CurrentX = CurrentX + 24
			Next 
			
			'ΠΕΡΙΟΧΗ
			CurrentY = 899
			CurrentX = 733
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(12).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)


			' The table rows below are drawn in a smaller 11-point font.
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 11)

			'ΠΙΝΑΚΑΣ - ΑΡΙΘ.ΜΗΤΡΩΟΥ ΣΕΙΡΑ Α
			CurrentY = 1033
			CurrentX = 60
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(13).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΕΠΩΝΥΜΙΑ ΠΛΟΙΟΚΤΗΤΡΙΑΣ
			CurrentX = 253
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(14).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΣΗΜΑΙΑ
			CurrentX = 313
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(15).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΝΟΥΜ. ΨΥΧΩΜΕΝΟΥ
			CurrentX = 513
			' Five characters of field 16 are joined into one string, with two blanks between each
			' except one between the third and fourth, to line up with the boxes.
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields.Item(16).Value, 1, 1) & "  " & VB.Mid(RstRslt1.Fields.Item(16).Value, 2, 1) & "  " & VB.Mid(RstRslt1.Fields.Item(16).Value, 3, 1) & " " & VB.Mid(RstRslt1.Fields.Item(16).Value, 4, 1) & "  " & VB.Mid(RstRslt1.Fields.Item(16).Value, 5, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΠΙΝΑΚΑΣ - ΑΡΙΘ.ΜΗΤΡΩΟΥ ΣΕΙΡΑ Β
			CurrentY = 1087
			CurrentX = 60
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(17).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

			'ΕΠΩΝΥΜΙΑ ΠΛΟΙΟΚΤΗΤΡΙΑΣ
			CurrentX = 253
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(18).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		Else
			
			' Same setup as the first page, but from the second template, Temp(1).
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 16)
			Pict0.Image = CType(Temp(1).Image.Clone, System.Drawing.Image)
			
			HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
			HScroll.Minimum = 0
			HScroll.Value = 0
			VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
			VScroll.Minimum = 0
			VScroll.Value = 0
			
			'ΧΩΡΑ ΤΗΣ ΝΗΟΥ - ΚΑΤΑΓΩΓΗ ΝΑΥΤΙΛΛΟΜΕΝΟΥ
			CurrentY = 70
			' Field 21 is read as up to ten 24-character blocks indexed by Work, and the first
			' block whose first four characters are "0001" supplies the value. If none of the ten
			' match, nothing is drawn here.
			Work = 0
			Do 
				If VB.Mid(RstRslt1.Fields.Item(21).Value, (Work * 24) + 1, 4) = "0001" Then
					CurrentX = 237
					For I = 1 To 10
						' Draws the ten characters that follow the four-character tag, from
						' position Work*24+5. For Work = 2 the block starts at 49 and characters
						' 53 to 62 are drawn.
						System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields.Item(21).Value, (Work * 24) + 4 + I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
						' The step is 40/3 pixels, so the ten characters advance 133 and a third
						' pixels in all.
						CurrentX = CurrentX + 13.333333333333334
					Next 
					Exit Do
				End If
				Work = Work + 1
				If Work > 9 Then
					Exit Do
				End If
			Loop 
			
			'ΕΠΩΝΥΜΙΑ ΝΗΟΥ - ΣΗΜΑΙΑ ΝΗΟΥ
			CurrentY = 130
			CurrentX = 247
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields.Item(22).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΟΝΟΜΑ - ΠΑΤΟΡΩΝΥΜΟ - ΕΠΩΝΥΜΟ ΚΥΡΙΟΥ
			CurrentY = 177
			CurrentX = 247
			' Fields 23, 24 and 25 are trimmed and joined with single spaces into one line.
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields.Item(23).Value) & " " & VB.Trim(RstRslt1.Fields.Item(24).Value) & " " & VB.Trim(RstRslt1.Fields.Item(25).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'ΑΔΕΙΑ ΚΥΡΙΟΥ
			CurrentY = 297
			CurrentX = 477
			' Four characters of field 19 are drawn with two blanks between them, one per box.
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields.Item(19).Value, 1, 1) & "  " & VB.Mid(RstRslt1.Fields.Item(19).Value, 2, 1) & "  " & VB.Mid(RstRslt1.Fields.Item(19).Value, 3, 1) & "  " & VB.Mid(RstRslt1.Fields.Item(19).Value, 4, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			
			'Τ Κ Α
			CurrentY = 323
			CurrentX = 47
			' When field 27 is DBNull the box is left blank instead of passing a null value to
			' Trim.
			If Not IsDBNull(RstRslt1.Fields.Item(27).Value) Then
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields.Item(27).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			End If
			
			'ΕΙΔΟΣ  ΚΑΙ ΕΠΩΝΥΜΙΑ ΧΑΡΤΗ
			CurrentY = 347
			CurrentX = 513
			System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields.Item(20).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End If
		
	End Sub
End Class
