' Builds the fixed-width text of a periodic declaration's first and last pages and hands each line
' to Lbprint.PutLine. PrtFrstPg_Apd first calls PrtPage_Apd, which advances the caller's PageNo
' and prints the title only when it reaches 1. It then calls PrtCommon1_Apd for the declaration
' type, branch and employer, and finally prints identifiers, the month range and a totals table
' taken from Sums. PrtLastPg_Apd closes a declaration with the signature block and advances
' RstRslt, so the next call reads the next row. Most lines are built in the shared Lin(0) buffer,
' padded to 80 columns and tagged with a five-character suffix.
Option Strict Off
Option Explicit On
Partial Module LbEktyp
	
	'Common variables to print subdels
	
	'===========================================================================
	' Name: Sub PrtFrstPg_Apd
	' Description:
	'           Prints 1r page of Apodoxiki
	' Parameters:
	'           Etos : Selected -at start- Year
	'===========================================================================
	Private Sub PrtFrstPg_Apd(ByRef Prt As Lbprint, ByVal RstRslt As ADODB.Recordset, ByVal Etos As Short, ByVal Amon As Byte, ByVal Emon As Byte, ByRef Sums(,) As Integer, ByVal PrtFree As Boolean, ByVal Eidos As Integer, ByRef PageNo As Short, ByVal PageTot As Short, ByVal PrtTeka As Boolean)
		
		'Prints 1st line of Apodoxiki, Apodoxiki  etc
		PrtPage_Apd(Prt, PageNo, PageTot)
		
		PrtCommon1_Apd(Prt, RstRslt, Eidos, PrtTeka)
		' Record fields are addressed by offset from the last column, so the trailing columns of
		' the query must keep this order. Here ten characters are taken from the fifth character
		' onward of the seventh-from-last field.
		Lin(0) = "Α.Μ.Ε.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 5, 10) & "                  ΔΙΕΥΘΥΝΣΗ"
		' Padding to 80 assumes the composed text is at most 80 characters long.
		Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
		Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
		
		Lin(0) = "Α.Φ.Μ.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 13)
		' The address field starts at column 21, matching the value column of the lines below it.
		Lin(0) = Lin(0) & New String(" "c, 21 - Len(Lin(0))) & RstRslt.Fields(RstRslt.Fields.Count - 4).Value
		Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
		Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
		
		Lin(0) = New String(" "c, 21) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & " " & RstRslt.Fields(RstRslt.Fields.Count - 3).Value
		Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
		Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
		
		Lin(0) = New String(" "c, 21) & "ΑΠΟ ΜΗΝΑ/ΕΤΟΣ:" & Amon & "/" & Etos & "         ΕΩΣ ΜΗΝΑ/ΕΤΟΣ:" & Emon & "/" & Etos
		Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
		Prt.PutLine(Lin(0) & "0    ", "")
		
		Prt.PutLine(New String(" "c, 80) & "0    ", RstRslt.Fields(0).Value)
		
		Lin(0) = "ΣΥΝΟΛΑ ΑΝΑ ΜΗΝΑ:     "
		' With PrtFree only the starting month heads the table; otherwise there is one column per
		' month from Amon to Emon. Single-digit months get a leading space, so 3 prints as " 3"
		' and 12 as "12".
		For I = Amon To IIf(PrtFree = False, Emon, Amon)
			Lin(0) = Lin(0) & New String(" "c, 2 - Len(CStr(I))) & I & "/" & Etos & New String(" "c, 8)
		Next I
		Lin(0) = Lin(0) & "ΣΥΝΟΛΑ"
		Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
		Prt.PutLine(Lin(0) & "0    ", "")
		
		Lin(0) = "ΗΜΕΡΩΝ ΑΣΦΑΛΙΣΗΣ:   "
		' Rows 0 to 2 of Sums fill three columns and their sum fills a fourth. Sums column 0 holds
		' the days, 1 the earnings and 2 the contributions.
		For I = 0 To 2
			' Each value is right-aligned in 14 characters plus a trailing space, so 25 becomes 12
			' spaces followed by "25 ".
			Lin(0) = Lin(0) & New String(" "c, 14 - Len(CStr(Sums(I, 0)))) & Sums(I, 0) & " "
		Next 
		Lin(0) = Lin(0) & New String(" "c, 14 - Len(CStr(Sums(0, 0) + Sums(1, 0) + Sums(2, 0)))) & Sums(0, 0) + Sums(1, 0) + Sums(2, 0) & " "
		Prt.PutLine(Lin(0) & "0    ", "")
		
		Lin(0) = "ΑΠΟΔΟΧΩΝ:           "
		For I = 0 To 2
			' Amounts are kept in hundredths. 123456 becomes 1234.56 and, under a culture that
			' groups with commas, formats as "1,234.56" before being padded to 14 characters. Any
			' result longer than 14 is printed as 14 asterisks so the columns stay aligned.
			Wstr = Format(Sums(I, 1) / 100, "###,###,##0.00")
			If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
			Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
			Lin(0) = Lin(0) & Wstr
		Next 
		' The total is summed before dividing by 100, and the same 14-character overflow rule
		' applies to the combined figure.
		Wstr = Format((Sums(0, 1) + Sums(1, 1) + Sums(2, 1)) / 100, "###,###,##0.00")
		If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
		Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
		Lin(0) = Lin(0) & Wstr
		Prt.PutLine(Lin(0) & "0    ", "")
		
		Lin(0) = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΩΝ:    "
		For I = 0 To 2
			Wstr = Format(Sums(I, 2) / 100, "###,###,##0.00")
			If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
			Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
			Lin(0) = Lin(0) & Wstr
		Next 
		Wstr = Format((Sums(0, 2) + Sums(1, 2) + Sums(2, 2)) / 100, "###,###,##0.00")
		If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
		Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
		Lin(0) = Lin(0) & Wstr
		Prt.PutLine(Lin(0) & "0    ", "")
		
	End Sub
	
	'===========================================================================
	' Name: Sub PrtLastPg_Apd
	' Description:
	'           Prints Last page of Apodoxiki
	' Parameters: none
	'===========================================================================
	Private Sub PrtLastPg_Apd(ByRef Prt As Lbprint, ByVal RstRslt As ADODB.Recordset, ByVal OneCnt As Short, ByVal Etos As Integer, ByVal Amon As Byte, ByVal Emon As Byte, ByRef PageNo As Short, ByVal PageTot As Short)
		
		' When OneCnt is 1, an extra blank line carrying the "0#" marker is printed before the
		' closing block.
		If OneCnt = 1 Then Prt.PutLine(New String(" "c, 80) & "0#   ", "")
		
		Call PrtCommon2(RstRslt, Prt, Amon, Emon, Etos, PageNo, PageTot)
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Prt.PutLine("ΗΜΕΡΟΜΗΝΙΑ                                              ΗΜΕΡΟΜΗΝΙΑ              0    ", "")
		Prt.PutLine("ΥΠΟΒΟΛΗΣ ΑΠΔ                                            ΠΑΡΑΛΑΒΗΣ ΑΠΔ           0    ", "")
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Prt.PutLine("      O ΔΗΛΩΝ                                             Ο ΠΑΡΑΛΑΒΩΝ           0    ", "")
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Prt.PutLine("(Σφραγίδα-Υπογραφή)                                    (Σφραγίδα-Υπογραφή)      0#   ", "")
		' Moves to the next row so the caller's next declaration reads fresh data. The EOF check
		' avoids the error ADO raises on MoveNext past the end.
		If RstRslt.EOF = False Then RstRslt.MoveNext()
	End Sub
	
	'===========================================================================
	' Name: PrtPage_Apd
	' Description:
	'           Prints the text for page header
	' Parameters: None
	'===========================================================================
	Private Sub PrtPage_Apd(ByRef Prt As Lbprint, ByRef PageNo As Short, ByVal PageTot As Short)
		
		' PageNo is ByRef, so the count carries over between calls. It must start at 0 for the
		' title to appear on the first page.
		PageNo = PageNo + 1
		If PageNo = 1 Then
			' The page number and the total are each right-aligned in five characters. With PageNo
			' 1 and PageTot 12, this prints four spaces and 1, then " από ", then three spaces and
			' 12.
			Prt.PutLine(New String(" "c, 21) & "ΑΝΑΛΥΤΙΚΗ ΠΕΡΙΟΔΙΚΗ ΔΗΛΩΣΗ" & New String(" "c, 11) & "Σελίδα " & New String(" "c, 5 - Len(CStr(PageNo))) & PageNo & " από " & New String(" "c, 5 - Len(CStr(PageTot))) & PageTot & "0     ", "")
			Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Else 
			' Later pages carry only the page counter, indented 58 columns.
			Prt.PutLine(New String(" "c, 58) & "Σελίδα " & New String(" "c, 5 - Len(CStr(PageNo))) & PageNo & " από " & New String(" "c, 5 - Len(CStr(PageTot))) & PageTot & "0     ", "")
		End If
	End Sub
	
	'===========================================================================
	' Name: PrtCommon1_Apd()
	' Description:
	'           Prints the text common at head of 1st Apodoxiki page
	' Parameters: none
	'===========================================================================
	Private Sub PrtCommon1_Apd(ByRef Prt As Lbprint, ByVal RstRslt As ADODB.Recordset, ByVal Eidos As Integer, ByVal PrtTeka As Boolean)
		
		' The printed code skips 2: Eidos 0 prints 1, 1 prints 3 and 2 prints 4. Any other value
		' prints no type line.
		Select Case Eidos
			Case 0
				Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & Eidos + 1 & " Κανονική", "")
			Case 1
				Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & Eidos + 2 & " Επανυποβολή", "")
			Case 2
				Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & Eidos + 2 & " Συμπληρωματική", "")
		End Select
		
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		Prt.PutLine("ΥΠΟΚΑΤΆΣΤΗΜΑ ΙΚΑ" & New String(" "c, 64) & "0    ", RstRslt.Fields(0).Value)
		
		' Only the last three characters of the sixth-from-last field are kept, followed by the
		' last field.
		Lin(0) = "ΥΠΟΒΟΛΗΣ:            " & Right(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 3) & " " & RstRslt.Fields(RstRslt.Fields.Count - 1).Value
		Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
		Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
		
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
		
		'Check if employer is Private or he has individual name
		If Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then
			' An empty or "ΑΤΟΜΙΚΗ" value in the fifth-from-last field marks a person, whose name
			' is built from two fields, with a third field on the next line. Otherwise the single
			' company-name field is used and the next line stays blank.
			Lin(0) = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 11).Value & " " & RstRslt.Fields(RstRslt.Fields.Count - 10).Value
		Else 
			Lin(0) = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 12).Value
		End If
		
		Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
		Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
		
		' Cleared so that a company prints an all-blank line here, which keeps the line count the
		' same for both kinds of employer.
		Lin(0) = ""
		'Check if employer is Private or he has individual name
		If Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then
			Lin(0) = "                     " & RstRslt.Fields(RstRslt.Fields.Count - 9).Value
		End If
		
		Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
		Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
		
		'Print Logariasmos Pronoias ergodotn
		If ApdSel = 1 Then
			' This line is printed only when ApdSel is 1. PrtTeka chooses between two account
			' fields far back in the row, the 35th or the 48th from the end.
			If Not (PrtTeka) Then
				Lin(0) = "Τ.Π.Τ.Ε. ΙΚΑ     :   " & RstRslt.Fields(RstRslt.Fields.Count - 35).Value
			Else 
				Lin(0) = "Τ.Π.Τ.Ε. ΤΕΚΑ    :   " & RstRslt.Fields(RstRslt.Fields.Count - 48).Value
			End If
			Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
			Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
		End If
		
		'--------------------------------------------------------
		Prt.PutLine(New String(" "c, 80) & "0    ", "")
	End Sub
End Module
