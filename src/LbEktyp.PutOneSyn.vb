' Splits one result row's totals into up to three buckets (indices 0, 1, 2) and passes each bucket
' with a nonzero Dapod to PutOneKin. Before that, it may write an employer header line to file
' number 1. Field 5 of RstRslt chooses the split: the percentages in columns Count - 40 and Count
' - 41, a ratio Posoror taken from ErgEnerg and Kins, or no split at all. Each split puts the
' remainder in its last bucket, so the buckets add back to the input total. Oerg is passed by
' reference so the header is written only when the code in field 1 changes from one call to the
' next.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module LbEktyp
	
    ''' <summary>
    ''' The E-prefixed arguments are the row's totals before splitting. Oerg carries the last
    ''' employer code between calls, and PrtTeka is only forwarded to PutOneKin. Eidos is accepted
    ''' but not read here.
    ''' </summary>
    Private Sub PutOneSyn(ByRef RstRslt As ADODB.Recordset, ByRef Oerg As String, ByRef Etos As Short, ByRef Emon As Byte, ByRef EapoDt As String, ByRef EeosDt As String, ByRef Eapod As Integer, ByRef EergazAx As Integer, ByRef EergodAx As Integer, ByRef Ekyriak As Byte, ByRef CodEid As String, ByRef Eidasf As String, ByRef MetafDoro As Boolean, ByRef Edays As Integer, ByRef Eeee As Integer, ByRef Epos As Byte, ByRef Emee As Integer, ByRef Eidos As Short, ByVal PrtTeka As Boolean)
        ' One recordset is reused for several queries. Each Open is paired with a Close before the
        ' next Open, because ADO refuses to open a recordset that is already open.
        Dim RstErgEnerg As New ADODB.Recordset
        ' OADate 0 serves as the "not set" date. If ErgEnerg has no rows, SumApo and SumEos keep
        ' this value.
        Dim SumApo, SumEos As Date : SumApo = Date.FromOADate(0) : SumEos = Date.FromOADate(0)
        Dim Pdteka As Byte : Pdteka = 0
        Dim Pfteka As Single : Pfteka = 0
        Dim Pdoror(2) As Byte, Posoror As Integer
        Dim D(1) As Date : D(0) = Date.FromOADate(0) : D(1) = Date.FromOADate(0)
        Dim Dapod(2), EnergazAx(2), EnergodAx(2), NmeeT(2) As Integer
        Dim NEee(2), NPos(2) As Integer
        ' Slots 0 and 1 come from ErgEnerg's Dapenerg and Denerg columns. Slots 2 and 3 come from
        ' the EapoDt and EeosDt arguments.
        Dim IapoDt(3) As Date
        Dim N As Byte, F As Short
        Dim Dapoapt As String, Napod(1) As Integer
        Dim teka As Boolean

        ' Most columns are addressed by offset from the end of the field list, so adding or
        ' removing a trailing column in the query shifts every Count - n index here. Year and
        ' month are checked as one yyyymm number against GlComp.CsynApo and CsynEos.
        teka = InSynPeriod(RstRslt.Fields(2).Value, RstRslt.Fields(3).Value) And RstRslt.Fields(RstRslt.Fields.Count - 46).Value = 1
        ' IapoDt(3) is outside this loop's range and is cleared later with IapoDt(2).
        For N = 0 To 2
            Pdoror(N) = 0 : Dapod(N) = 0 : EnergazAx(N) = 0 : EnergodAx(N) = 0 : IapoDt(N) = Date.FromOADate(0) : NEee(N) = 0 : NmeeT(N) = 0 : NPos(N) = 0
        Next N

        If RstRslt.Fields(5).Value = 0 Then
            ' The month is zero-padded so the six-character prefix matches yyyymm; for example,
            ' Etos 2020 with Emon 6 gives '202006'. A keyset cursor is used so that RecordCount is
            ' meaningful.
            RstErgEnerg.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' And Left(Dapenerg,6)='" & Etos & IIf(Emon <= 9, "0" & Emon, Emon) & "' And Dtype=1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstErgEnerg.RecordCount > 0 Then
                ' The yyyymmdd text is rearranged to dd/mm/yyyy and converted to Date implicitly,
                ' so the current culture must read the day first. Only the first matching row is
                ' used.
                IapoDt(0) = Mid(RstErgEnerg.Fields(0).Value, 7, 2) & "/" & Mid(RstErgEnerg.Fields(0).Value, 5, 2) & "/" & Mid(RstErgEnerg.Fields(0).Value, 1, 4)
                IapoDt(1) = Mid(RstErgEnerg.Fields(1).Value, 7, 2) & "/" & Mid(RstErgEnerg.Fields(1).Value, 5, 2) & "/" & Mid(RstErgEnerg.Fields(1).Value, 1, 4)
            End If
            RstErgEnerg.Close()
        End If

        ' This branch runs only for field 5 = 3 in the hard-coded year. In every other year
        ' Posoror stays 0, so the field 5 = 3 split below puts nothing in bucket 0.
        If RstRslt.Fields(5).Value = 3 And Etos = 2020 Then
            ' All rows up to and including the current month are fetched in date order. The first
            ' row gives the span start, and the last row gives the span end.
            RstErgEnerg.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' And Left(Dapenerg,6)<='" & Etos & IIf(Emon <= 9, "0" & Emon, Emon) & "' And Dtype=1 Order By Ccode,Ecode,Dapenerg", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstErgEnerg.RecordCount > 0 Then
                RstErgEnerg.MoveFirst()
                SumApo = Mid(RstErgEnerg.Fields(0).Value, 7, 2) & "/" & Mid(RstErgEnerg.Fields(0).Value, 5, 2) & "/" & Mid(RstErgEnerg.Fields(0).Value, 1, 4)
                RstErgEnerg.MoveLast()
                SumEos = Mid(RstErgEnerg.Fields(1).Value, 7, 2) & "/" & Mid(RstErgEnerg.Fields(1).Value, 5, 2) & "/" & Mid(RstErgEnerg.Fields(1).Value, 1, 4)
                RstErgEnerg.MoveFirst()
                Do
                    ' The year and month digits are compared, and the loop keeps the first row
                    ' that matches.
                    If Val(Mid(RstErgEnerg.Fields(0).Value, 1, 6)) = CInt(Etos) * 100 + Emon Then
                        IapoDt(0) = Mid(RstErgEnerg.Fields(0).Value, 7, 2) & "/" & Mid(RstErgEnerg.Fields(0).Value, 5, 2) & "/" & Mid(RstErgEnerg.Fields(0).Value, 1, 4)
                        IapoDt(1) = Mid(RstErgEnerg.Fields(1).Value, 7, 2) & "/" & Mid(RstErgEnerg.Fields(1).Value, 5, 2) & "/" & Mid(RstErgEnerg.Fields(1).Value, 1, 4)
                        Exit Do
                    End If
                    RstErgEnerg.MoveNext()
                Loop While Not (RstErgEnerg.EOF)
            End If
            RstErgEnerg.Close()
            ' Counts the Kins rows for the year up to the current month whose Kapod is 0 or 6.
            ' Pdteka is a Byte, so the count is expected to be at most 255.
            RstErgEnerg.Open("Select Count(*) From Kins Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' And Ketos=" & Etos & " And Kmonth<=" & Emon & " And Kapod In (0,6)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Not (IsDBNull(RstErgEnerg.Fields(0).Value)) Then Pdteka = RstErgEnerg.Fields(0).Value
            RstErgEnerg.Close()
            ' Expresses the ErgEnerg span in 30-day units. For example, a span of 60 calendar days
            ' gives (59 + 1) / 30 = 2.
            Pfteka = ((SumEos.ToOADate - SumApo.ToOADate + 1) / 30)
            If Pdteka < Pfteka Then Pfteka = Pdteka
            ' Posoror is the uncovered share of the counted months, scaled to 10000. With Pdteka 5
            ' and Pfteka 2, it is (5 - 2) / 5 * 10000 = 6000. When Pdteka is 0, Posoror stays 0
            ' and no division happens.
            If Pdteka > 0 Then Posoror = RoundNum(((Pdteka - Pfteka) / Pdteka) * 10000, 0)
        End If
        ' For field 3 = 6 in the hard-coded year, a start date earlier than the fixed cutoff is
        ' raised to that cutoff.
        If RstRslt.Fields(3).Value = 6 And Etos = 2020 And IapoDt(0) < CDate("15/06/2020") Then IapoDt(0) = CDate("15/06/2020")
        IapoDt(2) = Date.FromOADate(0) : IapoDt(3) = Date.FromOADate(0)
        'Ypol Ivth Etoys (zimies)
        If Trim(EapoDt) <> "" Then IapoDt(2) = Mid(EapoDt, 1, 2) & "/" & Mid(EapoDt, 3, 2) & "/" & Mid(EapoDt, 5, 4)
        If Trim(EeosDt) <> "" Then IapoDt(3) = Mid(EeosDt, 1, 2) & "/" & Mid(EeosDt, 3, 2) & "/" & Mid(EeosDt, 5, 4)
        'Toy epifori (zimies)
        If RstRslt.Fields(5).Value <> 0 And RstRslt.Fields(5).Value <> 3 Then
            Pdoror(0) = Edays : Dapod(0) = Eapod : EnergazAx(0) = EergazAx : EnergodAx(0) = EergodAx : NmeeT(0) = Emee
        End If


        If RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10 Then
            Dapoapt = "" : Napod(0) = 0 : Napod(1) = 0
            'Psarico laxistiko kanoniko oraio
            If RstRslt.Fields(RstRslt.Fields.Count - 44).Value >= 1 And RstRslt.Fields(RstRslt.Fields.Count - 44).Value <= 3 Then
                ' The first four characters of column Count - 34 select the code. Rows are ordered
                ' by year and month so the loop can walk back from the latest one.
                RstErgEnerg.Open("Select Ietos,Imonth,Iconst1,Iconst2 From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 34).Value, 1, 4)), "'", "''") & "' And TamIst.Ietos<=" & Etos & " Order By TamIst.Icode,TamIst.Ietos,TamIst.Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstErgEnerg.RecordCount > 0 Then
                    RstErgEnerg.MoveLast()
                    Do
                        ' Walks backwards to the latest row that is not after the current period.
                        ' That is a row from an earlier year, or from the current year with Imonth
                        ' <= Emon.
                        If RstErgEnerg.Fields(0).Value < Etos Or RstErgEnerg.Fields(1).Value <= Emon Then Exit Do
                        RstErgEnerg.MovePrevious()
                    Loop While Not (RstErgEnerg.BOF)
                    ' Reaching BOF means no row qualified, and Napod stays 0.
                    If Not RstErgEnerg.BOF Then Napod(0) = RstErgEnerg.Fields(2).Value : Napod(1) = RstErgEnerg.Fields(3).Value : Dapoapt = RstErgEnerg.Fields(4).Value
                End If
                RstErgEnerg.Close()
            End If


            ' Column Count - 40 is a fraction scaled by 10000, and bucket 0 takes its complement.
            ' For example, Edays 25 with a value of 4000 gives 15 in bucket 0 and 10 in bucket 1.
            Pdoror(0) = RoundNum(Edays * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0) : Pdoror(1) = Edays - Pdoror(0)
            ' Bucket 1 takes the complement of column Count - 41 from what is left, and bucket 2
            ' takes the rest. With Eapod 1000, 4000 and 2500, the buckets are 600, 300 and 100.
            Dapod(0) = RoundNum(Eapod * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0) : Dapod(1) = RoundNum((Eapod - Dapod(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : Dapod(2) = Eapod - Dapod(0) - Dapod(1)

            ' Napod(0) is kept out of the proportional split and then added back in whole. With
            ' EergazAx 1100, Napod(0) 100, 4000 and 2500, bucket 0 is 600 + 100 = 700, bucket 1 is
            ' 300 and bucket 2 is 100.
            EnergazAx(0) = RoundNum((EergazAx - Napod(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            If EnergazAx(0) <> 0 Then
                EnergazAx(1) = RoundNum((EergazAx - EnergazAx(0) - Napod(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Else
                EnergazAx(1) = RoundNum((EergazAx - Napod(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            End If
            ' When bucket 0 rounds to zero, the constant goes to bucket 1 instead. With column
            ' Count - 40 at 10000, bucket 1 is 750 + 100 = 850 and bucket 2 is 250.
            If EnergazAx(0) <> 0 Then
                EnergazAx(0) = EnergazAx(0) + Napod(0)
            Else
                EnergazAx(1) = EnergazAx(1) + Napod(0)
            End If
            EnergazAx(2) = EergazAx - EnergazAx(0) - EnergazAx(1)

            ' The same constant-then-remainder split as above, using Napod(1).
            EnergodAx(0) = RoundNum((EergodAx - Napod(1)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0)
            If EnergodAx(0) <> 0 Then
                EnergodAx(1) = RoundNum((EergodAx - EnergodAx(0) - Napod(1)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            Else
                EnergodAx(1) = RoundNum((EergodAx - Napod(1)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0)
            End If
            If EnergodAx(0) <> 0 Then
                EnergodAx(0) = EnergodAx(0) + Napod(1)
            Else
                EnergodAx(1) = EnergodAx(1) + Napod(1)
            End If
            EnergodAx(2) = EergodAx - EnergodAx(0) - EnergodAx(1)
            If teka = False Then
                If Dapod(0) + Dapod(1) <> 0 Then
                    ' Emee is shared between buckets 0 and 1 in proportion to their Dapod. For
                    ' example, Emee 90 with 600 and 300 gives 60 and 30. The zero-sum guard
                    ' prevents a division by zero.
                    NmeeT(0) = RoundNum(Emee * (Dapod(0) / (Dapod(0) + Dapod(1))), 0)
                    NmeeT(1) = Emee - NmeeT(0)
                End If
                ' For month 6 of the hard-coded year, bucket 2 gets position 60 and 60 percent of
                ' its EergodAx share, instead of 100 and both shares.
                If (Emon = 6 And Etos = 2020) Then
                    NPos(2) = 60
                    NmeeT(2) = RoundNum(EnergodAx(2) * 0.6, 0)
                Else
                    NPos(2) = 100
                    NmeeT(2) = EnergazAx(2) + EnergodAx(2)
                End If
            Else 'teka
                NPos(1) = 100
                NmeeT(1) = EnergodAx(1)
                NPos(2) = 100
                NmeeT(2) = EnergazAx(2) + EnergodAx(2)
            End If
        End If

        If RstRslt.Fields(5).Value = 3 Then
            ' Unlike the other cases, bucket 0 takes the Posoror fraction itself rather than a
            ' complement. With Posoror 6000 and Edays 25, the buckets are 15 and 10.
            Pdoror(0) = RoundNum(Edays * (Posoror / 10000), 0) : Pdoror(1) = Edays - Pdoror(0)
            Dapod(0) = RoundNum(Eapod * (Posoror / 10000), 0) : Dapod(1) = RoundNum((Eapod - Dapod(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : Dapod(2) = Eapod - Dapod(0) - Dapod(1)
            EnergazAx(0) = RoundNum((EergazAx * (Posoror / 10000)), 0) : EnergazAx(1) = RoundNum((EergazAx - EnergazAx(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : EnergazAx(2) = EergazAx - EnergazAx(0) - EnergazAx(1)
            EnergodAx(0) = RoundNum((EergodAx * (Posoror / 10000)), 0) : EnergodAx(1) = RoundNum((EergodAx - EnergodAx(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : EnergodAx(2) = EergodAx - EnergodAx(0) - EnergodAx(1)
            If teka = False Then
                If Dapod(0) + Dapod(1) <> 0 Then
                    NmeeT(0) = RoundNum(Emee * (Dapod(0) / (Dapod(0) + Dapod(1))), 0)
                    NmeeT(1) = Emee - NmeeT(0)
                End If
                NPos(2) = 100
                NmeeT(2) = EnergazAx(2) + EnergodAx(2)
            Else 'teka
                NPos(1) = 100
                NmeeT(1) = EnergodAx(1)
                NPos(2) = 100
                NmeeT(2) = EnergazAx(2) + EnergodAx(2)
            End If
        End If

        ' This branch uses the same split as field 5 = 0, but without the Napod adjustment or the
        ' month 6 case. The field 5 = 2 branch below is identical.
        If RstRslt.Fields(5).Value = 1 Then
            Pdoror(0) = RoundNum(Edays * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0) : Pdoror(1) = Edays - Pdoror(0)
            Dapod(0) = RoundNum(Eapod * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0) : Dapod(1) = RoundNum((Eapod - Dapod(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : Dapod(2) = Eapod - Dapod(0) - Dapod(1)
            EnergazAx(0) = RoundNum((EergazAx * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000)), 0) : EnergazAx(1) = RoundNum((EergazAx - EnergazAx(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : EnergazAx(2) = EergazAx - EnergazAx(0) - EnergazAx(1)
            EnergodAx(0) = RoundNum((EergodAx * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000)), 0) : EnergodAx(1) = RoundNum((EergodAx - EnergodAx(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : EnergodAx(2) = EergodAx - EnergodAx(0) - EnergodAx(1)
            If teka = False Then
                If Dapod(0) + Dapod(1) <> 0 Then
                    NmeeT(0) = RoundNum(Emee * (Dapod(0) / (Dapod(0) + Dapod(1))), 0)
                    NmeeT(1) = Emee - NmeeT(0)
                End If
                NPos(2) = 100
                NmeeT(2) = EnergazAx(2) + EnergodAx(2)
            Else 'teka
                NPos(1) = 100
                NmeeT(1) = EnergodAx(1)
                NPos(2) = 100
                NmeeT(2) = EnergazAx(2) + EnergodAx(2)
            End If
        End If

        If RstRslt.Fields(5).Value = 2 Then
            Pdoror(0) = RoundNum(Edays * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0) : Pdoror(1) = Edays - Pdoror(0)
            Dapod(0) = RoundNum(Eapod * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000), 0) : Dapod(1) = RoundNum((Eapod - Dapod(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : Dapod(2) = Eapod - Dapod(0) - Dapod(1)
            EnergazAx(0) = RoundNum((EergazAx * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000)), 0) : EnergazAx(1) = RoundNum((EergazAx - EnergazAx(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : EnergazAx(2) = EergazAx - EnergazAx(0) - EnergazAx(1)
            EnergodAx(0) = RoundNum((EergodAx * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 40).Value) / 10000)), 0) : EnergodAx(1) = RoundNum((EergodAx - EnergodAx(0)) * ((10000 - RstRslt.Fields(RstRslt.Fields.Count - 41).Value) / 10000), 0) : EnergodAx(2) = EergodAx - EnergodAx(0) - EnergodAx(1)
            If teka = False Then
                If Dapod(0) + Dapod(1) <> 0 Then
                    NmeeT(0) = RoundNum(Emee * (Dapod(0) / (Dapod(0) + Dapod(1))), 0)
                    NmeeT(1) = Emee - NmeeT(0)
                End If
                NPos(2) = 100
                NmeeT(2) = EnergazAx(2) + EnergodAx(2)
            Else 'teka
                NPos(1) = 100
                NmeeT(1) = EnergodAx(1)
                NPos(2) = 100
                NmeeT(2) = EnergazAx(2) + EnergodAx(2)
            End If
        End If

        ' Eeee and Epos go to the first bucket with a nonzero Dapod, either bucket 0 or bucket 1;
        ' bucket 2 never receives them. For teka rows, bucket 0 takes its EergodAx share with
        ' position 100.
        If Dapod(0) <> 0 Then
            If teka Then
                NmeeT(0) = EnergodAx(0) : NPos(0) = 100
            Else
                NEee(0) = Eeee : NPos(0) = Epos
            End If
        End If
        If Dapod(0) = 0 And Dapod(1) <> 0 Then
            ' For teka rows, NPos(1) keeps the 100 set in the branches above.
            NEee(1) = Eeee : If teka = False Then NPos(1) = Epos
        End If
        ' An empty Oerg forces the header on the first call. After that, the header repeats only
        ' when field 1 changes between consecutive calls.
        If Oerg <> Trim(RstRslt.Fields(1).Value) Or Oerg = "" Then
            'Yphresiakos
            Lin(0) = "2"
            'Ama
            Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 9)) : F = InStr(1, Wstr, "*") : If F <> 0 Then Wstr = Left(Wstr, F - 1)
            Lin(0) = Lin(0) & New String("0", 9 - Len(Wstr)) & Wstr
            'Afm
            Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value)
            ' The header is fixed-width text, so every column's width must stay unchanged. The
            ' order is: a type digit, 9 and 11 zero-padded digits, four text columns padded to 50,
            ' 30, 30 and 30, an 8-character column, and 9 zero-padded digits.
            Lin(0) = Lin(0) & New String("0", 11 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 20).Value & New String(" ", 50 - Len(RstRslt.Fields(RstRslt.Fields.Count - 20).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 19).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 19).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 18).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 18).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 17).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 17).Value)) & IIf(Trim(RstRslt.Fields(RstRslt.Fields.Count - 16).Value) = "", (New String(" ", 8)), RstRslt.Fields(RstRslt.Fields.Count - 16).Value)
            Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 9))
            Lin(0) = Lin(0) & New String("0", 9 - Len(Wstr)) & Wstr
            ' File number 1 must already have been opened by the caller with FileOpen.
            PrintLine(1, Lin(0))
        End If
        ' The trimmed code is stored back through the ByRef parameter so that the next call can
        ' compare against it.
        Oerg = Trim(RstRslt.Fields(1).Value)
        For N = 0 To 2
            ' Every bucket's arrays are passed along with the index N, so PutOneKin reads slot N.
            ' D is passed still holding its zero dates.
            If Dapod(N) <> 0 Then Call PutOneKin(RstRslt, IapoDt, N, Etos, Emon, Ekyriak, CodEid, Eidasf, MetafDoro, Pdoror, Dapod, EnergazAx, EnergodAx, NEee, NmeeT, NPos, teka, D, Dapoapt, PrtTeka)
        Next N
    End Sub

End Module
