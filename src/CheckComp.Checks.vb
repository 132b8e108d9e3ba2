' Checks employee records and reports each problem as a fixed-width line in the shared Prt report
' window. RaiseFnd opens and titles that window before the first reported problem and sets ErrFnd,
' so later problems only add lines. CheckHlektr looks up the employee's ErgRest row by company and
' employee code and checks its flags and fields. CheckSymb derives an age from a birth-style date
' and flags certain contract codes above 25 years. Two toolbar buttons set PopSelected and call
' PrtData; a third calls Exodos.
Option Strict Off
Option Explicit On
Imports ADODB
Imports EO.WebBrowser.DOM
Partial Public Class CheckComp
	Inherits System.Windows.Forms.Form
	
	Private Sub RaiseFnd()
		
		' The window is shown and titled only while ErrFnd is still False, so each later problem
		' just appends a line.
		If ErrFnd = False Then
			Prt.MdiParent = Main
			Prt.Show()
			Prt.InitTitles("LbCompDt  ErgDt     KinDt     OikDt     ", "Εταιρεία  Εργ/μενοι Κιν.Μισθ. Κιν.Οικοδ.")
			
		End If
		ErrFnd = True
	End Sub
	
	Private Sub CheckHlektr(ByVal RstRslt As ADODB.Recordset)
		
		' Rslt here is the form-level recordset, not a parameter. The company code is the caller's
		' second-to-last field and the employee code is field 0. Single quotes are doubled so they
		' stay inside the SQL literals.
		Rslt.Open("Select Eflags,Yphk,EidCode From ErgRest Where Ccode='" & Replace(Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value), "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		' A static cursor gives a real RecordCount, so zero means no ErgRest row exists for this
		' employee.
		If Rslt.RecordCount <= 0 Then
			RaiseFnd()
			' Space pads each value to fixed columns: the last field to 41 characters and the
			' employee code to 43. The second argument repeats the company and employee codes,
			' padded to 47, 10 and 10.
			Prt.PutLine(RstRslt.Fields(RstRslt.Fields.Count - 1).Value & Space(41 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)) & "Δεν υπάρχουν ηλεκτρονικά στοιχεία" & "Εργαζόμενος " & RstRslt.Fields(0).Value & Space(43 - Len(RstRslt.Fields(0).Value)) & "1    ", RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(47 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(10 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)))
		Else
			' Only the first character of Eflags is tested here.
			If Mid(Rslt.Fields(0).Value, 1, 1) = "0" Then
				RaiseFnd()
				Prt.PutLine(RstRslt.Fields(RstRslt.Fields.Count - 1).Value & Space(41 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)) & "Λάθος είδος ταυτότητας           " & "Εργαζόμενος " & RstRslt.Fields(0).Value & Space(43 - Len(RstRslt.Fields(0).Value)) & "1    ", RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(47 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(10 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)))
			End If
			' Mid(…, 8, 2) reads characters 8 and 9 of Eflags; "00" there is reported.
			If Mid(Rslt.Fields(0).Value, 8, 2) = "00" Then
				RaiseFnd()
				Prt.PutLine(RstRslt.Fields(RstRslt.Fields.Count - 1).Value & Space(41 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)) & "Λάθος εκπαιδευτικό επίπεδο       " & "Εργαζόμενος " & RstRslt.Fields(0).Value & Space(43 - Len(RstRslt.Fields(0).Value)) & "1    ", RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(47 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(10 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)))
			End If
			If Trim(Rslt.Fields(1).Value) = "" Then
				RaiseFnd()
				Prt.PutLine(RstRslt.Fields(RstRslt.Fields.Count - 1).Value & Space(41 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)) & "Ασυμπλήρωτη Υπηκοότητα           " & "Εργαζόμενος " & RstRslt.Fields(0).Value & Space(43 - Len(RstRslt.Fields(0).Value)) & "1    ", RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(47 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(10 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)))
			End If
			' EidCode must be exactly six characters after trimming. An empty value also fails the
			' length test.
			If Trim(Rslt.Fields(2).Value) = "" Or Len(Trim(Rslt.Fields(2).Value)) <> 6 Then
				RaiseFnd()
				Prt.PutLine(RstRslt.Fields(RstRslt.Fields.Count - 1).Value & Space(41 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)) & "Ασυμπλήρωτη Ειδικότητα ΥΕΚΑ      " & "Εργαζόμενος " & RstRslt.Fields(0).Value & Space(43 - Len(RstRslt.Fields(0).Value)) & "1    ", RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(47 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & Space(10 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)))
			End If
		End If
		' Closing lets the next call reopen the same Rslt object.
		Rslt.Close()
		
	End Sub
	
	Private Sub CheckSymb(ByVal Rslt As ADODB.Recordset)
		Dim Stdate As Date
		
		' Field 24 is read as DDMMYYYY; for example, "15031990" becomes "15/03/1990". Any value
		' that IsDate rejects skips the whole check.
		If IsDate(Mid(Rslt.Fields(24).Value, 1, 2) & "/" & Mid(Rslt.Fields(24).Value, 3, 2) & "/" & Mid(Rslt.Fields(24).Value, 5, 4)) Then
			' The row matches when field 25 is "0001" and field 26 is 05, 06, 09 or 10.
			Dim SymbMatch As Object = (Rslt.Fields(25).Value = "0001") And (Rslt.Fields(26).Value = "05" Or Rslt.Fields(26).Value = "05" Or Rslt.Fields(26).Value = "06" Or Rslt.Fields(26).Value = "09" Or Rslt.Fields(26).Value = "10")
			' The reference date is the last day of Sdate's month, built from GetMaxMonthDay with
			' a zero-padded month.
			Stdate = GetMaxMonthDay(Year(Sdate), Month(Sdate)) & "/" & IIf(Month(Sdate) <= 9, "0" & Month(Sdate), Month(Sdate)) & "/" & Year(Sdate)
			Dim bst = Stdate.ToOADate
			Stdate = Mid(Rslt.Fields(24).Value, 1, 2) & "/" & Mid(Rslt.Fields(24).Value, 3, 2) & "/" & Mid(Rslt.Fields(24).Value, 5, 4)
			' Subtracting the OA dates gives the age in days, stored back as a date whose OA value
			' is that day count.
			Stdate = DateTime.FromOADate(bst - Stdate.ToOADate)
			
			' Days are divided by 365. For example, 9,500 days is about 26.0 years, which exceeds
			' 25, so the row is reported.
			If SymbMatch And (Stdate.ToOADate / 365) > 25 Then
				RaiseFnd()
				Prt.PutLine(Rslt.Fields(Rslt.Fields.Count - 1).Value & Space(41 - Len(Rslt.Fields(Rslt.Fields.Count - 1).Value)) & "Ηλικία > 25 χρόνων-Λαθος σύμβαση " & "Εργαζόμενος " & Rslt.Fields(0).Value & Space(43 - Len(Rslt.Fields(0).Value)) & "1    ", Rslt.Fields(Rslt.Fields.Count - 2).Value & Space(47 - Len(Rslt.Fields(Rslt.Fields.Count - 2).Value)) & Rslt.Fields(Rslt.Fields.Count - 2).Value & Space(10 - Len(Rslt.Fields(Rslt.Fields.Count - 2).Value)) & Rslt.Fields(0).Value & Space(10 - Len(Rslt.Fields(0).Value)))
			End If
		End If
		
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
		Dim [Button] As ToolStripItem = eventSender
		' The action depends on the button's position among its owner's items, not on which
		' handler name fired.
		Select Case [Button].Owner.Items.IndexOf([Button])
			Case 0, 1
				' Position 0 or 1 becomes PopSelected 1 or 2 before PrtData runs.
				PopSelected = [Button].Owner.Items.IndexOf([Button]) + 1
				PrtData()
			Case 2
				Exodos()
		End Select
	End Sub

End Class
