' Database conversion steps that share the MisCon connection and the Appl settings. Conv566 and
' Conv567 walk one recordset of codes and, for each, open a second recordset to find the code's
' latest TamIst row, then insert a copy of it for year 2019, month 6. Conv568 and Conv569 change
' table schemas, using DDL syntax chosen by Appl.AccSql. Each step ends by rewriting GenParam and
' setting Appl.PrgVer one step past its own number; Conv566, for example, sets "5.67".
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module ConvMis
	
	Private Sub Conv566()
		
		Dim rsA As Recordset
		Dim rsA2 As Recordset
		
		rsA = New Recordset
		rsA2 = New Recordset
		
		On Error GoTo Err_Renamed
		
		' Grouping by Icode with Max(Ietos) gives one row per code, holding its latest year. The
		' keyset cursor is used so that RecordCount reports a real count.
		rsA.Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket In ('101','102','105','106','109','110','115','116','117','118','119','120','125','126','129','130','133','136','137','080','081','063','064') Group By Icode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If rsA.RecordCount > 0 Then
			rsA.MoveFirst()
			Do 
				
				' Ordering by Imonth lets MoveLast land on the latest month of that latest year.
				' Closing this recordset at the end of each pass is what lets it be reopened for
				' the next code.
				rsA2.Open("Select TamIst.*,Tpaket From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(CStr(rsA.Fields(0).Value), "'", "''") & "' And Ietos=" & CStr(rsA.Fields(1).Value) & " Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If rsA2.RecordCount > 0 Then
					rsA2.MoveLast()
					' Field indexes follow TamIst's column order, since Tpaket is appended after
					' TamIst.*. Fields 9, 10, 17 and 18 are each lowered by 2500, so 12000 is
					' stored as 9500; every other value is copied unchanged.
					MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(CStr(rsA2.Fields(0).Value), "'", "''") & "',2019,6," & CStr(rsA2.Fields(3).Value) & "," & CStr(rsA2.Fields(4).Value) & "," & CStr(rsA2.Fields(5).Value) & "," & CStr(rsA2.Fields(6).Value) & "," & CStr(rsA2.Fields(7).Value) & "," & CStr(rsA2.Fields(8).Value) & "," & CStr(rsA2.Fields(9).Value - 2500) & "," & CStr(rsA2.Fields(10).Value - 2500) & "," & CStr(rsA2.Fields(11).Value) & "," & CStr(rsA2.Fields(12).Value) & "," & CStr(rsA2.Fields(13).Value) & "," & CStr(rsA2.Fields(14).Value) & "," & CStr(rsA2.Fields(15).Value) & "," & CStr(rsA2.Fields(16).Value) & "," & CStr(rsA2.Fields(17).Value - 2500) & "," & CStr(rsA2.Fields(18).Value - 2500) & ")", , CommandTypeEnum.adCmdText)
				End If
				rsA2.Close()
				rsA.MoveNext()
			Loop Until rsA.EOF
		End If
		rsA.Close()
		
		' PrSerNo takes the last five characters of Appl.SerialNo, with quotes doubled.
		MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'", , CommandTypeEnum.adCmdText)
		Appl.PrgVer = "5.67"
		' On success this jumps past the handler, so it is not entered.
		GoTo ExitErr
Err_Renamed: 
		' Only error -2147217900 resumes at the next statement, so a failed insert still closes
		' rsA2 and moves on to the next fund. Any other error shows the code and text, closes the
		' open recordsets, then jumps to ExitErr, which skips the version update.
		If Err.Number = -2147217900 Then
			Resume Next
		Else
			MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
			If rsA2.State <> ObjectStateEnum.adStateClosed Then rsA2.Close()
			If rsA.State <> ObjectStateEnum.adStateClosed Then rsA.Close()
		End If
ExitErr: 
		On Error GoTo 0
	End Sub
	
	
	Private Sub Conv567()
		
		' Element 0 is the outer per-code list and element 1 is the per-code detail, mirroring rsA
		' and rsA2 in Conv566.
		Dim rsA(1) As Recordset
		
		rsA(0) = New Recordset
		rsA(1) = New Recordset
		
		On Error GoTo Err_Renamed
		
		' This uses the same per-code pattern as Conv566, but over a different set of Tpaket
		' values.
		rsA(0).Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket In ('071','218','219','221','222') Group By Icode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If rsA(0).RecordCount > 0 Then
			rsA(0).MoveFirst()
			Do 
				
				rsA(1).Open("Select TamIst.*,Tpaket From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(CStr(rsA(0).Fields(0).Value), "'", "''") & "' And Ietos=" & CStr(rsA(0).Fields(1).Value) & " Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If rsA(1).RecordCount > 0 Then
					rsA(1).MoveLast()
					' The last field is Tpaket, because it follows TamIst.* in the query. Code
					' "071" gets the Conv566 treatment of minus 2500 on four fields.
					If Trim(CStr(rsA(1).Fields(rsA(1).Fields.Count - 1).Value)) = "071" Then
						MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(CStr(rsA(1).Fields(0).Value), "'", "''") & "',2019,6," & CStr(rsA(1).Fields(3).Value) & "," & CStr(rsA(1).Fields(4).Value) & "," & CStr(rsA(1).Fields(5).Value) & "," & CStr(rsA(1).Fields(6).Value) & "," & CStr(rsA(1).Fields(7).Value) & "," & CStr(rsA(1).Fields(8).Value) & "," & CStr(rsA(1).Fields(9).Value - 2500) & "," & CStr(rsA(1).Fields(10).Value - 2500) & "," & CStr(rsA(1).Fields(11).Value) & "," & CStr(rsA(1).Fields(12).Value) & "," & CStr(rsA(1).Fields(13).Value) & "," & CStr(rsA(1).Fields(14).Value) & "," & CStr(rsA(1).Fields(15).Value) & "," & CStr(rsA(1).Fields(16).Value) & "," & CStr(rsA(1).Fields(17).Value - 2500) & "," & CStr(rsA(1).Fields(18).Value - 2500) & ")", , CommandTypeEnum.adCmdText)
					Else
						' For the other Tpaket values, fields 9 and 17 are copied unchanged, while
						' fields 10 and 18 drop by 5000. With field 10 at 12000, the new row
						' stores 7000.
						MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(CStr(rsA(1).Fields(0).Value), "'", "''") & "',2019,6," & CStr(rsA(1).Fields(3).Value) & "," & CStr(rsA(1).Fields(4).Value) & "," & CStr(rsA(1).Fields(5).Value) & "," & CStr(rsA(1).Fields(6).Value) & "," & CStr(rsA(1).Fields(7).Value) & "," & CStr(rsA(1).Fields(8).Value) & "," & CStr(rsA(1).Fields(9).Value) & "," & CStr(rsA(1).Fields(10).Value - 5000) & "," & CStr(rsA(1).Fields(11).Value) & "," & CStr(rsA(1).Fields(12).Value) & "," & CStr(rsA(1).Fields(13).Value) & "," & CStr(rsA(1).Fields(14).Value) & "," & CStr(rsA(1).Fields(15).Value) & "," & CStr(rsA(1).Fields(16).Value) & "," & CStr(rsA(1).Fields(17).Value) & "," & CStr(rsA(1).Fields(18).Value - 5000) & ")", , CommandTypeEnum.adCmdText)
					End If
				End If
				rsA(1).Close()
				rsA(0).MoveNext()
			Loop Until rsA(0).EOF
		End If
		rsA(0).Close()
		
		MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'", , CommandTypeEnum.adCmdText)
		Appl.PrgVer = "5.68"
		rsA = Nothing
		GoTo ExitErr
Err_Renamed: 
		' Error -2147217900 resumes at the next statement. Any other error reports, closes
		' whichever recordsets are still open and skips the version update.
		If Err.Number = -2147217900 Then
			Resume Next
		Else
			MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
			If rsA(1).State <> ObjectStateEnum.adStateClosed Then rsA(1).Close()
			If rsA(0).State <> ObjectStateEnum.adStateClosed Then rsA(0).Close()
		End If
ExitErr: 
		On Error GoTo 0
	End Sub
	
	
	Private Sub Conv568()
		
		On Error GoTo Err_Renamed
		
		' The 0 branch uses the Access/Jet DDL form (ADD COLUMN with type long). The other branch
		' uses the SQL Server form (ADD with type int).
		If Appl.AccSql = 0 Then
			MisCon.Execute("ALTER TABLE KinsHmer Add COLUMN XlstWeekHours long", , CommandTypeEnum.adCmdText)
		Else
			MisCon.Execute("ALTER TABLE KinsHmer Add XlstWeekHours int", , CommandTypeEnum.adCmdText)
		End If
		' Existing rows get 0, so the new column holds no nulls.
		MisCon.Execute("Update KinsHmer Set XlstWeekHours=0", , CommandTypeEnum.adCmdText)
		
		MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'", , CommandTypeEnum.adCmdText)
		Appl.PrgVer = "5.69"
		GoTo ExitErr
Err_Renamed: 
		' Both branches resume at the next statement, so every error lets the step continue.
		' Errors other than -2147217900 are shown first. Even after a failed ALTER, the update and
		' the version change still run.
		If Err.Number = -2147217900 Then
			Resume Next
		Else
			MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
			Resume Next
		End If
ExitErr: 
		On Error GoTo 0
		
	End Sub
	
	
	Private Sub Conv569()
		
		Dim rsA As Recordset
		Dim rsA2 As Recordset
		
		rsA = New Recordset
		rsA2 = New Recordset
		
		On Error GoTo Err_Renamed
		
		' The same engine split as in Conv568 applies here: text(n) is used for AccSql 0, and
		' char(n) otherwise.
		If Appl.AccSql = 0 Then
			MisCon.Execute("ALTER TABLE Company Alter COLUMN Cemail text(50)", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE CompRest Add COLUMN Camka text(11)", , CommandTypeEnum.adCmdText)
		Else
			MisCon.Execute("ALTER TABLE Company Alter COLUMN Cemail char(50)", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE CompRest Add Camka char(11)", , CommandTypeEnum.adCmdText)
		End If
		' Every CompRest row starts with an empty Camka rather than null.
		MisCon.Execute("Update CompRest Set Camka=''", , CommandTypeEnum.adCmdText)
		
		MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'", , CommandTypeEnum.adCmdText)
		Appl.PrgVer = "5.70"
		rsA = Nothing
		rsA2 = Nothing
		GoTo ExitErr
Err_Renamed: 
		' As in Conv568, every error resumes at the next statement after any message, so the
		' GenParam update and the PrgVer change to "5.70" are reached even when a schema change
		' fails.
		If Err.Number = -2147217900 Then
			Resume Next
		Else
			MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
			Resume Next
		End If
ExitErr: 
		On Error GoTo 0
		
	End Sub
	
End Module
