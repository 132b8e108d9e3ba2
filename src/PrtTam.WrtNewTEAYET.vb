' Builds one export file per company from a month's payroll records for the fund chosen in EidTam.
' WrtNewTEAYET reads the rows sorted by company and employee. It opens an XML file for each
' company and writes the employer header. Each employee fund slot whose code is in the GetTameia
' list goes to SumOne_WrtNewTEAYET, which adds the row's amounts into the shared Days and Apods
' buckets. The slot index reaches it through the shared variable I, not as an argument. When the
' employee or company changes, the buckets are flushed, and a company file is either passed to
' Transfer_WrtNewTEAYET or deleted if nothing was summed for it.
Option Strict Off
Option Explicit On

Imports ADODB
Imports DAO.DBEngine

Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Writes one fixed-width line to file 1 for each of the ten buckets that has earnings or
	''' contributions, then zeroes those buckets.
	''' </summary>
	Private Sub WrtOne_WrtOldTEAYET(ByRef Barea As Byte, ByRef Prtkin As Lbprog.Kinrec, ByRef ArMhtr As String, ByRef RstRslt As ADODB.Recordset, ByRef K As Byte, ByRef M As Byte, ByRef Days() As Short, ByRef Apods() As Integer, ByRef Eisf(,) As Integer)
		
        ' The caller leaves the cursor one row past the employee being written, or at EOF, so this
        ' steps back to that employee's last row; the closing MoveNext restores the position.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
		
		Lin = ""
		For M = 0 To 9
			If Eisf(M, 0) + Eisf(M, 1) <> 0 Or Apods(M) <> 0 Then
				Lin = ""
				For K = 0 To 9
                    ' The last field holds ten 24-character slots. A slot whose first 4 characters
                    ' equal EidTam.Text supplies a 5-character value, zero-padded and followed by
                    ' four zeros. With no match the line starts without this prefix.
                    If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 1, 4) Then
                        Lin = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 5, 5))
						Lin = New String("0", 5 - Len(Lin)) & Lin & "0000"
						Exit For
					End If
				Next K
				Lin = Lin & New String("0", 6 - Len(ArMhtr)) & ArMhtr
                Lin = Lin & Strings.Right(Etos.Text, 2)
                Lin = Lin & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), Val(Mon(0).Text))
				' Buckets map to codes 01 to 05 and 07 to 11; code 06 is never produced here.
				Select Case M
					Case 0
						Lin = Lin & "01"
					Case 1
						Lin = Lin & "02"
					Case 2
						Lin = Lin & "03"
					Case 3
						Lin = Lin & "04"
					Case 4
						Lin = Lin & "05"
					Case 5
						Lin = Lin & "07"
					Case 6
						Lin = Lin & "08"
					Case 7
						Lin = Lin & "09"
					Case 8
						Lin = Lin & "10"
					Case 9
						Lin = Lin & "11"
				End Select
				' Days are zero-padded to three digits, e.g. 5 gives 005.
				Wstr = Format(Days(M), "##0")
				If Len(Wstr) < 3 Then Wstr = New String("0", 3 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
				If Barea = 1 Then
					Lin = Lin & "2"
				Else
					Lin = Lin & "1"
				End If
				' Amounts are held in hundredths. The character before the last two digits is
				' overwritten with a period, so the separator does not depend on locale; e.g.
				' 123456 becomes 1234.56, padded to 000001234.56.
				Wstr = Format(Apods(M) / 100, "########0.00")
				Mid(Wstr, Len(Wstr) - 2, 1) = "."
				If Len(Wstr) < 12 Then Wstr = New String("0", 12 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
				' Both contribution columns follow the same rule at width 11.
				Wstr = Format(Eisf(M, 0) / 100, "#######0.00")
				Mid(Wstr, Len(Wstr) - 2, 1) = "."
				If Len(Wstr) < 11 Then Wstr = New String("0", 11 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
				Wstr = Format(Eisf(M, 1) / 100, "#######0.00")
				Mid(Wstr, Len(Wstr) - 2, 1) = "."
				If Len(Wstr) < 11 Then Wstr = New String("0", 11 - Len(Wstr)) & Wstr
                Lin = Lin & Wstr
				Lin = Lin & "00000000.0000000000.0000000000.0000000000" & ".0000000000.0000000000.0000000000.00    "
				If Prtkin.IorioAsf = 0 Then
					Lin = Lin & "1"
				Else
					Lin = Lin & "0"
				End If
                ' The last three text columns come from the fifth-, fourth- and third-from-last
                ' fields, cut or space-padded to 20, 10 and 7 characters.
                Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 20))
				Lin = Lin & Wstr & New String(" ", 20 - Len(Wstr))
                Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 10))
				Lin = Lin & Wstr & New String(" ", 10 - Len(Wstr))
                Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 7))
				Lin = Lin & Wstr & New String(" ", 7 - Len(Wstr))
				PrintLine(1, Lin)
			End If
		Next M
		' Only the first ten buckets are reset, so the next employee starts from zero in them.
		For I = 0 To 9
			Days(I) = 0
			Apods(I) = 0
			Eisf(I, 0) = 0
			Eisf(I, 1) = 0
		Next I
		
		RstRslt.MoveNext()
		
	End Sub

	''' <summary>
	''' Clearing ComFnd means the next company's file is deleted unless a row is written to it.
	''' </summary>
	Private Sub Transfer_WrtOldTEAYET(ByRef ComFnd As Boolean)
		
		FileClose(1)
		ComFnd = False
        ErrMess(43, "", "", 0)
		
	End Sub

	''' <summary>
	''' Exports for the year in Etos and month in Mon(0). Ordering by company and employee lets the
	''' loop find group boundaries by comparing each row's codes with the previous row's.
	''' </summary>
	Private Sub WrtNewTEAYET()
        Dim PrtKin As Lbprog.Kinrec
		Dim McomFnd As Boolean
		Dim MergFnd As Boolean
		Dim SthlFnd As Boolean
		Dim J As Byte
		Dim K As Byte
		Dim M As Byte
		Dim OldComCod As String
		Dim OldErgCod As String
		Dim KinsRslt As New ADODB.Recordset
		Dim KinRslt As New ADODB.Recordset
		Dim Wstr As String
		Dim Warea As Byte
		' GetTameia fills these four arrays; only ArMhtr is read here, as the fund codes matched
		' against each employee's slots.
		Dim ArMhtr(99) As String
		Dim Kladosx(99) As String
		Dim Barea(99) As Byte
		Dim Sthl(99) As Integer
		Dim Days(23) As Short
		Dim Apods(23) As Integer

		PrtKin.Initialize()
		
		On Error GoTo Err_Renamed

		OldComCod = ""
		OldErgCod = ""
		McomFnd = False
		SthlFnd = False
		MergFnd = False
        For I = 0 To 23
            Days(I) = 0
            Apods(I) = 0
        Next I

        GetTameia(ArMhtr, Kladosx, Barea, Sthl)

		Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," & "Company.Cepon,Company.Camt,Company.CafmTayf,Company.Cemail," & "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,Ergaz.Etaft," & "Ergaz.Eafm,Ergaz.Eamk,Ergaz.EhmgenDt,Ergaz.Egenos,Ergaz.EonomMht,Ergaz.Eodos," & "Ergaz.Earithm,Ergaz.Epolh,Ergaz.Etk,Ergaz.Ethl1,Ergaz.EoikoKat," & "Ergaz.EeponPat,Ergaz.EeponMht,Ergaz.Emk,Ergaz.EstProg,Ergaz.EendProg" & " From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode)" & " Inner Join Company On Company.Ccode=Kins.Ccode" & " Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8,9,10,11)" & " And Kins.Ketos=" & CStr(Val(Etos.Text)) & " And Kins.Kmonth=" & CStr(Val(Mon(0).Text))

        ' A non-empty SqlComp replaces the company and Kypo filters entirely; otherwise the ranges
        ' come from C and Y, and an all-asterisk pattern adds no Like clause.
        If SqlComp = "" Then
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "'" & " And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                If Ccode(2).Text <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                End If
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "'" & " And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then
                        Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                    End If
                End If
            End If
        Else
            Sql = Sql & SqlComp
        End If

        If SqlErg = "" Then
            ' And binds tighter than Or, so the all-asterisk test applies only to the E(2) term; a
            ' non-blank E(0) or E(1) alone turns on the range.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "'" & " And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
                End If
            End If
        Else
            Sql = Sql & SqlErg
        End If
        ' Index 9 of Apod means every type, so no Kapod filter is added.
        If Apod.SelectedIndex <> 9 Then
            Sql = Sql & " And Kapod=" & CStr(Apod.SelectedIndex)
        End If
        Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"


        KinsRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If KinsRslt.RecordCount > 0 Then
			KinsRslt.MoveFirst()
			Do 
				' When this runs, the cursor is already on the next employee's first row, so the
				' previous employee is written with the cursor one row ahead.
				If OldErgCod <> "" And (OldErgCod <> KinsRslt.Fields(1).Value Or OldComCod <> KinsRslt.Fields(0).Value) And MergFnd Then
					CatKin2(PrtKin, Days, Apods)
					WrtOne_WrtNewTEAYET(Wstr, Days, Apods, M, KinsRslt, MergFnd, PrtKin, KinRslt, Warea)
					
				End If
				
				' A new file starts on the first row and at every change of company. The previous
				' company's file is deleted when it wrote no insured.
				If OldComCod = "" Or OldComCod <> KinsRslt.Fields(0).Value Then
					If SthlFnd Then
						Transfer_WrtNewTEAYET(SthlFnd)
					ElseIf OldComCod <> "" Then
						FileClose(1)
						Kill(FlExtName)
					End If
                    ' Every company reuses the same path, so each file is transferred or deleted
                    ' before the next one is opened.
                    FlExtName = "C:\Feisf.xml"
                    If Not GetFile(KinsRslt.Fields(0).Value, "") Then GoTo Exit_Renamed
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite, -1)
                    ' The three characters are the UTF-8 byte order mark, written before the XML
                    ' declaration.
                    PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")
                    PrintLine(1, "<ROOT>")
                    PrintLine(1, "<ConcernedEmployer>")
                    PrintLine(1, "<Name>" & ConvStrUtf(Strings.Left(KinsRslt.Fields(5).Value, 50)) & "</Name>")
                    ' Camt is split into ten 24-character slots. The slot matching EidTam.Text
                    ' gives its next 20 characters as AM; with no match the AM element is left
                    ' out.
                    For K = 0 To 9
                        If EidTam.Text = Mid(KinsRslt.Fields(6).Value, K * 24 + 1, 4) Then
                            PrintLine(1, "<AM>" & Trim(Mid(KinsRslt.Fields(6).Value, K * 24 + 5, 20)) & "</AM>")
                            Exit For
                        End If
                    Next K
                    PrintLine(1, "<AFM>" & Trim(Strings.Left(KinsRslt.Fields(7).Value, 9)) & "</AFM>")
                    PrintLine(1, "<ReplyEMailAddress>" & Trim(KinsRslt.Fields(8).Value) & "</ReplyEMailAddress>")
                    PrintLine(1, "</ConcernedEmployer>")
                    PrintLine(1, "<InsuredList>")
				End If
                OldComCod = KinsRslt.Fields(0).Value
                OldErgCod = KinsRslt.Fields(1).Value

                PrtKin.Ccode = KinsRslt.Fields(0).Value
                PrtKin.Ecode = KinsRslt.Fields(1).Value
                PrtKin.Ketos = KinsRslt.Fields(2).Value
                PrtKin.Kmonth = KinsRslt.Fields(3).Value
                PrtKin.Kapod = KinsRslt.Fields(4).Value
                LoadKinKin(PrtKin, False, True, True, True, False, False, False, False)
                CalcKinSums(PrtKin)
                If PrtKin.ProgCode = "0001" Then
                    ' For program code 0001, fields 28 and 29 are eight-character day-month-year
                    ' strings, rearranged into slash-separated form before CDate.
                    PrtKin.Kprog(0) = CDate(Mid(KinsRslt.Fields(28).Value, 1, 2) & "/" & Mid(KinsRslt.Fields(28).Value, 3, 2) & "/" & Mid(KinsRslt.Fields(28).Value, 5, 4))
                    PrtKin.Kprog(1) = CDate(Mid(KinsRslt.Fields(29).Value, 1, 2) & "/" & Mid(KinsRslt.Fields(29).Value, 3, 2) & "/" & Mid(KinsRslt.Fields(29).Value, 5, 4))
                End If
                ' Exit For stops at the first matching code for a slot, but later slots can still
                ' match, so one row can add to the buckets several times.
                For I = 0 To 11
                    For J = 0 To 99
                        If PrtKin.KtamCod(I) = ArMhtr(J) And Trim(PrtKin.KtamCod(I)) <> "" And (PrtKin.KergazAx(I, 0) + PrtKin.KergodAx(I, 0) + PrtKin.KergazAx(I, 1) + PrtKin.KergodAx(I, 1)) <> 0 Then
                            SumOne_WrtNewTEAYET(McomFnd, SthlFnd, MergFnd, Warea, PrtKin, KinsRslt, Wstr, K, M, Days, Apods)
                            Exit For
                        End If
                    Next J
                Next I
                KinsRslt.MoveNext()
            Loop Until KinsRslt.EOF
            ' The last employee and company have no following code change, so they are flushed
            ' here.
            If MergFnd Then
                CatKin2(PrtKin, Days, Apods)
                WrtOne_WrtNewTEAYET(Wstr, Days, Apods, M, KinsRslt, MergFnd, PrtKin, KinRslt, Warea)
            End If
            If SthlFnd Then
                Transfer_WrtNewTEAYET(SthlFnd)
            Else
                FileClose(1)
                Kill(FlExtName)
            End If

        End If
        ' McomFnd stays False when no slot matched in any row, including when the query returned
        ' nothing.
        If Not McomFnd Then
            FileClose(1)
            ErrMess(18, "", "", 0)
        End If

        GoTo Exit_Renamed
' A runtime error shows its description and closes file 1; both paths then close the recordset if
' it is open.
Err_Renamed:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
Exit_Renamed:
        If KinsRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then KinsRslt.Close()
        KinsRslt = Nothing
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Adds one matching fund slot of the current row into the buckets and marks the row, company
    ''' and employee as having data. The slot comes from the shared I, and the I-th 10-character
    ''' slice of field 12 goes back through ArMhtr.
    ''' </summary>
    Private Sub SumOne_WrtNewTEAYET(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef ErgFnd As Boolean, ByRef Barea As Byte, ByRef PrtKin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef ArMhtr As String, ByRef K As Byte, ByRef M As Byte, ByRef Days() As Short, ByRef Apods() As Integer)
        RowFnd = True
        ComFnd = True
        ErgFnd = True
        Barea = PrtKin.Kbarea(I)
        ArMhtr = Trim(Mid(RstRslt.Fields(12).Value, I * 10 + 1, 10))
        ' Kapod chooses bucket K, and every value the query allows is covered; e.g. 8 goes to
        ' bucket 1 and 10 to bucket 11.
        Select Case PrtKin.Kapod
            Case 0, 6
                K = 0
            Case 1
                K = 3
            Case 2
                K = 2
            Case 3
                K = 4
            Case 8
                K = 1
            Case 9
                K = 9
            Case 11
                K = 10
            Case 10
                K = 11
        End Select
        Dim jj As Integer = 0
        Dim IDH As Integer = 0
        If PrtKin.Kapod <> 8 Then
            For M = 0 To 4
                If PrtKin.KepAsf(M) = 0 Then PrtKin.Sapod = PrtKin.Sapod - PrtKin.KepidAxia(M)
            Next M
            ' jj is the sum of the six KdtAsth values, each divided by 10 and rounded.
            jj = RoundNum(PrtKin.KdtAsth(0) / 10, 0) + RoundNum(PrtKin.KdtAsth(1) / 10, 0) + RoundNum(PrtKin.KdtAsth(2) / 10, 0) + RoundNum(PrtKin.KdtAsth(3) / 10, 0) + RoundNum(PrtKin.KdtAsth(4) / 10, 0) + RoundNum(PrtKin.KdtAsth(5) / 10, 0)
            If jj <> 0 Then
                For M = 0 To 10 Step 2
                    ' IDH counts only the pairs whose start and end values both carry the record's
                    ' month in characters 3 to 4.
                    If Val(Mid(PrtKin.KasthDt(M), 3, 2)) = PrtKin.Kmonth And Val(Mid(PrtKin.KasthDt(M + 1), 3, 2)) = PrtKin.Kmonth Then
                        IDH = IDH + RoundNum(PrtKin.KdtAsth(M \ 2) / 10, 0)
                    End If
                Next M
                Days(5) = Days(5) + IDH
                Apods(5) = Apods(5) + PrtKin.Kaxia3 + PrtKin.Kepidoma
                For M = 0 To 28
                    If Mid(PrtKin.Kstype, M + 2, 1) <> "Α" Then Apods(5) = Apods(5) + PrtKin.Ksposo(M, 1)
                Next M
                ' All of bucket 5 is scaled by IDH/jj, including amounts carried from earlier
                ' slots; e.g. 5000 with IDH 4 and jj 10 becomes 2000.
                Apods(5) = RoundNum(Apods(5) * (IDH / jj), 0)
            End If
            ' Only bucket 0 gets days, reduced by jj.
            If K = 0 Then Days(K) = Days(K) + PrtKin.Kdays - jj
            Apods(K) = Apods(K) + PrtKin.Kmisthos + PrtKin.KprosDoro
            For M = 0 To 28
                If Mid(PrtKin.Kstype, M + 2, 1) <> "Α" Then Apods(K) = Apods(K) + PrtKin.Ksposo(M, 0)
                If M <= 11 Then Apods(7) = Apods(7) + PrtKin.Kaxia(M) 'EPOM
                ' KepidAxia entries flagged 1 add to bucket K; those flagged 0 were already taken
                ' off Sapod above.
                If M <= 4 Then If PrtKin.KepAsf(M) = 1 Then Apods(K) = Apods(K) + PrtKin.KepidAxia(M)
            Next M
            Apods(6) = Apods(6) + PrtKin.Kprim
            Apods(8) = Apods(8) + PrtKin.Kisol
        Else
            ' Type 8 assigns rather than adds, so bucket 1 keeps only the latest slot's value.
            Apods(K) = PrtKin.Kanadrom - PrtKin.KanNoEisf
        End If
    End Sub
End Class
