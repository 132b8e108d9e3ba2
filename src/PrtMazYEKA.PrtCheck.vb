' Checks the employees of one company for missing or malformed master data and lists each problem
' as a padded text line in an Lbprint report window. The selection in Lbprog.CheckSel chooses one
' of three employee queries, each limited to the typed company code and to employees with an
' ErgDates row whose date falls between the two dates in HmPros. For every employee found, fields
' of the employee row are tested, then the employee's Ypo and Company row, then the ErgRest row.
' The form-level RstRslt recordset is opened here and closed at the end on both branches. The
' report titles are set only after all lines have been added.
Partial Public Class PrtMazYEKA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check below writes a line in the same layout: employee code, last name, first name and
    ''' a 40-character message, followed by a key built from the company and employee codes. One
    ''' employee can produce several lines, one per failed check, in the order the checks appear.
    ''' </summary>
    Private Sub PrtCheck()
        Dim Lb As Lbprint
        Dim Rsyp As ADODB.Recordset
        ' The two range bounds are held as yyyymmdd strings, so they can be compared as text in
        ' SQL.
        Dim DtPros(1) As String
        Dim LnDat As String
        Dim MinPr As String = ""
        'Initialize instances

        Lb = New Lbprint
        ' Rsyp is reopened twice per employee: once for subsidiary and company data, then for
        ' ErgRest data.
        Rsyp = New ADODB.Recordset

        KeyPr = 0

        ' Rearranges a dd/mm/yyyy text into yyyymmdd. For a text shaped like "ab/cd/efgh",
        ' characters 7–10 give "efgh", 4–5 give "cd" and 1–2 give "ab", so the result is
        ' "efghcdab". In this order, text comparison matches date order.
        DtPros(0) = Trim(Mid(HmPros(0).Text, 7, 4) & Mid(HmPros(0).Text, 4, 2) & Mid(HmPros(0).Text, 1, 2))
        DtPros(1) = Trim(Mid(HmPros(1).Text, 7, 4) & Mid(HmPros(1).Text, 4, 2) & Mid(HmPros(1).Text, 1, 2))

        ' All three queries return the same first nine columns in the same order, so the Fields
        ' indexes 0–8 in the loop mean the same in every mode. All three also keep Eoikodom=0 and
        ' EypalOrom<=2 and restrict to the typed company code.
        Select Case Lbprog.CheckSel
            Case 0
                ' Selects employees with at least one ErgDates row whose Dpros lies inside the
                ' range.
                Sql = "Select Ccode,Ecode,Eepon,Eonoma,Eypo,Etaft,EkadEid,Eorario,Odial" &
                      " From Ergaz Inner Join Orario On Orario.Ocode=Ergaz.Eorario" &
                      " Where Eoikodom=0" &
                      " And EypalOrom<=2" &
                      " And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" &
                      " And Exists (Select Ccode" &
                                   " From ErgDates" &
                                   " Where Dpros>='" & Replace(DtPros(0), "'", "''") & "'" &
                                   " And Dpros<='" & Replace(DtPros(1), "'", "''") & "'" &
                                   " And ErgDates.Ccode=Ergaz.Ccode" &
                                   " And ErgDates.Ecode=Ergaz.Ecode)" &
                      " Order By Eepon"

            ' Matches on Dapol instead of Dpros, and also requires Eorism=1.
            Case 1
                ' Adds a tenth column, Symv, holding SymvDat from the employee's ErgDates row with
                ' the latest Dpros. Only this query has a Fields(9).
                Sql = "Select Ccode,Ecode,Eepon,Eonoma,Eypo,Etaft,EkadEid,Eorario,Odial" &
                      ",(Select Top 1 SymvDat From ErgDates" &
                       " Where ErgDates.Ccode=Ergaz.Ccode" &
                       " And ErgDates.Ecode=Ergaz.Ecode" &
                       " Order By Dpros Desc) As Symv" &
                      " From Ergaz Inner Join Orario On Orario.Ocode=Ergaz.Eorario" &
                      " Where Eorism=1" &
                      " And Eoikodom=0" &
                      " And EypalOrom<=2" &
                      " And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" &
                      " And Exists (Select Ccode" &
                                   " From ErgDates" &
                                   " Where Dapol>='" & Replace(DtPros(0), "'", "''") & "'" &
                                   " And Dapol<='" & Replace(DtPros(1), "'", "''") & "'" &
                                   " And ErgDates.Ccode=Ergaz.Ccode" &
                                   " And ErgDates.Ecode=Ergaz.Ecode)" &
                    " Order By Eepon"

            ' Same as the first query, with the added condition that Eplhres or Efull is 0.
            Case 2
                Sql = "Select Ccode,Ecode,Eepon,Eonoma,Eypo,Etaft,EkadEid,Eorario,Odial" &
                      " From Ergaz Inner Join Orario On Orario.Ocode=Ergaz.Eorario" &
                      " Where Eoikodom=0" &
                      " And (Eplhres=0 Or Efull=0)" &
                      " And EypalOrom<=2" &
                      " And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" &
                      " And Exists (Select Ccode" &
                                   " From ErgDates" &
                                   " Where Dpros>='" & Replace(DtPros(0), "'", "''") & "'" &
                                   " And Dpros<='" & Replace(DtPros(1), "'", "''") & "'" &
                                   " And ErgDates.Ccode=Ergaz.Ccode" &
                                   " And ErgDates.Ecode=Ergaz.Ecode)" &
                    " Order By Eepon"
        End Select
        ' A static cursor is used so that RecordCount returns the real row count and MoveFirst is
        ' allowed. A forward-only cursor would not give a usable count for the test below.
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no matching employee, the report window is never created or shown, and only the
        ' error message at the Else branch appears.
        If RstRslt.RecordCount > 0 Then
            ' The report window is shown as a child of the Main form before any lines are added.
            Lb.MdiParent = Main
            Lb.Show()
            Lb.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
            ' The Do…Loop Until tests EOF only after the body runs. It relies on the RecordCount
            ' check above to ensure a current row exists on the first pass.
            RstRslt.MoveFirst()
            'Write line,Company
            Lb.PutLine(Cepon.Text & New String(" ", 41 - Len(Cepon.Text)) & "1^   ", Ccode.Text)
            Do
                ' Guarded by CheckSel = 1 because only that query returns the Symv column at index
                ' 9. In the other modes Fields(9) does not exist.
                If Lbprog.CheckSel = 1 Then
                    If Trim(RstRslt.Fields(9).Value) = "" Then
                        LnDat = "Κενή συμβατική ημερομηνία"
                        ' Every message is padded to 40 characters so the problem column has a
                        ' fixed width.
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        ' The displayed text is code (11) + last name (31) + first name (16) +
                        ' message (40) + "2    ". The key is the company code padded to 47, then
                        ' the company code padded to 10, then the employee code padded to 10. For
                        ' company "01" and employee "123", the key is "01" plus 45 spaces, "01"
                        ' plus 8 spaces, and "123" plus 7 spaces.
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                End If
                ' Field 5 is Etaft, checked for being blank after trimming.
                If Trim(RstRslt.Fields(5).Value) = "" Then
                    LnDat = "Κενός αριθμός ταυτότητας"
                    LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                    'Employee ID
                    MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                    'Lastname
                    MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                    'Firstname
                    MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                    'Problem
                    MinPr = MinPr & LnDat
                    Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                End If
                ' Field 6 is EkadEid.
                If Trim(RstRslt.Fields(6).Value) = "" Then
                    LnDat = "Κενή ειδικότητα"
                    LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                    'Employee ID
                    MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                    'Lastname
                    MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                    'Firstname
                    MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                    'Problem
                    MinPr = MinPr & LnDat
                    Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                End If
                ' Field 8 is Odial, taken from the joined Orario row. The message names the
                ' Eorario code so the schedule can be found.
                If Trim(RstRslt.Fields(8).Value) = "" Then
                    LnDat = "Κενό διάλειμμα ωράριο " & RstRslt.Fields(7).Value
                    LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                    'Employee ID
                    MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                    'Lastname
                    MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                    'Firstname
                    MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                    'Problem
                    MinPr = MinPr & LnDat
                    Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                End If
                ' Looks up the employee's subsidiary (Eypo, field 4) in Ypo, joined to its
                ' company. Resulting columns: 0 YkadEfor, 1 OaedCode, 2 SepeCode, 3–6
                ' PerCode/KalCode/DimCode/KoinCode, 7 CkadEfor, 8 Yafm, 9–11 Lepon/Lodos/Lafm.
                Rsyp.Open("Select YkadEfor,OaedCode,SepeCode,PerCode,KalCode,DimCode,KoinCode,CkadEfor,Yafm,Lepon,Lodos,Lafm From Ypo" &
                          " Inner Join Company On Ypo.Ccode=Company.Ccode" &
                          " Where Ypo.Ccode='" & RstRslt.Fields(0).Value & "'" &
                          " And Ycode='" & RstRslt.Fields(4).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                ' If the subsidiary row is not found, all subsidiary and company checks are
                ' skipped without writing any line.
                If Rsyp.RecordCount > 0 Then
                    ' Yafm, the subsidiary's AFM, must not be blank.
                    If Trim(Rsyp.Fields(8).Value) = "" Then
                        LnDat = "Κενό ΑΦΜ υπευθύνου"
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' One line covers all three L fields: any blank one reports the same message
                    ' once.
                    If Trim(Rsyp.Fields(9).Value) = "" Or Trim(Rsyp.Fields(10).Value) = "" Or Trim(Rsyp.Fields(11).Value) = "" Then
                        LnDat = "Ελλειπή στοιχεία λογιστή"
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' YkadEfor is flagged when it is blank or its trimmed length is 1, 3, 6, 9 or
                    ' 10. Lengths 2, 4, 5, 7, 8 and 11 or more pass. For example, "1234" passes
                    ' and "123456" is reported.
                    If Trim(Rsyp.Fields(0).Value) = "" Or Len(Trim(Rsyp.Fields(0).Value)) = 1 Or Len(Trim(Rsyp.Fields(0).Value)) = 3 Or Len(Trim(Rsyp.Fields(0).Value)) = 6 Or Len(Trim(Rsyp.Fields(0).Value)) = 9 Or Len(Trim(Rsyp.Fields(0).Value)) = 10 Then
                        LnDat = "Κενό ή λάθος ΚΑΔ υποκ/τος " & RstRslt.Fields(4).Value
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' CkadEfor, the company's value, goes through the same length test as
                    ' YkadEfor. The message carries the company code rather than the subsidiary
                    ' code.
                    If Trim(Rsyp.Fields(7).Value) = "" Or Len(Trim(Rsyp.Fields(7).Value)) = 1 Or Len(Trim(Rsyp.Fields(7).Value)) = 3 Or Len(Trim(Rsyp.Fields(7).Value)) = 6 Or Len(Trim(Rsyp.Fields(7).Value)) = 9 Or Len(Trim(Rsyp.Fields(7).Value)) = 10 Then
                        LnDat = "Κενό ή λάθος ΚΑΔ εταιρείας " & RstRslt.Fields(0).Value
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' OaedCode must not be blank.
                    If Trim(Rsyp.Fields(1).Value) = "" Then
                        LnDat = "Κενή υπηρεσία ΟΑΕΔ υποκ/τος " & RstRslt.Fields(4).Value
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' SepeCode must not be blank.
                    If Trim(Rsyp.Fields(2).Value) = "" Then
                        LnDat = "Κενή υπηρεσία ΣΕΠΕ υποκ/τος " & RstRslt.Fields(4).Value
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' The four codes are tested together, so a single line is written no matter
                    ' how many of them are blank.
                    If Trim(Rsyp.Fields(3).Value) = "" Or Trim(Rsyp.Fields(4).Value) = "" Or Trim(Rsyp.Fields(5).Value) = "" Or Trim(Rsyp.Fields(6).Value) = "" Then
                        LnDat = "Ελλειπής καλλικράτης υποκ/τος " & RstRslt.Fields(4).Value
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                End If
                ' The recordset must be closed before it can be opened again with the next query.
                Rsyp.Close()
                ' Fetches the employee's ErgRest row, which holds Yphk, the packed Eflags string
                ' and EidCode.
                Rsyp.Open("Select Yphk,Eflags,EidCode From ErgRest Where Ccode='" & RstRslt.Fields(0).Value & "' And Ecode='" & RstRslt.Fields(1).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                ' A missing ErgRest row is reported as its own problem at the Else branch, unlike
                ' a missing subsidiary row, which is skipped.
                If Rsyp.RecordCount > 0 Then
                    ' Yphk must not be blank.
                    If Trim(Rsyp.Fields(0).Value) = "" Then
                        LnDat = "Κενή υπηκοότητα εργαζόμενου"
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' EidCode must not be blank.
                    If Trim(Rsyp.Fields(2).Value) = "" Then
                        LnDat = "Κενή ειδικότητα εργαζόμενου"
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' The first character of Eflags marks the ID type, and a character code of 1
                    ' counts as unset. An empty Eflags is also reported as unset, and Asc is not
                    ' called on the empty string that Mid returns, since that raises an error.
                    If Mid(Rsyp.Fields(1).Value, 1, 1) = "" OrElse Asc(Mid(Rsyp.Fields(1).Value, 1, 1)) - 1 = 0 Then
                        LnDat = "Κενός τύπος ταυτότητας"
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                    ' Characters 8–9 of Eflags are read as a number. Val returns 0 for a blank or
                    ' non-numeric text, so a short Eflags is also reported. For example, "05"
                    ' gives 5 and passes, while "00" is reported.
                    If Val(Mid(Rsyp.Fields(1).Value, 8, 2)) = 0 Then
                        LnDat = "Κενό επίπεδο μόρφωσης"
                        LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                        'Employee ID
                        MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                        'Lastname
                        MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                        'Firstname
                        MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                        'Problem
                        MinPr = MinPr & LnDat
                        Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                    End If
                Else
                    ' Written when the employee has no ErgRest row at all.
                    LnDat = "Δεν υπάρχουν ηλεκτρονικά στοιχεία"
                    LnDat = LnDat & New String(" ", 40 - Len(LnDat))
                    'Employee ID
                    MinPr = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value))
                    'Lastname
                    MinPr = MinPr & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value))
                    'Firstname
                    MinPr = MinPr & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
                    'Problem
                    MinPr = MinPr & LnDat
                    Lb.PutLine(MinPr & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                End If
                ' Closed on every pass so that the next employee's Open at the top of the loop
                ' succeeds.
                Rsyp.Close()
                ' Advancing after all checks keeps every Fields read in the body on the same
                ' employee.
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF = True
            'Title
            Lb.FixTitles("Ελεχγος Αρχείων", 0, False)
            ' The column headings match the padding widths used in PutLine: 41 for the company
            ' line, and 11, 31, 16 and 40 for the employee lines.
            Lb.FixTitles("Εταιρεία                               |", 1, True)
            ' The title rows are numbered 0 to 2 by the second argument.
            Lb.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |Πρόβλημα                                |", 2, True)
            ' Print setup is called only after all lines and titles are in place. It is followed
            ' by PictPages as the last call on the report.
            Lb.Initprint(98, 3, 0, 0, True, True, False, "", "Example Company", "")
            Lb.PictPages()
        Else
            ' Reached only when the selected query returned no employees.
            ErrMess(18, "", "", 0)

        End If
        ' Runs on both branches, so RstRslt is closed before any later call opens it again.
        RstRslt.Close()

    End Sub

End Class
