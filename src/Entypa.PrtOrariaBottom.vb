' Draws the lower part of a printed page onto the bitmap held by Pict0. PrtOraria draws a weekly
' timetable for a list of schedule codes read from the Orario table. PrtBottom draws footer fields
' from the current row of a caller's recordset, plus the two counts in Genos. Both draw at fixed
' image coordinates with a Graphics made from Pict0.Image, dispose it before returning, and hand
' the final CurrentX and CurrentY back through ByRef. PrtBottom steps its recordset back one row
' and forward again, so the caller's cursor normally ends where it started.
Imports ADODB
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Public Class Entypa
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Reads Oraria as 5-character slots whose first four characters are Orario codes. RstRslt2 is
	''' opened here on MisCon and closed before returning, so it must arrive closed.
	''' </summary>
	Private Sub PrtOraria(ByRef Oraria As String, ByRef CurrentX As Short, ByRef CurrentY As Short, ByRef RstRslt2 As Recordset)
		If Trim(Oraria) <> "" Then
			' A blank Oraria skips the whole table, leaving the font and CurrentY as the caller
			' set them.
			Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3.5)
			
			CurrentY = 507
			CurrentX = 37
			Dim s As String
			' The header is laid out to line up with the 5-character code column and the
			' 24-character day columns built below.
			s = "Κωδ. Δευτέρα                 Τρίτη                   Τετάρτη                 Πέμπτη                  Παρασκευή               Σαββάτο                 Κυριακή                  Παρατηρήσεις"
			
            Dim g As Graphics = Graphics.FromImage(Pict0.Image)
            g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
			
			CurrentY = CurrentY + 10
			Sql = "Select Ocode,Oper,Oores,OdialOres From Orario Where "
			For I = 1 To Len(Oraria) - 4 Step 5
				Sql = Sql & "Ocode='" & Replace(Mid(Oraria, I, 4), "'", "''") & "' Or "
			Next 
			Sql = Strings.Left(Sql, Len(Sql) - 4) & " Order By Ocode"
			' A static cursor is used so that RecordCount is known before looping.
			RstRslt2.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			If RstRslt2.RecordCount > 0 Then
				RstRslt2.MoveFirst()
				Do 
                    s = RstRslt2.Fields(0).Value & New String(" ", 5 - Len(RstRslt2.Fields(0).Value))
                    ' For day I, Oores holds a start/end pair at characters I*10+1 to I*10+10 and
                    ' a second pair 70 characters later. Each day becomes 24 characters, with a
                    ' dash only when that pair's start is non-blank, so "08:00" and "14:00" give
                    ' "08:00-14:00 ". The code column plus seven days makes 173 characters, so
                    ' padding to 174 puts the first 22 characters of Oper at the same column on
                    ' every row.
                    For I = 0 To 6
                        s = s & Mid(RstRslt2.Fields(2).Value, (I * 10) + 1, 5) & IIf(Trim(Mid(RstRslt2.Fields(2).Value, (I * 10) + 1, 5)) <> "", "-", " ")
                        s = s & Mid(RstRslt2.Fields(2).Value, (I * 10) + 6, 5) & " "
                        s = s & Mid(RstRslt2.Fields(2).Value, (I * 10) + 71, 5) & IIf(Trim(Mid(RstRslt2.Fields(2).Value, (I * 10) + 71, 5)) <> "", "-", " ")
                        s = s & Mid(RstRslt2.Fields(2).Value, (I * 10) + 76, 5) & " "
					Next 
					'ΤΟ ΒΑΡΟΣ ΩΡΩΝ ΟΠΟΥ ΥΠΑΡΧΕΙ
                    s = s & New String(" ", 174 - Len(s)) & Mid(RstRslt2.Fields(1).Value, 1, 22)
					CurrentX = 37
                    g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
					
					CurrentY = CurrentY + 10
                    ' Break hours use only the first 70 characters of OdialOres, one pair per day.
                    ' The 13 trailing spaces keep each day 24 characters wide, so the pairs sit
                    ' under the row above. This extra line advances CurrentY by 8, not 10.
                    If Trim(RstRslt2.Fields(3).Value) <> "" Then
                        s = New String(" ", 5)
                        For I = 0 To 6
                            s = s & Mid(RstRslt2.Fields(3).Value, (I * 10) + 1, 5) & IIf(Trim(Mid(RstRslt2.Fields(3).Value, (I * 10) + 1, 5)) <> "", "-", " ")
                            s = s & Mid(RstRslt2.Fields(3).Value, (I * 10) + 6, 5) & New String(" ", 13)
						Next 
                        s = s & New String(" ", 174 - Len(s)) & "Ωρες Διαλείμματος     "
						CurrentX = 37
                        g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						CurrentY = CurrentY + 8
					End If
					
					RstRslt2.MoveNext()
				Loop Until RstRslt2.EOF
			End If
			g.Dispose()
		End If
		' The two Lpar lines are drawn only when Oraria is at most 28 characters, including when
		' it is empty. They start at whatever CurrentY the table left.
		If Len(Oraria) <= 28 Then
			CurrentX = 37
            
            Dim g As Graphics = Graphics.FromImage(Pict0.Image)
            g.DrawString(Lpar(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
			CurrentY = CurrentY + 10
			
			CurrentX = 37
            g.DrawString(Lpar(1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            g.Dispose()
		End If
		' State is a bit mask. The recordset is closed only if it was opened, which covers a blank
		' Oraria.
		If (RstRslt2.State And ObjectStateEnum.adStateOpen) <> 0 Then RstRslt2.Close()
	End Sub
	
	''' <summary>
	''' Values are read by offset from the end of the field list, so the recordset's trailing
	''' columns must keep their order.
	''' </summary>
	Private Sub PrtBottom(ByRef RstRslt1 As Recordset, ByRef CurrentX As Short, ByRef CurrentY As Short, ByRef Genos() As Short)
		Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
		Dim s As String
		Dim g As Graphics = Graphics.FromImage(Pict0.Image)
		
		' Steps back to the row the caller has just passed, or to the last row when the cursor is
		' at EOF.
		If RstRslt1.EOF Then
			RstRslt1.MoveLast()
		Else
			RstRslt1.MovePrevious()
		End If
		CurrentY = 741
		' When the field at Count-6 is blank, the line falls back to the pair at Count-37 and
		' Count-35. Left plus padding makes the first part exactly 28 characters, so "ABC" gets 25
		' spaces before the second value.
		If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) <> "" Then
            s = Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, 28) & New String(" ", 28 - Len(Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, 28))) & RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value
			CurrentX = 133
            g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		Else
            s = Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value, 28) & New String(" ", 28 - Len(Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value, 28))) & RstRslt1.Fields(RstRslt1.Fields.Count - 35).Value
			CurrentX = 133
            g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		End If
		
		'ΚΕΝΤΡΟ ΕΠΑΓΓΕΛΜΑΤΙΚΗΣ ΚΑΤΑΡΤΙΣΗΣ (ΚΕΠΕΚ)
		CurrentY = 751
        CurrentX = 133

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        ' The number shown is the field at Count-41 when non-blank, otherwise the field at
        ' Count-40.
        s = New String(" ", 28) & "Αρ.ΚΕΠΕΚ:" & IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 41).Value) = "", Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 40).Value), Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 41).Value))
        g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		Dim Sho As Boolean
		If Sho Then
            'ΚΕΤΑΛΙΞΗ ΟΙΚΕΙΑΣ ΚΑΙ ΑΣΦΑΛΙΣΗΣ 
			CurrentX = 933
            g.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		End If
		CurrentY = 761
		If Sho Then
            CurrentX = 933
            g.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		End If
		
		CurrentY = 775
		' Same 28-character layout as the first line, with Count-34 and Count-32 as the fallback
		' pair.
		If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) <> "" Then
            s = Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 28) & New String(" ", 28 - Len(Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 28))) & RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value
			CurrentX = 133
            g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		Else
            s = Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value, 28) & New String(" ", 28 - Len(Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value, 28))) & RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value
			CurrentX = 133
            g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		End If
		
		If Sho Then
            'ΚΕΤΑΛΙΞΗ ΟΙΚΕΙΑΣ ΚΑΙ ΑΣΦΑΛΙΣΗΣ 
			CurrentX = 933
            s = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value)
            g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentY = 785
        If Sho Then
            'ΚΕΤΑΛΙΞΗ ΟΙΚΕΙΑΣ ΚΑΙ ΑΣΦΑΛΙΣΗΣ 
            CurrentX = 940
            s = "Α.Φ.Μ.:" & RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value & " Δ.O.Y.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value)
            g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		End If
		
        CurrentY = 811
        CurrentX = 507
        ' Genos(0) and Genos(1) are printed as given, as the male and female counts.
        s = "Εργαζόμενοι Ανδρες  :" & Genos(0)
        g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		
        CurrentX = 780

        g.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		
        CurrentY = 824
        CurrentX = 507
        s = "Εργαζόμενες Γυναίκες:" & Genos(1)
        g.DrawString(s, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 835
        CurrentX = 737
        ' Skips the first two characters and prints at most the next 28.
        g.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value, 3, 28), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 859
        CurrentX = 800
        g.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 883
		CurrentX = 720
        ' Pads the first value to 23 characters so the field at Count-12 starts at a fixed column.
        g.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value & New String(" ", 23 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        g.Dispose()
        ' Moves back past the row stepped back to at the start. From EOF this gives MoveLast then
        ' MoveNext, which returns to EOF.
        RstRslt1.MoveNext()
	End Sub
End Class
