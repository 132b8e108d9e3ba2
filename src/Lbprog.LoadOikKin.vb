' Loads one month's Oik row, chosen by the four codes plus year, month and Kapod, into a Kinrec,
' and can insert a new row holding only that key. LoadOikKin reads the columns by position into
' scalar fields and fixed-size arrays. It calls LoadKinSymb, LoadKinEpi, LoadKinTam and
' LoadKinErgApod along the way. When ReadAll is set, it also reads up to ten OikApd rows and then
' calls CalcKinSums. Ergasia(19) is shared state: it is set to 1 on entry and to 2 only when a
' matching Oik row is found.
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Module Lbprog

    '-------------------------------------------------------------------------------------
    ' Γενικές Διαδικασίες Υποστηρικτικού Χαρακτήρα
    '-------------------------------------------------------------------------------------
    Public Sub LoadOikKin(ByRef Kin As Kinrec, ByVal SumDays As Short, ByVal ReadAll As Boolean, ByVal Zero As Boolean, ByVal ReadRest As Boolean)
        'ReadAll=True --> Φόρτωση στοιχ. καταχ.
        Dim Rs1 As New ADODB.Recordset
        Dim i As Short
        Dim k As Byte
        Ergasia(19) = 1
        ' Without Zero, fields this routine does not assign keep their previous values, including
        ' when no row is found.
        If Zero = True Then Call ZeroKinRec(Kin, True)
        ' Single quotes in the text keys are doubled, while the numeric keys are appended as they
        ' are. Every column below is read by ordinal position, so the column order of Oik must not
        ' change.
        Rs1.Open("Select * From Oik Where " & _
                 "Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Pcode='" & Replace(Kin.Pcode, "'", "''") & "' And Jcode='" & Replace(Kin.Jcode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' " & _
                 "And Oetos=" & CStr(Kin.Ketos) & " And Omonth=" & Kin.Kmonth & " And Oapod=" & Kin.Kapod, _
                 MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
        If Rs1.RecordCount > 0 Then
            Ergasia(19) = 2
            ' The same columns 76 to 79 are loaded one by one into Ohmeres(0..3) further down.
            Kin.Khmeres = Rs1.Fields(76).Value + Rs1.Fields(77).Value + Rs1.Fields(78).Value + Rs1.Fields(79).Value
            Kin.Kdays = Rs1.Fields(7).Value
            Kin.Kscode = Trim(Rs1.Fields(27).Value)
            Kin.Kspin = Trim(Rs1.Fields(28).Value)
            Kin.Ksepid = Rs1.Fields(29).Value
            Kin.Ksypol = Rs1.Fields(30).Value
            Kin.Ksetos = Rs1.Fields(31).Value
            Kin.Ksmon = Rs1.Fields(32).Value
            Kin.Kflag = Rs1.Fields(39).Value
            Kin.Kmisthos = Rs1.Fields(40).Value
            Kin.Kaxia3 = Rs1.Fields(49).Value
            Kin.Kepidoma = Rs1.Fields(50).Value
            Kin.Kanadrom = Rs1.Fields(53).Value
            Kin.KanEt(0) = Rs1.Fields(54).Value
            Kin.KanEt(1) = Rs1.Fields(55).Value
            Kin.KanMon(0) = Rs1.Fields(56).Value
            Kin.KanMon(1) = Rs1.Fields(57).Value
            Kin.KergazXart = Rs1.Fields(66).Value
            Kin.KergodXart = Rs1.Fields(67).Value
            Kin.KergazOga = Rs1.Fields(68).Value
            Kin.KergodOga = Rs1.Fields(69).Value
            Kin.Kfmy(0) = Rs1.Fields(70).Value
            Kin.Kfmy(1) = Rs1.Fields(71).Value
            Kin.KeisfAll = Rs1.Fields(153).Value
            Kin.Klockrec = Rs1.Fields(80).Value
            Kin.KlockApd = Rs1.Fields(81).Value
            Kin.KdieHours = Rs1.Fields(142).Value
            Kin.Otriet = Rs1.Fields(143).Value
            Kin.IeidAsf = Trim(Rs1.Fields(144).Value)
            Kin.Ikad = Trim(Rs1.Fields(145).Value)
            Kin.IkadEid = Trim(Rs1.Fields(146).Value)
            ' The caller's SumDays is added to the helper's result. This runs before LoadKinSymb,
            ' so Iproslipsi(0) and IsymbStart are the values Kin held on entry.
            Kin.IsumDays = SumDays + Lbprog.SumDays(Rs1.Fields(0).Value, Rs1.Fields(3).Value,
                                             Kin.Iproslipsi(0), Kin.IsymbStart, Kin.Ketos, Kin.Kmonth, False, False, False, 0, 0, True)
            Call LoadKinSymb(Kin, False, False, True, False)
            Kin.KdtAsth(0) = Rs1.Fields(33).Value
            Kin.KprAsth(0) = Rs1.Fields(35).Value
            ' Field 37 packs two 8-character dates: characters 1 to 8 go to slot 0 and characters
            ' 9 to 16 go to slot 1.
            Kin.KasthDt(0) = Trim(Mid(Rs1.Fields(37).Value, 1, 8))
            Kin.KasthDt(1) = Trim(Mid(Rs1.Fields(37).Value, 9, 8))
            ' Field 152 holds one-digit flags by position: digit 1 goes to KflAsth(0) and digit 2
            ' goes to KflAsth(3).
            Kin.KflAsth(0) = Val(Mid(Rs1.Fields(152).Value, 1, 1))
            Kin.KdtAsth(3) = Rs1.Fields(34).Value
            Kin.KprAsth(3) = Rs1.Fields(36).Value
            Kin.KasthDt(6) = Trim(Mid(Rs1.Fields(38).Value, 1, 8))
            Kin.KasthDt(7) = Trim(Mid(Rs1.Fields(38).Value, 9, 8))
            Kin.KflAsth(3) = Val(Mid(Rs1.Fields(152).Value, 2, 1))
            Kin.Xhmer = Mid(Rs1.Fields(154).Value, 1, 31)
            For i = 0 To 30
                ' Fields 155 and 156 each hold 31 five-character slots, one per day; for example,
                ' i=2 takes characters 11 to 15.
                Kin.Xores(i, 0) = Mid(Rs1.Fields(155).Value, (i * 5) + 1, 5)
                Kin.Xores(i, 1) = Mid(Rs1.Fields(156).Value, (i * 5) + 1, 5)
            Next i
            ' One loop fills arrays of different lengths through its guards: 8, 11, 4 and 2
            ' entries, plus 30 for Ksposo. For example, i=3 reads Khours from field 19, Kaxia from
            ' 44, Ohmeres from 79 and Okyriak from 11.
            For i = 0 To 29
                If i <= 7 Then
                    Kin.Khours(i) = Rs1.Fields(i + 16).Value
                    Kin.Kaxia(i) = Rs1.Fields(i + 41).Value
                End If
                ' Each Ktakt entry is one character of field 24; Val turns a blank or non-digit
                ' character into 0.
                If i <= 10 Then Kin.Ktakt(i) = Val(Mid(Rs1.Fields(24).Value, (i + 1), 1))
                If i <= 3 Then
                    Kin.Ohmeres(i) = Rs1.Fields(i + 76).Value
                    Kin.Okyriak(i) = Rs1.Fields(i + 8).Value
                    Kin.Oapol(i) = Rs1.Fields(i + 12).Value
                    Kin.Kprokat(i) = Rs1.Fields(i + 147).Value
                    Kin.Oprtpro(i) = Val(Mid(Rs1.Fields(151).Value, (i + 1), 1))
                    ' For example, i=1 splits field 73 into Odiast(2) and Odiast(3).
                    Kin.Odiast((i * 2)) = Trim(Mid(Rs1.Fields(i + 72).Value, 1, 8))
                    Kin.Odiast((i * 2) + 1) = Trim(Mid(Rs1.Fields(i + 72).Value, 9, 8))
                End If
                If i <= 1 Then
                    ' The code for slot i is stored before LoadKinEpi runs for that slot, and the
                    ' same order applies to KtamCod and LoadKinTam.
                    Kin.KepidCod(i) = Trim(Mid(Rs1.Fields(25).Value, ((i * 4) + 1), 4))
                    Call LoadKinEpi(Kin, i, False)
                    Kin.KepidAxia(i) = Rs1.Fields(i + 51).Value
                    Kin.KtamCod(i) = Trim(Mid(Rs1.Fields(26).Value, ((i * 4) + 1), 4))
                    Call LoadKinTam(Kin, i)
                    Kin.KergazAx(i, 0) = Rs1.Fields(i + 58).Value
                    Kin.KergazAx(i, 1) = Rs1.Fields(i + 62).Value
                    Kin.KergodAx(i, 0) = Rs1.Fields(i + 60).Value
                    Kin.KergodAx(i, 1) = Rs1.Fields(i + 64).Value
                End If
                ' Ksposo column 0 comes from fields 82 to 111 and column 1 from fields 112 to 141.
                Kin.Ksposo(i, 0) = Rs1.Fields(i + 82).Value
                Kin.Ksposo(i, 1) = Rs1.Fields(i + 112).Value
            Next i
            ' LoadKinErgApod is skipped whenever the year or the month is zero.
            If Kin.Ketos <> 0 And Kin.Kmonth <> 0 Then Call LoadKinErgApod(Kin)
            If ReadAll = True Then
                Rs1.Close()
                ' Rows come ordered by AapdType. Slots beyond the number of rows read are not
                ' cleared here.
                Rs1.Open("Select * From OikApd Where " & _
                         "Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Pcode='" & Replace(Kin.Pcode, "'", "''") & "' And Jcode='" & Replace(Kin.Jcode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' " & _
                         "And Aetos=" & CStr(Kin.Ketos) & " And Amonth=" & Kin.Kmonth & " And AapodType=" & Kin.Kapod & _
                         " Order By Ccode,Pcode,Jcode,Ecode,Aetos,Amonth,AapodType,AapdType",
                         MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
                If Rs1.RecordCount > 0 Then
                    k = 0
                    Rs1.MoveFirst()
                    ' The EOF test comes after the body, which is sound because RecordCount > 0
                    ' guarantees at least one row.
                    Do
                        Kin.Atype(k) = Rs1.Fields(7).Value
                        Kin.Adays(k) = Rs1.Fields(8).Value
                        Kin.Ahmer(k) = Rs1.Fields(9).Value
                        Kin.Aapod(k) = Rs1.Fields(10).Value
                        Kin.AergazAx(k) = Rs1.Fields(11).Value
                        Kin.AergodAx(k) = Rs1.Fields(12).Value
                        Kin.Apaket(k) = Trim(Rs1.Fields(13).Value)
                        Kin.Aapo(k) = Rs1.Fields(14).Value
                        Kin.Aeos(k) = Rs1.Fields(15).Value
                        Kin.Aika(k) = Rs1.Fields(16).Value
                        Rs1.MoveNext()
                        k = k + 1
                        ' Only ten rows are stored (k from 0 to 9); any further rows are ignored.
                        If k > 9 Then Exit Do
                    Loop Until Rs1.EOF
                End If
            End If
            ' Ipenth is True for full-time staff with Iplhres=1 and Ergasimes of 5 or less, or for
            ' part-time staff with Iplhres=1 and Iweek of 3 or more, in both cases only when
            ' IypalOrom is not 2. VB's And/Or do not short-circuit, so Ergasimes is always called.
            ' For example, Ifull=0, Iplhres=1, Iweek=3 and IypalOrom=1 give True.
            Kin.Ipenth = (((((Kin.Ifull = 1) And (Kin.Iplhres = 1)) And (Ergasimes(Kin) <= 5)) Or (((Kin.Ifull = 0) And (Kin.Iplhres = 1)) And (Kin.Iweek >= 3))) And (Kin.IypalOrom <> 2))
            If ReadRest Then Call LoadKinRest(Kin, False, False, True, False)
            ' The sums run after the OikApd arrays have been filled.
            If ReadAll = True Then Call CalcKinSums(Kin)
        End If
        ' Reached on every path, since Rs1 is open whether or not a row was found.
        Rs1.Close()
        Rs1 = Nothing
    End Sub
    ''' <summary>
    ''' Only the key columns are written, so every other column takes the table's default. No check
    ''' is made for an existing row with the same key.
    ''' </summary>
    Public Sub InsertOikBasics(ByRef Kin As Kinrec)
        Dim lffSql As String = ""
        lffSql = "Insert Into Oik (Ccode,Pcode,Jcode,Ecode,Oetos,Omonth,Oapod) " & _
                 "Values ('" & Replace(Kin.Ccode, "'", "''") & "','" & Replace(Kin.Pcode, "'", "''") & "','" & Replace(Kin.Jcode, "'", "''") & "','" & Replace(Kin.Ecode, "'", "''") & "'," & _
                 CStr(Kin.Ketos) & "," & Kin.Kmonth & "," & Kin.Kapod & ")"
        MisCon.Execute(lffSql, , ADODB.CommandTypeEnum.adCmdText)
    End Sub
End Module
