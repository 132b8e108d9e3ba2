' Reads rows from the ErgDates, ErgEnerg, Tam, ErgRstAd, Kins and Ergaz tables over the shared
' MisCon connection and turns them into per-month flags, day counts and amounts for one
' Ccode/Ecode pair. Date columns are compared as yyyymmdd text, so their 4- and 6-character
' prefixes give the year and the year-month, and every code is put into SQL with its single quotes
' doubled. GetNextYearAd reads the Add/Ead balances stored for Etos through GetPrevYpolEaAd and
' calls LoadDtComp with Etos + 1. It then uses those balances up against the Kins rows of months 1
' to 3 of that year and calls LoadDtComp with Etos again. The two structures only size their
' arrays in Initialize, which must run before any array field is indexed.
Partial Module Lbprog

    Structure GlCompRec
        Dim Cxaroga As Byte
        Dim Cstrogg As Byte
        Dim Coikodom As Byte
        Dim CaytoDays As Byte
        Dim CypolYper As Byte
        Dim Cargies() As String
        Dim ClockEtos As Short
        Dim ClockMon As Byte
        Dim Cactive As Byte
        Dim CuseKlash As Byte
        Dim CorMhn As Byte
        Dim CorEtos As Short
        Dim Ckad() As String
        Dim CdoroCalc As Byte
        Dim CsynApo As Date
        Dim CsynEos As Date
        Dim Cadia20 As Byte
        Dim CnomMorf As String
        ''' <summary>
        ''' Array fields are Nothing until this runs; it gives Cargies 30 slots (0 to 29) and Ckad
        ''' 2.
        ''' </summary>
        Public Sub Initialize()
            ReDim Cargies(29)
            ReDim Ckad(1)
        End Sub
    End Structure

    Structure GlParamRec
        Dim Etos As Short
        Dim Klimaka() As Integer
        Dim KlimSyn() As Short
        Dim PosFor As Short
        Dim PosEkp As Short
        Dim HmAxia As Short
        Dim HmPos As Short
        Dim Eee(,) As Short
        Dim RedEis As Short
        Dim RedMisth As Integer
        Dim RedEtos As Short
        Dim XarPos() As Short
        Dim Tekna() As Integer
        Dim LockEtos As Short
        Dim LockMon As Byte
        Dim Klash(,) As Short
        Dim ApalFor() As Integer
        Dim ApalPos() As Short
        Dim EEEmon As Byte
        Dim Klashmon As Byte
        Dim Yper() As Integer
        Dim Exoda() As String
        Dim Smtp As String
        Dim Uemail As String
        Dim Usr As String
        Dim Pws As String
        Dim Port As Short
        Dim Asfal As String
        ''' <summary>
        ''' Klimaka and KlimSyn get 10 slots each; Tekna, ApalFor, ApalPos and Yper get 4; XarPos 3,
        ''' Exoda 5, Eee 4 by 3 and Klash 2 by 31.
        ''' </summary>
        Public Sub Initialize()
            ReDim Klimaka(9)
            ReDim KlimSyn(9)
            ReDim Eee(3, 2)
            ReDim XarPos(2)
            ReDim Tekna(3)
            ReDim Klash(1, 30)
            ReDim ApalFor(3)
            ReDim ApalPos(3)
            ReDim Yper(3)
            ReDim Exoda(4)
        End Sub
    End Structure

    ''' <summary>
    ''' Sets column 0 of Months to one flag per month of Etos, with index 0 for January; column 1 is
    ''' only cleared. Months must be at least 12 by 2.
    ''' </summary>
    Sub FindMisthMonths(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Short, ByVal Month As Byte, ByRef Months(,) As Boolean, ByVal FullAdia As Boolean)
        Dim Tbpo As ADODB.Recordset = New ADODB.Recordset
        Dim Month1 As Byte
        Dim TtDate1 As String
        For Month1 = 1 To 12
            Months(Month1 - 1, 0) = False
            Months(Month1 - 1, 1) = False
        Next
        ' Dpros is text, so the year test is a string comparison: a start of '20190301' has prefix
        ' '2019', which is <= '2021'.
        Tbpo.Open("Select Dpros,Dapol From ErgDates Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Dpros,4)<='" & Etos & "' Order By Ccode,Ecode,Dpros", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Tbpo.RecordCount > 0 Then
            Tbpo.MoveFirst()
            Do
                ' A period counts for Etos when it started in or before that year and has either a
                ' blank Dapol or one in Etos or later.
                If Etos >= Val(Left(Tbpo.Fields(0).Value, 4)) And (Etos <= Val(Left(Tbpo.Fields(1).Value, 4)) Or Trim(Tbpo.Fields(1).Value) = "") Then
                    For Month1 = 1 To Month
                        ' Builds yyyymm text, e.g. Etos 2021 and Month1 3 give '202103', compared
                        ' with the first six characters of both dates.
                        TtDate1 = Etos & New String("0"c, 2 - Len(CStr(Month1))) & Month1
                        If Left(Tbpo.Fields(0).Value, 6) <= TtDate1 Then
                            If Trim(Tbpo.Fields(1).Value) = "" Or Left(Tbpo.Fields(1).Value, 6) >= TtDate1 Then
                                Months(Month1 - 1, 0) = True
                            End If
                        End If
                    Next Month1
                End If
                Tbpo.MoveNext()
            Loop Until Tbpo.EOF
        End If
        ' Runs only when Month is below 12. It flags months after Month from the first period, in
        ' Dpros order, that started by Etos/Month.
        If Month <> 12 And Tbpo.RecordCount > 0 Then
            Tbpo.MoveFirst()
            Do
                ' Rows are ordered by Dpros, so the first period that starts after Etos/Month ends
                ' the scan.
                If CDbl(Etos & IIf(Month <= 9, "0" & Month, CStr(Month))) >= Val(Left(Tbpo.Fields(0).Value, 6)) Then
                    If Etos = Val(Left(Tbpo.Fields(1).Value, 4)) Then
                        ' E.g. Month 5 and Dapol '20210930' with Etos 2021 flag months 6 to 9 and
                        ' stop the scan.
                        If Val(Mid(Tbpo.Fields(1).Value, 5, 2)) > Month Then
                            For Month1 = Month + 1 To Val(Mid(Tbpo.Fields(1).Value, 5, 2))
                                Months(Month1 - 1, 0) = True
                            Next Month1
                            Exit Do
                        End If
                    End If
                    ' An open period, or one ending after Etos, flags Month+1 to 12 when it began
                    ' at least two years before Etos or FullAdia is True. For example, a start in
                    ' 2019 qualifies for Etos 2021.
                    If (Trim(Tbpo.Fields(1).Value) = "" Or Val(Left(Tbpo.Fields(1).Value, 4)) > Etos) And (Etos - Val(Left(Tbpo.Fields(0).Value, 4)) >= 2 Or FullAdia = True) Then
                        For Month1 = Month + 1 To 12
                            Months(Month1 - 1, 0) = True
                        Next Month1
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
                Tbpo.MoveNext()
            Loop Until Tbpo.EOF
        End If
        Tbpo.Close()
        Tbpo = Nothing
    End Sub

    Sub CalcMonPerc(ByRef Kin As Kinrec)
        Dim Tbpe As ADODB.Recordset = New ADODB.Recordset
        Dim TtDate(1) As Date
        ' And binds tighter than Or here. The test applies to reference months June 2020 to May
        ' 2022, with Kapod 0 to 3, or Kapod 6 only when IergMonth is above 100.
        If (Kin.Ketos = 2020 And Kin.Kmonth >= 6 And Kin.Kmonth <= 12 Or Kin.Ketos = 2021 And Kin.Kmonth <= 12 Or Kin.Ketos = 2022 And Kin.Kmonth <= 5) And (Kin.Kapod >= 0 And Kin.Kapod <= 3 Or Kin.Kapod = 6) And (Kin.IergMonth > 100 Or Kin.Kapod <> 6) Then
            ' Only the first Dtype=1 row whose Dapenerg falls in the month is used.
            Tbpe.Open("Select Dapenerg,Denerg,DpHours From ErgEnerg Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Left(Dapenerg,6)='" & Kin.Ketos & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, CStr(Kin.Kmonth)) & "' And Dtype=1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Tbpe.RecordCount > 0 Then
                ' The dd/mm/yyyy text is turned into a Date by implicit conversion, which follows
                ' the current culture's date order.
                TtDate(0) = Mid(Tbpe.Fields(0).Value, 7, 2) & "/" & Mid(Tbpe.Fields(0).Value, 5, 2) & "/" & Mid(Tbpe.Fields(0).Value, 1, 4)
                TtDate(1) = Mid(Tbpe.Fields(1).Value, 7, 2) & "/" & Mid(Tbpe.Fields(1).Value, 5, 2) & "/" & Mid(Tbpe.Fields(1).Value, 1, 4)
                ' KposDec is overwritten, while KposMon below is added to.
                Kin.KposDec = Tbpe.Fields(2).Value
                ' The span counts both its first and last day and is scaled to ten-thousandths: a
                ' 15-day span with GetMaxMonthDay returning 30 adds 15 / 30 * 10000 = 5000.
                Kin.KposMon += (TtDate(1).ToOADate() - TtDate(0).ToOADate() + 1) / GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) * 10000
            End If
            Tbpe.Close()
        End If
    End Sub

    Sub CalcSynErg(ByRef SynErg(,) As Integer, ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Short, ByVal Month As Byte)
        'SynErg(Month-1,0)=Sinolikes Meres..Stelnetai meta 0
        'SynErg(Month-1,1)=Pliri Apasholisi Mina..Stelnetai meta 1(an einai -1 (Palrry lb34)Den "ayciano" to mino)
        Dim Tbpe As ADODB.Recordset = New ADODB.Recordset
        Dim TtDate(1) As Date
        ' Has the same June 2020 to May 2022 window as CalcMonPerc, with no Kapod test.
        If Etos = 2020 And Month >= 6 And Month <= 12 Or Etos = 2021 And Month <= 12 Or Etos = 2022 And Month <= 5 Then
            Tbpe.Open("Select Dapenerg,Denerg,DpHours From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Dapenerg,6)='" & Etos & IIf(Month <= 9, "0" & Month, CStr(Month)) & "' And Dtype=1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Tbpe.RecordCount > 0 Then
                TtDate(0) = Mid(Tbpe.Fields(0).Value, 7, 2) & "/" & Mid(Tbpe.Fields(0).Value, 5, 2) & "/" & Mid(Tbpe.Fields(0).Value, 1, 4)
                TtDate(1) = Mid(Tbpe.Fields(1).Value, 7, 2) & "/" & Mid(Tbpe.Fields(1).Value, 5, 2) & "/" & Mid(Tbpe.Fields(1).Value, 1, 4)
                ' Column 0 gets the inclusive day count, e.g. 20200610 to 20200619 gives 10; a
                ' column already holding -1 keeps it.
                If SynErg(Month - 1, 0) <> -1 Then SynErg(Month - 1, 0) = TtDate(1).ToOADate() - TtDate(0).ToOADate() + 1
                If SynErg(Month - 1, 1) <> -1 Then SynErg(Month - 1, 1) = Tbpe.Fields(2).Value
            End If
            Tbpe.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True unless a matching slot carries a digit other than 1. A blank TamCod, an unknown
    ''' TamEid or no matching slot all leave it True.
    ''' </summary>
    Function TamSynErg(ByVal TamCod As String, ByVal TamEid As String, ByVal Ctam As String, ByVal CsynErg As String) As Boolean
        Dim Ber As Boolean
        Dim Trex As Byte
        Dim Tbpt As ADODB.Recordset = New ADODB.Recordset
        Ber = True
        If Trim(TamCod) <> "" Then
            If Trim(TamEid) = "" Then
                ' TamEid is ByVal, so the Ttameio looked up here is not passed back to the caller.
                Tbpt.Open("Select Ttameio From Tam Where Tcode='" & Replace(TamCod, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Tbpt.RecordCount > 0 Then
                    TamEid = Tbpt.Fields(0).Value
                End If
                Tbpt.Close()
            End If
            If Trim(TamEid) <> "" Then
                ' Ctam holds up to ten 24-character slots. A match in slot 2 compares Ctam
                ' characters 49 to 52 with TamEid and reads CsynErg character 3.
                For Trex = 0 To 9
                    If Mid(Ctam, Trex * 24 + 1, 4) = TamEid Then
                        Ber = Val(Mid(CsynErg, Trex + 1, 1)) = 1
                        Exit For
                    End If
                Next
            End If
        End If
        TamSynErg = Ber
    End Function

    ''' <summary>
    ''' Fills Apenerg and Energ from a Dtype=2 row and sets Epan to 0 only when a row is found.
    ''' Otherwise all three keep the caller's values.
    ''' </summary>
    Sub LoadEmvolDates(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Integer, ByVal Month As Byte, ByRef Apenerg As String, ByRef Energ As String, ByVal Force As Boolean, ByRef Epan As Byte)
        Dim Tba As ADODB.Recordset = New ADODB.Recordset
        ' Tries first the earliest period starting in the month.
        Tba.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Dapenerg,6)='" & Etos & IIf(Month <= 9, "0" & Month, CStr(Month)) & "' And Dtype=2 Order By Dapenerg", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Tba.RecordCount > 0 Then
            Apenerg = Tba.Fields(0).Value
            Energ = Tba.Fields(1).Value
            Epan = 0
        End If
        Tba.Close()
        ' The fallback runs only while Apenerg is still blank, which also depends on the value the
        ' caller passed in.
        If Apenerg = "" Then
            ' Without Force, the fallback takes a period ending in the month. With Force, it takes
            ' one ending in the month or later, with the earliest Denerg first.
            If Force = False Then
                Tba.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Denerg,6)='" & Etos & IIf(Month <= 9, "0" & Month, CStr(Month)) & "' And Dtype=2 Order By Denerg", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                Tba.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Denerg,6)>='" & Etos & IIf(Month <= 9, "0" & Month, CStr(Month)) & "' And Dtype=2 Order By Denerg", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            If Tba.RecordCount > 0 Then
                Apenerg = Tba.Fields(0).Value
                Energ = Tba.Fields(1).Value
                Epan = 0
            End If
            Tba.Close()
        End If
    End Sub

    ''' <summary>
    ''' Clears the four outputs and then loads them from the first ErgRstAd row for year Etos - 1,
    ''' if there is one.
    ''' </summary>
    Sub GetPrevYpolEaAd(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Integer, ByRef Add As Long, ByRef Ead As Long, ByRef AdH As Long, ByRef EaH As Long)
        Dim Tba As ADODB.Recordset = New ADODB.Recordset
        Add = 0
        Ead = 0
        AdH = 0
        EaH = 0
        Tba.Open("Select AdDays,EaDays,AdHour,EaHour From ErgRstAd Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Eetos=" & Etos - 1, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Tba.RecordCount > 0 Then
            Add = Tba.Fields(0).Value
            Ead = Tba.Fields(1).Value
            AdH = Tba.Fields(2).Value
            EaH = Tba.Fields(3).Value
        End If
        Tba.Close()
    End Sub

    ''' <summary>
    ''' Adds to Adapod, EaApod and Lad and never clears them, so the caller sets their starting
    ''' values. Each array needs slots 0 and 1.
    ''' </summary>
    Sub GetNextYearAd(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Integer, ByRef Adapod() As Long, ByRef EaApod() As Long, ByRef Lad() As Single)
        Dim Tba As ADODB.Recordset = New ADODB.Recordset
        Dim Cmd As String
        Dim Kin As Kinrec, Tmres(1) As Integer, Hmeres As Long, Add As Long, Ead As Long, AdH As Long, EaH As Long
        Kin.Initialize()
        ' Passing Etos + 1 makes the lookup read the ErgRstAd row stored for Etos itself.
        GetPrevYpolEaAd(Ccode, Ecode, Etos + 1, Add, Ead, AdH, EaH)
        If Add <> 0 Or Ead <> 0 Then
            ' Rows come in month order and then Kapod order, so the balances are used up in that
            ' order across months 1 to 3. The Kins columns come last and are read by offset from
            ' the end.
            Cmd = "Select Ergaz.*,Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod From Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode Where Kins.Kapod In (3,4,6,7) And Kins.Ketos=" & Etos + 1 & " And Kins.Kmonth<=3 And Kins.Ccode='" & Replace(Ccode, "'", "''") & "' And Kins.Ecode='" & Replace(Ecode, "'", "''") & "' Order By Kins.Ccode,Kins.Ecode,Kins.Kmonth,Kins.Kapod"
            Tba.Open(Cmd, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Tba.RecordCount > 0 Then
                ' LoadDtComp is called with Etos only when rows were found, which matches this
                ' call.
                LoadDtComp(Ccode, Etos + 1)
                Do
                    Kin.Ccode = Tba.Fields(Tba.Fields.Count - 5).Value
                    Kin.Ecode = Tba.Fields(Tba.Fields.Count - 4).Value
                    Kin.Ketos = Tba.Fields(Tba.Fields.Count - 3).Value
                    Kin.Kmonth = Tba.Fields(Tba.Fields.Count - 2).Value
                    Kin.Kapod = Tba.Fields(Tba.Fields.Count - 1).Value
                    ' The Kin fields read below, such as Sapod, Khmeres, IcalcType and Ipenth, are
                    ' read only after these two calls.
                    LoadKinKin(Kin, False, False, True, True, False, False, False, False)
                    CalcKinSums(Kin)
                    Select Case Kin.Kapod
                        Case 6
                            If Kin.IcalcType <> 2 Then
                                CalcHmAdeias(Kin, False, True, Tmres)
                                ' Rounds to whole units, dividing by 4 when IadEidSk is 1, and is
                                ' then scaled by 1000 to compare with Add.
                                Hmeres = RoundNum(IIf(Kin.IadEidSk = 1, Tmres(1) / 4, Tmres(1)), 0)
                            Else
                                If Kin.Ipenth Then
                                    Hmeres = RoundNum(IIf(Kin.IadEidSk = 1, Kin.Khmeres / 4800, Kin.Khmeres / 1200), 0)
                                Else
                                    Hmeres = RoundNum(IIf(Kin.IadEidSk = 1, Kin.Khmeres / 4000, Kin.Khmeres / 1000), 0)
                                End If
                            End If
                            Hmeres *= 1000
                            If Hmeres <> 0 Then
                                ' E.g. Tmres(1) 8 gives 8000. With Add 5000, Adapod(0) gets
                                ' 5000/8000 of Sapod, Add drops to 0 and Lad(0) gains 5. Once Add
                                ' reaches 0, later rows add nothing.
                                If Hmeres >= Add Then
                                    Adapod(0) += RoundNum(Kin.Sapod * (Add / Hmeres), 0)
                                    Hmeres = Add
                                    Add = 0
                                Else
                                    Adapod(0) += Kin.Sapod
                                    Add -= Hmeres
                                End If
                            End If
                            ' When Hmeres is 0 the balance is untouched and Lad gains nothing.
                            Lad(0) += Hmeres / 1000
                        Case 3
                            ' Ead is compared with Khmeres as it is, with no thousandths scaling,
                            ' and it is used up from row to row.
                            If Kin.Khmeres >= Ead Then
                                ' Both EaApod slots get the same share: Khmeres 10 and Ead 4 give
                                ' 40% of Sapod to each.
                                EaApod(0) += RoundNum(Kin.Sapod * (Ead / Kin.Khmeres), 0)
                                EaApod(1) += RoundNum(Kin.Sapod * (Ead / Kin.Khmeres), 0)
                                Ead = 0
                            Else
                                EaApod(0) += Kin.Sapod
                                EaApod(1) += Kin.Sapod
                                Ead -= Kin.Khmeres
                            End If
                        ' This branch handles Kapod 4 and 7.
                        Case Else
                            If Kin.Ipenth Then
                                ' Keeps three decimals of the unit value before scaling back. For
                                ' example, Khmeres 3000 with Ipenth gives 2500, and without Ipenth
                                ' Khmeres 2500 stays 2500.
                                Hmeres = Math.Round(Kin.Khmeres / 1200, 3) * 1000
                            Else
                                Hmeres = Math.Round(Kin.Khmeres / 1000, 3) * 1000
                            End If
                            ' Unlike case 6, a Hmeres of 0 takes the Else branch, so the full
                            ' Sapod is added and Add is unchanged.
                            If Hmeres >= Add And Hmeres <> 0 Then
                                Adapod(1) += RoundNum(Kin.Sapod * (Add / Hmeres), 0)
                                Hmeres = Add
                                Add = 0
                            Else
                                Adapod(1) += Kin.Sapod
                                Add -= Hmeres
                            End If
                            Lad(1) += Hmeres / 1000
                    End Select
                    Tba.MoveNext()
                Loop Until Tba.EOF
                ' Calls LoadDtComp with Etos again after the Etos + 1 call before the loop.
                LoadDtComp(Ccode, Etos)
            End If
            Tba.Close()
        End If
    End Sub

End Module
