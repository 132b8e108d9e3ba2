' Draws one page of a form onto a copy of a template image, using the current ADODB record set
' RstRslt1. The header and footer come from fields counted back from the end of the record. The
' detail rows come from walking each record's dates from Ldates(0) to Ldates(1). A page holds ten
' rows. Wdate, ErgCnt and the RstRslt1 cursor are not local, so a later call picks up at the
' record and day where the previous page stopped.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
	Inherits System.Windows.Forms.Form

	Private Sub ShowDeltApasx()
		Dim Pposoteta, Pposotis, Patro As String
		Dim OraArxiki(3, 1) As Date
		Dim j As Byte
		Dim k As Integer
		' With no current record the method returns before the template is copied, so Pict0 keeps
		' its old image.
		If RstRslt1.EOF = True Then Exit Sub
		
		' The template is cloned so that drawing onto Pict0 never changes Temp(0).
		Pict0.Image = CType(Temp(0).Image.Clone, System.Drawing.Image)
		' A WinForms scrollbar only reaches Maximum - LargeChange + 1, so the reachable range
		' equals the overflow. For example, width 1200, frame 800 and LargeChange 10 give Maximum
		' 409, which is reachable up to 400.
		HScroll.Maximum = Pict0.Width - Me.Frame.Width + HScroll.LargeChange - 1
		HScroll.Minimum = 0
		HScroll.Value = 0
		
		VScroll.Maximum = Pict0.Height - Me.Frame.Height + VScroll.LargeChange - 1
		VScroll.Minimum = 0
		VScroll.Value = 0
		
		' The footer values come from one of three sources. If field Count-14 is filled, they are
		' the three fields Count-14 to Count-12. Otherwise, if field Count-24 is filled, field
		' Count-11 is split at its first space, so "AB CD EF" gives "AB" and "CD EF". Otherwise
		' field Count-11 is used whole.
		If Trim(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value)) <> "" Then
			Pposoteta = CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value)
			Pposotis = CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value)
			Patro = CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value)
		Else
			If Trim(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value)) <> "" Then
				Pposoteta = Trim(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value))
				If InStr(1, Pposoteta, " ") > 0 Then
					Pposoteta = Mid(Pposoteta, 1, InStr(1, Pposoteta, " ") - 1)
					' Taking Right with length Len - Len(first word) - 1 drops the first word and
					' the space that follows it.
					Pposotis = Trim(VB.Right(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value), Len(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value) - Len(Pposoteta) - 1))
				End If
			Else
				Pposoteta = CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value)
			End If
			Patro = CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value)
		End If
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
		
		CurrentY = 80
		CurrentX = 343
		Dim MyGraphics As System.Drawing.Graphics
		MyGraphics = System.Drawing.Graphics.FromImage(Pict0.Image)
		MyGraphics.DrawString(VB.Left(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value), 38) & New String(" ", 36) & RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 133
		CurrentX = 377
		' The first ten characters are spread apart with three spaces between them. Mid returns ""
		' past the end, so a shorter value leaves trailing gaps.
		MyGraphics.DrawString(Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 1, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 2, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 3, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 4, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 5, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 6, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 7, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 8, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 9, 1) & "   " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value), 10, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 161
		CurrentX = 280
		MyGraphics.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 191
		CurrentX = 280
		MyGraphics.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value & " " & RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value & " " & RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 222
		CurrentX = 283
		MyGraphics.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value & New String(" ", 90) & RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
		CurrentY = 390
		Do 
			For j = 0 To 3
				OraArxiki(j, 0) = DateTime.MinValue
				OraArxiki(j, 1) = DateTime.MinValue
				If Trim(CStr(RstRslt1.Fields(j + 4).Value)) <> "" Then
					' Each of fields 4 to 7 holds two eight-character dates back to back, at
					' positions 1-8 and 9-16. They are laid out as 2/2/4 and parsed by CDate. A
					' blank field leaves both ends at MinValue.
					OraArxiki(j, 0) = CDate(Mid(CStr(RstRslt1.Fields(j + 4).Value), 1, 2) & "/" & Mid(CStr(RstRslt1.Fields(j + 4).Value), 3, 2) & "/" & Mid(CStr(RstRslt1.Fields(j + 4).Value), 5, 4))
					OraArxiki(j, 1) = CDate(Mid(CStr(RstRslt1.Fields(j + 4).Value), 9, 2) & "/" & Mid(CStr(RstRslt1.Fields(j + 4).Value), 11, 2) & "/" & Mid(CStr(RstRslt1.Fields(j + 4).Value), 13, 4))
				End If
			Next j
			
			' FromOADate(0) marks a record that has not been started, so its walk begins at the
			' first date of the period.
			If Wdate = Date.FromOADate(0) Then Wdate = CDate(Ldates(0))
			Do 
				' A day gets a row when it falls inside any of the four ranges and the character
				' of field 1 at the day-of-month position is "1". For example, day 15 checks the
				' 15th character.
				If ((Wdate >= OraArxiki(0, 0) And Wdate <= OraArxiki(0, 1)) Or (Wdate >= OraArxiki(1, 0) And Wdate <= OraArxiki(1, 1)) Or (Wdate >= OraArxiki(2, 0) And Wdate <= OraArxiki(2, 1)) Or (Wdate >= OraArxiki(3, 0) And Wdate <= OraArxiki(3, 1))) And Mid(CStr(RstRslt1.Fields(1).Value), VB.Day(Wdate), 1) = "1" Then
					' ErgCnt numbers the rows across pages, while k counts only this call's rows
					' for the ten-row limit.
					ErgCnt = ErgCnt + 1
					k = k + 1
					Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
					
					CurrentX = 30
					MyGraphics.DrawString(New String(" ", 4 - Len(CStr(ErgCnt))) & CStr(ErgCnt), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
					
					CurrentX = 83
					MyGraphics.DrawString(VB.Left(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value), 9), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
					
					CurrentX = 153
					MyGraphics.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
					
					CurrentX = 221
					MyGraphics.DrawString(Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value), 1, 15), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
					
					CurrentX = 337
					MyGraphics.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					CurrentX = 435
					MyGraphics.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					CurrentX = 502
					MyGraphics.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					If Trim(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value)) <> "" Then
						' This one column position is given in twips and converted to pixels,
						' while the other positions are pixel values.
						CurrentX = VB6.TwipsToPixelsX(8950)
						' The stored value is rearranged from YYYYMMDD order, so characters 7-8,
						' 5-6 and 1-4 become DD/MM/YYYY.
						MyGraphics.DrawString(Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), 7, 2) & "/" & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), 5, 2) & "/" & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					End If
					
					Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4.5)
					
					CurrentX = 705
					MyGraphics.DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
					' Quotes are doubled so the values stay inside the SQL literals. The Ergaz
					' lookup is opened for each row and closed below even when it is empty, so
					' RstRslt2 can be reopened for the next row.
					RstRslt2.Open("Select * From Ergaz Where Ccode='" & Replace(Lrec, "'", "''") & "' And Ecode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
					If RstRslt2.RecordCount > 0 Then
						' The year and month are cut from Ldates(0) at characters 7-10 and 4-5,
						' which expects a dd/MM/yyyy string. The result is read back from Work.
						Lbprog.GetApodoxes(RstRslt2, CShort(Val(Mid(Ldates(0), 7, 4))), 0, CByte(Val(Mid(Ldates(0), 4, 2))), 0, CByte(RstRslt2.Fields(58).Value), "", "", 0, 0, 0, "", "", Work)
						' Work holds hundredths, so 123456 becomes "1,234.56", which is then
						' padded on the left to eight characters.
						Wstr = Format(Work / 100, "###,##0.00")
						CurrentX = 830
						MyGraphics.DrawString(New String(" ", 8 - Len(Wstr)) & Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					End If
					RstRslt2.Close()
					
					CurrentX = 920
					MyGraphics.DrawString(Format(Wdate, "dd/MM/yyyy"), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					CurrentX = 1033
					' Fields 2 and 3 keep five characters per day of the month. Day 3, for
					' example, reads characters 11-15.
					MyGraphics.DrawString(Mid(CStr(RstRslt1.Fields(2).Value), (VB.Day(Wdate) - 1) * 5 + 1, 5) & " " & Mid(CStr(RstRslt1.Fields(3).Value), (VB.Day(Wdate) - 1) * 5 + 1, 5), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
					
					' Each row moves down 28 pixels. The tenth row ends the day walk for this
					' page.
					CurrentY += 28
					If (k Mod 10) = 0 Then Exit Do
				End If
				Wdate = Date.FromOADate(Wdate.ToOADate + 1)
			Loop Until Wdate > CDate(Ldates(1))
			
			' On a full page, Wdate is stepped past the last day drawn and the record is not
			' advanced, so the next call continues the same record on the following day. Otherwise
			' the record is finished, so Wdate gets its start marker again and the cursor moves
			' on.
			If (k Mod 10) = 0 And k <> 0 Then
				Wdate = Date.FromOADate(Wdate.ToOADate + 1)
				Exit Do
			Else
				Wdate = Date.FromOADate(0)
				RstRslt1.MoveNext()
			End If
		Loop Until (k Mod 10) = 0 And k <> 0 Or RstRslt1.EOF
		
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4.5)
		CurrentY = 745
		CurrentX = 127
		' Padding Pposoteta to 48 characters lines Pposotis up at a fixed offset after it.
		MyGraphics.DrawString(Trim(Patro) & New String(" ", 15) & Trim(Pposoteta) & New String(" ", 48 - Len(Trim(Pposoteta))) & Pposotis, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		MyGraphics.Dispose()
	End Sub
End Class
