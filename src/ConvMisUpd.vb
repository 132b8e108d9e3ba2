' Runs one-time data and schema conversions: each routine alters tables or copies rows through the
' shared MisCon connection, then records the reached version in Appl.PrgVer. Two of them read a
' side database, Back.Mdb in the application folder, over their own ADO connection and walk it
' record by record, showing progress as "n/total" in the main form's status bar. Every routine
' uses On Error with Resume Next, so a failing statement is skipped and the conversion keeps going
' instead of stopping.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module ConvMis
	''' <summary>
	''' Copies every EidYEKA row from Back.Mdb into the EidYEKA table on MisCon, escaping single
	''' quotes by doubling them and turning Null fields into empty strings through the &amp; ""
	''' concatenation.
	''' </summary>
	Private Sub TransYEKA2()
		Dim Tbl As Connection = New Connection
		Dim Rslt As Recordset = New Recordset
		On Error GoTo L0
		MsgBox("Θα μεταφερθουν οι ειδικότητες εργαζομένων του ΥΕΚΑ." & Chr(13) & Chr(10) & "Η πρόοδος της μεταφοράς εμφανιζεται στην κατω μπαρα της οθόνης.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		' A client-side cursor makes RecordCount return the real row count, which both the empty
		' check and the progress total rely on; CommandTimeout 0 removes the time limit.
		Tbl.CursorLocation = CursorLocationEnum.adUseClient
		Tbl.CommandTimeout = 0
		Tbl.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
		Tbl.Open()
		Rslt.Open("Select * From EidYEKA", Tbl, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		' The guard is needed because the Do...Loop Until body runs once before EOF is tested, so
		' an empty source would otherwise try to read a nonexistent row.
		If Rslt.RecordCount > 0 Then
			Rslt.MoveFirst()
			Dim Cntr As Integer = 1
			Do
				MisCon.Execute("Insert Into EidYEKA (EidCode,EidPer) Values ('" & Replace(Rslt.Fields(0).Value & "", "'", "''") & "','" & Replace(Rslt.Fields(1).Value & "", "'", "''") & "')", , CommandTypeEnum.adCmdText)
				' With 120 source rows the bar reads "Ειδικότητες 1/120" and ends at "Ειδικότητες
				' 120/120"; DoEvents lets the form repaint during the long loop.
				My.Forms.Main.Stbar.Items(0).Text = "Ειδικότητες " & CType(Cntr, String) & "/" & CType(Rslt.RecordCount, String)
				My.Forms.Main.Stbar.Refresh()
				System.Windows.Forms.Application.DoEvents()
				Cntr = Cntr + 1
				Rslt.MoveNext()
			Loop Until Rslt.EOF
		End If
		Rslt.Close()
		Tbl.Close()
		My.Forms.Main.Stbar.Items(0).Text = ""
		Tbl = Nothing
		Rslt = Nothing
		On Error GoTo 0
		Exit Sub
' Any error, such as a rejected duplicate insert, resumes at the following statement.
L0:
		Resume Next
	End Sub
	
	Private Sub Conv372()
		Dim Tbl As Connection = New Connection
		Dim Rslt As Recordset = New Recordset
		Dim Rslt1 As Recordset = New Recordset
		Dim ContRslt As Recordset = New Recordset
		Dim MaxRslt As Recordset = New Recordset
		Dim Paket As String
		Dim Posost(1) As Integer
		On Error GoTo L0
		' TransKadEid runs first, before the rate update and its warning box.
		TransKadEid()
		MsgBox("Θα ενημερωθουν τα νέα ποσοστά του ΙΚΑ." & Chr(13) & Chr(10) & "Η πρόοδος της μεταφοράς εμφανιζεται στην κατω μπαρα της οθόνης." & Chr(13) & Chr(10), MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		Tbl.CursorLocation = CursorLocationEnum.adUseClient
		Tbl.CommandTimeout = 0
		Tbl.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
		Tbl.Open()
		' Each Dn_Kpk row supplies a package code (trimmed text) and two integer rates that are
		' applied to the matching Tam entries.
		Rslt.Open("Select * From Dn_Kpk", Tbl, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			Rslt.MoveFirst()
			Dim Cntr As Integer = 1
			Do
				Paket = Trim(CType(Rslt.Fields(0).Value, String))
				Posost(0) = CType(Rslt.Fields(1).Value, Integer)
				Posost(1) = CType(Rslt.Fields(2).Value, Integer)
				' FixOneTam_Conv372 has no handler of its own, so an error inside it jumps to L0
				' here and resumes at the next line; the State checks then close any recordset it
				' left open, so the next Open does not fail.
				FixOneTam_Conv372(ContRslt, MaxRslt, Paket, Posost)
				If MaxRslt.State <> ObjectStateEnum.adStateClosed Then MaxRslt.Close()
				If ContRslt.State <> ObjectStateEnum.adStateClosed Then ContRslt.Close()
				My.Forms.Main.Stbar.Items(0).Text = "Πακέτο " & CType(Cntr, String) & "/" & CType(Rslt.RecordCount, String)
				My.Forms.Main.Stbar.Refresh()
				System.Windows.Forms.Application.DoEvents()
				Cntr = Cntr + 1
				Rslt.MoveNext()
			Loop Until Rslt.EOF
		End If
		Rslt.Close()
		Tbl.Close()
		My.Forms.Main.Stbar.Items(0).Text = ""
		' The version is set even when individual packages failed, because errors are skipped
		' rather than stopping the routine.
		Appl.PrgVer = "3.73"
		Rslt1 = Nothing
		Rslt = Nothing
		Tbl = Nothing
		GoTo L1
L0:
		Resume Next
L1:
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' For each Tam code with Ttameio '0001' and the given package, this adds a TamIst row for
	''' 2014/7 built from that code's latest row. Both recordsets are passed in by the caller and
	''' reused across calls.
	''' </summary>
	Private Sub FixOneTam_Conv372(ByRef Rslt0 As Recordset, ByRef Rslt1 As Recordset, ByRef Paket As String, ByRef Posost() As Integer)
		Rslt0.Open("Select Tcode From Tam Where Ttameio='0001' And Rtrim(Tpaket)='" & Replace(Paket, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rslt0.RecordCount > 0 Then
			Rslt0.MoveFirst()
			Do
				' Sorting by Icode, Ietos, Imonth makes the last record the latest year and month
				' for this code.
				Rslt1.Open("Select * From TamIst Where Icode='" & Replace(Rslt0.Fields(0).Value & "", "'", "''") & "' Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If Rslt1.RecordCount > 0 Then
					Rslt1.MoveLast()
					' Skipping a code whose latest row is already 2014/7 keeps a rerun from
					' inserting the same row twice.
					If Not (Rslt1.Fields(1).Value = 2014 And Rslt1.Fields(2).Value = 7) Then
						' The new row copies fields 3–8 and 11–16 from the latest row unchanged
						' and replaces both rate pairs (Iposost1/2 and Aposost1/2) with Posost(0)
						' and Posost(1). For example, rates 20 and 5 are written into all four
						' rate columns.
						MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(Rslt1.Fields(0).Value & "", "'", "''") & "',2014,7," & CStr(Rslt1.Fields(3).Value) & "," & CStr(Rslt1.Fields(4).Value) & "," & CStr(Rslt1.Fields(5).Value) & "," & CStr(Rslt1.Fields(6).Value) & "," & CStr(Rslt1.Fields(7).Value) & "," & CStr(Rslt1.Fields(8).Value) & "," & CStr(Posost(0)) & "," & CStr(Posost(1)) & "," & CStr(Rslt1.Fields(11).Value) & "," & CStr(Rslt1.Fields(12).Value) & "," & CStr(Rslt1.Fields(13).Value) & "," & CStr(Rslt1.Fields(14).Value) & "," & CStr(Rslt1.Fields(15).Value) & "," & CStr(Rslt1.Fields(16).Value) & "," & CStr(Posost(0)) & "," & CStr(Posost(1)) & ")", , CommandTypeEnum.adCmdText)
					End If
				End If
				Rslt1.Close()
				Rslt0.MoveNext()
			Loop Until Rslt0.EOF
		End If
		Rslt0.Close()
	End Sub
	
	Private Sub Conv380()
		Dim Rslt As Recordset = New Recordset
		On Error GoTo L0
		' AccSql 0 uses Access DDL (text types, ADD COLUMN); any other value uses char types and
		' ADD without COLUMN.
		If Appl.AccSql = 0 Then
			' The unique index on Tcode makes a repeated insert of the same code fail, and Resume
			' Next skips it; if Trap1 already exists, the CREATE statements fail and are skipped
			' the same way.
			MisCon.Execute("CREATE TABLE Trap1 (Tcode Text(4) NOT NULL,Tline13 text(240),Tline23 text(240),Tline33 text(240),Tline43 text(240),Tline53 text(240))", , CommandTypeEnum.adCmdText)
			MisCon.Execute("CREATE UNIQUE INDEX Idx ON Trap1 (Tcode ASC)", , CommandTypeEnum.adCmdText)
		Else
			MisCon.Execute("CREATE TABLE Trap1 (Tcode char(4) NOT NULL,Tline13 char(240),Tline23 char(240),Tline33 char(240),Tline43 char(240),Tline53 char(240))", , CommandTypeEnum.adCmdText)
			MisCon.Execute("CREATE UNIQUE INDEX IX_Trap1 ON Trap1(Tcode)", , CommandTypeEnum.adCmdText)
		End If
		' Trap1 gets one row for each Tcode in Trap.
		Rslt.Open("Select Tcode From Trap", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			Rslt.MoveFirst()
			Do
				' All five line columns get the same literal, five blocks of "00000000" plus 40
				' spaces, which exactly fills the 240-character width.
				MisCon.Execute("Insert Into Trap1 (Tcode,Tline13,Tline23,Tline33,Tline43,Tline53) Values ('" & Replace(Rslt.Fields(0).Value & "", "'", "''") & "'," & "'00000000                                        00000000                                        00000000                                        00000000                                        00000000                                        '," & "'00000000                                        00000000                                        00000000                                        00000000                                        00000000                                        '," & "'00000000                                        00000000                                        00000000                                        00000000                                        00000000                                        '," & "'00000000                                        00000000                                        00000000                                        00000000                                        00000000                                        '," & "'00000000                                        00000000                                        00000000                                        00000000                                        00000000                                        ')", , CommandTypeEnum.adCmdText)
				Rslt.MoveNext()
			Loop Until Rslt.EOF
		End If
		Rslt.Close()
		Appl.PrgVer = "3.81"
		Rslt = Nothing
		GoTo L1
L0:
		Resume Next
L1:
		Rslt = Nothing
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' Widens two columns, adds EantCode and the Thour/Ihour columns, then fills the new columns so
	''' existing rows hold no Nulls.
	''' </summary>
	Private Sub Conv381()
		Dim Rslt As Recordset = New Recordset
		On Error GoTo L0
		If Appl.AccSql = 0 Then
			MisCon.Execute("ALTER TABLE Company ALTER COLUMN ClogTrap text(28)", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE ErgRest ALTER COLUMN Eflags text(21)", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE ErgRest ADD COLUMN EantCode text(10)", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE Company ADD COLUMN Thour smallint,Ihour smallint", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE Ypo ADD COLUMN Thour smallint,Ihour smallint", , CommandTypeEnum.adCmdText)
		Else
			MisCon.Execute("ALTER TABLE Company ALTER COLUMN ClogTrap char(28)", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE ErgRest ALTER COLUMN Eflags char(21)", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE ErgRest ADD EantCode char(10)", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE Company ADD Thour smallint,Ihour smallint", , CommandTypeEnum.adCmdText)
			MisCon.Execute("ALTER TABLE Ypo ADD Thour smallint,Ihour smallint", , CommandTypeEnum.adCmdText)
		End If
		' Eflags is right-trimmed before '00' is appended, so a stored value "1010" becomes
		' "101000" rather than keeping its padding in front of the new flags.
		MisCon.Execute("Update ErgRest Set Eflags=Rtrim(Eflags) + '00',EantCode=''", , CommandTypeEnum.adCmdText)
		MisCon.Execute("Update Company Set Thour=0,Ihour=0", , CommandTypeEnum.adCmdText)
		MisCon.Execute("Update Ypo Set Thour=0,Ihour=0", , CommandTypeEnum.adCmdText)
		Appl.PrgVer = "3.82"
		Rslt = Nothing
		GoTo L1
L0:
		Resume Next
L1:
		Rslt = Nothing
		On Error GoTo 0
	End Sub
	
End Module
