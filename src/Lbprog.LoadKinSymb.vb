' Loads benefit, work-history and allowance data into a Kinrec record passed ByRef, and writes all
' results back into it. LoadKinEpid reads fixed-width fields from a Codes row and may also price
' an extra allowance from SymbRst. LoadKinErgApod finds the newest ErgIst row for the employee.
' LoadKinSymb uses those hours (IergHours) and the yearly program figures to pick a SymbRst scale
' row and fill Ksepidomata. Each routine reuses one ADODB recordset, closing it before each new
' Open, and reads from the shared MisCon connection.
Option Strict Off
Option Explicit On
Partial Module Lbprog
	
	''' <summary>
	''' Fills the Kepid-related fields of Kin from Codes, then, when any position pair is set and
	''' KposPlafon allows it, finds a SymbRst amount for code 0001.
	''' </summary>
	Public Sub LoadKinEpid(ByRef Kin As Kinrec) 'KinRec -> Kin (01-11-2005)
		
		Dim Mrs As New ADODB.Recordset
		Dim I As Byte
		Dim ThereArePli As Boolean

        ' A blank Kepid clears only the description; the other Kepid fields keep their previous
        ' values.
        If Trim(Kin.Kepid) = "" Then
            Kin.KepiLekt = ""
        Else
            ThereArePli = False
            ' The key is "04" plus Kepid, and quotes are doubled so the value stays inside the SQL
            ' literal.
            Mrs.Open("Select Cline From Codes Where Ccode='04" & Replace(Kin.Kepid, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Mrs.RecordCount > 0 Then
                ' Cline is one fixed-width text; Codes(4).FldStart/FldLen give each field's start
                ' and length, so indexes 0 to 13 here must match that layout.
                Kin.KepiLekt = Mid(Mrs.Fields(0).Value, Codes(4).FldStart(0), Codes(4).FldLen(0))
                Kin.KposPlafon = Val(Mid(Mrs.Fields(0).Value, Codes(4).FldStart(12), Codes(4).FldLen(12))) * 100
                ' The single-letter flags map "N" to 1 and anything else to 0.
                Kin.KhasEpid = IIf(Mid(Mrs.Fields(0).Value, Codes(4).FldStart(1), Codes(4).FldLen(1)) = "N", 1, 0)
                Kin.KuseSymb = Mid(Mrs.Fields(0).Value, Codes(4).FldStart(2), Codes(4).FldLen(2))
                Kin.KuseOld = IIf(Mid(Mrs.Fields(0).Value, Codes(4).FldStart(3), Codes(4).FldLen(3)) = "N", 1, 0)
                Kin.KepidDora = IIf(Mid(Mrs.Fields(0).Value, Codes(4).FldStart(13), Codes(4).FldLen(13)) = "N", 1, 0)
                ' Slots 4 to 7 fill row 0 of KposEpid and slots 8 to 11 fill row 1, one column per
                ' I.
                For I = 0 To 3
                    Kin.KposEpid(0, I) = Val(Mid(Mrs.Fields(0).Value, Codes(4).FldStart(I + 4), Codes(4).FldLen(I + 4)))
                    Kin.KposEpid(1, I) = Val(Mid(Mrs.Fields(0).Value, Codes(4).FldStart(I + 8), Codes(4).FldLen(I + 8)))
                    ' The sum is used as a Boolean, so any nonzero pair, including one that
                    ' cancels only partly, sets ThereArePli.
                    If Kin.KposEpid(0, I) + Kin.KposEpid(1, I) Then ThereArePli = True
                Next I
            Else
                'Trouble
                Kin.Kepid = ""
                ' With no Codes row, Kepid is cleared too and ThereArePli stays False, so the
                ' SymbRst lookup below is skipped.
                Kin.KepiLekt = ""
                For I = 0 To 3
                    Kin.KposEpid(0, I) = 0
                    Kin.KposEpid(1, I) = 0
                Next I
            End If
            ' Must close before the recordset is reopened at the SymbRst query.
            Mrs.Close()

            ' Only plafon values 0 or -100 (stored as the read value times 100) allow the extra
            ' lookup; Kethsymb stays 0 if no row is found.
            If ThereArePli And (Kin.KposPlafon = 0 Or Kin.KposPlafon = -100) Then

                Kin.Kethsymb = 0
                Dim IsimSymb00 As Integer
                Dim SymbTypos5 As String
                ' And binds tighter than Or, so this reads: (year after 2012, or 2012 from month
                ' 2) and program date after the cutoff and KuseOld = 0.
                If (Kin.Ketos > 2012 Or Kin.Ketos = 2012 And Kin.Kmonth >= 2) And Kin.Kprog(0) > CDate("13/02/2012") And Kin.KuseOld = 0 Then
                    ' Pin "04" applies to Ikad 5511/5512 without the -100 plafon, or to Ikad
                    ' 6330/6331 with KuseSymb 2; other cases get "03".
                    If (Kin.Ikad = "5511" Or Kin.Ikad = "5512") And Kin.KposPlafon <> -100 Or (Kin.Ikad = "6330" Or Kin.Ikad = "6331") And Kin.KuseSymb = 2 Then
                        SymbTypos5 = "04"
                    Else
                        SymbTypos5 = "03"
                    End If
                Else
                    If (Kin.Ikad = "5511" Or Kin.Ikad = "5512") And Kin.KuseSymb = 2 Or (Kin.Ikad = "6330" Or Kin.Ikad = "6331") And Kin.KuseSymb = 2 Then
                        SymbTypos5 = "02"
                    Else
                        SymbTypos5 = "01"
                    End If
                End If

                ' A stored period (Kpetos/Kpmon) is matched exactly; otherwise the newest row up
                ' to the record's year is searched.
                If Kin.Kpetos <> 0 And Kin.Kpmon <> 0 Then
                    Mrs.Open("Select * From SymbRst Where Scode='0001' And Spin='" & SymbTypos5 & "' And Saxia01=0 And Setos=" & Kin.Kpetos & " And Smon=" & Kin.Kpmon, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                Else
                    Mrs.Open("Select * From SymbRst Where Scode='0001' And Spin='" & SymbTypos5 & "' And Saxia01=0 And Setos<=" & Kin.Ketos & " Order By Scode,Spin,Setos,Smon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Mrs.RecordCount > 0 Then
                        Mrs.MoveLast()
                        ' Walks back from the newest row and stops at the first one with an
                        ' earlier year or a month not after Kmonth; reaching BOF means no row
                        ' fits.
                        Do
                            If Mrs.Fields(2).Value < Kin.Ketos Or Mrs.Fields(3).Value <= Kin.Kmonth Then Exit Do
                            Mrs.MovePrevious()
                        Loop Until Mrs.BOF
                    End If
                End If

                ' BOF is also true when the exact-period query returned nothing, so Kethsymb then
                ' stays 0.
                If Not Mrs.BOF Then
                    ' The divisor is 1 + pin + last year digit + month + 1; for pin "03", year
                    ' 2014, month 5: 1+3+4+5 = 13, so Fields(5) is divided by 14.
                    IsimSymb00 = Val("0001") + Val(SymbTypos5) + Val(Mid(Mrs.Fields(2).Value, 4, 1)) + Mrs.Fields(3).Value
                    Kin.Kethsymb = Mrs.Fields(5).Value / (IsimSymb00 + 1)
                    Kin.Kpetos = Mrs.Fields(2).Value
                    Kin.Kpmon = Mrs.Fields(3).Value
                End If

                Mrs.Close()

            End If

            Mrs = Nothing
        End If

	End Sub
	
	''' <summary>
	''' Copies the ErgIst row for this Ccode/Ecode that is newest but not later than Ketos/Kmonth;
	''' if none exists, the Ierg fields keep their values.
	''' </summary>
	Public Sub LoadKinErgApod(ByRef Kin As Kinrec) 'KinRec -> Kin (01-11-2005)

        Dim Mrs As New ADODB.Recordset

        '18-08-2017
        Mrs.Open("Select * From ErgIst Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ietos<=" & Kin.Ketos & " Order By Ccode,Ecode,Ietos,Imon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' Rows are sorted by year then month, so walking back from the last one finds the latest
        ' qualifying period first.
        If Mrs.RecordCount > 0 Then
            Mrs.MoveLast()
            Do
                ' A row qualifies when it is in an earlier year, or in the same year at or before
                ' Kmonth.
                If (Kin.Ketos = Mrs.Fields(2).Value And Kin.Kmonth >= Mrs.Fields(3).Value) Or Kin.Ketos > Mrs.Fields(2).Value Then
                    Kin.IergApod = Mrs.Fields(4).Value
                    Kin.IergHours = Mrs.Fields(5).Value
                    ' Zero hours become 1 so the hours-based multiplier in LoadKinSymb is never
                    ' zero from this source.
                    If Kin.IergHours = 0 Then Kin.IergHours = 1
                    Kin.IergSymb = Mrs.Fields(6).Value
                    Kin.IergTtekm = Mrs.Fields(7).Value
                    Kin.IergAtekm = Mrs.Fields(8).Value
                    Exit Do
                End If
                Mrs.MovePrevious()
            Loop Until Mrs.BOF
        End If
        Mrs.Close()

        Mrs = Nothing

	End Sub
	
	''' <summary>
	''' Picks the Symb definition valid for Ksetos/Ksmon, chooses a SymbRst scale row from Kanonas
	''' or the Imk amount, and writes the 29 amounts to Ksepidomata.
	''' </summary>
	Public Sub LoadKinSymb(ByRef Kin As Kinrec, ByVal Zero As Boolean, Optional ByVal Show As Boolean = True, Optional ByVal CalcSymb As Boolean = True, Optional ByVal ZeroDiast As Boolean = False) 'KinRec -> Kin (01-11-2005)
		
		Dim Mrs As New ADODB.Recordset
		
		Dim Imon As Byte
        Dim iApoMHNA As Short
        Dim I As Short
		Dim IsimSymb00 As Integer
		Dim ImkPed As Byte
		Dim Kanonas As Single
		Dim Price As Short
		Dim ThereIsRST As Boolean
        Dim Kosth As Integer
		
		Kanonas = 0
		Imon = 0
		ThereIsRST = False
        ImkPed = 0
        iApoMHNA = 0


        ' Zero resets the lookup period to the current month, clears the stored period unless
        ' ZeroDiast, and makes the scale search compare against Imk(1) instead of Imk(0).
        If Zero Then
            ' 4237>
            If Trim(Kin.Kscode) <> "" And Trim(Kin.Kspin) <> "" Then
                Kin.Ksetos = Kin.Ketos
                Kin.Ksmon = Kin.Kmonth
            End If
            If Not ZeroDiast Then
                Kin.Kpetos = 0
                Kin.Kpmon = 0
            End If
            ' 4237<
            ImkPed = 1
        End If

        '(22-07-2015)
        If Trim(Kin.Kscode) <> "" And Trim(Kin.Kspin) <> "" And Not Kin.Iapoxorisi(0) = "" And Kin.Kapod <> 0 And Kin.Kapod <> 6 Then
            ' Iapoxorisi(0) holds year in chars 1-4 and month in 5-6; e.g. "201503" with the
            ' record at 2015/07 moves the lookup to 2015/03.
            If Kin.Ketos = Val(Mid(Kin.Iapoxorisi(0), 1, 4)) And Kin.Kmonth > Val(Mid(Kin.Iapoxorisi(0), 5, 2)) Then
                Kin.Ksetos = Val(Mid(Kin.Iapoxorisi(0), 1, 4))
                Kin.Ksmon = Val(Mid(Kin.Iapoxorisi(0), 5, 2))
                ' For Kapod 5, a non-empty Iproidop(0) in the same layout takes precedence over
                ' Iapoxorisi(0).
                If Kin.Kapod = 5 And Kin.Iproidop(0) <> "" Then
                    Kin.Ksetos = Val(Mid(Kin.Iproidop(0), 1, 4))
                    Kin.Ksmon = Val(Mid(Kin.Iproidop(0), 5, 2))
                End If
            End If
        End If

		
		' The descriptions are cleared first so a failed lookup leaves none from an earlier call.
		For I = 0 To 28 '29 φύλλα γνωμάτευσης
			Kin.KsymbEpiLekt(I) = ""
		Next I
		
		If Trim(Kin.Kscode) = "" Or Trim(Kin.Kspin) = "" Then
            Kin.KsymbLekt = ""
        Else
            ' Same backward period walk as LoadKinEpid, run here against the Symb table with
            ' Ksetos/Ksmon.
            Mrs.Open("Select * From Symb Where Scode='" & Replace(Kin.Kscode, "'", "''") & "' And Spin='" & Replace(Kin.Kspin, "'", "''") & "' And Setos<=" & Kin.Ksetos & " Order By Scode,Spin,Setos,Smon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Mrs.RecordCount > 0 Then
                Mrs.MoveLast()
                Do
                    ' Stops at a row with an earlier year or a month not after Ksmon.
                    If Mrs.Fields(2).Value < Kin.Ksetos Or Mrs.Fields(3).Value <= Kin.Ksmon Then Exit Do
                    Mrs.MovePrevious()
                Loop Until Mrs.BOF
                ' No qualifying row clears the code and pin and leaves at once, skipping all
                ' amount calculations.
                If Mrs.BOF Then
                    Kin.Kscode = ""
                    Kin.Kspin = ""
                    Kin.KsymbLekt = ""
                    Mrs.Close()
                    Mrs = Nothing
                    Exit Sub
                End If

                '(23-08-2015)
                Price = Mrs.Fields(6).Value

                ' The period actually found replaces the requested one, and the SymbRst queries
                ' below match it exactly.
                Kin.Ksetos = Mrs.Fields(2).Value
                Kin.Ksmon = Mrs.Fields(3).Value
                Kin.KsymbLekt = Mrs.Fields(4).Value
                For I = 0 To 28
                    ' Each field 8 to 36 holds three 13-character parts, trimmed and joined with
                    ' single spaces.
                    Kin.KsymbEpiLekt(I) = Trim(Mid(Mrs.Fields(I + 8).Value, 1, 13)) & " " & Trim(Mid(Mrs.Fields(I + 8).Value, 14, 13)) & " " & Trim(Mid(Mrs.Fields(I + 8).Value, 27, 13))
                Next I
                Kin.Kstype = Mrs.Fields(5).Value '"111Τ11Τ00Ρ11Ρ11Ρ11Ρ11Ρ11Ρ11Ρ11Ρ11ΩΩΩΩ11Ρ11Ρ11Ρ01Ρ11Ρ11Ρ01Ρ11Ρ11Ρ11Ρ"
                ' With Price 0 leading spaces are dropped, which shifts the character positions
                ' read from Kstype later.
                If Price = 0 Then Kin.Kstype = LTrim(Kin.Kstype)
                ' Imon is the position of the first "Ω" minus 1; if there is none, or it is the
                ' first character, Imon stays 0.
                For I = 1 To 30
                    If Mid(Kin.Kstype, I, 1) = "Ω" Then
                        Imon = I - 1
                        Exit For
                    End If
                Next I
            Else
                Kin.Kscode = ""
                Kin.Kspin = ""
                Kin.KsymbLekt = ""
            End If

            Mrs.Close()

            ' Kanonas here is a threshold compared against Saxia01 (field 4) to choose a scale
            ' row; it is replaced by a multiplier after the row is chosen.
            If Kin.Kscode <> "" And Kin.Kspin <> "" Then
                '(23-07-2016)
                If Kin.IapolProyp <> 0 Or Kin.Kscode = "0132" Or Kin.Kscode = "0147" Then
                    Kanonas = Kin.IapolProyp + Kin.IsumDays 'Απολύτιμο πρόγραμμα εργαζόμενου του έτους + συμπληρωματικές ημέρες (ΜΕ)
                    If Kin.Kscode = "0132" Or Kin.Kscode = "0147" Then Kanonas /= 25 'Επίδομα υπέρβασης απολύτιμου προγράμματος  - μήνας εργαζ.
                Else
                    Kanonas = (Kin.IkladProyp + Kin.IsumDays) / 300 'Κλαδικό πρόγραμμα εργαζόμενου του έτους + συμπληρωματικές ημέρες
                End If

                '6264>
                Kosth = Val(Kin.Kscode) + Val(Kin.Kspin) + Val(Mid(Kin.Ksetos, 4, 1)) + Kin.Ksmon
                ' Kosth is code + pin + last year digit + month; e.g. "0132", "01", 2015, 3 give
                ' 132+1+5+3 = 141, and column i is divided by 141+i+1 when Price is 1.
                Mrs.Open("Select * From SymbRst Where Scode='" & Replace(Kin.Kscode, "'", "''") & "' And Spin='" & Replace(Kin.Kspin, "'", "''") & "' And Setos=" & Kin.Ksetos & " And Smon=" & Kin.Ksmon & " Order By Scode,Spin,Setos,Smon,Saxia01", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Mrs.RecordCount > 0 Then
                    ' And binds tighter than Or: the forward search runs unless the code is
                    ' 0186/0187/0190 while both Imon and Imk are nonzero.
                    If Kin.Kscode <> "0186" And Kin.Kscode <> "0187" And Kin.Kscode <> "0190" Or Imon = 0 Or Kin.Imk(ImkPed) = 0 Then
                        Mrs.MoveFirst()
                        Do
                            ' Stops at the first row whose Saxia01 exceeds Kanonas (when Imon or
                            ' Imk is 0) or whose column Imon amount is below Imk*100, then steps
                            ' back one row, so the row just before the limit is used.
                            If Mrs.Fields(4).Value > Kanonas And (Imon = 0 Or Kin.Imk(ImkPed) = 0) Or (Mrs.Fields(Imon + 5).Value / (Kosth + Imon + 1) < Kin.Imk(ImkPed) * 100 And Price = 1 And Kin.Imk(ImkPed) <> 0 Or Mrs.Fields(Imon + 5).Value < Kin.Imk(ImkPed) * 100 And Price = 0 And Kin.Imk(ImkPed) <> 0) Then
                                Mrs.MovePrevious()
                                If Mrs.BOF Then Mrs.MoveFirst()
                                iApoMHNA = Mrs.Fields(4).Value
                                ThereIsRST = True
                                Exit Do
                            End If
                            Mrs.MoveNext()
                        Loop Until Mrs.EOF
                        ' If no row hits the limit, the last row is used.
                        If Not ThereIsRST Then Mrs.MoveLast()
                    Else
                        ' For these three codes the scan goes backward for the first amount below
                        ' Imk*100 and then steps forward one row, falling back to the first row.
                        Mrs.MoveLast()
                        Do
                            If Mrs.Fields(Imon + 5).Value / (Kosth + Imon + 1) < Kin.Imk(ImkPed) * 100 And Price = 1 Or Mrs.Fields(Imon + 5).Value < Kin.Imk(ImkPed) * 100 And Price = 0 Then
                                Mrs.MoveNext()
                                If Mrs.EOF Then Mrs.MoveLast()
                                iApoMHNA = Mrs.Fields(4).Value
                                ThereIsRST = True
                                Exit Do
                            End If
                            Mrs.MovePrevious()
                        Loop Until Mrs.BOF
                        If Not ThereIsRST Then Mrs.MoveFirst()
                    End If


                    ' Message 34 is raised when Kanonas is 1 or more and at most 0.0833 above the
                    ' chosen row's Saxia01, for records with IactSymb 1 and no IapolProyp.
                    If Show And Kin.IactSymb = 1 And (Kanonas - iApoMHNA <= 0.08333333333333333) And Kanonas >= 1 And Kin.IapolProyp = 0 Then _
                        ErrMess(34, Kin.Ccode, Kin.Ecode, 0)


                    ' From here Kanonas is the hours multiplier; it stays 1 unless CalcSymb is set
                    ' and IypalOrom is 0, 6 or 1, and a zero result is set back to 1.
                    Kanonas = 1
                    If CalcSymb Then
                        Select Case Kin.IypalOrom
                            Case 0, 6 : Kanonas = Kin.IergHours / 6667
                            Case 1 : Kanonas = Kin.IergHours / 166667
                        End Select
                    End If
                    If Kanonas = 0 Then Kanonas = 1
                    IsimSymb00 = Mrs.Fields(5).Value
                    ' IsimSymb00 is Integer, so the divided value is rounded to a whole number on
                    ' assignment before scaling.
                    If Price = 1 Then IsimSymb00 = IsimSymb00 / (Kosth + 1)
                    Kin.Ksepidomata(0) = RoundNum(IsimSymb00 * Kanonas, 0)
                    For I = 1 To 28
                        IsimSymb00 = Mrs.Fields(I + 5).Value
                        If Price = 1 Then IsimSymb00 = IsimSymb00 / (Kosth + I + 1)
                        ' Only columns whose Kstype character at I+1 is one of these letters are
                        ' scaled by hours; the rest are stored unscaled.
                        If Mid$(Kin.Kstype, I + 1, 1) = "Δ" Or Mid$(Kin.Kstype, I + 1, 1) = "Π" Or Mid$(Kin.Kstype, I + 1, 1) = "Μ" Or Mid$(Kin.Kstype, I + 1, 1) = "Ρ" Or Mid$(Kin.Kstype, I + 1, 1) = "Α" Or Mid$(Kin.Kstype, I + 1, 1) = "Ξ" Or Mid$(Kin.Kstype, I + 1, 1) = "Τ" Then
                            Kin.Ksepidomata(I) = RoundNum(IsimSymb00 * Kanonas, 0)
                        Else
                            Kin.Ksepidomata(I) = IsimSymb00
                        End If
                    Next I
                End If
                '6264<
                Mrs.Close()
                ' Code 0180 replaces Ksepidomata(1) with a Saxia03 amount from a row chosen by
                ' IgenProyp plus IsumDays over 300.
                If Kin.Kscode = "0180" Then 'Επίδομα βαρεία χρησιμοποίηση ασφαλισμένων ΙΚΑ-ΕΤΑΜ
                    Kanonas = (Kin.IgenProyp + Kin.IsumDays) / 300
                    ThereIsRST = False
                    Mrs.Open("Select Saxia01,Saxia03 From SymbRst Where Scode='" & Replace(Kin.Kscode, "'", "''") & "' And Spin='" & Replace(Kin.Kspin, "'", "''") & "' And Setos=" & Kin.Ksetos & " And Smon=" & Kin.Ksmon & " Order By Scode,Spin,Setos,Smon,Saxia01", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Mrs.RecordCount > 0 Then
                        Mrs.MoveFirst()
                        Do
                            If Mrs.Fields(0).Value > Kanonas Then
                                Mrs.MovePrevious()
                                If Mrs.BOF Then Mrs.MoveFirst()
                                ThereIsRST = True
                                Exit Do
                            End If
                            Mrs.MoveNext()
                        Loop Until Mrs.EOF
                        If Not ThereIsRST Then Mrs.MoveLast()

                        Kanonas = 1
                        If CalcSymb Then
                            Select Case Kin.IypalOrom
                                Case 0, 6 : Kanonas = Kin.IergHours / 6667
                                Case 1 : Kanonas = Kin.IergHours / 166667
                            End Select
                        End If
                        If Kanonas = 0 Then Kanonas = 1
                        IsimSymb00 = Mrs.Fields(1).Value
                        ' Kosth + 2 matches the divisor used for column 1 in the main loop (Kosth
                        ' + I + 1 with I = 1).
                        If Price = 1 Then IsimSymb00 = IsimSymb00 / (Kosth + 2)
                        Kin.Ksepidomata(1) = RoundNum(IsimSymb00 * Kanonas, 0)

                    End If
                    Mrs.Close()
                End If

            End If

            Mrs = Nothing
        End If
		
	End Sub
	
End Module
