' Fills a Kinrec from the current row of RstRslt, reading fields by ordinal position. The record
' is first reset by ZeroKinRec, then a core set of fields is loaded, and the method returns early
' unless LoadAll is set. A full load reads many more fields and calls helper loaders in an order
' where each relies on fields set just before it. It then rewrites the Ksepid digit string and may
' initialise wage data. It ends with two lookups through MisCon, into KinsHmer and ErgRest.
Option Strict Off
Option Explicit On

Imports Excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports ADODB
Imports System.Reflection
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System.Runtime.CompilerServices

Partial Module Lbprog
  Public Sub LoadKinErg(ByRef Kin As Kinrec, ByRef RstRslt As Recordset, ByVal LoadAll As Boolean, ByVal Show As Boolean, ByVal LoadAdeia As Boolean,
                        ByVal CheckYpo As Boolean, ByVal Force As Boolean)
    Dim I As Short, J As Short, Months As Short
    Dim EM As String
    Dim Rst As Recordset = New Recordset
    ' Any field this method does not assign keeps the value ZeroKinRec gave it.
    ZeroKinRec(Kin, True)
    Kin.IypalOrom = RstRslt.Fields(58).Value
    Kin.Ikad = RstRslt.Fields(55).Value
    ' Characters 1-2, 3-4 and 5-8 are joined with slashes and passed to CDate, so how the result
    ' is read depends on the current culture; a blank value or eight zeros leaves Kprog as reset.
    If Trim(RstRslt.Fields(136).Value) <> "" And RstRslt.Fields(136).Value <> StrDup(8, "0") Then Kin.Kprog(0) = CDate(Mid(RstRslt.Fields(136).Value, 1, 2) & "/" & Mid(RstRslt.Fields(136).Value, 3, 2) & "/" & Mid(RstRslt.Fields(136).Value, 5, 4))
    If Trim(RstRslt.Fields(137).Value) <> "" And RstRslt.Fields(137).Value <> StrDup(8, "0") Then Kin.Kprog(1) = CDate(Mid(RstRslt.Fields(137).Value, 1, 2) & "/" & Mid(RstRslt.Fields(137).Value, 3, 2) & "/" & Mid(RstRslt.Fields(137).Value, 5, 4))

    Kin.Kepid = RstRslt.Fields(95).Value
    ' Kepid must be set, and Kpetos and Kpmon cleared, before LoadKinEpid runs.
    Kin.Kpetos = 0 : Kin.Kpmon = 0 : LoadKinEpid(Kin)
    Kin.Kposo = RstRslt.Fields(96).Value
    Kin.Ket(0) = RstRslt.Fields(97).Value
    Kin.Ket(1) = RstRslt.Fields(98).Value
    Kin.Kmon(0) = RstRslt.Fields(99).Value
    Kin.Kmon(1) = RstRslt.Fields(100).Value
    Kin.KminMax(0) = RstRslt.Fields(101).Value
    Kin.KminMax(1) = RstRslt.Fields(102).Value
    ' When LoadAll is False, only the fields above are loaded.
    If Not LoadAll Then Exit Sub
    Kin.Ccode = RstRslt.Fields(0).Value
    Kin.Ecode = RstRslt.Fields(1).Value
    Kin.Koikodom = RstRslt.Fields(37).Value : Kin.Kkyliom = RstRslt.Fields(39).Value
    Kin.IasfKlash = RstRslt.Fields(69).Value : Kin.Period = RstRslt.Fields(64).Value
    If Kin.IasfKlash <> 0 Then
      ' A Klashmon of 0, or a month before Klashmon, selects row 0 of Klash, otherwise row 1; for
      ' example, with Klashmon 7, month 5 gives row 0 and month 7 gives row 1.
      If Kin.Kmonth < GlParam.Klashmon Or GlParam.Klashmon = 0 Then
        Kin.Iklash = GlParam.Klash(0, Kin.IasfKlash)
      Else
        Kin.Iklash = GlParam.Klash(1, Kin.IasfKlash)
      End If
    End If
    Kin.Otriet = RstRslt.Fields(38).Value
    Kin.Itekna = RstRslt.Fields(45).Value : Kin.Ichild = RstRslt.Fields(47).Value
    Kin.IsyntFmy = RstRslt.Fields(46).Value : Kin.Iekath = RstRslt.Fields(51).Value
    ' Kapod 9 to 11 forces Iekath to 3, whatever field 51 holds.
    If Kin.Kapod >= 9 And Kin.Kapod <= 11 Then Kin.Iekath = 3
    Kin.IyperTekm = RstRslt.Fields(52).Value
    Kin.IyperCalc = RstRslt.Fields(53).Value
    If Kin.Kapod = 0 Then Kin.Kprokat(0) = RstRslt.Fields(54).Value
    Kin.IasfHm = RstRslt.Fields(57).Value
    Kin.IapolTyp = RstRslt.Fields(127).Value
    Kin.Itsmede = RstRslt.Fields(131).Value
    ' Itsmede stays 1 only when year Ketos and month Kmonth fall between Kprog(0) and Kprog(1),
    ' inclusive, compared by year then month.
    If Kin.Itsmede = 1 And Not ((Year(Kin.Kprog(0)) < Kin.Ketos Or Year(Kin.Kprog(0)) = Kin.Ketos And Month(Kin.Kprog(0)) <= Kin.Kmonth) And (Year(Kin.Kprog(1)) > Kin.Ketos Or Year(Kin.Kprog(1)) = Kin.Ketos And Month(Kin.Kprog(1)) >= Kin.Kmonth)) Then Kin.Itsmede = 0
    Kin.Ifor = RstRslt.Fields(140).Value
    ' Field 18 keeps the year at characters 5-8, the month at 3-4 and the day at 1-2; here they
    ' are reordered to year, month, day.
    Kin.EhmGenDt = Mid(RstRslt.Fields(18).Value, 5, 4) & Mid(RstRslt.Fields(18).Value, 3, 2) & Mid(RstRslt.Fields(18).Value, 1, 2)
    Kin.IorioAsf = RstRslt.Fields(66).Value
    Kin.IeisfTekm = RstRslt.Fields(67).Value : Kin.IamoibTekm = RstRslt.Fields(68).Value
    Kin.Iepox = RstRslt.Fields(70).Value : Kin.Ieee = RstRslt.Fields(71).Value
    Kin.Imee = RstRslt.Fields(72).Value
    Kin.Iprosayx = RstRslt.Fields(73).Value
    If Kin.Kapod = 3 And Kin.IypalOrom = 2 Then Kin.Iprosayx = 0
    If Kin.Kapod = 6 And Appl.Quanetia Then Kin.Iprosayx = 0
    Kin.IactSymb = RstRslt.Fields(74).Value
    Kin.Iplhres = RstRslt.Fields(87).Value
    Kin.Ifull = RstRslt.Fields(88).Value
    Kin.Iweek = RstRslt.Fields(89).Value
    Kin.Ihours = RstRslt.Fields(90).Value
    Kin.I45 = RstRslt.Fields(153).Value
    Kin.IsymbStart = RstRslt.Fields(80).Value
    Kin.IgenProyp = RstRslt.Fields(91).Value
    Kin.IkladProyp = RstRslt.Fields(92).Value
    Kin.IapolProyp = RstRslt.Fields(93).Value
    Kin.Imk(0) = RstRslt.Fields(79).Value : Kin.Imk(1) = Kin.Imk(0)
    Kin.Iorario = RstRslt.Fields(65).Value
    LoadKinOrario(Kin, True)
    Kin.IkadEid = RstRslt.Fields(56).Value
    LoadKinKadEid(Kin)
    Kin.Iepag = RstRslt.Fields(59).Value
    Kin.IeidAsf = RstRslt.Fields(63).Value
    Kin.IeisfAll = RstRslt.Fields(144).Value
    Kin.IorMhn = RstRslt.Fields(145).Value : Kin.IorEtos = RstRslt.Fields(146).Value
    Kin.Idaskal = RstRslt.Fields(147).Value
    ' Only the first character of field 16 is used; Val gives 0 if it is not a digit.
    Kin.IuseKlash = Val(Mid(RstRslt.Fields(16).Value, 1, 1))
    Kin.IwrkArg = RstRslt.Fields(150).Value
    Kin.Ixart = RstRslt.Fields(152).Value
    Kin.Kypo = RstRslt.Fields(40).Value
    LoadKinYpo(Kin, CheckYpo)
    Kin.Orism = RstRslt.Fields(141).Value
    Kin.EergTyp = RstRslt.Fields(164).Value
    Kin.IsPractice = RstRslt.Fields(161).Value = 2
    ' Values 0 and 1 are copied as they are. Value 2 picks, per month, from a mask in field 104 at
    ' position Kmonth, where "1" gives 0 and anything else gives 1. Value 3 maps to 2, and any
    ' other value leaves IcalcType as reset.
    Select Case RstRslt.Fields(103).Value
      Case 0, 1 : Kin.IcalcType = RstRslt.Fields(103).Value
      Case 2
        If Mid(RstRslt.Fields(104).Value, Kin.Kmonth, 1) = "1" Then Kin.IcalcType = 0 Else Kin.IcalcType = 1
      Case 3 : Kin.IcalcType = 2
    End Select
    ' A single loop serves arrays with different ranges: Ktakt over 0-11 and from Max4d40hDays
    ' upward, epid slots 0-4, period flags 0-14 and Tam codes 0-11.
    For I = 0 To 19
      If I <= 11 Or I >= Max4d40hDays Then Kin.Ktakt(I) = 1
      If I <= 4 And Kin.Kapod <> 8 Then
        Kin.IepidCod(I) = Trim(Mid(RstRslt.Fields(81).Value, (I * 4 + 1), 4))
        Kin.IepidAxia(I) = RstRslt.Fields(I + 82).Value
        ' LoadKinEpi runs with True before the Kepid copies are made and with False after them.
        LoadKinEpi(Kin, I, True)
        Kin.KepidCod(I) = Kin.IepidCod(I)
        If Kin.Koikodom = 0 Then Kin.KepidAxia(I) = Kin.IepidAxia(I)
        LoadKinEpi(Kin, I, False)
      End If
      If I <= 14 Then
        ' Each "1" in field 64 adds 10 to IergMonth, except positions 13 and 15 (I=12, 14), which
        ' add 5; for example, flags at positions 1, 2 and 13 give 25.
        If Mid(RstRslt.Fields(64).Value, I + 1, 1) = "1" Then
          Select Case I
            Case 12, 14 : Kin.IergMonth = Kin.IergMonth + 5
            Case Else : Kin.IergMonth = Kin.IergMonth + 10
          End Select
        End If
      End If
      If I <= 11 Then
        Kin.KtamCod(I) = Trim(Mid(RstRslt.Fields(60).Value, (I * 4 + 1), 4))
        LoadKinTam(Kin, I)
      End If
    Next I
    If Mid(RstRslt.Fields(64).Value, Max4d40hDays, 1) = "1" Then Kin.IergMonth = Kin.IergMonth + 10
    If Kin.Kapod <> 8 Then
      Kin.Kscode = RstRslt.Fields(75).Value : Kin.Kspin = RstRslt.Fields(76).Value
    End If
    LoadKinRest(Kin, True, Show, LoadAdeia, True)
    If Kin.Kapod = 0 Or Kin.Kapod = 3 Or Kin.Kapod = 6 Then CalcMonPerc(Kin)
    LoadKinErgApod(Kin)
    ' Adds the day count stored in field 94 to the result of SumDays.
    Kin.IsumDays = RstRslt.Fields(94).Value + SumDays(Kin.Ccode, Kin.Ecode, Kin.Iproslipsi(0), Kin.IsymbStart, Kin.Ketos, Kin.Kmonth, False, False, False, Kin.IorMhn, Kin.IorEtos, True)
    If Kin.Kapod <> 8 Then
      Kin.Ksepid = RstRslt.Fields(77).Value : Kin.Ksypol = RstRslt.Fields(78).Value
      ' For codes 0074 and 0998 with Kapod 1 to 3, only the first character is kept and the other
      ' 29 become zeros.
      If (Kin.Kscode = "0074" Or Kin.Kscode = "0998") And Kin.Kapod >= 1 And Kin.Kapod <= 3 Then
        Kin.Ksepid = Mid(Kin.Ksepid, 1, 1) & StrDup(9 + 10 + 10, "0")
        Kin.Ksypol = Mid(Kin.Ksypol, 1, 1) & StrDup(9 + 10 + 10, "0")
      End If
      LoadKinSymb(Kin, True, Show, True, False)
      ' Option Strict Off lets each character be compared with 1 as a number; a digit of 0 or 1 at
      ' an "Μ" position becomes "0".
      For I = 28 To 1 Step -1
        If Mid(Kin.Kstype, I, 1) = "Μ" And Mid(Kin.Ksepid, I, 1) <= 1 Then Mid(Kin.Ksepid, I, 1) = "0"
      Next I
      ' Scanning from position 28 down, an "Μ" position at 0 or 1 gathers the digits of its
      ' KsymbEpiLekt entry into J and notes an "@" or "*" marker. Field 19 must match the marker:
      ' "@" needs 1, "*" needs 0, and no marker always passes. If J is at most IsumDays/300, the
      ' position becomes "1" and the loop stops, so lower positions are left untouched; for
      ' example, J=5 with IsumDays 1800 passes, since 5 <= 6.
      For I = 28 To 1 Step -1
        If Mid(Kin.Kstype, I, 1) = "Μ" Then
          If Mid(Kin.Ksepid, I, 1) <= 1 Then
            J = 0 : Months = 1 : EM = ""
            Do While Months <= 13
              If Mid(Kin.KsymbEpiLekt(I - 1), Months, 1) >= "0" And Mid(Kin.KsymbEpiLekt(I - 1), Months, 1) <= "9" Then J = J * 10 + Val(Mid(Kin.KsymbEpiLekt(I - 1), Months, 1))
              If Mid(Kin.KsymbEpiLekt(I - 1), Months, 1) = "@" Or Mid(Kin.KsymbEpiLekt(I - 1), Months, 1) = "*" Then EM = Mid(Kin.KsymbEpiLekt(I - 1), Months, 1)
              Months = Months + 1
            Loop
            If J <= Kin.IsumDays / 300 And (EM = "" Or (EM = "@" And RstRslt.Fields(19).Value = 1) Or (EM = "*" And RstRslt.Fields(19).Value = 0)) Then
              Mid(Kin.Ksepid, I, 1) = "1" : Exit For
            End If
          Else
            ' Digits above 1 at "Μ" positions are lowered by 2; for example, "3" becomes "1".
            Mid(Kin.Ksepid, I, 1) = Val(CStr(Mid(Kin.Ksepid, I, 1) - 2))
          End If
        End If
      Next I
    End If
    Kin.Ipenth = ((Kin.Ifull = 1 And Kin.Iplhres = 1 And Ergasimes(Kin) <= 5) Or (Kin.Ifull = 0 And Kin.Iplhres = 1 And Kin.Iweek >= 3)) And Kin.IypalOrom <> 2
    ' Wage data is initialised only for Kapod 0 or 6 with IcalcType 0 or 1 and Koikodom 0; the 31
    ' Khmerol entries are then saved into Ohmerol.
    If (Kin.Kapod = 0 Or Kin.Kapod = 6) And Kin.IcalcType <= 1 And Kin.Koikodom = 0 Then
      InitMisth(Kin, RstRslt, True, True, Force)
      For I = 0 To 30
        Kin.Ohmerol(I) = Kin.Khmerol(I)
      Next I
    End If
    If Show Then
      ' Both messages fire only when field 18's year plus 25 equals Ketos. Message 138 is for a
      ' field month one past Kmonth, and 123 is for a field month equal to Kmonth.
      If Val(Mid(RstRslt.Fields(18).Value, 3, 2)) - 1 = Kin.Kmonth And Val(Mid(RstRslt.Fields(18).Value, 5, 4)) + 25 = Kin.Ketos And Kin.IypalOrom <= 2 Then ErrMess(138, "", "", 0)
      If Val(Mid(RstRslt.Fields(18).Value, 3, 2)) = Kin.Kmonth And Val(Mid(RstRslt.Fields(18).Value, 5, 4)) + 25 = Kin.Ketos And Kin.IypalOrom <= 2 Then ErrMess(123, "", "", 0)
    End If
    ' True when the 25-year point falls in Ketos at a month of Kmonth or later, or in a later
    ' year, and only for IypalOrom of 2 or below, or 4.
    Kin.Is25Year = (Val(Mid(RstRslt.Fields(18).Value, 3, 2)) >= Kin.Kmonth And Val(Mid(RstRslt.Fields(18).Value, 5, 4)) + 25 = Kin.Ketos Or Val(Mid(RstRslt.Fields(18).Value, 5, 4)) + 25 > Kin.Ketos) And (Kin.IypalOrom <= 2 Or Kin.IypalOrom = 4)
    If Kin.Kapod = 0 Then
      ' The previous month is read from KinsHmer, and for January that is December of the prior
      ' year.
      If Kin.Kmonth > 1 Then
        Rst.Open("Select XlstWeekHours From KinsHmer Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth - 1, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
      Else
        Rst.Open("Select XlstWeekHours From KinsHmer Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Xetos=" & Kin.Ketos - 1 & " And Xmonth=12", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
      End If
      ' If no row is found, XlstWeekHours(0) keeps its reset value.
      If Rst.RecordCount > 0 Then Kin.XlstWeekHours(0) = Rst.Fields(0).Value
      Rst.Close()
    End If

    ' Doubling single quotes keeps the codes from ending the SQL string literal; ProgCode is set
    ' only when a row exists.
    Rst.Open("Select ProgCode From ErgRest Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
    If Rst.RecordCount > 0 Then Kin.ProgCode = Trim(Rst.Fields(0).Value)
    Rst.Close() : Rst = Nothing
  End Sub
End Module
