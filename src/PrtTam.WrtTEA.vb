' Exports contribution data for the year in Etos and the month in Mon(0) as XML files, one per
' company, and looks up employee names as codes are typed. Ecode_Leave and Ecode_Enter handle the
' employee-code boxes, whose values are among the selection criteria WrtTEA uses to build its
' query. WrtTEA runs one query that unions pay records with employees who have no pay record for
' the month, sorted by company and employee. It walks the rows, adding each employee's amounts
' through SumOne_WrtTEA and writing them through WrtOne_WrtTEA when the employee changes. Output
' goes to file number 1, which Transfer_WrtTEA finishes or the method deletes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Boxes 0 and 1 resolve a code to a name in the matching Eepon box, and box 2 is padded as a
	''' pattern; every path except a blank code in box 0 or 1 ends by calling FixAll.
	''' </summary>
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		Dim Index As Short = Ecode.GetIndex(eventSender)
		Dim ged As New Recordset
		
		Select Case Index
			Case 0, 1
				' A blank code clears the name and returns early, so FixAll is not called.
				If Trim(Ecode(Index).Text) = "" Then
					Eepon(Index).Text = ""
					Exit Sub
				End If
				' The lookup uses the company code in the Ccode box with the same index, and
				' single quotes are doubled so they stay inside the SQL literal.
				ged.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If ged.RecordCount > 0 Then
					Eepon(Index).Text = Trim(ged.Fields(0).Value) & " " & Trim(ged.Fields(1).Value)
				Else
					' An unknown code is cleared as well as the name, so only codes found in Ergaz
					' remain in the box.
					Ecode(Index).Text = ""
					Eepon(Index).Text = ""
				End If
				ged.Close()
			Case 2
				Ecode(2).Text = Trim(Ecode(2).Text)
				' Pads to 10 characters with '*', so "12" becomes "12********", and an empty box
				' becomes ten asterisks, which WrtTEA treats as "no pattern".
				Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
		End Select
		FixAll()
		ged = Nothing
	End Sub
	
	''' <summary>
	''' Selecting the whole pattern on entry lets typing replace the padded asterisks.
	''' </summary>
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
		Dim Index As Short = Ecode.GetIndex(eventSender)
		If Index = 2 Then
			Ecode(2).SelectionStart = 0
			Ecode(2).SelectionLength = Ecode(2).MaxLength
		End If
	End Sub
	
	Private Sub WrtTEA()
		Dim ged As New Recordset
		Dim CmnId As String
		' EstMax, AstikiParatasi, Apoh and POHlimit each hold 100 slots, indexed 0 to 99, which
		' GetTameia fills.
		Dim EstMax(99), AstikiParatasi(99) As String
		Dim Apoh(99) As Byte
		Dim POHlimit(99) As Integer
		Dim Comma As String
		
		Dim CmAmk As Byte
		Dim EnorC As Byte
		Dim CmMonth, CgMonth As Byte
		Dim CmCode, CgCode As String
		Dim StartRec, EArgoR, DerStEE As Boolean
		Dim CgMoRek, CALRek As Byte
		Dim Agr(1, 23) As Short
		Dim GrL(1, 23), GrEePo(1, 23) As Integer
		Dim GrM(1, 23, 1) As Integer
		Dim GrE(23) As Byte
		Dim Oma(1, 14), OmeePo(1, 14) As Integer
		Dim OmM(1, 14, 1) As Integer
		Dim OmE(1, 14) As Byte
		Dim MyErgaz As Kinrec
		MyErgaz.Initialize()
		
		On Error GoTo Err_Renamed
		
		Comma = Chr(255) & Chr(254)
		CmCode = ""
		CgCode = ""
		DerStEE = False
		EArgoR = False
		' Both rows (0 and 1) of the group and per-employee accumulators start at zero before any
		' SumOne_WrtTEA call adds to them.
		For I = 0 To 23
			Agr(0, I) = 0
			GrL(0, I) = 0
			GrEePo(0, I) = 0
			GrM(0, I, 0) = 0
			GrM(0, I, 1) = 0
			GrE(I) = 0
			
			Agr(1, I) = 0
			GrL(1, I) = 0
			GrEePo(1, I) = 0
			GrM(1, I, 0) = 0
			GrM(1, I, 1) = 0
		Next 
		
		For I = 0 To 14
			Oma(0, I) = 0
			OmeePo(0, I) = 0
			OmE(0, I) = 0
			OmM(0, I, 0) = 0
			OmM(0, I, 1) = 0
			
			Oma(1, I) = 0
			OmeePo(1, I) = 0
			OmE(1, I) = 0
			OmM(1, I, 0) = 0
			OmM(1, I, 1) = 0
		Next I
		
		GetTameia(EstMax, AstikiParatasi, Apoh, POHlimit)
		
		' The first part of the union returns pay records for the chosen year and month, limited
		' to the listed Kapod values.
		Sql = "Select Ergaz.Ccode,Ergaz.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.EstProg," & "Ergaz.EendProg,Ergaz.Eorioasf,Ergaz.Eafm,Ergaz.Eamk,Company.Camt " & "From (Ergaz Inner Join Kins On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " & "Inner Join Company On Company.Ccode=Ergaz.Ccode " & "Where Kins.OthPrg=0 And Ergaz.EypalOrom<=2 " & "And Kins.Kapod In (0,1,2,3,6,8,9,10,11)" & " And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
		' With no SqlComp the ranges come from C, Y and E; a pattern of all asterisks adds no Like
		' clause, and branch limits are added only inside the company block.
		If SqlComp = "" Then ' * ADAM APO  EOS
			If (Trim(C(0)) <> "") Or (Trim(C(1)) <> "") Or (Trim(C(2)) <> "") Then
				Sql = Sql & " And Ergaz.Ccode>='" & Replace(C(0), "'", "''") & "' And Ergaz.Ccode<='" & Replace(C(1), "'", "''") & "'"
				If Ccode(2).Text <> New String("*", 10) Then
					Sql = Sql & " And Ergaz.Ccode Like '" & Replace(C(2), "'", "''") & "'"
				End If
				
				If (Trim(Y(0)) <> "") Or (Trim(Y(1)) <> "") Or (Trim(Y(2)) <> "") Then 'Apo kai Eos Ypokatastima
					Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
					If Ycode(2).Text <> New String("*", 4) Then
						Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
					End If
				End If
			End If
			
			'* APO  EOS
			If (Trim(E(0)) <> "") Or (Trim(E(1)) <> "") Or (Trim(E(2)) <> "" And E(2) <> New String("*", 10)) Then 
				Sql = Sql & " And Ergaz.Ecode>='" & Replace(E(0), "'", "''") & "' And Ergaz.Ecode<='" & Replace(E(1), "'", "''") & "'"
				If (Ecode(2).Text <> New String("*", 10)) Then Sql = Sql & " And Ergaz.Ecode Like '" & Replace(E(2), "'", "''") & "'"
			End If
		Else 
			Sql = Sql & SqlComp
		End If
		' Index 9 of Apod means every Kapod value; any other index filters on that index, and only
		' the first part of the union is filtered this way.
		If (Apod.SelectedIndex <> 9) Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex
		' The second part returns employees whose latest period starting by the month is still
		' open in that month and who have no Kapod 0, 6 or 9 record for it; Ketos, Kmonth and
		' Kapod are Null there, and month 3 is written as 03 while 11 stays 11.
		Sql = Sql & " Union "
		'Open the "Ergodotiki periodo" which covers the selected date
		Sql = Sql & "Select Ergaz.Ccode,Ergaz.Ecode,Null,Null,Null,'','',Ergaz.Eorioasf,Ergaz.Eafm," & "Ergaz.Eamk,Company.Camt From Ergaz Inner Join Company On Company.Ccode=Ergaz.Ccode " & "Where Ergaz.EypalOrom<=2 And Ergaz.Ecode In (Select Ecode From ErgDates Where ErgDates.Ccode=Ergaz.Ccode " & "And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Val(Etos.Text) & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "') And " & "Left(Dpros,6)<='" & Val(Etos.Text) & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "') And " & "Ergaz.Ecode In (Select TOP 1 Ecode From ErgDates " & "Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And Left(Dpros,6)<='" & Val(Etos.Text) & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "' Order By Dpros DESC) And " & "Ergaz.Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And " & "Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Mon(0).Text) & " And Kapod In (0,6,9))"
		
		If SqlComp = "" Then ' * ADAM APO  EOS
			If (Trim(C(0)) <> "") Or (Trim(C(1)) <> "") Or (Trim(C(2)) <> "") Then
				Sql = Sql & " And Ergaz.Ccode>='" & Replace(C(0), "'", "''") & "' And Ergaz.Ccode<='" & Replace(C(1), "'", "''") & "'"
				If Ccode(2).Text <> New String("*", 10) Then
					Sql = Sql & " And Ergaz.Ccode Like '" & Replace(C(2), "'", "''") & "'"
				End If
			End If
			'* APO  EOS
			If (Trim(E(0)) <> "") Or (Trim(E(1)) <> "") Or (Trim(E(2)) <> "" And E(2) <> New String("*", 10)) Then 
				Sql = Sql & " And Ergaz.Ecode>='" & Replace(E(0), "'", "''") & "' And Ergaz.Ecode<='" & Replace(E(1), "'", "''") & "'"
				If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Ergaz.Ecode Like '" & Replace(E(2), "'", "''") & "'"
			End If
		Else 
			Sql = Sql & SqlComp
		End If
		' Sorting by company then employee groups each employee's rows together, which the change
		' tests in the loop rely on.
		Sql = Sql & " Order By Ergaz.Ccode,Ergaz.Ecode"
		'**************************************************************************************************************
		ged.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If ged.RecordCount > 0 Then
			' Camt holds 10 blocks of 24 characters; the block whose first 4 characters equal
			' EidTam gives CmnId from its next 8 characters, and CmAmk ends at 10 when no block
			' matches.
			For CmAmk = 0 To 9
				If EidTam.Text = Mid(ged.Fields(ged.Fields.Count - 1).Value, CmAmk * 24 + 1, 4) Then
					CmnId = Trim(Mid(ged.Fields(ged.Fields.Count - 1).Value, CmAmk * 24 + 5, 8))
					Exit For
				End If
			Next 
			
			ged.MoveFirst()
			Do Until ged.EOF
				' When the employee or company changes, or the previous row had no pay record, the
				' previous employee's totals are written first.
				If (CgCode <> "" And (CgCode <> ged.Fields(1).Value Or CmCode <> ged.Fields(0).Value)) Or StartRec Then WrtOne_WrtTEA(Comma, ged, CgMonth, CmAmk, GrM, CmnId, CmMonth, GrL, GrEePo, OmM, GrE, OmE, Oma, OmeePo, Agr, MyErgaz)
				' A new file is started on the first row, and on a company change only when EArgoR
				' is set, after Transfer_WrtTEA has finished the previous one.
				If CmCode = "" Or (CmCode <> ged.Fields(0).Value And EArgoR) Then
					If EArgoR Then Transfer_WrtTEA(Comma, EArgoR)
					' The name is CmnId, the year, the two-digit month and "_3.xml" under C:\, and
					' any file with that name is deleted first.
					FlExtName = "C:\" & CmnId & "_" & Etos.Text & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text)) & "_3.xml"
					If Dir(FlExtName) <> "" Then Kill(FlExtName)
					
					' When GetFile returns False the method jumps straight to cleanup, skipping
					' the final no-data check.
					If GetFile(ged.Fields(0).Value, "") = False Then GoTo ByeBye
					FileOpen(1, FlExtName, OpenMode.Binary, OpenAccess.Write, OpenShare.LockWrite)
					
					' COMMON PART
					Comma = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-16LE" & Chr(34) & "?>" & vbCrLf
					Comma = Comma & "<SalaryContributions xmlns:xs=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) & ">" & vbCrLf
				End If
				CmCode = ged.Fields(0).Value
				CgCode = ged.Fields(1).Value
				' A Null Ketos marks a row from the second union part, and StartRec makes the next
				' row write this employee first.
				StartRec = IsDBNull(ged.Fields(2).Value)
				If Not IsDBNull(ged.Fields(2).Value) Then
					MyErgaz.Ccode = ged.Fields(0).Value
					MyErgaz.Ecode = ged.Fields(1).Value
					MyErgaz.Ketos = ged.Fields(2).Value
					MyErgaz.Kmonth = ged.Fields(3).Value
					MyErgaz.Kapod = ged.Fields(4).Value
					LoadKinKin(MyErgaz, False, True, True, False, False, False, False, False)
					If MyErgaz.ProgCode = "0001" Then
						' The program start and end dates come from EstProg and EendProg, built
						' from the first two, next two and last four characters joined by slashes.
						MyErgaz.Kprog(0) = CDate(Mid(ged.Fields(ged.Fields.Count - 6).Value, 1, 2) & "/" & Mid(ged.Fields(ged.Fields.Count - 6).Value, 3, 2) & "/" & Mid(ged.Fields(ged.Fields.Count - 6).Value, 5, 4))
						MyErgaz.Kprog(1) = CDate(Mid(ged.Fields(ged.Fields.Count - 5).Value, 1, 2) & "/" & Mid(ged.Fields(ged.Fields.Count - 5).Value, 3, 2) & "/" & Mid(ged.Fields(ged.Fields.Count - 5).Value, 5, 4))
					End If
					
					' For each of the 12 fund slots, the first EstMax entry equal to its nonblank
					' code is used, and only when the four contribution amounts do not sum to
					' zero.
					For I = 0 To 11
						For EnorC = 0 To 99
							If MyErgaz.KtamCod(I) = EstMax(EnorC) And Trim(MyErgaz.KtamCod(I)) <> "" And (MyErgaz.KergazAx(I, 0) + MyErgaz.KergodAx(I, 0) + MyErgaz.KergazAx(I, 1) + MyErgaz.KergodAx(I, 1)) <> 0 Then
								' CALRek is 1 when both KergodAx amounts are zero and 0 otherwise.
								If (MyErgaz.KergodAx(I, 0) + MyErgaz.KergodAx(I, 1)) = 0 Then CALRek = 1 Else CALRek = 0
								SumOne_WrtTEA(GrM, GrL, GrEePo, GrE, Agr, CmAmk, CgMoRek, CALRek, MyErgaz, CgMonth, DerStEE, EArgoR, OmM, OmE, Oma, OmeePo, CmMonth)
								Exit For
							End If
						Next 
					Next 
				Else 
					' In this method DerStEE and EArgoR are set only for rows without a pay
					' record; both are also passed to SumOne_WrtTEA.
					DerStEE = True
					EArgoR = True
				End If
				ged.MoveNext()
			Loop 
			' When EArgoR is set, the last employee is written and the file finished; otherwise
			' the open file is closed and deleted.
			If EArgoR Then
				WrtOne_WrtTEA(Comma, ged, CgMonth, CmAmk, GrM, CmnId, CmMonth, GrL, GrEePo, OmM, GrE, OmE, Oma, OmeePo, Agr, MyErgaz)
				Transfer_WrtTEA(Comma, EArgoR)
			Else 
				FileClose(1)
				Kill(FlExtName)
			End If
		End If
		' Without DerStEE, including when the query returns no rows, file 1 is closed and message
		' 18 is shown.
		If Not DerStEE Then
			FileClose(1)
			ErrMess(18, "", "", 0)
		End If
		GoTo ByeBye
Err_Renamed: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		' An error is shown and the export ends, closing the output file and the recordset.
		FileClose(1)
		Resume ByeBye
ByeBye: 
		' The recordset is closed only if still open, since an error or the GetFile exit can
		' arrive here either way.
		If ged.State <> ObjectStateEnum.adStateClosed Then ged.Close()
		ged = Nothing
		On Error GoTo 0
	End Sub
End Class
