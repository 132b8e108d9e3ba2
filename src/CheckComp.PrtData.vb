' Validates stored records for the companies chosen on the form and prints one report line for
' each problem found. PrtData runs four passes in a fixed order, each driven by one query filtered
' by the same code range and optional pattern: company rows, employees still active at Sdate, Kins
' rows and Oik rows. For every row it opens the shared Rslt recordset on a lookup table, tests
' whether a match came back, and closes Rslt before the next lookup, calling RaiseFnd and
' Prt.PutLine on each failure. ErrFnd is cleared at the start and read at the end to choose
' between message 18 and printing the collected lines through Prt.
Partial Public Class CheckComp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole check report in one synchronous run. RsCompany is reused for the four
    ''' driving queries and Rslt for the single-row lookups, so each must be closed before its next
    ''' Open; that is why every lookup is followed by Rslt.Close whether or not it found a row.
    ''' Field positions come from each SELECT list, so changing a column list shifts every Fields(n)
    ''' index that follows it.
    ''' </summary>
    Private Sub PrtData()

        Dim RsCompany As New ADODB.Recordset
        ' Index 0 is the lower bound, index 1 the upper bound and index 2 the Like pattern for
        ' company codes, as the WHERE clauses below use them.
        Dim CompParam(2) As String
        Dim MofeAnt As String
        Dim MisSql As String
        ' Holds the record identifier that Kins and Oik lines print in their record column; it is
        ' rebuilt just before each such line.
        Dim CheckAngl As String
        ' AkrError carries each tax number into CheckAfm, and Aderror holds the result, where
        ' False means the number failed.
        Dim AkrError As String
        Dim Aderror As Boolean
        ' Set when a diaeresis letter has been reported, so that the outer name-field loop can
        ' stop as well.
        Dim DialFnd As Boolean

        KeyPr = 0
        MofeAnt = ""

        ' Cleared on every run so the final branch reflects only this run; this method reads
        ' ErrFnd but never sets it to True itself.
        ErrFnd = False

        ' The box texts are copied so that the quoting below does not change what the form shows.
        CompParam(0) = Ccode(0).Text
        CompParam(1) = Ccode(1).Text
        CompParam(2) = Ccode(2).Text

        ' FixOria gets the three copies and the width 10 before quoting; the pattern tests further
        ' down still compare the raw Ccode(2).Text, not CompParam(2).
        LbEktyp.FixOria(CompParam(0), CompParam(1), CompParam(2), 10)

        ' Doubling each single quote stops an apostrophe in a code from ending the SQL literal
        ' early: A'B becomes A''B, which the database reads back as A'B. These quoted copies serve
        ' all four queries.
        CompParam(0) = Replace(CompParam(0), "'", "''")
        CompParam(1) = Replace(CompParam(1), "'", "''")
        CompParam(2) = Replace(CompParam(2), "'", "''")

        ' Company pass: 0 Cepon is the name printed in the first column, 1 CypokIka, 2 Camt, 3
        ' Ccode, and 4 to 8 the five tax-number fields.
        MisSql = "Select Cepon,CypokIka,Camt,Ccode,CafmTayf,Yafm,Tafm,Lafm,Iafm From Company " & _
                 "Where Ccode>='" & CompParam(0) & "' And Ccode<='" & CompParam(1) & "'"

        ' The Like filter is added only when the third box is not ten asterisks, so ten asterisks
        ' means every code in the range; any other text is applied as typed, after quoting.
        If Ccode(2).Text <> New String("*", 10) Then MisSql = MisSql & " And Ccode Like '" & CompParam(2) & "'"

        ' A static read-only cursor is used because RecordCount is tested next; a static cursor
        ' reports a real count, while a forward-only cursor would not.
        RsCompany.Open(MisSql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        ' An empty result skips the loop, and MoveFirst runs only when rows exist, since moving on
        ' an empty recordset raises an error.
        If RsCompany.RecordCount > 0 Then
            RsCompany.MoveFirst()
            ' A failed check prints a line but never ends the loop, so one company can produce
            ' several lines.
            Do Until RsCompany.EOF
                ' Looks up the company's CypokIka code in Ika. Rslt stays open until the Close
                ' after the If, whichever way the test went.
                Rslt.Open("Select Icode From Ika Where Icode='" & RsCompany.Fields(1).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount <= 0 Then
                    RaiseFnd()
                    ' Layout: the name padded to 41 characters, the message, the code padded to 6,
                    ' the record label and the literal "1    "; the second argument carries the
                    ' company code. A 30-character name gets 11 spaces of padding.
                    Prt.PutLine(RsCompany.Fields(0).Value & New String(" ", 41 - Len(RsCompany.Fields(0).Value)) & "Ανύπαρκτο Υποκατάστημα ΙΚΑ " & RsCompany.Fields(1).Value & New String(" ", 6 - Len(RsCompany.Fields(1).Value)) & "Στοιχεία Εταιρείας                         " & "1    ", RsCompany.Fields(3).Value)
                End If
                Rslt.Close()
                ' Fields 4 to 8 each go through CheckAfm in turn, and the Greek labels name the
                ' holder: company, responsible person, technician, accountant and doctor. A False
                ' result prints a separate line, so one company can get up to five tax-number
                ' lines.
                AkrError = RsCompany.Fields(4).Value
                Aderror = CheckAfm(AkrError)
                If Aderror = False Then
                    RaiseFnd()
                    ' Only the first 9 characters of the number are printed, padded to 10; a
                    ' stored "1234567890" shows as "123456789" plus one space, which keeps the
                    ' next column aligned.
                    Prt.PutLine(RsCompany.Fields(0).Value & New String(" ", 41 - Len(RsCompany.Fields(0).Value)) & "Λαθος Α.Φ.Μ. Εταιρείας " & Microsoft.VisualBasic.Left(RsCompany.Fields(4).Value, 9) & New String(" ", 10 - Len(Microsoft.VisualBasic.Left(RsCompany.Fields(4).Value, 9))) & "Στοιχεία Εταιρείας                         " & "1    ", RsCompany.Fields(3).Value)
                End If
                AkrError = RsCompany.Fields(5).Value
                Aderror = CheckAfm(AkrError)
                If Aderror = False Then
                    RaiseFnd()
                    Prt.PutLine(RsCompany.Fields(0).Value & New String(" ", 41 - Len(RsCompany.Fields(0).Value)) & "Λαθος Α.Φ.Μ. Υπεύθυνου " & Microsoft.VisualBasic.Left(RsCompany.Fields(5).Value, 9) & New String(" ", 10 - Len(Microsoft.VisualBasic.Left(RsCompany.Fields(5).Value, 9))) & "Στοιχεία Εταιρείας                         " & "1    ", RsCompany.Fields(3).Value)
                End If
                AkrError = RsCompany.Fields(6).Value
                Aderror = CheckAfm(AkrError)
                If Aderror = False Then
                    RaiseFnd()
                    Prt.PutLine(RsCompany.Fields(0).Value & New String(" ", 41 - Len(RsCompany.Fields(0).Value)) & "Λαθος Α.Φ.Μ. Τεχνικου  " & Microsoft.VisualBasic.Left(RsCompany.Fields(6).Value, 9) & New String(" ", 10 - Len(Microsoft.VisualBasic.Left(RsCompany.Fields(6).Value, 9))) & "Στοιχεία Εταιρείας                         " & "1    ", RsCompany.Fields(3).Value)
                End If
                AkrError = RsCompany.Fields(7).Value
                Aderror = CheckAfm(AkrError)
                If Aderror = False Then
                    RaiseFnd()
                    Prt.PutLine(RsCompany.Fields(0).Value & New String(" ", 41 - Len(RsCompany.Fields(0).Value)) & "Λαθος Α.Φ.Μ. Λογιστή   " & Microsoft.VisualBasic.Left(RsCompany.Fields(7).Value, 9) & New String(" ", 10 - Len(Microsoft.VisualBasic.Left(RsCompany.Fields(7).Value, 9))) & "Στοιχεία Εταιρείας                         " & "1    ", RsCompany.Fields(3).Value)
                End If
                AkrError = RsCompany.Fields(8).Value
                Aderror = CheckAfm(AkrError)
                If Aderror = False Then
                    RaiseFnd()
                    Prt.PutLine(RsCompany.Fields(0).Value & New String(" ", 41 - Len(RsCompany.Fields(0).Value)) & "Λαθος Α.Φ.Μ. Ιατρου    " & Microsoft.VisualBasic.Left(RsCompany.Fields(8).Value, 9) & New String(" ", 10 - Len(Microsoft.VisualBasic.Left(RsCompany.Fields(8).Value, 9))) & "Στοιχεία Εταιρείας                         " & "1    ", RsCompany.Fields(3).Value)
                End If

                For I = 0 To 9
                    If Trim(Mid(RsCompany.Fields(2).Value, I * 24 + 1, 4)) <> "" Then
                        ' Lookups into Codes in this method prefix the value with 01, 02, 04, 05,
                        ' 08, 09 or 10 depending on the field, so the prefix selects the kind of
                        ' code. "10" is used here for the fund-type slots.
                        Rslt.Open("Select Ccode From Codes Where Ccode='10" & Trim(Mid(RsCompany.Fields(2).Value, I * 24 + 1, 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt.RecordCount <= 0 Then
                            RaiseFnd()
                            ' The untrimmed 4-character slot is followed by a fixed 5-space gap,
                            ' which keeps the column aligned without computing a pad length.
                            Prt.PutLine(RsCompany.Fields(0).Value & New String(" ", 41 - Len(RsCompany.Fields(0).Value)) & "Ανύπαρκτο Ειδος Ταμείου " & Mid(RsCompany.Fields(2).Value, I * 24 + 1, 4) & "     " & "Στοιχεία Εταιρείας                           " & "1    ", RsCompany.Fields(3).Value)
                        End If
                        Rslt.Close()
                    End If
                Next I

                ' By this point every lookup above has closed Rslt, so the next company starts
                ' with Rslt free.
                RsCompany.MoveNext()
            Loop
        End If
        ' Closed rather than released, so the same object can be reopened on the employee query.
        RsCompany.Close()

        ' Employee pass: indexes 0 Ecode to 24 Espin, then 25 Ergaz.Ccode and 26 Cepon.
        ' Fields.Count is 27, so Count - 1 is the printed company name and Count - 2 the company
        ' code. A column inserted among the first 25 shifts every fixed index used below.
        MisSql = "Select Ecode,EtamCod,EepidCod,Eorario,Eypo,Eeidik,Ekathg,Eepag,Etrap,EcostCod,Eepid,EaaOaed,EariMhtr,Eamk,Eepon,Eonoma,EeponPat,EeponMht,EonomPat,EonomMht,EypalOrom,Eafm,EhmGenDt,Escode,Espin,Ergaz.Ccode,Cepon From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode " & _
                 "Where Ergaz.Ccode>='" & CompParam(0) & "' And Ergaz.Ccode<='" & CompParam(1) & "'"

        ' The pattern rule is the same as in the company pass, but it is qualified with Ergaz
        ' because Company in the join also has a Ccode column.
        If Ccode(2).Text <> New String("*", 10) Then MisSql = MisSql & " And Ergaz.Ccode Like '" & CompParam(2) & "'"

        ' Keeps only employees with at least one ErgDates row whose Dapol is blank or whose first
        ' six characters are not below Format(Sdate, "yyyyMM"). The test is a text comparison, so
        ' it orders correctly only while both sides are six digits with the year first. An
        ' employee whose every Dapol is earlier is skipped by all the employee checks.
        MisSql = MisSql & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "

        ' Static again, so that the RecordCount test below is meaningful.
        RsCompany.Open(MisSql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RsCompany.RecordCount > 0 Then
            RsCompany.MoveFirst()
            Do Until RsCompany.EOF
                ' A blank Eorario is not checked. Otherwise the code must exist in Orario, and its
                ' Odial text may hold only digits, ':' and '-'.
                If Trim(RsCompany.Fields(3).Value) <> "" Then
                    Rslt.Open("Select Ocode,Odial From Orario Where Ocode='" & RsCompany.Fields(3).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rslt.RecordCount <= 0 Then
                        RaiseFnd()
                        ' Employee lines print the company name in the first column and the
                        ' employee code after the record label. The second argument repeats the
                        ' company code padded to 47 and then to 10, followed by the employee code
                        ' padded to 10.
                        Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Ωράριο " & RsCompany.Fields(3).Value & New String(" ", 16 - Len(RsCompany.Fields(3).Value)) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                    Else
                        ' Scans the trimmed Odial one character at a time and stops at the first
                        ' bad one, so a value gets at most one line. "12:00-12:30" passes, while
                        ' "12.00-12.30" is reported at its first '.'.
                        For I = 1 To Len(Trim(Rslt.Fields(1).Value))
                            If (Mid(Trim(Rslt.Fields(1).Value), I, 1) < "0" Or Mid(Trim(Rslt.Fields(1).Value), I, 1) > "9") And Mid(Trim(Rslt.Fields(1).Value), I, 1) <> ":" And Mid(Trim(Rslt.Fields(1).Value), I, 1) <> "-" Then
                                RaiseFnd()
                                Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Λαθος Διάλειμμα  " & RsCompany.Fields(3).Value & New String(" ", 16 - Len(RsCompany.Fields(3).Value)) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                                Exit For
                            End If
                        Next I
                    End If
                    ' Closed on both branches, after either the missing-row line or the character
                    ' scan.
                    Rslt.Close()
                End If

                ' DialFnd lets the inner scan stop the outer loop as well. An employee therefore
                ' gets at most one line for Ϊ or Ϋ across fields 14 to 19 (Eepon to EonomMht),
                ' however many such letters they hold.
                DialFnd = False
                For I = 14 To 19
                    For J = 1 To Len(Trim(RsCompany.Fields(I).Value))
                        ' Only the capitals Ϊ and Ϋ are tested; lower-case ϊ and ϋ, and a plain Ι
                        ' or Υ, pass.
                        If Mid(Trim(RsCompany.Fields(I).Value), J, 1) = "Ϊ" Or Mid(Trim(RsCompany.Fields(I).Value), J, 1) = "Ϋ" Then
                            RaiseFnd()
                            ' The value column is filled with 16 spaces rather than a code,
                            ' because the letter may sit in any of six fields.
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Χρήση Διαλυτικών " & New String(" ", 16) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                            DialFnd = True
                            Exit For
                        End If
                    Next J
                    If DialFnd Then Exit For
                Next I
                ' Eafm, field 21, goes through the same CheckAfm test as the company numbers; the
                ' value column of this line shows field 23, Escode.
                AkrError = RsCompany.Fields(21).Value
                Aderror = CheckAfm(AkrError)
                If Aderror = False Then
                    RaiseFnd()
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Λαθος Α.Φ.Μ.     " & RsCompany.Fields(23).Value & New String(" ", 16 - Len(RsCompany.Fields(23).Value)) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                End If

                ' The branch code Eypo must exist in Ypo under the employee's own company, so the
                ' same code under another company does not satisfy it.
                Rslt.Open("Select Ycode From Ypo Where Ccode='" & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & "' And Ycode='" & RsCompany.Fields(4).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount <= 0 Then
                    RaiseFnd()
                    ' The branch code is padded to 10 here, not 16, and the message text is
                    ' longer, so the record label still starts in the same column.
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Υποκατάστημα " & RsCompany.Fields(4).Value & New String(" ", 10 - Len(RsCompany.Fields(4).Value)) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                End If
                Rslt.Close()

                ' Eeidik is looked up under prefix "01". When it is found, its description Cline
                ' is tested twice, so one specialty can yield two lines: one for '/', '&' or '-',
                ' and one for the first Ϊ or Ϋ.
                Rslt.Open("Select Ccode,Cline From Codes Where Ccode='01" & RsCompany.Fields(5).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount <= 0 Then
                    RaiseFnd()
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτη Ειδικότητα " & RsCompany.Fields(5).Value & New String(" ", 12 - Len(RsCompany.Fields(5).Value)) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                Else
                    ' InStr returns 0 when the character is absent, so any nonzero result reports
                    ' the description once. "A/B" and "A-B" are both reported by this single line.
                    If InStr(1, Rslt.Fields(1).Value, "/") <> 0 Or InStr(1, Rslt.Fields(1).Value, "&") <> 0 Or InStr(1, Rslt.Fields(1).Value, "-") <> 0 Then
                        RaiseFnd()
                        Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Λαθος Ειδικότητα     " & RsCompany.Fields(5).Value & New String(" ", 12 - Len(RsCompany.Fields(5).Value)) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                    End If
                    ' Stops at the first diaeresis letter in Cline. DialFnd is set here too, and
                    ' the reset before the name scan clears it for the next employee.
                    For J = 1 To Len(Trim(Rslt.Fields(1).Value))
                        If Mid(Trim(Rslt.Fields(1).Value), J, 1) = "Ϊ" Or Mid(Trim(Rslt.Fields(1).Value), J, 1) = "Ϋ" Then
                            RaiseFnd()
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Διαλυτικα Ειδικοτητα " & RsCompany.Fields(5).Value & New String(" ", 12 - Len(RsCompany.Fields(5).Value)) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                            DialFnd = True
                            Exit For
                        End If
                    Next J
                End If
                Rslt.Close()

                ' Optional codes are not looked up when blank. Ekathg is checked under prefix
                ' "02", Eepag under "08", Etrap under "09" and Eepid under "04", and each report
                ' line uses a fixed gap after the code.
                If Trim(RsCompany.Fields(6).Value) <> "" Then
                    Rslt.Open("Select Ccode From Codes Where Ccode='02" & RsCompany.Fields(6).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rslt.RecordCount <= 0 Then
                        RaiseFnd()
                        Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτη Κατηγορία " & RsCompany.Fields(6).Value & New String(" ", 9) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                    End If
                    Rslt.Close()
                End If

                If Trim(RsCompany.Fields(7).Value) <> "" Then
                    Rslt.Open("Select Ccode From Codes Where Ccode='08" & RsCompany.Fields(7).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rslt.RecordCount <= 0 Then
                        RaiseFnd()
                        Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτo Επάγγελμα " & RsCompany.Fields(7).Value & New String(" ", 9) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                    End If
                    Rslt.Close()
                End If

                If Trim(RsCompany.Fields(8).Value) <> "" Then
                    Rslt.Open("Select Ccode From Codes Where Ccode='09" & RsCompany.Fields(8).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rslt.RecordCount <= 0 Then
                        RaiseFnd()
                        Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτη Τράπεζα " & RsCompany.Fields(8).Value & New String(" ", 11) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                    End If
                    Rslt.Close()
                End If

                If Trim(RsCompany.Fields(10).Value) <> "" Then
                    Rslt.Open("Select Ccode From Codes Where Ccode='04" & RsCompany.Fields(10).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rslt.RecordCount <= 0 Then
                        RaiseFnd()
                        Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτη Eπιδότηση " & RsCompany.Fields(10).Value & New String(" ", 9) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                    End If
                    Rslt.Close()
                End If

                ' EtamCod is read as 12 slots of 4 characters, and each non-blank slot must exist
                ' in Tam. For the same I, the 10-character slot of EariMhtr must hold digits only.
                ' For I = 3, the fund code is characters 13 to 16 and the registry number
                ' characters 31 to 40. A registry slot under a blank fund slot is never checked.
                For I = 0 To 11
                    If Trim(Mid(RsCompany.Fields(1).Value, I * 4 + 1, 4)) <> "" Then
                        Rslt.Open("Select Tcode From Tam Where Tcode='" & Trim(Mid(RsCompany.Fields(1).Value, I * 4 + 1, 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt.RecordCount <= 0 Then
                            RaiseFnd()
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Ταμείο " & Mid(RsCompany.Fields(1).Value, I * 4 + 1, 4) & "            " & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                        End If
                        Rslt.Close()
                        ' Stops at the first non-digit, so each slot gives at most one line. An
                        ' all-blank registry slot has length 0 after Trim and passes.
                        For J = 1 To Len(Trim(Mid(RsCompany.Fields(12).Value, I * 10 + 1, 10)))
                            If Mid(Trim(Mid(RsCompany.Fields(12).Value, I * 10 + 1, 10)), J, 1) < "0" Or Mid(Trim(Mid(RsCompany.Fields(12).Value, I * 10 + 1, 10)), J, 1) > "9" Then
                                RaiseFnd()
                                ' The whole untrimmed 10-character slot and one space fill the
                                ' value column.
                                Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Λαθος Αριθμος Μητρωου " & Mid(RsCompany.Fields(12).Value, I * 10 + 1, 10) & " " & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                                Exit For
                            End If
                        Next J
                    End If
                Next I

                ' Applies only when EypalOrom is 2 or less. The trimmed Eamk must be 11 characters
                ' long, and Val must read all of them as a number; Val drops leading zeros, so one
                ' leading zero is counted back. "01234567890" gives 10 digits plus 1, which is 11,
                ' and passes. "00123456789" gives 9 plus 1, which is 10, and is reported.
                ' "1234567890A" stops at A, gives 10, and is reported. A leading space also loses
                ' the zero credit, because Mid reads the untrimmed value.
                If ((Len(CStr(Val(Trim(RsCompany.Fields(13).Value)))) + IIf(Mid(RsCompany.Fields(13).Value, 1, 1) = "0", 1, 0)) <> Len(Trim(RsCompany.Fields(13).Value)) Or Len(Trim(RsCompany.Fields(13).Value)) <> 11) And RsCompany.Fields(20).Value <= 2 Then
                    RaiseFnd()
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Λαθος Α.Μ.Κ.Α        " & RsCompany.Fields(13).Value & New String(" ", 12 - Len(RsCompany.Fields(13).Value)) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                End If

                ' EepidCod holds five 4-character slots, and each non-blank one is looked up in
                ' Epi; slot 4, for example, is characters 17 to 20.
                For I = 0 To 4
                    If Trim(Mid(RsCompany.Fields(2).Value, I * 4 + 1, 4)) <> "" Then
                        Rslt.Open("Select Epcode From Epi Where Epcode='" & Trim(Mid(RsCompany.Fields(2).Value, I * 4 + 1, 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt.RecordCount <= 0 Then
                            RaiseFnd()
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Επίδομα " & Mid(RsCompany.Fields(2).Value, I * 4 + 1, 4) & New String(" ", 11) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                        End If
                        Rslt.Close()
                    End If
                Next I

                ' EcostCod is split the same way, and each code is looked up in Codes under prefix
                ' "05".
                For I = 0 To 4
                    If Trim(Mid(RsCompany.Fields(9).Value, I * 4 + 1, 4)) <> "" Then
                        Rslt.Open("Select Ccode From Codes Where Ccode='05" & Trim(Mid(RsCompany.Fields(9).Value, I * 4 + 1, 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt.RecordCount <= 0 Then
                            RaiseFnd()
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Κέντρο Κόστους " & Mid(RsCompany.Fields(9).Value, I * 4 + 1, 4) & New String(" ", 4) & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                        End If
                        Rslt.Close()
                    End If
                Next I

                ' EaaOaed may be blank. When it is filled, only its trimmed length is tested and
                ' must be exactly 10; its content is not checked.
                If Trim(RsCompany.Fields(11).Value) <> "" And Len(Trim(RsCompany.Fields(11).Value)) <> 10 Then
                    RaiseFnd()
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Λαθος Ημ/νια Καρτας ΟΑΕΔ         " & "Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 43 - Len(RsCompany.Fields(0).Value)) & "1    ", RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 47 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & New String(" ", 10 - Len(RsCompany.Fields(RsCompany.Fields.Count - 2).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))
                End If
                ' CheckSymb and CheckHlektr receive RsCompany while it is still on the current
                ' employee, before MoveNext. CheckHlektr is limited by the same EypalOrom rule of
                ' 2 or less as the Eamk check.
                Call CheckSymb(RsCompany)
                If RsCompany.Fields(20).Value <= 2 Then
                    Call CheckHlektr(RsCompany)
                End If
                RsCompany.MoveNext()
            Loop
        End If
        ' Closed so the object can be reopened on the Kins query.
        RsCompany.Close()

        ' Kins pass: 0 Ecode, 1 Ketos, 2 Kmonth, 3 Kapod, 4 KtamCod, 5 Kepidcod, 6 Kypo, 7
        ' Kins.Ccode and 8 Cepon, so Count - 2 and Count - 1 again mean company code and name.
        ' These rows are not filtered by ErgDates.
        MisSql = "Select Ecode,Ketos,Kmonth,Kapod,KtamCod,Kepidcod,Kypo,Kins.Ccode,Cepon From Kins Inner Join Company On Kins.Ccode=Company.Ccode " & _
                 "Where Kins.Ccode>='" & CompParam(0) & "' And Kins.Ccode<='" & CompParam(1) & "'"

        If Ccode(2).Text <> New String("*", 10) Then MisSql = MisSql & " And Kins.Ccode Like '" & CompParam(2) & "'"

        RsCompany.Open(MisSql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RsCompany.RecordCount > 0 Then
            RsCompany.MoveFirst()
            Do Until RsCompany.EOF
                ' The branch Kypo must exist in Ypo for the row's own company.
                Rslt.Open("Select Ycode From Ypo Where Ccode='" & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & "' And Ycode='" & RsCompany.Fields(6).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount <= 0 Then
                    RaiseFnd()
                    ' CheckAngl names the record as Ecode/Ketos/Kmonth/Kapod and is padded to 36
                    ' in the record column. It is set only on failure, so it is rebuilt before
                    ' every line.
                    CheckAngl = RsCompany.Fields(0).Value & "/" & RsCompany.Fields(1).Value & "/" & RsCompany.Fields(2).Value & "/" & RsCompany.Fields(3).Value
                    ' The second argument has the company code in a 47-wide block, then company
                    ' and employee padded to 10 each, then a gap of 47 minus that pair's length
                    ' (27 spaces when both fit in 10), the pair again, and then year, month and
                    ' Kapod. The month gets a leading zero when 9 or less, so 3 prints as "03" and
                    ' 11 as "11".
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Υποκατάστημα " & RsCompany.Fields(6).Value & New String(" ", 10 - Len(RsCompany.Fields(6).Value)) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(7).Value & New String(" ", 47 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & New String(" ", 47 - Len(RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & IIf(RsCompany.Fields(2).Value <= 9, "0", "") & RsCompany.Fields(2).Value & RsCompany.Fields(3).Value)
                End If
                Rslt.Close()

                ' The Kins employee must exist in Ergaz for the same company; a row whose employee
                ' was never entered is reported under the employee code itself.
                Rslt.Open("Select Ecode From Ergaz Where Ccode='" & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & "' And Ecode='" & RsCompany.Fields(0).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount <= 0 Then
                    RaiseFnd()
                    CheckAngl = RsCompany.Fields(0).Value & "/" & RsCompany.Fields(1).Value & "/" & RsCompany.Fields(2).Value & "/" & RsCompany.Fields(3).Value
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτος Εργαζόμενος " & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(7).Value & New String(" ", 47 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & New String(" ", 47 - Len(RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & IIf(RsCompany.Fields(2).Value <= 9, "0", "") & RsCompany.Fields(2).Value & RsCompany.Fields(3).Value)
                End If
                Rslt.Close()

                ' KtamCod has the same twelve 4-character fund slots as EtamCod, but only the Tam
                ' lookup is made, with no registry check tied to it.
                For I = 0 To 11
                    If Trim(Mid(RsCompany.Fields(4).Value, I * 4 + 1, 4)) <> "" Then
                        Rslt.Open("Select Tcode From Tam Where Tcode='" & Trim(Mid(RsCompany.Fields(4).Value, I * 4 + 1, 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt.RecordCount <= 0 Then
                            RaiseFnd()
                            CheckAngl = RsCompany.Fields(0).Value & "/" & RsCompany.Fields(1).Value & "/" & RsCompany.Fields(2).Value & "/" & RsCompany.Fields(3).Value
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Ταμείο " & Mid(RsCompany.Fields(4).Value, I * 4 + 1, 4) & New String(" ", 12) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(7).Value & New String(" ", 47 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & New String(" ", 47 - Len(RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & IIf(RsCompany.Fields(2).Value <= 9, "0", "") & RsCompany.Fields(2).Value & RsCompany.Fields(3).Value)
                        End If
                        Rslt.Close()
                    End If
                Next I

                ' Kepidcod has five 4-character slots, each checked against Epi as in the employee
                ' pass.
                For I = 0 To 4
                    If Trim(Mid(RsCompany.Fields(5).Value, I * 4 + 1, 4)) <> "" Then
                        Rslt.Open("Select Epcode From Epi Where Epcode='" & Trim(Mid(RsCompany.Fields(5).Value, I * 4 + 1, 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt.RecordCount <= 0 Then
                            RaiseFnd()
                            CheckAngl = RsCompany.Fields(0).Value & "/" & RsCompany.Fields(1).Value & "/" & RsCompany.Fields(2).Value & "/" & RsCompany.Fields(3).Value
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Επίδομα " & Mid(RsCompany.Fields(5).Value, I * 4 + 1, 4) & New String(" ", 11) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(7).Value & New String(" ", 47 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & New String(" ", 47 - Len(RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & IIf(RsCompany.Fields(2).Value <= 9, "0", "") & RsCompany.Fields(2).Value & RsCompany.Fields(3).Value)
                        End If
                        Rslt.Close()
                    End If
                Next I

                ' KinsIst must hold a row with the same company, employee, year, month and Kapod.
                ' The three numbers go in without quotes, so they are compared as numbers, and the
                ' two codes are trimmed here while the other lookups pass them as stored.
                Rslt.Open("Select Ccode From KinsIst Where Ccode='" & Trim(RsCompany.Fields(7).Value) & "' And Ecode='" & Trim(RsCompany.Fields(0).Value) & "' And Ietos=" & RsCompany.Fields(1).Value & " And Imonth=" & RsCompany.Fields(2).Value & " And Iapod=" & RsCompany.Fields(3).Value, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount <= 0 Then
                    RaiseFnd()
                    CheckAngl = RsCompany.Fields(0).Value & "/" & RsCompany.Fields(1).Value & "/" & RsCompany.Fields(2).Value & "/" & RsCompany.Fields(3).Value
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Ιστορικό " & New String(" ", 14) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(7).Value & New String(" ", 47 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & New String(" ", 47 - Len(RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)))) & RsCompany.Fields(7).Value & New String(" ", 10 - Len(RsCompany.Fields(7).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & IIf(RsCompany.Fields(2).Value <= 9, "0", "") & RsCompany.Fields(2).Value & RsCompany.Fields(3).Value)
                End If
                Rslt.Close()

                RsCompany.MoveNext()
            Loop
        End If
        ' Closed so the object can be reopened on the Oik query.
        RsCompany.Close()


        ' Oik pass: 0 Pcode, 1 Jcode, 2 Ecode, 3 Oetos, 4 Omonth, 5 Oapod, 6 OtamCod, 7 Oepidcod,
        ' 8 Oik.Ccode and 9 Cepon; Count - 2 again lands on the company code.
        MisSql = "Select Pcode,Jcode,Ecode,Oetos,Omonth,Oapod,OtamCod,Oepidcod,Oik.Ccode,Cepon From Oik Inner Join Company On Oik.Ccode=Company.Ccode " & _
                 "Where Oik.Ccode>='" & CompParam(0) & "' And Oik.Ccode<='" & CompParam(1) & "'"

        If Ccode(2).Text <> New String("*", 10) Then MisSql = MisSql & " And Oik.Ccode Like '" & CompParam(2) & "'"

        RsCompany.Open(MisSql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RsCompany.RecordCount > 0 Then
            RsCompany.MoveFirst()
            Do Until RsCompany.EOF
                ' Pcode must exist in Project for the row's company.
                Rslt.Open("Select Pcode From Project Where Ccode='" & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & "' And Pcode='" & RsCompany.Fields(0).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount <= 0 Then
                    RaiseFnd()
                    ' Here CheckAngl has six parts, the three trimmed codes followed by year,
                    ' month and Oapod, so long codes leave less of the 36-character column as
                    ' padding.
                    CheckAngl = Trim(RsCompany.Fields(0).Value) & "/" & Trim(RsCompany.Fields(1).Value) & "/" & Trim(RsCompany.Fields(2).Value) & "/" & RsCompany.Fields(3).Value & "/" & RsCompany.Fields(4).Value & "/" & RsCompany.Fields(5).Value
                    ' The tail of the second argument adds a further 47-space block, then company,
                    ' Pcode, Jcode and Ecode each padded to 10, then year, the zero-padded month
                    ' and Oapod.
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Εργο         " & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(8).Value & New String(" ", 47 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & New String(" ", 47 - Len(RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)))) & New String(" ", 47) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & New String(" ", 10 - Len(RsCompany.Fields(1).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & RsCompany.Fields(3).Value & IIf(RsCompany.Fields(4).Value <= 9, "0", "") & RsCompany.Fields(4).Value & RsCompany.Fields(5).Value)
                End If
                Rslt.Close()
                ' The Jcode lookup in Jobs is skipped when Oapod is 8, so such rows are never
                ' reported for an unknown phase.
                If RsCompany.Fields(5).Value <> 8 Then
                    Rslt.Open("Select Jcode From Jobs Where Jcode='" & RsCompany.Fields(1).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rslt.RecordCount <= 0 Then
                        RaiseFnd()
                        CheckAngl = Trim(RsCompany.Fields(0).Value) & "/" & Trim(RsCompany.Fields(1).Value) & "/" & Trim(RsCompany.Fields(2).Value) & "/" & RsCompany.Fields(3).Value & "/" & RsCompany.Fields(4).Value & "/" & RsCompany.Fields(5).Value
                        Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτη Φάση         " & RsCompany.Fields(1).Value & New String(" ", 10 - Len(RsCompany.Fields(1).Value)) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(8).Value & New String(" ", 47 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & New String(" ", 47 - Len(RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)))) & New String(" ", 47) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & New String(" ", 10 - Len(RsCompany.Fields(1).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & RsCompany.Fields(3).Value & IIf(RsCompany.Fields(4).Value <= 9, "0", "") & RsCompany.Fields(4).Value & RsCompany.Fields(5).Value)
                    End If
                    Rslt.Close()
                End If

                ' The Oik employee must exist in Ergaz under the same company.
                Rslt.Open("Select Ecode From Ergaz Where Ccode='" & RsCompany.Fields(RsCompany.Fields.Count - 2).Value & "' And Ecode='" & RsCompany.Fields(2).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount <= 0 Then
                    RaiseFnd()
                    CheckAngl = Trim(RsCompany.Fields(0).Value) & "/" & Trim(RsCompany.Fields(1).Value) & "/" & Trim(RsCompany.Fields(2).Value) & "/" & RsCompany.Fields(3).Value & "/" & RsCompany.Fields(4).Value & "/" & RsCompany.Fields(5).Value
                    Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτος Εργαζόμενος " & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(8).Value & New String(" ", 47 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & New String(" ", 47 - Len(RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)))) & New String(" ", 47) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & New String(" ", 10 - Len(RsCompany.Fields(1).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & RsCompany.Fields(3).Value & IIf(RsCompany.Fields(4).Value <= 9, "0", "") & RsCompany.Fields(4).Value & RsCompany.Fields(5).Value)
                End If
                Rslt.Close()

                ' OtamCod is read as only two 4-character slots, characters 1 to 4 and 5 to 8,
                ' unlike the twelve read from EtamCod and KtamCod.
                For I = 0 To 1
                    If Trim(Mid(RsCompany.Fields(6).Value, I * 4 + 1, 4)) <> "" Then
                        Rslt.Open("Select Tcode From Tam Where Tcode='" & Trim(Mid(RsCompany.Fields(6).Value, I * 4 + 1, 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt.RecordCount <= 0 Then
                            RaiseFnd()
                            CheckAngl = Trim(RsCompany.Fields(0).Value) & "/" & Trim(RsCompany.Fields(1).Value) & "/" & Trim(RsCompany.Fields(2).Value) & "/" & RsCompany.Fields(3).Value & "/" & RsCompany.Fields(4).Value & "/" & RsCompany.Fields(5).Value
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Ταμείο " & Mid(RsCompany.Fields(6).Value, I * 4 + 1, 4) & New String(" ", 12) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(8).Value & New String(" ", 47 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & New String(" ", 47 - Len(RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)))) & New String(" ", 47) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & New String(" ", 10 - Len(RsCompany.Fields(1).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & RsCompany.Fields(3).Value & IIf(RsCompany.Fields(4).Value <= 9, "0", "") & RsCompany.Fields(4).Value & RsCompany.Fields(5).Value)
                        End If
                        Rslt.Close()
                    End If
                Next I

                ' Oepidcod has five 4-character slots, each checked against Epi.
                For I = 0 To 4
                    If Trim(Mid(RsCompany.Fields(7).Value, I * 4 + 1, 4)) <> "" Then
                        Rslt.Open("Select Epcode From Epi Where Epcode='" & Trim(Mid(RsCompany.Fields(7).Value, I * 4 + 1, 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt.RecordCount <= 0 Then
                            RaiseFnd()
                            CheckAngl = Trim(RsCompany.Fields(0).Value) & "/" & Trim(RsCompany.Fields(1).Value) & "/" & Trim(RsCompany.Fields(2).Value) & "/" & RsCompany.Fields(3).Value & "/" & RsCompany.Fields(4).Value & "/" & RsCompany.Fields(5).Value
                            Prt.PutLine(RsCompany.Fields(RsCompany.Fields.Count - 1).Value & New String(" ", 41 - Len(RsCompany.Fields(RsCompany.Fields.Count - 1).Value)) & "Ανύπαρκτο Επίδομα " & Mid(RsCompany.Fields(7).Value, I * 4 + 1, 4) & New String(" ", 11) & "Κίνηση " & CheckAngl & New String(" ", 36 - Len(CheckAngl)) & "1    ", RsCompany.Fields(8).Value & New String(" ", 47 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & New String(" ", 47 - Len(RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)))) & New String(" ", 47) & RsCompany.Fields(8).Value & New String(" ", 10 - Len(RsCompany.Fields(8).Value)) & RsCompany.Fields(0).Value & New String(" ", 10 - Len(RsCompany.Fields(0).Value)) & RsCompany.Fields(1).Value & New String(" ", 10 - Len(RsCompany.Fields(1).Value)) & RsCompany.Fields(2).Value & New String(" ", 10 - Len(RsCompany.Fields(2).Value)) & RsCompany.Fields(3).Value & IIf(RsCompany.Fields(4).Value <= 9, "0", "") & RsCompany.Fields(4).Value & RsCompany.Fields(5).Value)
                        End If
                        Rslt.Close()
                    End If
                Next I
                RsCompany.MoveNext()
            Loop
        End If
        ' After this Close no query is open, so the outcome below covers all four passes.
        RsCompany.Close()

        ' When nothing was reported, only message 18 is shown through ErrMess and nothing is
        ' printed. Otherwise the report is produced once, after every pass has added its lines.
        If ErrFnd = False Then
            Call ErrMess(18, "", "", 0)
        Else
            ' Title 0 is the report heading, and title 1 is the column header whose three parts
            ' match, in order, the name, problem and record parts of each line. Initprint is then
            ' called with 118 and 2 before PictPages.
            Prt.FixTitles("Ελεγχος Αρχείων Εφαρμογής", 0, False)
            Prt.FixTitles("Εταιρεία                                |Πρόβλημα                        |Αρχείο/Εγγραφή                             |", 1, True)
            Prt.Initprint(118, 2)
            Prt.PictPages()
        End If
        ' Releases the recordset object; its last query was already closed above.
        RsCompany = Nothing

    End Sub
End Class
