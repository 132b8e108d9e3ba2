' Resets a Kinrec record and fills in running totals taken from related Kins rows. ZeroKinRec
' returns every field it touches to a start value, mostly zero or an empty string, and clears the
' module-level Wores grid only when All is True. LoadSumsDS finds other Kins rows with the same
' Ccode, Ketos and Kmonth whose Ergaz Eafm has the same first nine characters as the record's own
' employee. It adds their values into the Sum fields and the twelve Apods slots. LoadSumsDS adds
' onto Apods and SumEisfAll without clearing them first, so their starting values must already be
' set, for example by the zeros ZeroKinRec writes. Every query runs on MisCon through a read-only
' keyset recordset.
Partial Module Lbprog

    ''' <summary>
    ''' Kin is passed ByRef because the totals are written straight into the caller's record; if no
    ''' related row is found, Kin is left unchanged.
    ''' </summary>
    Private Sub LoadSumsDS(ByRef Kin As Kinrec)
        ' The three recordsets are reused in nested loops: Rs(0) walks the related Ecodes, Rs(1)
        ' reads that Ecode's Kins rows, and Rs(2) looks up one TamIst code at a time.
        Dim Rsei As New ADODB.Recordset, Rtmp As New ADODB.Recordset, Rikaux As New ADODB.Recordset, Rs(2) As ADODB.Recordset
        Rs = {Rsei, Rtmp, Rikaux}
        ' Each text value has its single quotes doubled so it can sit inside an SQL string
        ' literal. The nested subquery takes the first nine characters of Eafm from Kin's own
        ' Ergaz row, and by SQL rules a missing row there gives NULL, which matches nothing.
        Rs(0).Open("Select Ecode From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Kapod=0 And Ketos=" &
                   CStr(Kin.Ketos) & " And Kmonth=" & CStr(Kin.Kmonth) & " And Ecode<>'" & Replace(Kin.Ecode, "'", "''") &
                   "' And Ecode In (Select Ecode From Ergaz Where Left(Eafm,9)=(Select Left(Eafm,9) From Ergaz Where Ccode='" &
                   Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "'))", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
        If Rs(0).RecordCount > 0 Then
            ' The four sums are cleared only when Iekath is zero, and only once before the loop,
            ' so they collect the total over all related Ecodes. SumEisfAll is not cleared here
            ' and keeps its incoming value.
            If Kin.Iekath = 0 Then
                Kin.SumMon = 0
                Kin.SumAxia = 0
                Kin.SumForos = 0
                Kin.SumApod = 0
            End If
            Rs(0).MoveFirst()
            Do
                ' When Iekath is nonzero this totals query is skipped, but the Apods lookup below
                ' still runs for every related Ecode.
                If Kin.Iekath = 0 Then
                    ' Only rows with Kapod 0 or 6 for this related Ecode and period are added.
                    Rs(1).Open("Select KapodTakt,Kfmy1,KeisfAll From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" &
                               Replace(Rs(0).Fields(0).Value & "", "'", "''") & "' And Ketos=" & CStr(Kin.Ketos) _
                                     & " And Kmonth=" & CStr(Kin.Kmonth) & " And Kapod In (0,6)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
                    If Rs(1).RecordCount > 0 Then
                        Rs(1).MoveFirst()
                        Do
                            ' KapodTakt is added to both SumAxia and SumApod, so within this loop
                            ' both rise by the same amount; two rows of 300 and 200 add 500 to
                            ' each.
                            Kin.SumAxia += Rs(1).Fields(0).Value
                            Kin.SumApod += Rs(1).Fields(0).Value
                            Kin.SumForos += Rs(1).Fields(1).Value
                            Kin.SumEisfAll += Rs(1).Fields(2).Value
                            Rs(1).MoveNext()
                        Loop Until Rs(1).EOF()
                    End If
                    Rs(1).Close()
                End If
                ' Field 0 is KtamCod, which holds twelve 4-character codes. Fields 1 to 12 add the
                ' two KergazAx columns of each slot, and fields 13 to 24 do the same for KergodAx.
                Rs(1).Open("Select KtamCod,KergazAx11+KergazAx21,KergazAx12+KergazAx22,KergazAx13+KergazAx23,KergazAx14+KergazAx24,KergazAx15+KergazAx25," &
                           "KergazAx16+KergazAx26,KergazAx17+KergazAx27,KergazAx18+KergazAx28,KergazAx19+KergazAx29,KergazAx110+KergazAx210,KergazAx111+KergazAx211," &
                           "KergazAx112+KergazAx212,KergodAx11+KergodAx21,KergodAx12+KergodAx22,KergodAx13+KergodAx23,KergodAx14+KergodAx24,KergodAx15+KergodAx25," &
                           "KergodAx16+KergodAx26,KergodAx17+KergodAx27,KergodAx18+KergodAx28,KergodAx19+KergodAx29,KergodAx110+KergodAx210,KergodAx111+KergodAx211," &
                           "KergodAx112+KergodAx212 From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" &
                           Replace(Rs(0).Fields(0).Value & "", "'", "''") & "' And Ketos=" & CStr(Kin.Ketos) _
                           & " And Kmonth=" & CStr(Kin.Kmonth) & " And Kapod In (0,6)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
                If Rs(1).RecordCount > 0 Then
                    Rs(1).MoveFirst()
                    Do
                        Dim i As Byte
                        For i = 0 To 11
                            ' Slot i starts at character i*4+1, so i=2 reads characters 9 to 12; a
                            ' blank slot skips its lookup and leaves Apods(i) unchanged.
                            If Trim(Mid(Rs(1).Fields(0).Value, i * 4 + 1, 4)) <> "" Then
                                ' The sort puts the latest TamIst row last among all rows of this
                                ' code up to Kin.Ketos.
                                Rs(2).Open("Select Ietos,Imonth,Iposost1 From TamIst Where Icode='" & Replace(Trim(Mid(Rs(1).Fields(0).Value, i * 4 + 1, 4)), "'", "''") & "' And Ietos<=" &
                           CStr(Kin.Ketos) & " Order By Icode,Ietos,Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
                                If Rs(2).RecordCount > 0 Then
                                    ' The walk runs backward from the latest row and stops at the
                                    ' first row with an earlier Ietos or with Imonth at most
                                    ' Kmonth. With Kmonth=3 and rows (Ketos,1) and (Ketos,5), it
                                    ' passes over month 5 and stops on month 1.
                                    Rs(2).MoveLast()
                                    Do
                                        If Rs(2).Fields(0).Value() < Kin.Ketos Or Rs(2).Fields(1).Value() <= Kin.Kmonth Then Exit Do
                                        Rs(2).MovePrevious()
                                    Loop Until Rs(2).BOF()
                                    ' Reaching BOF means no row is on or before the period, and
                                    ' nothing is added.
                                    If Not Rs(2).BOF() Then
                                        ' A zero Iposost1 is skipped, which keeps the division
                                        ' below from dividing by zero.
                                        If Rs(2).Fields(2).Value() <> 0 Then
                                            ' Slot i uses the Kergaz sum in field i+1. For
                                            ' example, 100 with Iposost1 of 25 gives
                                            ' 100*(1000000/25)=4000000, which goes through
                                            ' RoundNum with 0 and is added to, not stored in,
                                            ' Apods(i).
                                            Kin.Apods(i) += RoundNum(Rs(1).Fields(i + 1).Value * (1000000 / Rs(2).Fields(2).Value), 0)
                                        End If
                                    End If
                                End If
                                ' Rs(2) is closed after each code so the next slot can open it
                                ' again.
                                Rs(2).Close()
                            End If
                        Next i
                        Rs(1).MoveNext()
                    Loop Until Rs(1).EOF()
                End If
                ' Rs(1) is closed for each related Ecode because the next pass opens it again with
                ' a new query.
                Rs(1).Close()
                Rs(0).MoveNext()
            Loop Until Rs(0).EOF()
        End If
        ' Only Rs(0) needs closing here; Rs(1) and Rs(2) were closed inside the loops.
        Rs(0).Close()
        Rs(0) = Nothing
        Rs(1) = Nothing
        Rs(2) = Nothing
    End Sub

    ''' <summary>
    ''' All also decides whether the shared Wores grid is cleared; the Kin fields are reset either
    ''' way.
    ''' </summary>
    Public Sub ZeroKinRec(ByRef Kin As Kinrec, ByVal All As Boolean)
        Dim i, j As Short
        Kin.KsymbCalced = False
        Kin.ImorePros = False
        Kin.Khmeres = 0
        Kin.Khour = 0
        Kin.Kdays = 0
        Kin.Kkyriak = 0
        Kin.Odays = 0
        Kin.Otriet = 0
        ' One loop from 0 to 59 covers arrays of different sizes. Each If bound is the last index
        ' cleared in that array, so for example Kcovid gets indices 0 to 2 and the A-prefixed
        ' arrays get all 60.
        For i = 0 To 59
            If i <= 11 Then
                Kin.Khours(i) = 0
                Kin.Kaxia(i) = 0
                Kin.DaysYear(i) = 0
            End If
            If i <= 3 Then
                Kin.KhoursSyn(i) = 0
                Kin.Kprokat(i) = 0
                Kin.Okyriak(i) = 0
                Kin.Oapol(i) = 0
            End If
            If i <= 2 Then Kin.Kcovid(i) = 0
            ' Ktakt starts at 1, not 0, for indices 0 to 19.
            If i <= 19 Then Kin.Ktakt(i) = 1
            If i <= 4 Then
                Kin.Ohmeres(i) = 0
                Kin.KepidCod(i) = ""
                Kin.KepidLekt(i) = ""
                Kin.KepAsf(i) = 0
                Kin.KepFmy(i) = 0
                Kin.KepTakt(i) = 0
                Kin.KepEfap(i) = 0
                Kin.KepYper(i) = 0
                Kin.KepType(i) = 0
                Kin.KepVar(i) = ""
                Kin.KepEpi(i) = ""
                Kin.KepPoso(i) = 0
                Kin.KepPos(i) = 0
                Kin.KepEidos(i) = 0
                Kin.KepidAxia(i) = 0
                Kin.IepidCod(i) = ""
                Kin.IepidLekt(i) = ""
                Kin.IepidAxia(i) = 0
                Kin.Kexodo(i) = 0
            End If
            If i <= 9 Then
                Kin.Iproslipsi(i) = ""
                Kin.Iapoxorisi(i) = ""
                Kin.Iproidop(i) = ""
                Kin.Idays(i) = 0
            End If
            If i <= 5 Then
                Kin.KdtAsth(i) = 0
                Kin.KhrAsth(i) = 0
                Kin.KflAsth(i) = 0
                Kin.KprAsth(i) = 0
                Kin.Kadeia(i) = ""
            End If
            If i <= 6 Then
                ' Iores is cleared for rows 0 to 6, four columns each.
                Kin.Iores(i, 0) = ""
                Kin.Iores(i, 1) = ""
                Kin.Iores(i, 2) = ""
                Kin.Iores(i, 3) = ""
            End If
            If i <= 7 Then Kin.Odiast(i) = ""
            If i <= 11 Then
                Kin.Apods(i) = 0
                Kin.ErgazAx(i) = 0
                Kin.ErgodAx(i) = 0
                Kin.KtamCod(i) = ""
                Kin.KtamLekt(i) = ""
                Kin.Ktameio(i) = ""
                Kin.Kpaket(i) = ""
                Kin.Dpaket(i) = ""
                Kin.KtamEpag(i) = 0
                Kin.KtamEpik(i) = 0
                Kin.KallKin(i) = 0
                Kin.Keisf(i, 0) = 0
                Kin.Keisf(i, 1) = 0
                Kin.Keisf(i, 2) = 0
                Kin.Keisf(i, 3) = 0
                Kin.Kconst(i, 0) = 0
                Kin.Kconst(i, 1) = 0
                Kin.Kconst(i, 2) = 0
                Kin.Kconst(i, 2) = 0
                Kin.Kplaf(i, 0) = 0
                Kin.Kplaf(i, 1) = 0
                Kin.Kplaf(i, 2) = 0
                Kin.Kplaf(i, 3) = 0
                Kin.Kposost(i, 0) = 0
                Kin.Kposost(i, 1) = 0
                Kin.Kposost(i, 2) = 0
                Kin.Kposost(i, 3) = 0
                Kin.KergazAx(i, 0) = 0
                Kin.KergazAx(i, 1) = 0
                Kin.KergodAx(i, 0) = 0
                Kin.KergodAx(i, 1) = 0
                Kin.KposAxia(i, 0) = 0
                Kin.KposAxia(i, 1) = 0
            End If
            ' Atype starts at -1 while the other A-prefixed arrays start at zero or an empty
            ' string.
            Kin.Atype(i) = -1
            Kin.Adays(i) = 0
            Kin.Ahmer(i) = 0
            Kin.Aapod(i) = 0
            Kin.AergazAx(i) = 0
            Kin.AergodAx(i) = 0
            Kin.Aeee(i) = 0
            Kin.Amee(i) = 0
            Kin.Akyriak(i) = 0
            Kin.Apaket(i) = ""
            Kin.Aepik(i) = 0
            Kin.Aapo(i) = ""
            Kin.Aeos(i) = ""
            Kin.Apos(i) = 0
            Kin.Aika(i) = ""
            Kin.Yday(i) = 0
            Kin.Ytypes(i) = 0
            Kin.Yapo(i) = ""
            Kin.Yeos(i) = ""
            Kin.Oapo(i) = ""
            Kin.Oeos(i) = ""
            Kin.Repo(i) = ""
            If i <= 11 Then Kin.KasthDt(i) = ""
            If i <= 28 Then
                Kin.Ksepidomata(i) = 0
                Kin.KsymbEpiLekt(i) = ""
            End If
            If i <= 29 Then
                Kin.Ksposo(i, 0) = 0
                Kin.Ksposo(i, 1) = 0
            End If
            ' The Y arrays are bounded by Max4d40hDays instead of a literal, and their second
            ' dimension runs from 0 to 11 in the inner loop.
            If i <= Max4d40hDays Then
                Kin.Yapod(i) = 0
                Kin.Yetos(i) = 0
                Kin.Ymonth(i) = 0
                Kin.Ymisthos(i) = 0
                Kin.Ysposo(i) = 0
                For j = 0 To 11
                    Kin.Yaxia(i, j) = 0
                    ' YepidAxia only has its second index 0 to 4 cleared, unlike the 0-to-11
                    ' arrays next to it.
                    If j <= 4 Then Kin.YepidAxia(i, j) = 0
                    Kin.YergazAx(i, j) = 0
                    Kin.YergodAx(i, j) = 0
                Next
                Kin.Yaxia3(i) = 0
                Kin.YprosDoro(i) = 0
                Kin.Yeee(i) = 0
                Kin.Yfmy(i) = 0
            End If
            If i <= 30 Then
                Kin.Khmerol(i) = 0
                Kin.Ohmerol(i) = 0
                Kin.Hmerol(i) = 0
                Kin.KhmLekt(i) = ""
                Kin.Xores(i, 0) = ""
                Kin.Xores(i, 1) = ""
                Kin.Xores(i, 2) = ""
                Kin.Xores(i, 3) = ""
            End If
            ' Wores is not a Kin field but module-level state shared across calls, so it is
            ' cleared only when the caller passes All.
            If i <= 41 And All Then
                Wores(i, 0) = ""
                Wores(i, 1) = ""
                Wores(i, 2) = ""
                Wores(i, 3) = ""
            End If
        Next
        Kin.Kypo = ""
        Kin.KypoLekt = ""
        Kin.KepidT = 0
        Kin.Kepid = ""
        Kin.KepiLekt = ""
        ' Each of these three fields becomes a 31-character string of '0' characters, not an empty
        ' string.
        Kin.Xhmer = New String("0"c, 31)
        Kin.Xadia = New String("0"c, 31)
        Kin.Xasth = New String("0"c, 31)
        Kin.Kposo = 0
        Kin.Ket(0) = 0
        Kin.Ket(1) = 0
        Kin.Kmon(0) = 0
        Kin.Kmon(1) = 0
        Kin.KminMax(0) = 0
        Kin.KminMax(1) = 0
        Kin.KepidAx = 0
        Kin.KposEpid(0, 0) = 0
        Kin.KposEpid(0, 1) = 0
        Kin.KposEpid(0, 2) = 0
        Kin.KposEpid(0, 3) = 0
        Kin.KposEpid(1, 0) = 0
        Kin.KposEpid(1, 1) = 0
        Kin.KposEpid(1, 2) = 0
        Kin.KposEpid(1, 3) = 0
        Kin.Kethsymb = 0
        Kin.KposUsed(0) = 0
        Kin.KposUsed(1) = 0
        Kin.KepidDays = 0
        Kin.KposPlafon = 0
        Kin.KhasEpid = 0
        Kin.KuseSymb = 0
        Kin.Kprog(0) = CDate("01/01/1900")
        Kin.Kprog(1) = CDate("01/01/1900")
        Kin.Kscode = ""
        Kin.Kspin = ""
        Kin.Ksepid = ""
        Kin.Ksypol = ""
        Kin.Kstype = ""
        Kin.Ksetos = 0
        Kin.Ksmon = 0
        Kin.KsymbLekt = ""
        Kin.KeggHm = 0
        Kin.KeggHours = 0
        Kin.Kefap(0) = ""
        Kin.Kefap(1) = ""
        Kin.Kparat = ""
        Kin.Kkyliom = 0
        Kin.Koikodom = 0
        Kin.Kflag = 0
        Kin.Kmisthos = 0
        Kin.Kepidoma = 0
        Kin.Kaxia3 = 0
        Kin.Kanadrom = 0
        Kin.KanNoEisf = 0
        ' When Kapod is 8, KanEt and KanMon keep their values, while Kanadrom and KanNoEisf above
        ' are still zeroed.
        If Kin.Kapod <> 8 Then
            Kin.KanEt(0) = 0
            Kin.KanEt(1) = 0
            Kin.KanMon(0) = 0
            Kin.KanMon(1) = 0
        End If
        Kin.Kprim = 0
        Kin.KprEt(0) = 0
        Kin.KprEt(1) = 0
        Kin.KprMon(0) = 0
        Kin.KprMon(1) = 0
        Kin.Kisol = 0
        Kin.KisEt(0) = 0
        Kin.KisEt(1) = 0
        Kin.KisMon(0) = 0
        Kin.KisMon(1) = 0
        Kin.Kdaneio = 0
        Kin.KprosDoro = 0
        Kin.KeisfAll = 0
        Kin.IeisfAll = 0
        Kin.IorMhn = 0
        Kin.IorEtos = 0
        Kin.Idaskal = 0
        Kin.I45 = 0
        Kin.IuseKlash = 0
        Kin.KergazXart = 0
        Kin.KergodXart = 0
        Kin.IadEidSk = 0
        Kin.KposDec = 0
        Kin.KposMon = 0
        Kin.KergazOga = 0
        Kin.KergodOga = 0
        Kin.Kfmy(0) = 0
        Kin.Kfmy(1) = 0
        Kin.Keee = 0
        Kin.Kmee(0) = 0
        Kin.Kmee(1) = 0
        Kin.Korom = 0
        Kin.KmoMisth = 0
        Kin.Klockrec = 0
        Kin.KlockApd = 0
        ' LastUpd is set to the OLE Automation zero date rather than being left at its earlier
        ' value.
        Kin.LastUpd = Date.FromOADate(0)
        Kin.KdieHours = 0
        Kin.Ksyntax = 0
        Kin.KanaTyp = 0
        Kin.IasfKlash = 0
        Kin.Iklash = 0
        Kin.Itekna = 0
        Kin.Ichild = 0
        Kin.IsyntFmy = 0
        ' With Iekath back at zero, a later LoadSumsDS call clears and rebuilds the four sums
        ' instead of skipping them.
        Kin.Iekath = 0
        Kin.IyperTekm = 0
        Kin.IyperCalc = 0
        Kin.IasfHm = 0
        Kin.IypalOrom = 0
        Kin.IorioAsf = 0
        Kin.IeisfTekm = 0
        Kin.IamoibTekm = 0
        Kin.Iepox = 0
        Kin.Ieee = 0
        Kin.Imee = 0
        Kin.Iprosayx = 0
        Kin.IactSymb = 0
        Kin.IsymbStart = ""
        Kin.Iplhres = 0
        Kin.Ifull = 0
        Kin.Iweek = 0
        Kin.Ihours = 0
        Kin.IapolTyp = 0
        Kin.Ksympl = 0
        Kin.IgenProyp = 0
        Kin.IkladProyp = 0
        Kin.IapolProyp = 0
        Kin.IsumDays = 0
        Kin.Itsmede = 0
        Kin.Ifor = 0
        Kin.EhmGenDt = ""
        Kin.IcalcType = 0
        Kin.Imk(0) = 0
        Kin.Imk(1) = 0
        Kin.Xmo = 0
        Kin.XlstWeekHours(0) = 0
        Kin.XlstWeekHours(1) = 0
        Kin.Iorario = ""
        Kin.IorarioLekt = ""
        Kin.Iepag = ""
        Kin.IhasXart = False
        Kin.Ikad = ""
        Kin.IkadEid = ""
        Kin.IkadEidLekt = ""
        Kin.IeidAsf = ""
        Kin.IergApod = 0
        Kin.IergHours = 0
        Kin.IergSymb = 0
        Kin.IergTtekm = 0
        Kin.IergAtekm = 0
        Kin.Sapod = 0
        Kin.Sepid = 0
        Kin.Syper = 0
        Kin.Skrat = 0
        Kin.Splhr = 0
        Kin.Ipenth = False
        Kin.MoreThree = 0
        Kin.MoreThreeCovid = 0
        Kin.PrevAsth = 0
        Kin.RestAsf = 0
        Kin.SynAsth = 0
        Kin.SynMhn = 0
        Kin.SynRst = 0
        Kin.SynMhnApol = 0
        Kin.SynRstApol = 0
        Kin.SynYper = 0
        ' The Sum fields and Apods start at zero here, which is the base LoadSumsDS adds its
        ' related-row values onto.
        Kin.SumApod = 0
        Kin.SumEisfAll = 0
        Kin.SumAxia = 0
        Kin.SumForos = 0
        Kin.SumMon = 0
        Kin.BackSumMon = 0
        Kin.IergMonth = 0
        Kin.KapodTakt = 0
        Kin.KapodEk = 0
        Kin.Hmeres = 0
        Kin.Days = 0
        Kin.Hour = 0
        Kin.Phmeres = 0
        Kin.Pdays = 0
        Kin.Phour = 0
        Kin.EpidAx = 0
        Kin.KapiAxia = 0
        Kin.KhmerCh = 0
        Kin.IwrkArg = 0
        Kin.Ixart = 0
        Kin.Orism = 0
        Kin.OthPrg = 0
        Kin.ProgCode = ""
        Kin.Is4d40h = False
        Kin.IsPractice = False
        Kin.Iapenerg = ""
        Kin.Ienerg = ""
        Kin.Iepan = 0
        Kin.IdoroDays = 0
        Kin.IdoroHours = 0
        Kin.Is25Year = False
        Kin.EergTyp = 0
    End Sub

End Module
