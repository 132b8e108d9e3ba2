' Writes a Kinrec's per-period detail into the KinsApd, KinsAna, KinsYper and KinsHmer tables
' through the shared MisCon connection, and also sums day counts from Kins and builds a day-flag
' array from date ranges. Each writer first removes the rows for the record's Ccode, Ecode, year
' (Ketos) and month (Kmonth), or tests whether they exist, then writes the current array contents.
' The array slots therefore fully replace what was stored for that period. Every statement is
' built as literal SQL text, so each string value is passed through SqlText before it is
' concatenated.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module Lbprog
    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
    ''' <summary>
    ''' Replaces the KinsApd rows for this period and Kapod type with the 60 in-memory slots. A slot
    ''' whose Atype is -1 counts as empty and is skipped, so an all-empty record leaves no rows.
    ''' </summary>
    Public Sub UpdateKinsApd(ByRef Kin As Kinrec)
        Dim TmpStr As String
        Dim I As Byte
        TmpStr = "Delete From KinsApd Where Ccode='" & SqlText(Kin.Ccode) & "' And Ecode='" & SqlText(Kin.Ecode) & "'And Aetos=" & Kin.Ketos & " And Amonth=" & Kin.Kmonth & " And AapodType=" & Kin.Kapod
        MisCon.Execute(TmpStr)
        For I = 0 To 59
            If Kin.Atype(I) <> -1 Then
                ' For Aapo and Aeos, a blank value is stored as eight spaces. Otherwise the three
                ' Mid pieces rejoin characters 1-8 in their own order, which keeps at most the
                ' first eight characters.
                TmpStr = "Insert Into KinsApd (Ccode,Ecode,Aetos,Amonth,AapodType,AapdType,Adays,Ahmer,Aapod,AergazAx,AergodAx,Aeee,Amee,Akyriak,Apaket,Aepik,Aapo,Aeos,Apos) Values ('" & SqlText(Kin.Ccode) & "','" & SqlText(Kin.Ecode) & "'," & Kin.Ketos & "," & Kin.Kmonth & "," & Kin.Kapod & "," & Kin.Atype(I) & "," & Kin.Adays(I) & "," & Kin.Ahmer(I) & "," & Kin.Aapod(I) & "," & Kin.AergazAx(I) & "," & Kin.AergodAx(I) & "," & Kin.Aeee(I) & "," & Kin.Amee(I) & "," & Kin.Akyriak(I) & ",'" & SqlText(Kin.Apaket(I)) & "'," & Kin.Aepik(I) & ",'" & SqlText(IIf(Trim(Kin.Aapo(I)) = "", New String(" ", 8), Mid(Kin.Aapo(I), 1, 2) & Mid(Kin.Aapo(I), 3, 2) & Mid(Kin.Aapo(I), 5, 4))) & "','" & SqlText(IIf(Trim(Kin.Aeos(I)) = "", New String(" ", 8), Mid(Kin.Aeos(I), 1, 2) & Mid(Kin.Aeos(I), 3, 2) & Mid(Kin.Aeos(I), 5, 4))) & "'," & Kin.Apos(I) & ")"
                MisCon.Execute(TmpStr)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Clears the KinsApd-like rows for one analysis type, then writes up to 18 slots. Calling it
    ''' with AnaType 0 only deletes the type-0 rows and inserts nothing.
    ''' </summary>
    Public Sub UpdateKinsAna(ByRef Kin As Kinrec, ByVal AnaType As Byte)
        Dim TmpStr As String
        Dim I As Byte
        TmpStr = "Delete From KinsAna Where Ccode='" & SqlText(Kin.Ccode) & "' And Ecode='" & SqlText(Kin.Ecode) & "' And Aetos=" & Kin.Ketos & " And Amonth=" & Kin.Kmonth & " And Atype=" & AnaType
        MisCon.Execute(TmpStr)
        If AnaType = 0 Then Exit Sub
        For I = 0 To 17
            ' A slot is kept when it has a year, or when its first YergazAx and YergodAx amounts
            ' do not add up to zero. Columns Yaxia01..Yaxia12 and the Yergaz/Yergod columns 1..12
            ' take array indexes 0..11 of the slot.
            If Kin.Yetos(I) <> 0 Or Kin.YergazAx(I, 0) + Kin.YergodAx(I, 0) <> 0 Then
                TmpStr = "Insert Into KinsAna (Ccode,Ecode,Aetos,Amonth,Atype,Yapod,Yetos,Ymonth,Ymisthos,Yaxia01,Yaxia02,Yaxia03,Yaxia04,Yaxia05,Yaxia06,Yaxia07,Yaxia08,Yaxia09,Yaxia10,Yaxia11,Yaxia12,Yaxia3,YepidAxia1,YepidAxia2,YepidAxia3,YepidAxia4,YepidAxia5,YprosDoro,YergazAx1,YergazAx2,YergazAx3,YergazAx4,YergazAx5,YergazAx6,YergazAx7,YergazAx8,YergazAx9,YergazAx10,YergazAx11,YergazAx12,YergodAx1,YergodAx2,YergodAx3,YergodAx4,YergodAx5,YergodAx6,YergodAx7,YergodAx8,YergodAx9,YergodAx10,YergodAx11,YergodAx12,Yeee,Ysposo,Yfmy) Values ('" & SqlText(Kin.Ccode) & "','" & SqlText(Kin.Ecode) & "'," & Kin.Ketos & "," & Kin.Kmonth & "," & AnaType & "," & Kin.Yapod(I) & "," & Kin.Yetos(I) & "," & Kin.Ymonth(I) & "," & Kin.Ymisthos(I) & "," & Kin.Yaxia(I, 0) & "," & Kin.Yaxia(I, 1) & "," & Kin.Yaxia(I, 2) & "," & Kin.Yaxia(I, 3) & "," & Kin.Yaxia(I, 4) & "," & Kin.Yaxia(I, 5) & "," & Kin.Yaxia(I, 6) & "," & Kin.Yaxia(I, 7) & "," & Kin.Yaxia(I, 8) & "," & Kin.Yaxia(I, 9) & "," & Kin.Yaxia(I, 10) & "," & Kin.Yaxia(I, 11) & "," & Kin.Yaxia3(I) & "," & Kin.YepidAxia(I, 0) & "," & Kin.YepidAxia(I, 1) & "," & Kin.YepidAxia(I, 2) & "," & Kin.YepidAxia(I, 3) & "," & Kin.YepidAxia(I, 4) & "," & Kin.YprosDoro(I) & "," & Kin.YergazAx(I, 0) & "," & Kin.YergazAx(I, 1) & "," & Kin.YergazAx(I, 2) & "," & Kin.YergazAx(I, 3) & "," & Kin.YergazAx(I, 4) & "," & Kin.YergazAx(I, 5) & "," & Kin.YergazAx(I, 6) & "," & Kin.YergazAx(I, 7) & "," & Kin.YergazAx(I, 8) & "," & Kin.YergazAx(I, 9) & "," & Kin.YergazAx(I, 10) & "," & Kin.YergazAx(I, 11) & "," & Kin.YergodAx(I, 0) & "," & Kin.YergodAx(I, 1) & "," & Kin.YergodAx(I, 2) & "," & Kin.YergodAx(I, 3) & "," & Kin.YergodAx(I, 4) & "," & Kin.YergodAx(I, 5) & "," & Kin.YergodAx(I, 6) & "," & Kin.YergodAx(I, 7) & "," & Kin.YergodAx(I, 8) & "," & Kin.YergodAx(I, 9) & "," & Kin.YergodAx(I, 10) & "," & Kin.YergodAx(I, 11) & "," & Kin.Yeee(I) & "," & Kin.Ysposo(I) & "," & Kin.Yfmy(I) & ")"
                MisCon.Execute(TmpStr)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Replaces the period's KinsYper rows. Up to 60 slots are written, and a slot with Yday 0
    ''' counts as unused.
    ''' </summary>
    Public Sub UpdateKinsYper(ByRef Kin As Kinrec)
        Dim TmpStr As String
        Dim I As Byte
        TmpStr = "Delete From KinsYper Where Ccode='" & SqlText(Kin.Ccode) & "' And Ecode='" & SqlText(Kin.Ecode) & "' And Yetos=" & Kin.Ketos & " And Ymonth=" & Kin.Kmonth
        MisCon.Execute(TmpStr)
        For I = 0 To 59
            If Kin.Yday(I) <> 0 Then
                TmpStr = "Insert Into KinsYper (Ccode,Ecode,Yetos,Ymonth,Yday,Ytype,Yapo,Yeos,Oapo,Oeos,Repo) Values ('" & SqlText(Kin.Ccode) & "','" & SqlText(Kin.Ecode) & "'," & Kin.Ketos & "," & Kin.Kmonth & "," & Kin.Yday(I) & "," & Kin.Ytypes(I) & ",'" & SqlText(Kin.Yapo(I)) & "','" & SqlText(Kin.Yeos(I)) & "','" & SqlText(Kin.Oapo(I)) & "','" & SqlText(Kin.Oeos(I)) & "','" & SqlText(Kin.Repo(I)) & "')"
                MisCon.Execute(TmpStr)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Keeps at most one KinsHmer row per period. If Xhmer is 31 zeros, any existing row is
    ''' deleted. Otherwise a key-only row is inserted when missing and then filled by an Update, so
    ''' the same Update serves both new and existing rows.
    ''' </summary>
    Public Sub UpdateKinsHmer(ByRef Kin As Kinrec)
        Dim Rs As New Recordset
        Dim IsThere As Boolean
        Dim TmpStr As String
        Dim I As Byte
        Dim TmpStr1(3) As String
        IsThere = False
        ' A keyset cursor is used so that RecordCount gives a real count rather than -1.
        Rs.Open("Select * From KinsHmer Where Ccode='" & SqlText(Kin.Ccode) & "' And Ecode='" & SqlText(Kin.Ecode) & "' And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        IsThere = Rs.RecordCount > 0
        Rs.Close()
        If Kin.Xhmer <> (New String("0", 31)) Then
            TmpStr1(0) = ""
            TmpStr1(1) = ""
            TmpStr1(2) = ""
            TmpStr1(3) = ""
            ' Packs the 31 days of each of the four Xores columns into one fixed-width string.
            ' Each entry is right-padded to five characters, e.g. "8:00" becomes "8:00 ", giving
            ' 155 characters when every entry fits.
            For I = 0 To 30
                TmpStr1(0) += Kin.Xores(I, 0) & New String(" ", 5 - Len(Kin.Xores(I, 0)))
                TmpStr1(1) += Kin.Xores(I, 1) & New String(" ", 5 - Len(Kin.Xores(I, 1)))
                TmpStr1(2) += Kin.Xores(I, 2) & New String(" ", 5 - Len(Kin.Xores(I, 2)))
                TmpStr1(3) += Kin.Xores(I, 3) & New String(" ", 5 - Len(Kin.Xores(I, 3)))
            Next

            If Not IsThere Then
                MisCon.Execute("Insert Into KinsHmer (Ccode,Ecode,Xetos,Xmonth) Values ('" & SqlText(Kin.Ccode) & "','" & SqlText(Kin.Ecode) & "'," & Kin.Ketos & "," & Kin.Kmonth & ")")
            End If

            ' Xhmer, Xadia and Xasth are stored joined in the single Xhmer column, and only
            ' element 1 of XlstWeekHours is saved.
            TmpStr = ("Update KinsHmer Set Xhmer='" & SqlText(Kin.Xhmer & Kin.Xadia & Kin.Xasth) & "',Xores1='" & SqlText(TmpStr1(0)) & "',Xores2='" & SqlText(TmpStr1(1)) & "',Xores3='" & SqlText(TmpStr1(2)) & "',Xores4='" & SqlText(TmpStr1(3)) & "',Xmo=" & Kin.Xmo & ",XlstWeekHours=" & Kin.XlstWeekHours(1) & " Where Ccode='" & SqlText(Kin.Ccode) & "' And Ecode='" & SqlText(Kin.Ecode) & "' And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth)
            MisCon.Execute(TmpStr)
        Else
            If IsThere Then
                TmpStr = "Delete From KinsHmer Where Ccode='" & SqlText(Kin.Ccode) & "' And Ecode='" & SqlText(Kin.Ecode) & "' And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth
                MisCon.Execute(TmpStr)
            End If
        End If
        Rs = Nothing
    End Sub

    ''' <summary>
    ''' Returns the sum of Kdays+KeggHm/10 over Kins rows with Kapod 0, 6 or 9, from a start year
    ''' and month up to an end bound. It returns 0 when Proslipsi is empty or when the start lies
    ''' after the cutoff.
    ''' </summary>
    Public Function SumDays(ByVal Ccode As String, ByVal Ecode As String, ByVal Proslipsi As String, ByVal SymbStart As String, ByVal Eetos As Short, ByVal Emon As Byte, ByRef Current As Boolean, ByVal EnhmProyp As Boolean, ByVal UpdKins As Boolean, ByVal OrMhn As Byte, ByVal OrEtos As Short, ByVal ChkDiast As Boolean) As Short
        Dim Rs As New Recordset
        Dim CorMhn As Byte
        Dim CorEtos As Short
        Dim TmpStr As String
        Dim SqlStr As String
        SumDays = 0
        TmpStr = ""
        If Proslipsi = "" Then Exit Function
        ' With ChkDiast, the cutoff comes from GlComp unless both OrMhn and OrEtos are nonzero.
        ' Without it, a zero cutoff disables every cutoff test below.
        If ChkDiast Then
            CorMhn = GlComp.CorMhn
            CorEtos = GlComp.CorEtos
            If OrMhn <> 0 And OrEtos <> 0 Then
                CorMhn = OrMhn
                CorEtos = OrEtos
            End If
        Else
            CorMhn = 0
            CorEtos = 0
        End If
        ' SymbStart is reordered from characters 1-2, 3-4, 5-8 into 5-8, 3-4, 1-2. The later of it
        ' and Proslipsi wins by string comparison. E.g. "15032020" gives "20200315", which is
        ' below "202005", so the start becomes year 2020, month 5.
        If Trim(SymbStart) <> "" Then TmpStr = Mid(SymbStart, 5, 4) & Mid(SymbStart, 3, 2) & Mid(SymbStart, 1, 2)
        If TmpStr < Proslipsi Then TmpStr = Proslipsi
        If (Val(Mid(TmpStr, 1, 4)) > CorEtos Or (Val(Mid(TmpStr, 1, 4)) = CorEtos And Val(Mid(TmpStr, 5, 2)) > CorMhn)) And CorEtos <> 0 And CorMhn <> 0 Then Exit Function
        SqlStr = "Select Sum(Kdays+KeggHm/10) From Kins Where Kapod In (0,6,9) And Ccode='" & SqlText(Ccode) & "' And Ecode='" & SqlText(Ecode) & "' And ((Ketos>" & Val(Mid(TmpStr, 1, 4)) & ") Or (Ketos=" & Val(Mid(TmpStr, 1, 4)) & " And Kmonth>=" & Val(Mid(TmpStr, 5, 2)) & "))"
        ' The end is the cutoff, inclusive, when the cutoff comes before Eetos/Emon. Otherwise it
        ' is Eetos/Emon, inclusive only when Current is True.
        If (CorEtos <> 0 And CorMhn <> 0 And (CorEtos < Eetos Or (CorEtos = Eetos And CorMhn < Emon))) Then
            SqlStr = SqlStr & " And ((Ketos<" & CorEtos & ") Or (Ketos=" & CorEtos & " And Kmonth<=" & CorMhn & "))"
        Else
            SqlStr = SqlStr & " And ((Ketos<" & Eetos & ") Or (Ketos=" & Eetos & " And Kmonth<" & IIf(Current, "=", "") & Emon & "))"
        End If
        ' With EnhmProyp, only rows not yet marked used are summed.
        If EnhmProyp Then SqlStr = SqlStr & " And Kused=0"
        Rs.Open(SqlStr, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(Rs.Fields(0).Value) Then SumDays = Rs.Fields(0).Value
        Rs.Close()
        ' Marks the Kapod 0 and 6 rows in the range as used. This range ends at Eetos/Emon and
        ' ignores the cutoff, and Kapod 9 rows stay unmarked.
        If UpdKins Then
            MisCon.Execute("Update Kins Set Kused=1 Where Ccode='" & SqlText(Ccode) & "' And Ecode='" & SqlText(Ecode) & "' And Kapod In (0,6) And ((Ketos>" & Val(Mid(TmpStr, 1, 4)) & ") Or (Ketos=" & Val(Mid(TmpStr, 1, 4)) & " And Kmonth>=" & Val(Mid(TmpStr, 5, 2)) & ")) And ((Ketos<" & Eetos & ") Or (Ketos=" & Eetos & " And Kmonth<" & IIf(Current, "=", "") & Emon & "))")
        End If
        Rs = Nothing
    End Function
    ''' <summary>
    ''' For each of up to four Odiast date pairs (0-1, 2-3, 4-5, 6-7), flags the month's days that
    ''' fall in the range and have working hours. It then stores the Khmeres value left by CalcHmErg
    ''' for that pair. Ohmeres(4) holds the total, which finally goes back into Khmeres.
    ''' </summary>
    Public Sub CalcOikHmerol(ByRef Kin As Kinrec)
        Dim I As Byte
        Dim J As Byte
        Dim DayIndex As Byte
        Dim Days(1) As Date
        Dim Day As Date
        Kin.Ohmeres(4) = 0
        Kin.Odays = 0
        For J = 0 To 6 Step 2
            If Trim(Kin.Odiast(J)) <> "" And Trim(Kin.Odiast(J + 1)) <> "" Then
                ' Odiast values are read as eight characters, day, month, year, and rebuilt as
                ' day/month/year text before being converted to Date.
                Days(0) = Mid(Kin.Odiast(J), 1, 2) & "/" & Mid(Kin.Odiast(J), 3, 2) & "/" & Mid(Kin.Odiast(J), 5, 4)
                Days(1) = Mid(Kin.Odiast(J + 1), 1, 2) & "/" & Mid(Kin.Odiast(J + 1), 3, 2) & "/" & Mid(Kin.Odiast(J + 1), 5, 4)
                Day = "01/" & Kin.Kmonth & "/" & Kin.Ketos
                For I = 0 To 30
                    ' Weekday counts from Sunday as 1, so this maps Monday to 0 and Sunday to 6 to
                    ' match the rows of Iores.
                    Select Case Weekday(Day)
                        Case 1
                            DayIndex = 6
                        Case 2
                            DayIndex = 0
                        Case 3
                            DayIndex = 1
                        Case 4
                            DayIndex = 2
                        Case 5
                            DayIndex = 3
                        Case 6
                            DayIndex = 4
                        Case 7
                            DayIndex = 5
                    End Select
                    Kin.Khmerol(I) = 0
                    ' A day is flagged when its weekday has a filled first or second time pair in
                    ' Iores, it falls within the inclusive range, and its Hmerol entry is 0.
                    If ((Trim(Kin.Iores(DayIndex, 0)) <> "" And Trim(Kin.Iores(DayIndex, 1)) <> "") Or _
                      (Trim(Kin.Iores(DayIndex, 2)) <> "" And Trim(Kin.Iores(DayIndex, 3)) <> "")) And _
                      ((Day >= Days(0)) And (Day <= Days(1))) And Kin.Hmerol(I) = 0 Then
                        Kin.Khmerol(I) = 1
                    End If
                    Day = DateAdd("d", 1, Day)
                    ' Stops at the end of a short month, so the Khmerol slots after that day keep
                    ' their earlier values.
                    If Month(Day) <> Kin.Kmonth Then
                        Exit For
                    End If
                Next
                ' Khmerol is rebuilt for each range before this call, so each Ohmeres slot
                ' reflects only its own range.
                CalcHmErg(Kin)
                Kin.Ohmeres(J \ 2) = Kin.Khmeres
                Kin.Ohmeres(4) += Kin.Ohmeres(J \ 2)
            Else
                Kin.Ohmeres(J \ 2) = 0
            End If
        Next
        Kin.Khmeres = Kin.Ohmeres(4)
    End Sub
End Module
