' Writes fixed-width 170-character lines to file number 1 and gathers yearly AutEisod sums per
' employee from ErgAuto. Each routine expects RstRslt to sit one row past the row it works on: it
' steps back, reads that row, then moves forward again. The Get routines split the sums by whether
' AutPer is blank and pass a nonzero Esums(1) to FixTotal_Analyt2011 and WrtErg_Analyt2011, or to
' WrtRstErg_Analyt2011. WrtTotal_Analyt2011 writes the header, document and totals lines, then
' clears Tsums(0) to Tsums(6).
Option Strict Off
Option Explicit On
Partial Module LbEktyp
	
	Private Sub WrtTotal_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef Tsums() As Integer, ByVal Etos As Short)
        ' At EOF the cursor is past the end, so MoveLast lands on the final row; otherwise
        ' MovePrevious returns to the row just read by the caller.
        If (RstRslt.EOF) Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        'Γράφει Y420 Εγγράφων
        Lin(0) = "0JL10    " & Format(Sdate, "yyyyMMdd") & Etos
        ' Pads to exactly 170 characters; the text must not already be longer, or New String gets
        ' a negative count and throws.
        Lin(0) = Lin(0) & New String(" ", 170 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        ' Record "1" takes fields counted back from the end of the row, each cut and right-padded
        ' to a fixed width: 18, then 12 blanks and "0", then 9, 16 and 10.
        Lin(0) = "1" & Etos & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18))) & New String(" ", 12) & "0"
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 13).Value, 1, 16) & New String(" ", 16 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 13).Value, 1, 16)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 1, 10) & New String(" ", 10 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 1, 10)))
        Wstr = ""
        ' Walks field Count-12 from its end, collecting trailing digits into Wstr until the first
        ' non-digit, then writes the text up to that character in 16 columns; "Main St 12" stops
        ' at I=8, giving "Main St " plus 8 blanks and Wstr "12".
        For I = Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 12).Value)) To 1 Step -1
            If Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 12).Value), I, 1) >= "0" And Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 12).Value), I, 1) <= "9" Then
                Wstr = Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 12).Value), I, 1) & Wstr
            Else
                If I > 16 Then
                    Lin(0) = Lin(0) & Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 12).Value), 1, 16)
                Else
                    Lin(0) = Lin(0) & Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 12).Value), 1, I) & New String(" ", 16 - I)
                End If
                Exit For
            End If
        Next I
        ' If the field is empty or all digits, the loop ends with I=0 and no text was written, so
        ' 16 blanks keep the columns aligned.
        If I = 0 Then Lin(0) = Lin(0) & New String(" ", 16)
        Lin(0) = Lin(0) & Wstr & New String(" ", 5 - Len(Wstr))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 10).Value & New String(" ", 5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 10).Value))
        Lin(0) = Lin(0) & New String(" ", 170 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        'Γράφει Y430 Εγγράφων. Σύνολα κινήσεων
        Lin(0) = "2"
        Wstr = Format(Tsums(1), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(2), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        ' A negative difference keeps its sign after the padding: -5 becomes 13 zeros followed by
        ' "-5".
        Wstr = Format((Tsums(1) - Tsums(2)), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(6) + Tsums(7), "#############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(3), "############0")
        Wstr = New String("0", 13 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(4), "###########0")
        Wstr = New String("0", 12 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(5) + Tsums(7), "#############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & New String("0", 26)
        Lin(0) = Lin(0) & New String(" ", 170 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        ' Moves forward again so the caller's position is as it was on entry.
        RstRslt.MoveNext()
        ' Only indices 0 to 6 are cleared; Tsums(7) keeps its value.
        For I = 0 To 6
            Tsums(I) = 0
        Next I
    End Sub


	Private Sub GetAuto_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef ApodTyp As String, ByRef Esums() As Integer, ByRef Tsums() As Integer, ByVal Dosum As Boolean, ByVal DoZero As Boolean, ByRef ErgType As Byte, ByRef ApalFor As Integer, ByRef XarPos() As Integer, ByRef PosEkp As Integer, ByVal Etos As Short)
		Dim Ergrst As New ADODB.Recordset
        If (RstRslt.EOF) Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
		' Sums AutEisod for this row's Ccode and Ecode where the last four characters of AutDat1
		' equal the year and AutPer is not blank; quotes are doubled so the codes fit inside SQL
		' string literals.
		Ergrst.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(RstRslt.Fields(1).Value), "'", "''") & "' And Right(AutDat1,4)=" & Etos & " And Rtrim(AutPer)<>''", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		' SUM over no rows returns NULL; then, as with a zero sum, Esums(1) keeps whatever value
		' it had on entry.
		If Not IsDBNull(Ergrst.Fields(0).Value) Then
			If Ergrst.Fields(0).Value <> 0 Then Esums(1) = Ergrst.Fields(0).Value
		End If
		Ergrst.Close()
		' Moving forward first hands FixTotal_Analyt2011 and WrtErg_Analyt2011 the cursor one row
		' past the current row, as they expect.
		RstRslt.MoveNext()
		If Esums(1) <> 0 Then
			FixTotal_Analyt2011(RstRslt, Esums, Tsums, Dosum, DoZero, ErgType, ApalFor, XarPos, PosEkp)
			WrtErg_Analyt2011(RstRslt, ApalFor, ApodTyp, Esums)
		End If
		Ergrst = Nothing
	End Sub
	

	Private Sub GetRent_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef ApodTyp As String, ByRef Esums() As Integer, ByRef Tsums() As Integer, ByVal Dosum As Boolean, ByVal DoZero As Boolean, ByRef ErgType As Byte, ByRef ApalFor As Integer, ByRef XarPos() As Integer, ByRef PosEkp As Integer, ByVal Etos As Short)
		Dim Ergrst As New ADODB.Recordset
        If (RstRslt.EOF) Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
		' Same as the query in GetAuto_Analyt2011, except it counts only rows whose AutPer is
		' blank.
		Ergrst.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(RstRslt.Fields(1).Value), "'", "''") & "' And Right(AutDat1,4)=" & Etos & " And Rtrim(AutPer)=''", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		If Not IsDBNull(Ergrst.Fields(0).Value) Then
			If Ergrst.Fields(0).Value <> 0 Then Esums(1) = Ergrst.Fields(0).Value
		End If
		Ergrst.Close()
		RstRslt.MoveNext()
		If Esums(1) <> 0 Then
			FixTotal_Analyt2011(RstRslt, Esums, Tsums, Dosum, DoZero, ErgType, ApalFor, XarPos, PosEkp)
			WrtErg_Analyt2011(RstRslt, ApalFor, ApodTyp, Esums)
		End If
		Ergrst = Nothing
	End Sub
	
	Private Sub GetRstAuto_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef Esums() As Integer, ByRef ApodTyp As String, ByVal Etos As Short)
		Dim Autsts As New ADODB.Recordset
		Dim Odosts As New ADODB.Recordset
        If (RstRslt.EOF) Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
		' Lists the company's employees with EypalOrom 3, 4 or 5; each gets its own sum, and
		' WrtRstErg_Analyt2011 reads that employee's details from Odosts at its current row.
		Odosts.Open("Select Ecode,Eepon,Eonoma,EonomPat,Eodos,Earithm,Epolh,Etk,Eafm From Ergaz Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And EypalOrom In (3,4,5)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		' The keyset cursor reports a real RecordCount, so an empty list skips the loop, which
		' otherwise ends when MoveNext reaches EOF.
		If Odosts.RecordCount > 0 Then
			Do 
				Autsts.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And Rtrim(AutPer)<>'' And Ecode='" & Replace(Trim(Odosts.Fields(0).Value), "'", "''") & "' And Right(AutDat1,4)=" & Etos, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
				If Not IsDBNull(Autsts.Fields(0).Value) Then
					If Autsts.Fields(0).Value <> 0 Then
						Esums(1) = Autsts.Fields(0).Value
						WrtRstErg_Analyt2011(Odosts, ApodTyp, Esums)
					End If
				End If
				Autsts.Close()
				Odosts.MoveNext()
				If Odosts.EOF Then Exit Do
			Loop 
		End If
		Odosts.Close()
		Odosts = Nothing
        ' Restores the RstRslt position after the inner loop, which never moves it.
        RstRslt.MoveNext()
		Autsts = Nothing
	End Sub
	
	Private Sub GetRstRent_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef Esums() As Integer, ByRef ApodTyp As String, ByVal Etos As Short)
		Dim Autsts As New ADODB.Recordset
		Dim Odosts As New ADODB.Recordset
        If (RstRslt.EOF) Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
		Odosts.Open("Select Ecode,Eepon,Eonoma,EonomPat,Eodos,Earithm,Epolh,Etk,Eafm From Ergaz Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And EypalOrom In (3,4,5)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		If Odosts.RecordCount > 0 Then
			Do 
				' Same per-employee sum as in GetRstAuto_Analyt2011, but restricted to rows with a
				' blank AutPer.
				Autsts.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And Rtrim(AutPer)='' And Ecode='" & Replace(Trim(Odosts.Fields(0).Value), "'", "''") & "' And Right(AutDat1,4)=" & Etos, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
				If Not IsDBNull(Autsts.Fields(0).Value) Then
					If Autsts.Fields(0).Value <> 0 Then
						Esums(1) = Autsts.Fields(0).Value
						WrtRstErg_Analyt2011(Odosts, ApodTyp, Esums)
					End If
				End If
				Autsts.Close()
				Odosts.MoveNext()
				If Odosts.EOF Then Exit Do
			Loop 
		End If
		Odosts.Close()
		Odosts = Nothing
        RstRslt.MoveNext()
		Autsts = Nothing
	End Sub
	
	
	Private Sub Transfer_Analyt2011()
		
        ' When OristSel is 2, the only action is ErrMess with code 43; any other value does
        ' nothing.
        If OristSel = 2 Then
            ErrMess(43, "", "", 0)
        Else
        End If
	End Sub
	
End Module
