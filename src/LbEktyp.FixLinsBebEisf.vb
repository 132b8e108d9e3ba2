' Formats one row of an ADO recordset into a column appended to each of the seventeen strings in
' Lins, so repeated calls build a side-by-side listing with one record per column. Fields are read
' by fixed index or by offset from Fields.Count, so the column order of the query matters. The
' helpers FixCodEid_BebEisf, FixEidAsf_BebEisf and FixCodKin_BebEisf fill their ByRef arguments
' before the matching line is written. The per-record totals passed by reference are printed and
' then zeroed, so the caller must accumulate them again for the next record.
Imports ADODB

Partial Module LbEktyp

    ''' <summary>
    ''' Most columns are 16 characters wide, a value plus padding: "ΝΑΙ" plus 13 spaces, or a
    ''' 7-character month/year plus 9 spaces. Lins must have at least 17 elements.
    ''' </summary>
    Private Sub FixLins_BebEisf(ByRef RstRslt As Recordset, ByRef CodKin As String, ByRef CodEid As String, ByRef Lins() As String, _
                                ByRef RecCnt As Byte, ByVal Etos As Short, ByRef EapoDt As String, ByRef EeosDt As String, ByRef EidAsf As String, _
                                ByRef Edays As Integer, ByRef Eapod As Integer, ByRef EergazAx As Integer, ByRef EergodAx As Integer, ByRef Eeee As Integer, ByRef Emee As Integer, ByRef Ekyriak As Byte, _
                                ByRef ProgEpid As String, ByRef EpidDt() As Date)

        'μετρητής εγγραφών
        RecCnt += 1

        'γεμισμα γραμμών 
        '################

        '1 απασχολεισαι ή απασχολησουν
        Lins(0) = Lins(0) & IIf(RstRslt.Fields(RstRslt.Fields.Count - 20).Value = 0, "ΟΧΙ", "ΝΑΙ") & New String(" "c, 13)

        '2 ασφαλισμενος ι.κ.α η γενικό
        Lins(1) = Lins(1) & IIf(RstRslt.Fields(RstRslt.Fields.Count - 19).Value = 0, "ΟΧΙ", "ΝΑΙ") & New String(" "c, 13)

        '3 ελεγχω το κωδικο της επιχειρησης
        Lins(2) = Lins(2) & CStr(RstRslt.Fields(13).Value) & New String(" "c, 15)

        '4 ελέγχω τον κωδικό του εργαζόμενου
        Call FixCodEid_BebEisf(RstRslt, CodEid)
        ' CodEid must be at most 16 characters after FixCodEid_BebEisf; a longer code gives a
        ' negative count and New String throws.
        Lins(3) = Lins(3) & CodEid & New String(" "c, 16 - Len(CodEid))

        '7 Ασφαλισμένος από
        Call FixEidAsf_BebEisf(RstRslt, EidAsf, CodEid)
        ' EidAsf is left-padded with zeros to two digits, so "7" becomes "07", giving 2 + 14 = 16
        ' characters.
        Lins(4) = Lins(4) & New String("0"c, 2 - Len(EidAsf)) & EidAsf & New String(" "c, 14)

        '8 απασχολουμενος ως 
        Lins(5) = Lins(5) & (RstRslt.Fields(14).Value) & New String(" "c, 16 - Len(RstRslt.Fields(14).Value))

        '9 ετος μηνας προσληψης
        If RstRslt.Fields(4).Value = 1 And RstRslt.Fields(3).Value = 4 Then
            ' When field 4 is 1 and the month is 4, month 05 of the same year is printed instead
            ' of the stored month.
            Lins(6) = Lins(6) & "05/" & CStr(RstRslt.Fields(2).Value) & New String(" "c, 9)
        ElseIf RstRslt.Fields(4).Value = 2 And RstRslt.Fields(3).Value = 12 And RstRslt.Fields(2).Value = Etos - 1 Then
            ' When field 4 is 2 and the date is December of the year before Etos, the output rolls
            ' over to January of the next year: with Etos 2024, 12/2023 prints "01/2024".
            Lins(6) = Lins(6) & "01/" & CStr(RstRslt.Fields(2).Value + 1) & New String(" "c, 9)
        Else
            ' Otherwise the month is zero-padded, so month 3 of 2023 prints "03/2023".
            Lins(6) = Lins(6) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) & "/" & CStr(RstRslt.Fields(2).Value) & New String(" "c, 9)
        End If

        '10 εναρξη παροχης σε ασφαλ εργαζ 
        If Trim(EapoDt) <> "" Then
            ' EapoDt is split by position into characters 1-2, 3-4 and 5-8, so "15032024" prints
            ' "15/03/2024"; a blank date keeps the column width with 16 spaces.
            Lins(7) = Lins(7) & Mid(EapoDt, 1, 2) & "/" & Mid(EapoDt, 3, 2) & "/" & Mid(EapoDt, 5, 4) & New String(" "c, 6)
        Else
            Lins(7) = Lins(7) & New String(" "c, 16)
        End If
        '11 ληξη παροχής σε ασφαλ εργαζ 
        If Trim(EeosDt) <> "" Then
            Lins(8) = Lins(8) & Mid(EeosDt, 1, 2) & "/" & Mid(EeosDt, 3, 2) & "/" & Mid(EeosDt, 5, 4) & New String(" "c, 6)
        Else
            Lins(8) = Lins(8) & New String(" "c, 16)
        End If
        '17 κωδικος για τη λογιστικη υπηρεσια

        Select Case RstRslt.Fields(5).Value
            ' In the condition below And binds tighter than Or, so the range test on characters
            ' 5-8 of the field at Count-26 is one alternative. It compares strings, which orders
            ' correctly only for four-digit zero-padded values such as "0015".
            Case 0
                'Τσεκαρω πρώτα μήπως πρόκειται για κωδικό 4169 η 4161 που σημαίνει πρόσληψη απο ΔΥΠΑ 
                If RstRslt.Fields(15).Value = 0 Or Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 26).Value, 5, 4)) >= "0011" And Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 26).Value, 5, 4)) <= "0026" Or _
                    Trim(RstRslt.Fields(14).Value) = "4169" Or Trim(RstRslt.Fields(14).Value) = "4161" Or Trim(RstRslt.Fields(14).Value) = "4162" Or _
                    Trim(RstRslt.Fields(14).Value) = "4163" Or Trim(RstRslt.Fields(14).Value) = "4164" Or Trim(RstRslt.Fields(14).Value) = "4165" Or Trim(RstRslt.Fields(14).Value) = "4166" Or Trim(RstRslt.Fields(14).Value) = "4167" Or Trim(RstRslt.Fields(14).Value) = "4168" Or _
                    Trim(RstRslt.Fields(14).Value) = "565" Or Trim(RstRslt.Fields(14).Value) = "587" Or Trim(RstRslt.Fields(14).Value) = "561" Or Trim(RstRslt.Fields(14).Value) = "571" Or _
                    Trim(RstRslt.Fields(14).Value) = "586" Or Trim(RstRslt.Fields(14).Value) = "589" Or Trim(RstRslt.Fields(14).Value) = "590" Or Trim(RstRslt.Fields(14).Value) = "591" Then

                    CodKin = "01"
                    Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)

                    ' Replaces whatever FixCodKin_BebEisf returned with "76" for months 6 to 9 of
                    ' 2020 when the field at Count-27 is 1, except for codes 025 and 047.
                    If RstRslt.Fields(3).Value >= 6 And RstRslt.Fields(3).Value <= 9 And RstRslt.Fields(2).Value = 2020 And RstRslt.Fields(RstRslt.Fields.Count - 27).Value = 1 And _
                        Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" Then
                        CodKin = "76"
                    End If

                    ' Two-character codes are zero-padded to three, so "01" prints "001"; a code
                    ' that is already three characters long is written as is.
                    Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)

                ElseIf Trim(RstRslt.Fields(14).Value) = "242" And Appl.Quanetia Then
                    ' Code 242 gets "020" only while Appl.Quanetia is true; otherwise it falls
                    ' through to "015".
                    Lins(9) = Lins(9) & "020"
                Else
                    Lins(9) = Lins(9) & "015"
                End If
            Case 1
                CodKin = "04"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 2
                CodKin = "03"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 3
                CodKin = "05"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 4
                CodKin = "06"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 5
                CodKin = "07"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 6
                CodKin = "08"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 7
                ' Eapod is used as a Boolean here: any nonzero amount selects "09", and zero
                ' selects "17".
                If Eapod Then
                    CodKin = "09"
                Else
                    CodKin = "17"
                End If
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 8
                CodKin = "10"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 9
                CodKin = "11"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 10
                CodKin = "13"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 11
                CodKin = "14"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
            Case 12
                CodKin = "16"
                Call FixCodKin_BebEisf(RstRslt, CodKin, Eapod, ProgEpid, EpidDt)
                Lins(9) = Lins(9) & IIf(Len(CodKin) = 2, "0" & CodKin, CodKin)
        End Select
        ' A Fields(5) value outside 0 to 12 writes no code, leaving only these 14 spaces, so that
        ' column is narrower than the others.
        Lins(9) = Lins(9) & New String(" "c, 14)

        '25 Σκοπός ασφάλισης υγείας
        If Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "071" Then
            ' Wstr is not declared in this method, so it is shared state that each of the numeric
            ' lines below overwrites; codes 025 and 071 print zero days.
            Wstr = CStr(Edays)
        Else
            Wstr = "0"
        End If
        ' Numbers are right-aligned in 15 characters and followed by one space.
        Lins(10) = Lins(10) & New String(" "c, 15 - Len(Wstr)) & Wstr & " "

        '13 βασικοι μηνιαιοι αποδοχες
        Wstr = Format(RstRslt.Fields(7).Value / 100, "###,###,##0.00")
        ' Text longer than 15 characters is replaced by 15 asterisks, so the padding count never
        ' goes negative.
        If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
        Lins(11) = Lins(11) & New String(" "c, 15 - Len(Wstr)) & Wstr & " "

        '14 Πληρωτέες αποδοχές 
        Wstr = Format(Eapod / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
        Lins(12) = Lins(12) & New String(" "c, 15 - Len(Wstr)) & Wstr & " "

        '15 ασφαλιστέες αποδοχες εργαζόμενου για εισφορές ταμείων
        Wstr = Format(EergazAx / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
        Lins(13) = Lins(13) & New String(" "c, 15 - Len(Wstr)) & Wstr & " "

        '16 Ασφαλιστέες αποδοχές εργοδότη για εισφορές ταμείων
        Wstr = Format(EergodAx / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
        Lins(14) = Lins(14) & New String(" "c, 15 - Len(Wstr)) & Wstr & " "

        '17 Σύνολο ασφαλιστέων αποδοχών (15+16)
        Wstr = Format((EergazAx + EergodAx) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
        Lins(15) = Lins(15) & New String(" "c, 15 - Len(Wstr)) & Wstr & " "

        '18 Ασφαλιστέες αποδοχες για υπολογισμό ΕΕΕ
        Wstr = Format((EergazAx + EergodAx - Eeee - Emee) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
        Lins(16) = Lins(16) & New String(" "c, 15 - Len(Wstr)) & Wstr & " "

        'Προσωποποιηση Εγγραφης (Επαναφορα Μεταβλητων)
        Edays = 0
        Eapod = 0
        EergazAx = 0
        EergodAx = 0
        Eeee = 0
        Emee = 0
        Ekyriak = 0
        EapoDt = ""
        EeosDt = ""
    End Sub

End Module
