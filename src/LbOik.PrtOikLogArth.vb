' Builds printed payroll reports for construction projects from integer amounts kept in
' hundredths. The main path produces a monthly accounting article: PrtOikLogArth queries the
' month's Oik rows, loads and totals each payroll record, and accumulates it into a LogArth
' through SumOne_OikLogArth. At every company or project break, PrtArthro_OikLogArth prints the
' finished group and clears the totals. The *_OikMisthKat helpers are for a separate per-category
' listing. They append fixed-width columns to the shared Lin and Wstr strings, so they must be
' called in left-to-right column order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module LbOik
	
	''' <summary>
	''' Appends one fund's employee, employer and combined amounts for fund TamCnt at level Pos,
	''' followed by the fund's label. It also adds those amounts to the running sums in Sums(1..3,
	''' 0).
	''' </summary>
	Private Sub PrtTam_OikMisthKat(ByVal PrtKin As Lbprog.Kinrec, ByRef Sums(,) As Integer, ByRef TamCnt As Byte, ByVal Pos As Byte)
		
		' Pads Lin out to column 58, so Lin must not already be longer than 58 characters (a
		' negative count in New String would throw).
		Lin = Lin & New String(" ", 58 - VB.Len(Lin))
		' A fund with both amounts zero leaves only the padding and adds nothing to Sums.
		If (PrtKin.KergazAx(TamCnt, Pos) + PrtKin.KergodAx(TamCnt, Pos)) <> 0 Then
			Sums(1, 0) = Sums(1, 0) + PrtKin.KergazAx(TamCnt, Pos)
			' Amounts are hundredths, so 123456 prints as "  1,234.56", right-aligned in 10
			' characters.
			Wstr = VB.Format(PrtKin.KergazAx(TamCnt, Pos) / 100, "###,##0.00")
			Lin = Lin & New String(" ", 10 - VB.Len(Wstr)) & Wstr & " "
			Sums(2, 0) = Sums(2, 0) + PrtKin.KergodAx(TamCnt, Pos)
			Wstr = VB.Format(PrtKin.KergodAx(TamCnt, Pos) / 100, "###,##0.00")
			Lin = Lin & New String(" ", 10 - VB.Len(Wstr)) & Wstr & " "
			Wstr = VB.Format((PrtKin.KergazAx(TamCnt, Pos) + PrtKin.KergodAx(TamCnt, Pos)) / 100, "###,##0.00")
			Lin = Lin & New String(" ", 10 - VB.Len(Wstr)) & Wstr & " "
			Lin = Lin & PrtKin.KtamLekt(TamCnt) & " "
			Sums(3, 0) = Sums(3, 0) + PrtKin.KergazAx(TamCnt, Pos) + PrtKin.KergodAx(TamCnt, Pos)
		End If
		' TamCnt advances even when nothing was printed, so repeated calls walk the funds in
		' order.
		TamCnt = TamCnt + 1
	End Sub
	''' <summary>
	''' Appends procurement amount ProCnt at column 151 and adds it to Sums(10, 0). ProCnt always
	''' advances.
	''' </summary>
	Private Sub PrtProk_OikMisthKat(ByVal PrtKin As Lbprog.Kinrec, ByRef Sums(,) As Integer, ByRef ProCnt As Byte)
		Lin = Lin & New String(" ", 151 - VB.Len(Lin))
		If PrtKin.Kprokat(ProCnt) <> 0 Then
			Wstr = VB.Format(PrtKin.Kprokat(ProCnt) / 100, "#,##0.00")
			Lin = Lin & New String(" ", 8 - VB.Len(Wstr)) & Wstr & " "
			Sums(10, 0) = Sums(10, 0) + PrtKin.Kprokat(ProCnt)
		End If
		ProCnt = ProCnt + 1
	End Sub
	''' <summary>
	''' Appends all twelve sums of level Pos starting at column 47. Columns 4 and 5 are 7 wide
	''' without separators, column 10 is 8 wide, and the rest are 10 wide with thousands separators.
	''' </summary>
	Private Sub PrtSums_OikMisthKat(ByRef Sums(,) As Integer, ByVal Pos As Byte)
        Lin = Lin & New String(" ", 47 - VB.Len(Lin))
        For I = 0 To 11
            Select Case I
                Case 4, 5 'Total Ergodosia/Total Kathar
                    Wstr = VB.Format(Sums(I, Pos) / 100, "###0.00")
                    ' A value too wide for its column is replaced by seven asterisks and padded to
                    ' the column width, so the columns after it stay aligned.
                    If VB.Len(Wstr) > 7 Then Wstr = New String("*", 7)
                    Lin = Lin & New String(" ", 7 - VB.Len(Wstr)) & Wstr & " "
                Case 10
                    Wstr = VB.Format(Sums(I, Pos) / 100, "####0.00")
                    If VB.Len(Wstr) > 8 Then Wstr = New String("*", 7)
                    Lin = Lin & New String(" ", 8 - VB.Len(Wstr)) & Wstr & " "
                Case Else
                    Wstr = VB.Format(Sums(I, Pos) / 100, "###,##0.00")
                    ' For example, 123456789 formats as "1,234,567.89" (12 characters), so it
                    ' prints as three spaces and seven asterisks.
                    If VB.Len(Wstr) > 10 Then Wstr = New String("*", 7)
                    Lin = Lin & New String(" ", 10 - VB.Len(Wstr)) & Wstr & " "
            End Select
        Next I
	End Sub
	''' <summary>
	''' Prints the last record through PrtOne_OikMisthKat, then a project-total line labelled with
	''' OprojLekt. If rows remain, it adds a heading line from the next record, then clears the
	''' project-level sums.
	''' </summary>
	Private Sub PrtProjSums_OikMisthKat(ByVal Prt As Lbprint, ByVal RstRslt1 As ADODB.Recordset, ByRef PrtKin As Lbprog.Kinrec, ByRef Pos As Byte, ByVal AsfHm As Boolean, ByRef Sums(,) As Integer, ByVal Etos As Short, ByVal Month As Byte, ByVal OprojLekt As String)

        PrtOne_OikMisthKat(Prt, RstRslt1, PrtKin, AsfHm, Sums, Pos, Etos, Month)
		Lin = VB.Left(OprojLekt, 47)
        ' Pos is ByRef, so the caller is left at level 2 after this call.
        Pos = 2
        PrtSums_OikMisthKat(Sums, Pos)
        Prt.PutLine(Lin & New String(" ", 171 - VB.Len(Lin)) & "3#   ", "")
		
		If Not RstRslt1.EOF Then
			
			' Pads field Count-6 to 41 characters and then appends the last field of the current
			' row.
			Lin = RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value & New String(" ", 41 - VB.Len(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value
			Prt.PutLine(Lin & New String(" ", 171 - VB.Len(Lin)) & "1^   ", "")
			
		End If
		
		
		' Only level 2 is zeroed; the other levels keep accumulating.
		For I = 0 To 11
			Sums(I, 2) = 0
		Next I
		
	End Sub
	
	''' <summary>
	''' Entry point for the accounting article. It reads one year and month, optionally filtered by
	''' ranges and Like masks on company, project and employee codes. A mask that is empty or ten
	''' asterisks counts as no mask.
	''' </summary>
	Public Sub PrtOikLogArth(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Aproj As String, ByVal Eproj As String, ByVal Mproj As String, ByVal Etos As Short, ByVal Month As Byte, ByVal PerErg As Boolean, ByVal Aergaz As String, ByVal Eergaz As String, ByVal Mergaz As String)
		
		Dim Prt As New Lbprint
		Dim RstRslt1 As New ADODB.Recordset
		Dim PrtKin As Lbprog.Kinrec
		Dim Arth As LogArth
        Dim WasArth As Boolean
        Dim LastArth, Oepon, Ocomp, Oproj, Oerg, Olog, SqlStmt As String
        Dim Wlong(1) As Object, RecNo(1) As Object, Werg(1) As Object

        PrtKin.Initialize()
        Arth.Initialize()
        LastArth = ""
		Ocomp = "" : Oproj = "" : Oerg = "" : Oepon = "" : Olog = ""
		WasArth = False
		
		ZeroLogs_OikLogArth(Arth)
		
        ' Pulls company, employee and project columns alongside each Oik key. The trailing fields
        ' are later read by position from the end of the field list.
        SqlStmt = "Select Oik.Ccode,Oik.Pcode,Oik.Jcode,Oik.Ecode,Oik.Oetos,Oik.Omonth,Oik.Oapod,Company.Cepon,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.ElogPlhr,Ergaz.ElogProk,Project.Pper,Project.Plog From ((Oik Inner Join Ergaz On Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode) Inner Join Company On Company.Ccode=Oik.Ccode) Inner Join Project On Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode" & " Where Oik.Oetos=" & Etos & " And Oik.Omonth=" & Month
		If Acomp <> "" Or Ecomp <> "" Or (Mcomp <> "" And Mcomp <> New String("*", 10)) Then
			' Single quotes in user input are doubled, so a code like O'K becomes 'O''K' in the
			' SQL.
			SqlStmt = SqlStmt & " And Oik.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "'" & " And Oik.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
			If Mcomp <> "" And Mcomp <> New String("*", 10) Then SqlStmt = SqlStmt & " And Oik.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
		End If
		If Aproj <> "" Or Eproj <> "" Or (Mproj <> "" And Mproj <> New String("*", 10)) Then
			SqlStmt = SqlStmt & " And Oik.Pcode>='" & Replace(Trim(Aproj), "'", "''") & "' And Oik.Pcode<='" & Replace(Trim(Eproj), "'", "''") & "'"
			If Mproj <> "" And Mproj <> New String("*", 10) Then SqlStmt = SqlStmt & " And Oik.Pcode Like '" & Replace(Trim(Mproj), "'", "''") & "'"
		End If
		If Aergaz <> "" Or Eergaz <> "" Or (Mergaz <> "" And Mergaz <> New String("*", 10)) Then
			SqlStmt = SqlStmt & " And Oik.Ecode>='" & Replace(Trim(Aergaz), "'", "''") & "'" & " And Oik.Ecode<='" & Replace(Trim(Eergaz), "'", "''") & "'"
			If Mergaz <> "" And Mergaz <> New String("*", 10) Then SqlStmt = SqlStmt & " And Oik.Ecode Like '" & Replace(Trim(Mergaz), "'", "''") & "'"
		End If
		' The ordering makes each company, and each project within it, a contiguous run, which the
		' break checks in the loop depend on.
		SqlStmt = SqlStmt & " Order By Oik.Ccode,Oik.Pcode,Oik.Oapod,Oik.Ecode"
        With RstRslt1
            .Open(SqlStmt, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

            If .RecordCount > 0 Then
                WasArth = True
                Prt.MdiParent = Main
                Prt.Show()
                Prt.InitTitles("LbCompDt  ProDt     ErgDt", "Εταιρεία  Οικ.Εργο  Εργ/μενος")

                .MoveFirst()
                ' RecNo(0) marks the first row of the current group; PrtArthro_OikLogArth moves it
                ' forward after each flush.
                RecNo(0) = RstRslt1.Bookmark

                Do
                    ' On a company change, the previous company's group is printed first. Then the
                    ' company name, Project.Pper and Project.Plog are captured and that company's
                    ' accounts are loaded.
                    If LastArth <> .Fields(0).Value Or LastArth = "" Then
                        ' Positionally, Ocomp (holding Project.Pper) fills PrtArthro's Oper
                        ' parameter and LastArth (the company code) fills its Ocomp parameter.
                        If LastArth <> "" Then PrtArthro_OikLogArth(Prt, PrtKin, RstRslt1, Arth, Ocomp, RecNo, Wlong, Oepon, LastArth, Oproj, Oerg, PerErg, Werg, Olog)
                        LastArth = .Fields(0).Value
                        ' Setting Oproj here stops the project check below from flushing a second
                        ' time on the same row.
                        Oproj = .Fields(1).Value
                        Oepon = .Fields(RstRslt1.Fields.Count - 8).Value
                        Ocomp = .Fields(RstRslt1.Fields.Count - 2).Value
                        Olog = .Fields(RstRslt1.Fields.Count - 1).Value
                        LoadLogs_OikLogArth(Arth, LastArth)
                    End If
                    ' A project change within the same company flushes the group and refreshes
                    ' Pper and Plog, but keeps the loaded accounts.
                    If Oproj <> .Fields(1).Value Or Oproj = "" Then
                        If Oproj <> "" Then PrtArthro_OikLogArth(Prt, PrtKin, RstRslt1, Arth, Ocomp, RecNo, Wlong, Oepon, LastArth, Oproj, Oerg, PerErg, Werg, Olog)
                        Oproj = .Fields(1).Value
                        Ocomp = .Fields(RstRslt1.Fields.Count - 2).Value
                        Olog = .Fields(RstRslt1.Fields.Count - 1).Value
                    End If
                    PrtKin.Ccode = .Fields(0).Value
                    PrtKin.Pcode = .Fields(1).Value
                    PrtKin.Jcode = .Fields(2).Value
                    PrtKin.Ecode = .Fields(3).Value
                    PrtKin.Ketos = .Fields(4).Value
                    PrtKin.Kmonth = .Fields(5).Value
                    PrtKin.Kapod = .Fields(6).Value

                    ' Loads the payroll record for the row's key, marks it as construction work
                    ' and computes its totals before it is added to Arth.
                    LoadOikKin(PrtKin, 0, False, True, False)
                    PrtKin.Koikodom = 1

                    CalcKinSums(PrtKin)

                    SumOne_OikLogArth(PrtKin, Arth, Wlong)
                    .MoveNext()
                Loop Until .EOF
                ' Flushes the last group; EOF is true here, so PrtArthro_OikLogArth steps back
                ' with MoveLast.
                PrtArthro_OikLogArth(Prt, PrtKin, RstRslt1, Arth, Ocomp, RecNo, Wlong, Oepon, LastArth, Oproj, Oerg, PerErg, Werg, Olog)
            End If
            .Close()
        End With
		
		' With no matching rows, only error 18 is shown and no print window is opened.
		If Not WasArth Then
			ErrMess(18, "", "", 0)
		Else
			Prt.FixTitles("Λογιστικό Αρθρο " & Month & "/" & Etos, 0, False)
			Prt.FixTitles("Εταιρεία/Οικοδομικό Εργο/Αποδοχές                                              |", 1, True)
			Prt.FixTitles("                                  |Λογαριασμός     |     Χρεώσεις|    Πιστώσεις|", 2, True)
			Prt.FixTitles("Επώνυμο/Ονομα/Πατρώνυμο           |                |             |             |  |", 3, True)
            Prt.Initprint(83, 4, 0, 0, True, True, False, "", "Borealis Holdings", "")
			Prt.PictPages()
		End If
		RstRslt1 = Nothing
		
	End Sub
	''' <summary>
	''' Adds one payroll record into Arth. Row 0 takes Kapod 0, row 1 takes Kapod 8, and any other
	''' Kapod falls to row 0 because RowCnt starts at 0.
	''' </summary>
	Private Sub SumOne_OikLogArth(ByRef PrtKin As Lbprog.Kinrec, ByRef Arth As LogArth, ByRef Wlong() As Object)
        Dim RowCnt As Byte
        Select Case PrtKin.Kapod
            Case 0 : RowCnt = 0
            Case 8 : RowCnt = 1
        End Select

        Arth.DhmAxia(RowCnt, 0) = Arth.DhmAxia(RowCnt, 0) + PrtKin.Kmisthos + PrtKin.Kaxia(0) + PrtKin.Kaxia(5) + PrtKin.Kaxia(6) + PrtKin.Kaxia(7) + PrtKin.Kanadrom '32-Βασικός
        ' Kaxia3 and the deduction amounts always go to row 3, whatever the Kapod.
        Arth.DhmAxia(3, 0) = Arth.DhmAxia(3, 0) + PrtKin.Kaxia3
        Wlong(0) = 0 : Wlong(1) = 0
        For I = 0 To 29
            Arth.DhmAxia(RowCnt, 0) = Arth.DhmAxia(RowCnt, 0) + PrtKin.Ksposo(I, 0) 'Ekswtera Posa
            Arth.DhmAxia(3, 0) = Arth.DhmAxia(3, 0) + PrtKin.Ksposo(I, 1) 'Posa Kratisseis
        Next I
        ' Kaxia(1) to Kaxia(4) always go to row 2, column 0.
        Arth.DhmAxia(2, 0) = Arth.DhmAxia(2, 0) + PrtKin.Kaxia(1) + PrtKin.Kaxia(2) + PrtKin.Kaxia(3) + PrtKin.Kaxia(4)
        '180-Epidomatika,Ephm.Proj,184-Pros.Anadr(6,7)
        For I = 0 To 4 'Epidomatika
            ' A zero KepTakt sends the allowance to column 9; any other value sends it to column 0
            ' with the basic pay.
            If PrtKin.KepTakt(I) = 0 Then 'Ydinhlo
                Arth.DhmAxia(RowCnt, 9) = Arth.DhmAxia(RowCnt, 9) + PrtKin.KepidAxia(I)
            Else 'Die8nhs-Ana8e
                Arth.DhmAxia(RowCnt, 0) = Arth.DhmAxia(RowCnt, 0) + PrtKin.KepidAxia(I)
            End If
        Next I
        ' Column 4 holds the employer's share alone, while column 5 holds the employee and
        ' employer shares together.
        Arth.DhmAxia(RowCnt, 4) = Arth.DhmAxia(RowCnt, 4) + PrtKin.KergodXart + PrtKin.KergodOga
        Arth.DhmAxia(RowCnt, 5) = Arth.DhmAxia(RowCnt, 5) + PrtKin.KergazXart + PrtKin.KergazOga + PrtKin.KergodXart + PrtKin.KergodOga
        Arth.DhmAxia(RowCnt, 6) = Arth.DhmAxia(RowCnt, 6) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
        Arth.DhmAxia(RowCnt, 7) = Arth.DhmAxia(RowCnt, 7) + PrtKin.Kprokat(0) + PrtKin.Kprokat(1) + PrtKin.Kprokat(2) + PrtKin.Kprokat(3)
        Arth.DhmAxia(RowCnt, 8) = Arth.DhmAxia(RowCnt, 8) + PrtKin.Splhr
        Arth.DhmAxia(RowCnt, 10) = Arth.DhmAxia(RowCnt, 10) + PrtKin.KeisfAll 'Eksoterikoi
        'Υπερωριες 723,724
        For I = 0 To 1
            ' Blank fund codes are skipped. Fund "0001" goes to column 1; other funds go to column
            ' 2 when KtamEpik is nonzero and to column 3 otherwise.
            If Trim(PrtKin.KtamCod(I)) <> "" Then
                If PrtKin.Ktameio(I) = "0001" Then
                    Arth.DhmAxia(RowCnt, 1) = Arth.DhmAxia(RowCnt, 1) + PrtKin.KergodAx(I, 0) + PrtKin.KergodAx(I, 1) '720 ext.
                Else
                    If PrtKin.KtamEpik(I) <> 0 Then
                        Arth.DhmAxia(RowCnt, 2) = Arth.DhmAxia(RowCnt, 2) + PrtKin.KergodAx(I, 0) + PrtKin.KergodAx(I, 1) '721 ext.
                    Else
                        Arth.DhmAxia(RowCnt, 3) = Arth.DhmAxia(RowCnt, 3) + PrtKin.KergodAx(I, 0) + PrtKin.KergodAx(I, 1) '722 ext.
                    End If
                End If
            End If
        Next I
        'Αμοιβες εργαζομενων,εργ.Φορ.-Ασφ.Εισφορες εργοδ.,ΤΑΜΕΙΑ,Ανασφαλ.Κλαδοι,Φορ.Κλαδοι
        Dim NotFound As Boolean
        NotFound = False
        'Αμοιβες εργαζο/νων
        For I = 0 To 1
            NotFound = False
            If Trim(PrtKin.KtamCod(I)) <> "" Then
                ' NotFound is set True on a match. A fund code matching several of the 40 account
                ' slots is added to each of them.
                For J = 0 To 39
                    If PrtKin.KtamCod(I) = Arth.DtamLogs(J, 1) Then
                        NotFound = True
                        Arth.DtamAxia(J, RowCnt) = Arth.DtamAxia(J, RowCnt) + PrtKin.KergazAx(I, 0) + PrtKin.KergazAx(I, 1) + PrtKin.KergodAx(I, 0) + PrtKin.KergodAx(I, 1)
                    End If
                Next J
                ' Amounts whose fund code matches no slot collect in slot 40.
                If Not NotFound Then
                    Arth.DtamAxia(40, RowCnt) = Arth.DtamAxia(40, RowCnt) + PrtKin.KergazAx(I, 0) + PrtKin.KergazAx(I, 1) + PrtKin.KergodAx(I, 0) + PrtKin.KergodAx(I, 1)
                End If
            End If
        Next I
    End Sub
	''' <summary>
	''' Prints the finished group and resets Arth. The recordset is on the first row of the next
	''' group, or at EOF, when this is called.
	''' </summary>
	Private Sub PrtArthro_OikLogArth(ByVal Prt As Lbprint, ByRef PrtKin As Lbprog.Kinrec, ByVal RstRslt1 As ADODB.Recordset, ByRef Arth As LogArth, ByVal Oper As String, ByRef RecNo() As Object, ByRef Wlong() As Object, ByVal Oepon As String, ByVal Ocomp As String, ByVal Oproj As String, ByVal Oerg As String, ByVal PerErg As Boolean, ByRef Werg() As Object, ByVal Olog As String)
		
		' Slot 40 gets a blank account and description, so unmatched fund amounts print under an
		' empty account.
		Arth.DtamLogs(40, 0) = New String(" ", 16)
		Arth.DtamLogs(40, 2) = New String(" ", 34)
		FixLogs_OikLogArth(Arth, Wlong, Olog)
		' Steps back onto the group's last row so RecNo(1) bookmarks the end of the group.
		If RstRslt1.EOF Then
			RstRslt1.MoveLast()
		Else
			RstRslt1.MovePrevious()
		End If
		RecNo(1) = RstRslt1.Bookmark
		
		' Each Kapod row prints only when its column 0 plus all 41 fund slots add up to nonzero.
		' Wlong(0) carries that total on to PrtOne_OikLogArth.
		For I = 0 To 1
			Wlong(0) = Arth.DhmAxia(I, 0)
			
			For J = 0 To 40
				Wlong(0) = Wlong(0) + Arth.DtamAxia(J, I)
			Next J
			If Wlong(0) <> 0 Then
                PrtOne_OikLogArth(Prt, RstRslt1, PrtKin, Arth, Oper, RecNo, Werg, Wlong, Oepon, Ocomp, Oproj, Oerg, PerErg)
            End If
		Next I
		' Only when PerErg is False is the cursor moved forward again to the row it was on before
		' the step back.
		If Not PerErg Then RstRslt1.MoveNext()
		If Not RstRslt1.EOF Then RecNo(0) = RstRslt1.Bookmark
		' Clears the totals so the next group starts from zero.
		ZeroLogs_OikLogArth(Arth)
		
	End Sub
End Module
