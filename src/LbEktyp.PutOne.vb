' Builds the fixed-width output lines for one result row and writes them to file number 1. A "2"
' line carries the employee's identity and is written only when the employee code in field 1
' differs from Oerg. A "3" line carries the period, codes, days and amounts and is written on
' every call. Program dates are read from ErgRest/Ergaz through MisCon, and LoadEnergDates may
' flag the row. Special cases then override Emee and Epos, while FixKad, FixCodEid, FixEidAsf and
' FixCodKin supply codes. Oerg is ByRef and carries the previous employee between calls, and
' Lin(0) and Wstr are shared buffers.
Imports ADODB
Partial Module LbEktyp
    ''' <summary>
    ''' Fields 0 and 1 are the keys used in the ErgRest query, and fields 2 and 3 are compared as
    ''' year and month. Field 14 is the package code and is matched against Tam.Tpaket. Oerg, Emee,
    ''' Epos, CodEid and Eidasf are changed here and seen by the caller.
    ''' </summary>
    Private Sub PutOne(ByRef RstRslt As ADODB.Recordset, ByRef Oerg As String, ByRef Etos As Short, ByRef Emon As Byte, ByRef EapoDt As String, ByRef EeosDt As String, ByRef Eapod As Integer, ByRef EergazAx As Integer, ByRef EergodAx As Integer, ByRef EpikTamOnly As Byte, ByRef Ekyriak As Byte, ByRef CodEid As String, ByRef Eidasf As String, ByRef MetafDoro As Boolean, ByRef Edays As Integer, ByRef Eeee As Integer, ByRef Epos As Byte, ByRef Emee As Integer, ByRef Eidos As Short, ByVal PrtTeka As Boolean)
        'ΔΗΜΙΟΥΡΓΙΑ ΜΙΑΣ ΓΡΑΜΜΗΡ 
        Dim Rs40 As New ADODB.Recordset, StarPos As Short, Msf4 As String, CodEmf As String, EmfSpe As Short, CodKinDev(1) As String
        ' MnhnProg is set to 1 only by LoadEnergDates. A value of 1 blocks the later yyyymm
        ' override and turns codes 01 and 18 into 74.
        Dim MnhnProg As Byte, CProgStart As String
        Dim CprogEnd(1) As Date

        ' Date.FromOADate(0) is 30 December 1899, so an end date that is absent compares as year
        ' 1899 in the program test further down.
        MnhnProg = 0
        CProgStart = ""
        CprogEnd(0) = Date.FromOADate(0)
        CprogEnd(1) = Date.FromOADate(0)

        ' The key values have single quotes doubled before they are put into the SQL text. Only
        ' the first matching row is read.
        Rs40.Open("Select ProgCode,EstProg,EendProg From ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode Where ErgRest.Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And ErgRest.Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs40.RecordCount > 0 Then
            CProgStart = Trim(Rs40.Fields(0).Value)
            If Trim(Rs40.Fields(1).Value) <> "" Then
                ' The stored value is read as two, two and four characters and rebuilt as
                ' "dd/mm/yyyy", so "15062020" becomes "15/06/2020". The string-to-Date conversion
                ' follows the session's date settings.
                CprogEnd(0) = Mid(Rs40.Fields(1).Value, 1, 2) & "/" & Mid(Rs40.Fields(1).Value, 3, 2) & "/" & Mid(Rs40.Fields(1).Value, 5, 4)
            End If
            If Trim(Rs40.Fields(2).Value) <> "" Then
                CprogEnd(1) = Mid(Rs40.Fields(2).Value, 1, 2) & "/" & Mid(Rs40.Fields(2).Value, 3, 2) & "/" & Mid(Rs40.Fields(2).Value, 5, 4)
            End If
        End If
        Rs40.Close()

        ' This applies to June–October 2020, outside packages 025 and 047, and only when field 4
        ' is 9. If LoadEnergDates reports MnhnProg = 1, the employer contribution becomes the
        ' whole employee-plus-employer amount at rate 100.
        If (RstRslt.Fields(2).Value = 2020) And (RstRslt.Fields(3).Value >= 6) And (RstRslt.Fields(3).Value <= 10) And Not (Trim(RstRslt.Fields(14).Value) = "025") And Not (Trim(RstRslt.Fields(14).Value) = "047") Then '------------
            If RstRslt.Fields(4).Value = 9 Then
                LoadEnergDates(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, RstRslt.Fields(2).Value, RstRslt.Fields(3).Value, CodKinDev(0), CodKinDev(1), True, MnhnProg)
                If MnhnProg = 1 Then
                    Emee = EergazAx + EergodAx
                    Epos = 100
                End If
            End If
        End If
        ' An empty Oerg means the first call, so the identity header is written before the first
        ' detail line of each new employee. Rows must be grouped by employee, or the header
        ' repeats.
        If Oerg <> Trim(RstRslt.Fields(1).Value) Or Oerg = "" Then
            Lin(0) = "2" '        ΠΕΔΙΟ βρ.1 σταθερο στοιχ ορισμο κατασταση απασχολησης 
            '               2=ΚΑΤΑΡΧΗ με απασχολ.ΜΑΙΟΣ 
            'ΠΕΔΙΟ βρ.2 ========= ΑΡ.ΜΗΤΡ
            Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 9))
            ' Anything from the first "*" on is dropped, so "12345*A" becomes "12345" and is then
            ' padded to "000012345". Mid keeps this at most 9 characters.
            StarPos = InStr(1, Wstr, "*")
            If StarPos <> 0 Then Wstr = Left(Wstr, StarPos - 1)
            Lin(0) = Lin(0) & New String("0", 9 - Len(Wstr)) & Wstr
            'ΠΕΔΙΟ βρ.3 ========= ΜΟΝΑΔΙΚΟΣ ΚΩΔΙΚΟΣ
            Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value)
            ' The value must be at most 11 characters, because a longer one makes the pad count
            ' negative, which New String rejects.
            Lin(0) = Lin(0) & New String("0", 11 - Len(Wstr)) & Wstr
            'ΠΕΔΙΟ βρ.4 ========= ΕΠΩΝΥΜΟ
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 20).Value & New String(" ", 50 - Len(RstRslt.Fields(RstRslt.Fields.Count - 20).Value))
            'ΠΕΔΙΟ βρ.5 ========= ΟΝΟΜΑ
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 19).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 19).Value))
            'ΠΕΔΙΟ βρ.6 ========= ΠΑΤΡΩΝΥΜΟ
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 18).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 18).Value))
            'ΠΕΔΙΟ βρ.7 ========= ΜΗΤΡΩΝΥΜΟ
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 17).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 17).Value))
            'ΠΕΔΙΟ βρ.8 ========= ΑΜΚΑ
            Lin(0) = Lin(0) & IIf(Trim(RstRslt.Fields(RstRslt.Fields.Count - 16).Value) = "", New String(" ", 8), RstRslt.Fields(RstRslt.Fields.Count - 16).Value)
            'ΠΕΔΙΟ βρ.9 ========= ΑΦΜ
            Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 9))
            Lin(0) = Lin(0) & New String("0", 9 - Len(Wstr)) & Wstr

            ' File number 1 must already be open for output by the caller.
            PrintLine(1, Lin(0))
        End If


        ' This test uses the Emon and Etos parameters rather than the row's year and month. It
        ' covers June–September 2020 with field 4 = 0 and the flag at Count-42 set to 1.
        If RstRslt.Fields(4).Value = 0 And Emon >= 6 And Emon <= 9 And Etos = 2020 And RstRslt.Fields(RstRslt.Fields.Count - 42).Value = 1 Then
            Emee = EergodAx
            Epos = 100
        End If

        ' Year and month are compared as one yyyymm number against the bounds. Skipped when
        ' MnhnProg = 1 or when field 5 = 5.
        If InSynPeriod(RstRslt.Fields(2).Value, RstRslt.Fields(3).Value) And MnhnProg = 0 And RstRslt.Fields(RstRslt.Fields.Count - 42).Value = 0 And RstRslt.Fields(RstRslt.Fields.Count - 46).Value = 1 And RstRslt.Fields(5).Value <> 5 Then
            ' For program "0001" the override applies only to a period outside the program's
            ' dates; an empty end date always satisfies the second test, because year 1899 is
            ' before any period.
            If (CProgStart <> "0001") Or (CProgStart = "0001" And ((Year(CprogEnd(0)) > RstRslt.Fields(2).Value Or (Year(CprogEnd(0)) = RstRslt.Fields(2).Value And Month(CprogEnd(0)) > RstRslt.Fields(3).Value)) Or (Year(CprogEnd(1)) < RstRslt.Fields(2).Value Or (Year(CprogEnd(1)) = RstRslt.Fields(2).Value And Month(CprogEnd(1)) < RstRslt.Fields(3).Value)))) Then
                Emee = EergodAx
                Epos = 100
            End If
        End If
        ' Oerg is updated after the header decision and before the detail line, so the next row of
        ' the same employee skips the header.
        Oerg = Trim(RstRslt.Fields(1).Value)

        ' SumPak1720 runs only for package 1720 in February 2014. It is called before any amount
        ' field is built, so the amounts are read only after it returns.
        If Trim(RstRslt.Fields(14).Value) = "1720" And Etos = 2014 And Emon = 2 Then SumPak1720(EapoDt, EeosDt, Eapod, EergazAx, EergodAx, RstRslt)
        Lin(0) = "3"
        'ΠΕΔΙΟ βρ.10 ======= ΑΡΙΘΜΟΣ ΑΠΟΔΟΧΩΝ
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 21).Value)
        ' The count is zero-padded to 4 digits, so "7" becomes "0007".
        Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.11 ======= ΚΩΔ ΕΙΔΟΥΣ ΑΠΟΔΟΧΩΝ
        If Appl.Quanetia Then
            If (Trim(RstRslt.Fields(14).Value) = "135" Or Trim(RstRslt.Fields(14).Value) = "242" Or Trim(RstRslt.Fields(14).Value) = "2135") And (Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "4012" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "5530") Then '------------
                If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
                    Wstr = "0010"
                Else
                    Wstr = "4013"
                End If
            Else
                If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
                    Wstr = "0010"
                Else
                    ' When field 15 is 0, the code comes from Count-26. Otherwise it comes from
                    ' characters 5–8 of Count-33.
                    If RstRslt.Fields(15).Value = 0 Then
                        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) '---
                    Else
                        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4))
                    End If
                End If
            End If
        Else
            ' Without Appl.Quanetia, FixKad fills Wstr. EpikTamOnly = 1 or June 2016 with Eidos 2
            ' gives 0010 instead.
            If Not (EpikTamOnly = 1) And Not (RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2) Then
                Call FixKad(RstRslt, "", Wstr)
            Else
                Wstr = "0010"
            End If
        End If
        Lin(0) &= New String("0", 4 - Len(Wstr)) & Wstr

        'ΠΕΔΙΟ βρ.12 ======= ΗΜΕΡ ΕΝΑΡΞΗΣ
        Lin(0) = Lin(0) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 23).Value) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 22).Value) & Ekyriak
        ' EmfSpe = -1 means no Tam row has been found yet, and CodEmf starts at 993.
        EmfSpe = -1
        CodEmf = "993"
        If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
            For I = 0 To 11
                If Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 34).Value, (I * 4) + 1, 4)) <> "" Then
                    Rs40.Open("Select Tbarea From Tam Where Tcode='" & Replace(Mid(RstRslt.Fields(RstRslt.Fields.Count - 34).Value, (I * 4) + 1, 4), "'", "''") & "' And Tpaket='" & Replace(RstRslt.Fields(14).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs40.RecordCount > 0 Then EmfSpe = Rs40.Fields(0).Value
                    Rs40.Close()
                    If EmfSpe <> -1 Then Exit For
                End If
            Next
        End If

        ' When nothing was found, EmfSpe becomes 0, which selects the 000203/993 pair below.
        If EmfSpe = -1 Then
            EmfSpe = 0
        End If

        ' For June 2016 with Eidos 2, a Tbarea of 0 gives 000203 with 993 and any other value
        ' gives 000204 with 994. All other rows get CodEid from FixCodEid.
        If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
            If EmfSpe = 0 Then
                CodEid = "000203"
                CodEmf = "993"
            Else
                CodEid = "000204"
                CodEmf = "994"
            End If
        Else
            Call FixCodEid(RstRslt, "", CodEid)
        End If
        'ΠΕΔΙΟ βρ.13 ======= ΜΕΡΟΣ ΣΥΝΤΑΞΙΜ ΙΔΡΥΜΑΤΟΣ 
        '                         ΚΩΔΙΚΟΣ ΤΑΜΕΙΟΥ ΠΡΟΙΣΤΑΜΕΝΟΥ ΙΔΡΥΜΑΤΟΣ                      
        If Not (EpikTamOnly = 1) Then
            If Trim(RstRslt.Fields(14).Value) = "499" Then ' THA PERASO XEIROKINITA TON KODIKO AP TN KLEIDA ERG. 
                Wstr = Trim(Left(RstRslt.Fields(RstRslt.Fields.Count - 43).Value, 6))
            Else
                If Trim(RstRslt.Fields(14).Value) = "2190" Then ' THA PERASO XEIROKINITA TON KODIKO AP TN KLEIDA ERG. 
                    Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 43).Value, 7, 6))
                Else
                    Wstr = Trim(CodEid)
                End If
            End If
        Else
            If Trim(RstRslt.Fields(14).Value) = "991" Then
                Wstr = "000198"
            Else
                Wstr = "000199"
            End If
        End If

        Lin(0) = Lin(0) & New String("0", 6 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.14 θα περασω ταν Ειδικοτητα ============= ΕΙΔΙΚΟΤΗΤΑ
        Call FixEidAsf(RstRslt, Eidasf, CodEid)
        If Not (RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2) Then
            ' Eidasf survives only if the period is not June 2016 with Eidos 2 and the package is
            ' not 4172. EpikTamOnly must not be 1, and field 15 must be 0, or 1 with Eidasf
            ' outside 09, 22, 43 and 52. Any other field 15 value also clears it.
            If RstRslt.Fields(15).Value = 0 Or (Eidasf <> "09" And Eidasf <> "22" And Eidasf <> "43" And Eidasf <> "52" And RstRslt.Fields(15).Value = 1) Then
                If RstRslt.Fields(14).Value = "4172" Or EpikTamOnly = 1 Then
                    Eidasf = ""
                End If
            Else
                Eidasf = ""
            End If
        Else
            Eidasf = ""
        End If
        Wstr = Trim(Eidasf)
        ' An empty specialty becomes "00".
        Lin(0) = Lin(0) & New String("0", 2 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.15 θα περασω ταν Ειδικοτητα ============= ΚΩΔ ΙΚΑ

        If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
            ' The chosen 993 or 994 is written as "0993" or "0994".
            Lin(0) = Lin(0) & New String("0", 4 - Len(CodEmf)) & CodEmf
        Else
            ' A trailing dot keeps only the first three characters, so "123." becomes "123" and
            ' then "0123".
            Wstr = Trim(IIf(Right(RstRslt.Fields(14).Value, 1) = ".", Left(RstRslt.Fields(14).Value, 3), RstRslt.Fields(14).Value))
            Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
        End If
        'ΠΕΔΙΟ βρ.16 ======= ΜΗΝΑΣ ΕΝΑΡΞΗΣ & έΤΟΣ ΕΝΑΡΞΗΣ
        If MetafDoro And (RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 2 Or RstRslt.Fields(4).Value = 10 Or RstRslt.Fields(4).Value = 11) Then
            If RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 10 Then
                If RstRslt.Fields(3).Value = 4 Then
                    Lin(0) = Lin(0) & "05" & CStr(RstRslt.Fields(2).Value)
                Else
                    Lin(0) = Lin(0) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) & CStr(RstRslt.Fields(2).Value)
                End If
            End If
            If RstRslt.Fields(4).Value = 2 Or RstRslt.Fields(4).Value = 11 Then
                If RstRslt.Fields(3).Value = 12 Then
                    Lin(0) = Lin(0) & "01" & Etos
                Else
                    Lin(0) = Lin(0) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) & CStr(RstRslt.Fields(2).Value)
                End If
            End If
        Else
            ' Months below 10 get a leading zero, so month 3 of 2019 gives "032019".
            Lin(0) = Lin(0) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) & CStr(RstRslt.Fields(2).Value)
        End If
        ' A blank from- or to-date is written as 8 spaces.
        Lin(0) = Lin(0) & IIf(Trim(EapoDt) = "", New String(" ", 8), EapoDt)
        Lin(0) = Lin(0) & IIf(Trim(EeosDt) = "", New String(" ", 8), EeosDt)

        'ΠΕΔΙΟ βρ.17 ======= ΑΙΤΙΑ & ΠΕΡΙΓΡΑΦΗ ΑΠΟΧΩΡΗΣΗΣ
        Select Case RstRslt.Fields(5).Value
            Case 0
                ' The ≤ "0026" tests compare strings, so "0009" qualifies and so does a blank
                ' slot. Rows that pass none of the tests get 020, 015 or 014 without calling
                ' FixCodKin.
                If RstRslt.Fields(15).Value = 0 Or Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4)) <= "0026" _
                 Or Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) <= "0026" _
                 Or Trim(RstRslt.Fields(14).Value) = "4169" Or Trim(RstRslt.Fields(14).Value) = "4161" _
                 Or Trim(RstRslt.Fields(14).Value) = "4162" Or Trim(RstRslt.Fields(14).Value) = "4163" _
                 Or Trim(RstRslt.Fields(14).Value) = "4164" Or Trim(RstRslt.Fields(14).Value) = "4165" Or Trim(RstRslt.Fields(14).Value) = "4166" Or Trim(RstRslt.Fields(14).Value) = "4167" _
                 Or Trim(RstRslt.Fields(14).Value) = "4168" _
                 Or Trim(RstRslt.Fields(14).Value) = "565" _
                 Or Trim(RstRslt.Fields(14).Value) = "587" _
                 Or Trim(RstRslt.Fields(14).Value) = "561" _
                 Or Trim(RstRslt.Fields(14).Value) = "571" _
                 Or Trim(RstRslt.Fields(14).Value) = "586" _
                 Or Trim(RstRslt.Fields(14).Value) = "589" _
                 Or Trim(RstRslt.Fields(14).Value) = "590" _
                 Or Trim(RstRslt.Fields(14).Value) = "591" Then

                    Msf4 = "01"
                    Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                    ' The 2020 rule runs second, so 76 wins over 74 when both apply.
                    If MnhnProg = 1 And (Msf4 = "01" Or Msf4 = "18") Then Msf4 = "74"
                    If (Emon >= 6 And Emon <= 9 And Etos = 2020 And RstRslt.Fields(RstRslt.Fields.Count - 42).Value = 1) And (Not (Trim(RstRslt.Fields(14).Value) = "025")) And (Not (Trim(RstRslt.Fields(14).Value) = "047")) Then Msf4 = "76" 'αλλαγη 3.1.2021
                    Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
                Else
                    If EpikTamOnly = 0 Then
                        If Appl.Quanetia And Trim(RstRslt.Fields(14).Value) = "242" Then
                            Lin(0) = Lin(0) & "020"
                        Else
                            Lin(0) = Lin(0) & "015"
                        End If
                    Else
                        Lin(0) = Lin(0) & "014"
                    End If
                End If
            Case 1
                Msf4 = "04"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 2
                Msf4 = "03"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            'ΠΕΔΙΟ βρ.17 ======= ΑΙΤΙΑ & ΠΕΡΙΓΡΑΦΗ ΑΠΟΧΩΡΗΣΗΣ
            Case 3
                Msf4 = "05"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 4
                Msf4 = "06"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 5
                Msf4 = "07"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 6
                If Not (EpikTamOnly = 1) Then
                    Msf4 = "08"
                    Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                    Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
                Else
                    Lin(0) = Lin(0) & "014"
                End If
            Case 7
                ' A zero Eapod switches the base code from 09 to 17 before FixCodKin runs.
                If Eapod <> 0 Then
                    Msf4 = "09"
                Else
                    Msf4 = "17"
                End If
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 8
                Msf4 = "10"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 9
                Msf4 = "11"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 10 'αντιμετωπιση απολ & ευθυνο τηλητραπεζ
                ' EpikTamOnly = 1 writes 014 directly. Otherwise the same 74 and 76 overrides as
                ' in case 0 follow FixCodKin.
                If Not (EpikTamOnly = 1) Then
                    Msf4 = "13"
                    Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                    If MnhnProg = 1 And (Msf4 = "01" Or Msf4 = "18") Then Msf4 = "74"
                    If (Emon >= 6 And Emon <= 9 And Etos = 2020 And RstRslt.Fields(RstRslt.Fields.Count - 42).Value = 1) And (Not (Trim(RstRslt.Fields(14).Value) = "025")) And (Not (Trim(RstRslt.Fields(14).Value) = "047")) Then Msf4 = "76" 'αλλαγη 3.1.2021
                    Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
                Else
                    Lin(0) = Lin(0) & "014"
                End If
            Case 11
                Msf4 = "14"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 12
                Msf4 = "16"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
            Case 13
                Msf4 = "12"
                Call FixCodKin(RstRslt, Msf4, Eapod, CProgStart, CprogEnd)
                Lin(0) = Lin(0) & IIf(Len(Msf4) = 2, "0" & Msf4, Msf4)
        End Select
        ' Days are written as 0 for EpikTamOnly = 1, for packages 025, 071, 2356 and 047, and for
        ' code 0835. They are also 0 when Count-37 is 4 and PrtTeka is set. The value is
        ' zero-padded to 3 digits.
        If Not (EpikTamOnly = 1) And Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "071" And Trim(RstRslt.Fields(14).Value) <> "2356" And Trim(RstRslt.Fields(14).Value) <> "047" And Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) <> "0835" And (RstRslt.Fields(RstRslt.Fields.Count - 37).Value <> 4 Or Not PrtTeka) Then
            Wstr = Edays
        Else
            Wstr = "0"
        End If
        Lin(0) = Lin(0) & New String("0", 3 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.19 ======= 11  ΑΠΟΔΟΧΕΣ ΜΕ ΚΡΑΤΗΣΕΙΣ
        Wstr = RstRslt.Fields(7).Value '1dim11                                 
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.20 ========= 12 ΚΑΘΑΡΕΣ ΑΠΟΔΟΧΕΣ ΜΕΙΟ ΚΡΑΤΗΣΕΩΝ
        If Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" Then Wstr = Eapod Else Wstr = "0"
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr


        'ΠΕΔΙΟ βρ.21 ========= 13α ΙΚΑ ΜΕΡΙΔΙΟ ΕΡΓΑΖΟΜΕΝΟΥ 
        Wstr = EergazAx '1dim13                                 
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.22 ========= 13β ΙΚΑ ΜΕΡΙΔΙΟ ΕΡΓΟΔΟΤΗ    
        If Not Trim(RstRslt.Fields(14).Value) = "025" Then Wstr = EergodAx Else Wstr = "0"
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.23 ========= 13γ ΙΚΑ ΔΙΚΑΙ ΕΡΓΑΖΟΜΕΝΟΥ-ΕΡΓΟΔΟΤΗ
        Wstr = EergazAx + EergodAx '1dim16
        Lin(0) = Lin(0) & New String("0", 11 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.24 ========= 14α ΣΥΝΟΛΟ ΕΙΣΦΟΡΑΣ	1dim15
        Wstr = Eeee
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr

        'ΠΕΔΙΟ βρ.25 ========= 15 ΠΟΣ. ΦΟΡΟΛ. ΚΛΙΜΑΚΑΣ
        Wstr = "0"
        ' A nonzero Emee gives "666" when Count-32 is 0, the year is 2019 or later and Count-38 is
        ' 1. Otherwise the rate is Epos × 100, so Epos 100 becomes "10000", five digits. With
        ' EpikTamOnly = 1 or Emee = 0 the rate is "0".
        If EpikTamOnly = 0 Then
            If Emee <> 0 And RstRslt.Fields(RstRslt.Fields.Count - 32).Value = 0 _
                  And RstRslt.Fields(2).Value >= 2019 _
                  And RstRslt.Fields(RstRslt.Fields.Count - 38).Value = 1 Then
                Wstr = "666"
            Else
                If Emee <> 0 Then Wstr = Epos * 100
            End If
        End If
        Lin(0) = Lin(0) & New String("0", 5 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.26 ========= 16 ΕΡΓΟΔΟΤΙΚΗ ΕΙΣΦΟΡΑ
        Wstr = Emee '1dim15
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr
        'ΠΕΔΙΟ βρ.27 ========= 17 ΚΑΘΑΡΕΣ ΑΠΟΔΟΧΕΣ
        Wstr = EergazAx + EergodAx - Eeee - Emee
        Lin(0) = Lin(0) & New String("0", 11 - Len(Wstr)) & Wstr

        'ΕΓΓΡΑΦΗ ΓΡΑΜΜΗΣ
        PrintLine(1, Lin(0))

    End Sub

End Module
