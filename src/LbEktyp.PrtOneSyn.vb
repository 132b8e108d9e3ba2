' Splits one result row's days and amounts into up to three portions, then either counts or prints
' one entry per non-empty portion. Fields(5) of RstRslt picks the split rule: types 0 and 10 use
' the values at Count-40 and Count-41 plus fixed amounts from TamIst; type 3 uses a share NATO,
' taken from period dates and Kins counts in 2020 or from Count-40 from 2021 on; types 1 and 2 use
' the two values alone. Period dates come from ErgEnerg and from the EapoDt and EeosDt strings.
' With FixSums the method only lowers Sums and a Skata bucket and increments PageTot. Without it,
' each portion goes to PrtOneKin together with every array built here.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Module LbEktyp
    ''' <summary>
    ''' Sums, Skata and PageTot are changed here only when FixSums is True; the other ByRef
    ''' arguments are read but not assigned. Skata needs at least indexes 0 to 3, because types 1 to
    ''' 3 reach Skata(3) when Fields(4) is 3.
    ''' </summary>
    Private Sub PrtOneSyn(ByRef RstRslt As Recordset, ByRef Prt As Lbprint, ByRef Etos As Short, ByRef Emon As Byte, ByRef EapoDt As String, ByRef EeosDt As String, ByRef Eapod As Integer, ByRef EergazAx As Integer, ByRef EergodAx As Integer, ByRef OneCnt As Short, ByRef Keys As String, ByRef Ekyriak As Byte, ByRef CodEid As String, ByRef Eidasf As String, ByRef MetafDoro As Boolean, ByRef Edays As Integer, ByRef Eeee As Integer, ByRef Epos As Byte, ByRef Emee As Integer, ByRef Eidos As Short, ByRef PageNo As Short, ByRef PageTot As Short, ByVal FixSums As Boolean, ByRef Sums As Integer, ByRef Skata() As Integer, ByVal PrtTeka As Boolean)

        Dim iis As Byte
        Dim Rst As New Recordset
        Dim meraapo, meraeos As Date
        Dim Eenoik As Byte
        Dim Expected As Single
        Dim Dpaket As String
        ' Each array below is indexed by portion 0, 1 and 2, and index 2 is the remainder, so the
        ' entries of Dya1B, Dya2B and Dya3B add up to Eapod, EergazAx and EergodAx. MERESt fills
        ' only indexes 0 and 1 and, being Byte, holds day counts from 0 to 255.
        Dim MERESt(2) As Byte
        Dim Dya1B(2) As Integer
        Dim Dya2B(2) As Integer
        Dim Dya3B(2) As Integer
        Dim Apod1B(2) As Integer
        Dim MeeDp1B(2) As Integer
        Dim mmee1B(2) As Integer
        ' ElehmA(0) and ElehmA(1) hold the period start and end from ErgEnerg, and ElehmA(2) and
        ' ElehmA(3) hold the dates parsed from EapoDt and EeosDt. The zero OLE date marks a date
        ' that is absent.
        Dim ElehmA(3) As Date
        ' NATO is portion 0's share in ten-thousandths, where 10000 means all of it, for type 3
        ' rows. It stays 0 for other types and for type 3 before 2020, which leaves portion 0
        ' empty.
        Dim NATO As Integer
        Dim TrimeraMEE As Boolean
        ' veh(0) and veh(1) are fixed amounts taken out of EergazAx and EergodAx before the
        ' percentage split and then handed back whole to one portion; only types 0 and 10 fill
        ' them.
        Dim veh(1) As Integer

        meraapo = Date.FromOADate(0)
        meraeos = Date.FromOADate(0)
        Eenoik = 0
        Expected = 0

        ' Year and month are checked as one yyyymm number against the bounds, and the row must
        ' also carry 1 at Count-46. The same test is repeated before portion 0 is finished.
        TrimeraMEE = InSynPeriod(RstRslt.Fields(2).Value, RstRslt.Fields(3).Value) And RstRslt.Fields(RstRslt.Fields.Count - 46).Value = 1

        ' ElehmA(3) is outside this loop; it is set together with ElehmA(2) further down.
        For iis = 0 To 2
            MERESt(iis) = 0
            Dya1B(iis) = 0
            Dya2B(iis) = 0
            Dya3B(iis) = 0
            ElehmA(iis) = Date.FromOADate(0)
            Apod1B(iis) = 0
            MeeDp1B(iis) = 0
            mmee1B(iis) = 0
        Next iis

        ' Types 0 and 10 take the period dates from the ErgEnerg row whose Dapenerg starts with
        ' this period's yyyymm; for example, Etos 2020 and Emon 5 give '202005'. Dapenerg and
        ' Denerg are read as yyyymmdd and rebuilt as dd/mm/yyyy for CDate, so parsing depends on a
        ' day-first culture. The query has no ordering, so when several rows match, the first one
        ' returned is used.
        If RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10 Then
            ' Quotes in the Ccode and Ecode values are doubled so that each value stays inside its
            ' SQL string literal.
            Rst.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' And Left(Dapenerg,6)='" & CStr(Etos) & IIf(Emon <= 9, "0" & CStr(Emon), CStr(Emon)) & "' And Dtype=1", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdUnspecified)
            If Rst.RecordCount > 0 Then
                ElehmA(0) = CDate(Mid(Rst.Fields(0).Value, 7, 2) & "/" & Mid(Rst.Fields(0).Value, 5, 2) & "/" & Mid(Rst.Fields(0).Value, 1, 4))
                ElehmA(1) = CDate(Mid(Rst.Fields(1).Value, 7, 2) & "/" & Mid(Rst.Fields(1).Value, 5, 2) & "/" & Mid(Rst.Fields(1).Value, 1, 4))
            End If
            ' Rst is reused for every query, so it must be closed before the next Open.
            Rst.Close()
        End If
        ' Type 3 in 2020 reads every ErgEnerg row up to this month in date order. The first row's
        ' start and the last row's end bound the whole span used for Expected, and the loop below
        ' picks this month's own dates.
        If RstRslt.Fields(5).Value = 3 And Etos = 2020 Then
            Rst.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' And Left(Dapenerg,6)<='" & CStr(Etos) & IIf(Emon <= 9, "0" & CStr(Emon), CStr(Emon)) & "' And Dtype=1 Order By Ccode,Ecode,Dapenerg", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdUnspecified)
            If Rst.RecordCount > 0 Then
                Rst.MoveFirst()
                meraapo = CDate(Mid(Rst.Fields(0).Value, 7, 2) & "/" & Mid(Rst.Fields(0).Value, 5, 2) & "/" & Mid(Rst.Fields(0).Value, 1, 4))
                Rst.MoveLast()
                meraeos = CDate(Mid(Rst.Fields(1).Value, 7, 2) & "/" & Mid(Rst.Fields(1).Value, 5, 2) & "/" & Mid(Rst.Fields(1).Value, 1, 4))
                Rst.MoveFirst()
                Do
                    ' The year and month digits are compared. The row that starts in this month
                    ' supplies this period's dates; if none matches, ElehmA(0) and ElehmA(1) stay
                    ' at the zero date.
                    If Val(Mid(Rst.Fields(0).Value, 1, 6)) = CInt(Etos) * 100 + Emon Then
                        ElehmA(0) = CDate(Mid(Rst.Fields(0).Value, 7, 2) & "/" & Mid(Rst.Fields(0).Value, 5, 2) & "/" & Mid(Rst.Fields(0).Value, 1, 4))
                        ElehmA(1) = CDate(Mid(Rst.Fields(1).Value, 7, 2) & "/" & Mid(Rst.Fields(1).Value, 5, 2) & "/" & Mid(Rst.Fields(1).Value, 1, 4))
                        Exit Do
                    End If
                    Rst.MoveNext()
                Loop While Not Rst.EOF
            End If
            Rst.Close()
            ' Eenoik counts Kins rows for the same Ccode and Ecode in this year, up to and
            ' including Emon, with Kapod 0 or 6. A null count leaves it at 0.
            Rst.Open("Select Count(*) From Kins Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & _
               "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' And Ketos=" & CStr(Etos) & _
               " And Kmonth<=" & CStr(Emon) & " And Kapod In (0,6)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdUnspecified)
            If Not IsDBNull(Rst.Fields(0).Value) Then Eenoik = Rst.Fields(0).Value
            Rst.Close()
            ' Expected is the span in days divided by 30, capped at Eenoik, and NATO is the part
            ' of Eenoik above Expected, in ten-thousandths. Example: the span 1/3/2020 to
            ' 31/8/2020 is 184 days, so Expected is 6.13, and with Eenoik 8, NATO = (8 - 6.13) / 8
            ' * 10000, about 2333. With Eenoik 5 the cap makes NATO 0, and with Eenoik 0 NATO is
            ' not set. With no ErgEnerg rows both dates are zero, so Expected is 1/30.
            Expected = (meraeos.ToOADate() - meraapo.ToOADate() + 1) / 30
            If Eenoik < Expected Then Expected = Eenoik
            If Eenoik > 0 Then NATO = RoundNum((Eenoik - Expected) / Eenoik * 10000, 0)
        End If

        ' From 2021 on, a type 3 row's share is 10000 minus the Count-40 value, the same factor
        ' that types 1 and 2 use for portion 0; for example, 2500 gives 7500.
        If RstRslt.Fields(5).Value = 3 And Etos >= 2021 Then NATO = 10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value

        ' For a 2020 row whose Fields(3) is 6, the period start is moved to no earlier than
        ' 15/06/2020; a zero ElehmA(0) is raised to that date as well.
        If RstRslt.Fields(3).Value = 6 And Etos = 2020 And ElehmA(0) < CDate("15/06/2020") Then ElehmA(0) = CDate("15/06/2020")

        ElehmA(2) = Date.FromOADate(0)
        ElehmA(3) = Date.FromOADate(0)
        ' EapoDt and EeosDt are read as ddmmyyyy, so '15062020' becomes 15/06/2020. A blank string
        ' leaves the zero date.
        If Trim(EapoDt) <> "" Then ElehmA(2) = CDate(Mid(EapoDt, 1, 2) & "/" & Mid(EapoDt, 3, 2) & "/" & Mid(EapoDt, 5, 4))
        If Trim(EeosDt) <> "" Then ElehmA(3) = CDate(Mid(EeosDt, 1, 2) & "/" & Mid(EeosDt, 3, 2) & "/" & Mid(EeosDt, 5, 4))
        ' Every type except 0 and 3 first puts all days and amounts in portion 0. Types 1, 2 and
        ' 10 overwrite this below, so a row of any other type keeps everything in portion 0 and
        ' yields at most one entry.
        If RstRslt.Fields(5).Value <> 0 And RstRslt.Fields(5).Value <> 3 Then
            MERESt(0) = Edays
            Dya1B(0) = Eapod
            Dya2B(0) = EergazAx
            Dya3B(0) = EergodAx
            MeeDp1B(0) = Emee
        End If

        If RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10 Then

            Dpaket = ""
            veh(0) = 0
            veh(1) = 0

            ' Fixed amounts are looked up only when the Count-44 value is 1 to 3. The first four
            ' characters of the Count-34 field, trimmed, select the Tam code, and TamIst rows up
            ' to this year are scanned from the newest back.
            If RstRslt.Fields(RstRslt.Fields.Count - 44).Value >= 1 And RstRslt.Fields(RstRslt.Fields.Count - 44).Value <= 3 Then
                Rst.Open("Select Ietos,Imonth,Iconst1,Iconst2,Dpaket From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 34).Value, 1, 4)), "'", "''") & "' And TamIst.Ietos<=" & CStr(Etos) & " Order By TamIst.Icode,TamIst.Ietos,TamIst.Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdUnspecified)
                If Rst.RecordCount > 0 Then
                    Rst.MoveLast()
                    Do
                        ' Rows come ordered by year then month, and all have Ietos <= Etos, so
                        ' this stops at the latest row whose year and month are not after the
                        ' period. If every row is after it, veh and Dpaket stay 0 and "".
                        If Rst.Fields(0).Value < Etos Or Rst.Fields(1).Value <= Emon Then
                            Exit Do
                        End If
                        Rst.MovePrevious()
                    Loop While Not Rst.BOF
                    If Not Rst.BOF Then
                        veh(0) = Rst.Fields(2).Value
                        veh(1) = Rst.Fields(3).Value
                        Dpaket = Trim(Rst.Fields(4).Value)
                    End If
                End If
                Rst.Close()
            End If
            '---Metafora
            MERESt(0) = RoundNum(Edays * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            MERESt(1) = Edays - MERESt(0)
            '---Kyria
            Dya1B(0) = RoundNum(Eapod * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            Dya1B(1) = RoundNum((Eapod - Dya1B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya1B(2) = Eapod - Dya1B(0) - Dya1B(1)
            '---Arxegetos & Microtero
            Dya2B(0) = RoundNum((EergazAx - veh(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            If Dya2B(0) <> 0 Then
                Dya2B(1) = RoundNum((EergazAx - Dya2B(0) - veh(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Else
                Dya2B(1) = RoundNum((EergazAx - veh(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            End If
            If Dya2B(0) <> 0 Then
                Dya2B(0) = Dya2B(0) + veh(0)
            Else
                Dya2B(1) = Dya2B(1) + veh(0)
            End If
            Dya2B(2) = EergazAx - Dya2B(0) - Dya2B(1)
            '---Arxegetos & Microtero
            Dya3B(0) = RoundNum((EergodAx - veh(1)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            If Dya3B(0) <> 0 Then
                Dya3B(1) = RoundNum((EergodAx - Dya3B(0) - veh(1)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Else
                Dya3B(1) = RoundNum((EergodAx - veh(1)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            End If
            If Dya3B(0) <> 0 Then
                Dya3B(0) = Dya3B(0) + veh(1)
            Else
                Dya3B(1) = Dya3B(1) + veh(1)
            End If
            Dya3B(2) = EergodAx - Dya3B(0) - Dya3B(1)

            ' Without TrimeraMEE, Emee is shared between portions 0 and 1 in the ratio of Dya1B(0)
            ' to Dya1B(1); for example, Emee 300 over 750 and 150 gives 250 and 50. When both are
            ' 0, neither portion gets any. Portion 2 then gets its own amount, which is taken off
            ' the totals.
            If TrimeraMEE = False Then
                If Dya1B(0) + Dya1B(1) <> 0 Then
                    MeeDp1B(0) = RoundNum(Emee * (Dya1B(0) / (Dya1B(0) + Dya1B(1))), 0)
                    MeeDp1B(1) = Emee - MeeDp1B(0)
                End If
                ' For June 2020, portion 2 is 60 percent of Dya3B(2) at rate 60; in every other
                ' period it is Dya2B(2) plus Dya3B(2) at rate 100.
                If Emon = 6 And Etos = 2020 Then
                    mmee1B(2) = 60
                    MeeDp1B(2) = RoundNum(Dya3B(2) * 0.6, 0)
                Else
                    mmee1B(2) = 100
                    MeeDp1B(2) = Dya2B(2) + Dya3B(2)
                End If
                ' Types 0 and 10 always take the portion 2 amount from Skata(0), whereas types 1,
                ' 2 and 3 choose the bucket from Fields(4).
                If FixSums = True Then
                    Sums = Sums - MeeDp1B(2)
                    Skata(0) = Skata(0) - MeeDp1B(2)
                End If
            Else
                ' Under TrimeraMEE, portion 1 gets Dya3B(1) and portion 2 gets Dya2B(2) plus
                ' Dya3B(2), both at rate 100, and both are taken off the totals. Portion 0 is
                ' settled after the type branches.
                mmee1B(1) = 100
                MeeDp1B(1) = Dya3B(1)
                mmee1B(2) = 100
                MeeDp1B(2) = Dya2B(2) + Dya3B(2)
                If FixSums = True Then
                    Sums = Sums - MeeDp1B(1) - MeeDp1B(2)
                    Skata(0) = Skata(0) - MeeDp1B(1) - MeeDp1B(2)
                End If
            End If
        End If

        ' Type 3 uses NATO directly as portion 0's share and has no fixed veh amounts; portions 1
        ' and 2 still split by the Count-41 value. Example: NATO 2333 on Eapod 1000 puts about 233
        ' in portion 0.
        If RstRslt.Fields(5).Value = 3 Then
            MERESt(0) = RoundNum(Edays * (NATO / 10000), 0)
            MERESt(1) = Edays - MERESt(0)
            Dya1B(0) = RoundNum(Eapod * (NATO / 10000), 0)
            Dya1B(1) = RoundNum((Eapod - Dya1B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya1B(2) = Eapod - Dya1B(0) - Dya1B(1)
            '---Arxegetos & Microtero
            Dya2B(0) = RoundNum(EergazAx * (NATO / 10000), 0)
            Dya2B(1) = RoundNum((EergazAx - Dya2B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya2B(2) = EergazAx - Dya2B(0) - Dya2B(1)
            '---Arxegetos & Microtero
            Dya3B(0) = RoundNum(EergodAx * (NATO / 10000), 0)
            Dya3B(1) = RoundNum((EergodAx - Dya3B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya3B(2) = EergodAx - Dya3B(0) - Dya3B(1)
            If TrimeraMEE = False Then
                If Dya1B(0) + Dya1B(1) <> 0 Then
                    MeeDp1B(0) = RoundNum(Emee * (Dya1B(0) / (Dya1B(0) + Dya1B(1))), 0)
                    MeeDp1B(1) = Emee - MeeDp1B(0)
                End If
                mmee1B(2) = 100
                MeeDp1B(2) = Dya2B(2) + Dya3B(2)
                If FixSums = True Then
                    Sums = Sums - MeeDp1B(2)
                    ' Fields(4) values 1 to 3 use Skata(1) to Skata(3), values 10 and 11 map to
                    ' Skata(1) and Skata(2) by subtracting 9, and any other value uses Skata(0).
                    ' And binds tighter than Or, so the test reads as (1 to 3) or (10 to 11).
                    If RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3 Or RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11 Then
                        Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) = Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) - MeeDp1B(2)
                    Else
                        Skata(0) = Skata(0) - MeeDp1B(2)
                    End If
                End If
            Else
                mmee1B(1) = 100
                MeeDp1B(1) = Dya3B(1)
                mmee1B(2) = 100
                MeeDp1B(2) = Dya2B(2) + Dya3B(2)
                If FixSums = True Then
                    Sums = Sums - MeeDp1B(1) - MeeDp1B(2)
                    If RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3 Or RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11 Then
                        Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) = Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) - MeeDp1B(1) - MeeDp1B(2)
                    Else
                        Skata(0) = Skata(0) - MeeDp1B(1) - MeeDp1B(2)
                    End If
                End If
            End If

        End If
        ' Type 1 splits like types 0 and 10 but has no fixed amounts and no June 2020 rule, and it
        ' picks the Skata bucket from Fields(4).
        If RstRslt.Fields(5).Value = 1 Then
            MERESt(0) = RoundNum(Edays * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            MERESt(1) = Edays - MERESt(0)
            Dya1B(0) = RoundNum(Eapod * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            Dya1B(1) = RoundNum((Eapod - Dya1B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya1B(2) = Eapod - Dya1B(0) - Dya1B(1)
            '---Arxegetos & Microtero
            Dya2B(0) = RoundNum(EergazAx * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            Dya2B(1) = RoundNum((EergazAx - Dya2B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya2B(2) = EergazAx - Dya2B(0) - Dya2B(1)
            '---Arxegetos & Microtero
            Dya3B(0) = RoundNum(EergodAx * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            Dya3B(1) = RoundNum((EergodAx - Dya3B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya3B(2) = EergodAx - Dya3B(0) - Dya3B(1)
            If TrimeraMEE = False Then
                If Dya1B(0) + Dya1B(1) <> 0 Then
                    MeeDp1B(0) = RoundNum(Emee * (Dya1B(0) / (Dya1B(0) + Dya1B(1))), 0)
                    MeeDp1B(1) = Emee - MeeDp1B(0)
                End If
                mmee1B(2) = 100
                MeeDp1B(2) = Dya2B(2) + Dya3B(2)
                If FixSums = True Then
                    Sums = Sums - MeeDp1B(2)
                    If RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3 Or RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11 Then
                        Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) = Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) - MeeDp1B(2)
                    Else
                        Skata(0) = Skata(0) - MeeDp1B(2)
                    End If
                End If

            Else
                mmee1B(1) = 100
                MeeDp1B(1) = Dya3B(1)
                mmee1B(2) = 100
                MeeDp1B(2) = Dya2B(2) + Dya3B(2)
                If FixSums = True Then
                    Sums = Sums - MeeDp1B(1) - MeeDp1B(2)
                    If RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3 Or RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11 Then
                        Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) = Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) - MeeDp1B(1) - MeeDp1B(2)
                    Else
                        Skata(0) = Skata(0) - MeeDp1B(1) - MeeDp1B(2)
                    End If
                End If
            End If

        End If
        ' Type 2 runs the same steps as type 1.
        If RstRslt.Fields(5).Value = 2 Then
            MERESt(0) = RoundNum(Edays * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            MERESt(1) = Edays - MERESt(0)
            Dya1B(0) = RoundNum(Eapod * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            Dya1B(1) = RoundNum((Eapod - Dya1B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya1B(2) = Eapod - Dya1B(0) - Dya1B(1)
            '---Arxegetos & Microtero
            Dya2B(0) = RoundNum(EergazAx * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            Dya2B(1) = RoundNum((EergazAx - Dya2B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya2B(2) = EergazAx - Dya2B(0) - Dya2B(1)
            '---Arxegetos & Microtero
            Dya3B(0) = RoundNum(EergodAx * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            Dya3B(1) = RoundNum((EergodAx - Dya3B(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Dya3B(2) = EergodAx - Dya3B(0) - Dya3B(1)
            If TrimeraMEE = False Then
                If Dya1B(0) + Dya1B(1) <> 0 Then
                    MeeDp1B(0) = RoundNum(Emee * (Dya1B(0) / (Dya1B(0) + Dya1B(1))), 0)
                    MeeDp1B(1) = Emee - MeeDp1B(0)
                End If
                mmee1B(2) = 100
                MeeDp1B(2) = Dya2B(2) + Dya3B(2)
                If FixSums = True Then
                    Sums = Sums - MeeDp1B(2)
                    If RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3 Or RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11 Then
                        Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) = Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) - MeeDp1B(2)
                    Else
                        Skata(0) = Skata(0) - MeeDp1B(2)
                    End If
                End If


            Else
                mmee1B(1) = 100
                MeeDp1B(1) = Dya3B(1)
                mmee1B(2) = 100
                MeeDp1B(2) = Dya2B(2) + Dya3B(2)
                If FixSums = True Then
                    Sums = Sums - MeeDp1B(1) - MeeDp1B(2)

                    If RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3 Or RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11 Then
                        Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) = Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) - MeeDp1B(1) - MeeDp1B(2)
                    Else
                        Skata(0) = Skata(0) - MeeDp1B(1) - MeeDp1B(2)
                    End If
                End If
            End If

        End If

        If Dya1B(0) <> 0 Then
            ' Under TrimeraMEE, portion 0's contribution becomes Dya3B(0) at rate 100 and is
            ' taken off the totals; otherwise portion 0 gets Eeee and Epos.
            If TrimeraMEE Then
                '---Arxegetos & Microtero
                MeeDp1B(0) = Dya3B(0)
                mmee1B(0) = 100
                If FixSums = True Then
                    ' This subtraction chooses the Skata bucket from Fields(4) for every type,
                    ' including 0 and 10, unlike the portion 2 subtraction for those types.
                    Sums = Sums - Dya3B(0)
                    If RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3 Or RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11 Then
                        Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) = Skata(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value)) - Dya3B(0)
                    Else
                        Skata(0) = Skata(0) - Dya3B(0)
                    End If
                End If
            Else
                Apod1B(0) = Eeee
                mmee1B(0) = Epos
            End If
        End If
        ' When portion 0 is empty, Eeee moves to portion 1. Epos moves too, unless TrimeraMEE has
        ' already fixed portion 1's rate at 100. Apod1B(2) is never set and stays 0.
        If Dya1B(0) = 0 And Dya1B(1) <> 0 Then
            Apod1B(1) = Eeee
            If TrimeraMEE = False Then
                mmee1B(1) = Epos
            End If
        End If
        '-------------------------------------
        For iis = 0 To 2
            If Dya1B(iis) <> 0 Then
                If FixSums Then
                    PageTot += 1
                End If
                If FixSums = False Then
                    PrtOneKin(RstRslt, Prt, FixSums, ElehmA, iis, Keys, Etos, Emon, OneCnt, Ekyriak, CodEid, Eidasf, MetafDoro, PageNo, PageTot, MERESt, Dya1B, Dya2B, Dya3B, Apod1B, MeeDp1B, mmee1B, TrimeraMEE, Dpaket, PrtTeka)
                End If
            End If
        Next iis
        '-------------------------------------
    End Sub
End Module
