' Builds two printable clock reports for the company in Ccode, limited to the employee code range
' and pattern in the Ecode boxes. PrtEnhm prints an absence total and seven category totals for
' each employee, by day and/or by month. PrtProsel prints paired entry and exit times for each
' day. Both run the same employee query into the shared RstRslt recordset, skip rows rejected by
' the ScrStr mask, and match each row's field 133 against Recs entries 0 to TotRecs. Output goes
' to one Lbprint viewer, which is shown only when the first line is found; titles and layout are
' set after the loop, and an empty result shows message 18.
Option Strict Off
Option Explicit On
Partial Public Class RolEnhm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An in time and an out time, each kept as a separate hour and minute.
    ''' </summary>
    Private Structure Hrs

        Dim InHr As Short

        Dim InMin As Short

        Dim OutHr As Short

        Dim OutMin As Short

    End Structure

    ''' <summary>
    ''' A code with a date and a time, all held as strings.
    ''' </summary>
    Private Structure Imps

        Dim Code As String

        Dim Idate As String

        Dim Itime As String

    End Structure

    ''' <summary>
    ''' For each selected employee that has a Recs entry, calls either the FixOrario/CalcMisOrario
    ''' pair or the FixBard/CalcMisBard pair. It then formats the values left in DapTm, Dyper, EapTm
    ''' and Eyper. Daily rows are printed when PopSelected is 1, and a monthly row is always
    ''' printed.
    ''' </summary>
    Private Sub PrtEnhm()

        Dim Rec As New ADODB.Recordset
        Dim ErgVal, A1, EndVal(2) As String
        Dim Lprint As New Lbprint
        On Error GoTo err_

        ' Reset so that the viewer is set up only once, and so the closing branch knows whether
        ' anything was printed.
        OneFnd = False

        ' EndVal holds the lower code bound, the upper code bound and a Like pattern; FixOria
        ' receives all three, with a width of 10, before they go into the query.
        EndVal(0) = Ecode(0).Text
        EndVal(1) = Ecode(1).Text
        EndVal(2) = Ecode(2).Text

        FixOria(EndVal(0), EndVal(1), EndVal(2), 10)

        ' Selects employees with Eoikodom and Ekyliom equal to 0 and EypalOrom at most 2. Each
        ' must have at least one ErgDates row whose Dapol is blank or whose first six characters,
        ' read as yyyyMM, are not earlier than the month of Sdate. Single quotes in user text are
        ' doubled before being embedded.
        Sql = "Select * From Ergaz Where Eoikodom=0 And Ekyliom=0 And EypalOrom<=2 " & _
              "And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode " & _
              "And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode>='" & Replace(EndVal(0), "'", "''") & _
              "' And Ecode<='" & Replace(EndVal(1), "'", "''") & "'"

        ' Ten asterisks mean no pattern, so the Like clause is added only for a real pattern.
        If EndVal(2) <> "**********" Then
            Sql = Sql & " And Ecode Like '" & Replace(Trim(EndVal(2)), "'", "''") & "'"
        End If

        ' Row order matters, because the counter A indexes ScrStr by row position.
        Sql = Sql & " Order By Eepon,Eonoma"

        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then

            Dim A = 0

            RstRslt.MoveFirst()

            Do

                ' An empty ScrStr selects every row; otherwise character A+1 must be "1". Field
                ' 103 must also be 0 and field 129 must start with "0".
                If ((Mid(ScrStr, A + 1, 1) = "1" And ScrStr <> "") Or ScrStr = "") And RstRslt.Fields(103).Value = 0 And Mid(RstRslt.Fields(129).Value, 1, 1) = "0" Then

                    ErgPos = 0

                    ' Linear search of Recs; ErgPos stores I+1, so 0 means no match.
                    For I = 0 To TotRecs

                        If Trim(RstRslt.Fields(133).Value) = Trim(Recs(I).Code) Then

                            ErgPos = I + 1

                            Exit For

                        End If

                    Next

                    If ErgPos <> 0 Then

                        ' The first printed employee creates the viewer and writes the company
                        ' header, padded to 157 columns and tagged "1^".
                        If OneFnd = False Then

                            Lprint.MdiParent = Main
                            Lprint.Show()
                            Lprint.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
                            Lprint.PutLine(Cepon.Text & New String(" ", 157 - Len(Cepon.Text)) & "1^   ", RstRslt.Fields(0).Value)

                        End If

                        OneFnd = True

                        ' A non-blank field 135 chooses the FixBard/CalcMisBard path instead of
                        ' the FixOrario/CalcMisOrario path.
                        UseBard = Trim(RstRslt.Fields(135).Value) <> ""

                        If UseBard = False Then

                            FixOrario()

                            CalcMisOrario()

                        Else

                            FixBard()

                            CalcMisBard()

                        End If

                        ' The identity block is the code padded to 11 plus the two name fields
                        ' padded to 47, giving 58 characters before the figures.
                        ErgVal = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & " " & RstRslt.Fields(3).Value & New String(" ", 47 - Len(RstRslt.Fields(2).Value & " " & RstRslt.Fields(3).Value))

                        If PopSelected = 1 Then

                            ' Walks every day of the month given by Etos and Mon, printing only
                            ' days where the absence value or any of the seven Dyper columns is
                            ' non-zero.
                            For I = 0 To GetMaxMonthDay(Val(Etos.Text), Val(Mon.Text)) - 1

                                If DapTm(I) <> 0 Or Dyper(I, 0) <> 0 Or Dyper(I, 1) <> 0 Or Dyper(I, 2) <> 0 Or Dyper(I, 3) <> 0 Or Dyper(I, 4) <> 0 Or Dyper(I, 5) <> 0 Or Dyper(I, 6) <> 0 Then

                                    ErgVal = ErgVal & I + 1 & "/" & Mon.Text & "/" & Etos.Text & New String(" ", 11 - Len(I + 1 & "/" & Mon.Text & "/" & Etos.Text))

                                    ' Values are in hundredths: 750 becomes "7.50", is
                                    ' right-aligned in 10 columns, and any result longer than 10
                                    ' characters is replaced by asterisks.
                                    A1 = Format(DapTm(I) / 100, "##0.00")

                                    If Len(A1) > 10 Then A1 = New String("*", 10)

                                    A1 = New String(" ", 10 - Len(A1)) & A1

                                    ErgVal = ErgVal & A1 & " "

                                    For J = 0 To 6

                                        A1 = Format(Dyper(I, J) / 100, "##0.00")

                                        If Len(A1) > 10 Then A1 = New String("*", 10)

                                        A1 = New String(" ", 10 - Len(A1)) & A1

                                        ErgVal = ErgVal & A1 & " "

                                    Next

                                    ' The second argument is the line's key: field 0 padded to 47,
                                    ' then field 0 padded to 10 and field 1 padded to 10.
                                    Lprint.PutLine(ErgVal & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

                                    ' After the first daily row, the identity block is blanked so
                                    ' that later rows show only dates and figures.
                                    ErgVal = New String(" ", 58)

                                End If

                            Next

                            ' A blank prefix means at least one daily row was printed, so a "2^"
                            ' separator line goes before the monthly row.
                            If Trim(Strings.Left(ErgVal, 58)) = "" Then Lprint.PutLine(New String(" ", 157) & "2^   ", "")

                        End If

                        ' The monthly row continues ErgVal, so it carries the employee identity
                        ' only when no daily row took it.
                        ErgVal = ErgVal & Mon.Text & "/" & Etos.Text & New String(" ", 11 - Len(Mon.Text & "/" & Etos.Text))

                        A1 = Format(EapTm / 100, "##0.00")

                        If Len(A1) > 10 Then A1 = New String("*", 10)

                        A1 = New String(" ", 10 - Len(A1)) & A1

                        ErgVal = ErgVal & A1 & " "

                        For I = 0 To 6

                            If I <> 0 Then

                                A1 = Format(Eyper(I) / 100, "##0.00")

                            Else

                                ' The first column combines Eyper(0), Eyper(7) and Eyper(8): 100 +
                                ' 50 + 25 gives 175, printed as "1.75".
                                A1 = Format((Eyper(I) + Eyper(7) + Eyper(8)) / 100, "##0.00")

                            End If

                            If Len(A1) > 10 Then A1 = New String("*", 10)

                            A1 = New String(" ", 10 - Len(A1)) & A1

                            ErgVal = ErgVal & A1 & " "

                        Next

                        Lprint.PutLine(ErgVal & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

                        If PopSelected = 1 Then Lprint.PutLine(New String(" ", 157) & "2^   ", "")

                    End If

                End If

                ' A advances for every row, printed or not, so it stays aligned with ScrStr.
                A = A + 1

                RstRslt.MoveNext()

            Loop Until RstRslt.EOF

        End If

        ' RstRslt is shared, so it must be closed before another report opens it.
        RstRslt.Close()

        If OneFnd = True Then

            ' Titles are set only after the data; the third header row has a date column in daily
            ' mode and a month/year column otherwise.
            Lprint.FixTitles("Αποτελέσματα Ρολογιού", 0, False)
            Lprint.FixTitles("Εταιρεία                                |", 1, True)

            If PopSelected = 1 Then
                Lprint.FixTitles("Κωδικός   |Εργαζόμενος                                   |Ημερομηνία|Ω.Απουσίας| Υπερωρίες|Νυχτερινές|    Αργίες|Νυχ.Αργιες|  Υπ.Νυχτ.| Υπ.Αργίες|Υπ.Νυχ.Αρ.|", 2, True)
                Lprint.Initprint(157, 3, 0, 0, True, True, False, "", "Demo Company Ltd", "")

            Else
                Lprint.FixTitles("Κωδικός   |Εργαζόμενος                                   |Μηνας/Ετος|Ω.Απουσίας| Υπερωρίες|Νυχτερινές|    Αργίες|Νυχ.Αργιες|  Υπ.Νυχτ.| Υπ.Αργίες|Υπ.Νυχ.Αρ.|", 2, True)
                Lprint.Initprint(157, 3, 0, 0, True, True, False, "", "Demo Company Ltd", "")

            End If

            Lprint.PictPages()
        Else
            ' No employee produced a line.
            ErrMess(18, "", "", 0)
        End If

        Exit Sub
err_:
        ' Closes the shared recordset if it is still open, so a later run can reopen it, then
        ' shows the error text.
        If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Prints, for each selected employee, every day's Recs entries taken two at a time as
    ''' entry/exit pairs. It relies on each employee's entries being consecutive in Recs and grouped
    ''' by Idate.
    ''' </summary>
    Private Sub PrtProsel()

        Dim Lprint As New Lbprint
        Dim ErgVal As String
        Dim EndVal(2) As String
        Dim Rec As New ADODB.Recordset
        On Error GoTo err_

        OneFnd = False

        EndVal(0) = Ecode(0).Text
        EndVal(1) = Ecode(1).Text
        EndVal(2) = Ecode(2).Text

        FixOria(EndVal(0), EndVal(1), EndVal(2), 10)

        Sql = "Select * From Ergaz Where Eoikodom=0 And Ekyliom=0 And EypalOrom<=2 " & _
              "And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode " & _
              "And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode>='" & Replace(EndVal(0), "'", "''") & _
              "' And Ecode<='" & Replace(EndVal(1), "'", "''") & "'"

        If EndVal(2) <> "**********" Then
            Sql = Sql & " And Ecode Like '" & Replace(Trim(EndVal(2)), "'", "''") & "'"
        End If

        Sql = Sql & " Order By Eepon,Eonoma"

        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then

            Dim A = 0

            RstRslt.MoveFirst()

            Do

                ' Same row selection as PrtEnhm, except that field 129 is not checked.
                If ((Mid(ScrStr, A + 1, 1) = "1" And ScrStr <> "") Or ScrStr = "") And RstRslt.Fields(103).Value = 0 Then

                    Dim Found As Boolean = False

                    For I = 0 To TotRecs

                        If Trim(RstRslt.Fields(133).Value) = Trim(Recs(I).Code) Then Found = True : Exit For

                    Next

                    If Found = True Then

                        ' From here on, Found means the employee's identity has already been
                        ' printed.
                        Found = False

                        Do

                            ' Stops once the run of entries for this employee code ends.
                            If Trim(Recs(I).Code) <> Trim(RstRslt.Fields(133).Value) Then Exit Do

                            CntKin = 0

                            For J = I To TotRecs

                                If Trim(Recs(J).Code) <> Trim(RstRslt.Fields(133).Value) Or Recs(I).Idate <> Recs(J).Idate Then Exit For

                                CntKin = CntKin + 1

                            Next

                            ' Steps through the day's entries two at a time, treating each pair as
                            ' an entry and an exit.
                            For J = I To I + CntKin - 1 Step 2

                                ' A pair is printed when PopSelected is 3, when the day has an odd
                                ' count, or when the pair is less than 60 minutes apart. Itime is
                                ' read as hhmm, so "0800" and "0845" give (8-8)*60+45-0 = 45. At
                                ' the last index the partner index falls back to J itself, which
                                ' gives 0.
                                If PopSelected = 3 Or (Val(Mid(Recs(J + IIf(J + 1 <= TotRecs, 1, 0)).Itime, 1, 2)) - Val(Mid(Recs(J).Itime, 1, 2))) * 60 + Val(Mid(Recs(J + IIf(J + 1 <= TotRecs, 1, 0)).Itime, 3, 2)) - Val(Mid(Recs(J).Itime, 3, 2)) < 60 Or CntKin Mod 2 <> 0 Then

                                    If OneFnd = False Then

                                        Lprint.MdiParent = Main
                                        Lprint.Show()
                                        Lprint.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
                                        Lprint.PutLine(Cepon.Text & New String(" ", 84 - Len(Cepon.Text)) & "1^   ", RstRslt.Fields(0).Value)

                                        OneFnd = True

                                    End If

                                    If Found = False Then

                                        ErgVal = RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & " " & RstRslt.Fields(3).Value & New String(" ", 47 - Len(RstRslt.Fields(2).Value & " " & RstRslt.Fields(3).Value))

                                        Found = True

                                    Else

                                        ErgVal = New String(" ", 58)

                                    End If

                                    ' Idate is read as yyyyMMdd and printed as dd/MM/yyyy. An even
                                    ' count adds both times as hh:mm; an odd count prints the date
                                    ' followed by 15 blanks instead of times.
                                    If CntKin Mod 2 = 0 Then

                                        ErgVal = ErgVal & Mid(Recs(J).Idate, 7, 2) & "/" & Mid(Recs(J).Idate, 5, 2) & "/" & Mid(Recs(J).Idate, 1, 4) & " " & Mid(Recs(J).Itime, 1, 2) & ":" & Mid(Recs(J).Itime, 3, 2) & "   " & Mid(Recs(J + 1).Itime, 1, 2) & ":" & Mid(Recs(J + 1).Itime, 3, 2) & " "

                                    Else

                                        ErgVal = ErgVal & Mid(Recs(J).Idate, 7, 2) & "/" & Mid(Recs(J).Idate, 5, 2) & "/" & Mid(Recs(J).Idate, 1, 4) & New String(" ", 15)

                                    End If

                                    Lprint.PutLine(ErgVal & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

                                End If

                            Next

                            I = I + CntKin

                        Loop Until I > TotRecs

                    End If

                End If

                A = A + 1

                RstRslt.MoveNext()

            Loop Until RstRslt.EOF

        End If

        RstRslt.Close()

        If OneFnd = True Then

            ' Titles and the 84-column layout are applied only after some line was printed.
            Lprint.FixTitles("Ωρες Προσέλευσης-Αποχώρησης", 0, False)
            Lprint.FixTitles("Εταιρεία                                |", 1, True)

            Lprint.FixTitles("Κωδικός   |Εργαζόμενος                                   |Ημερομηνία|Είσοδος|Εξοδος|", 2, True)
            Lprint.Initprint(84, 3, 0, 0, True, True, False, "", "Demo Company Ltd", "")

            Lprint.PictPages()

        Else

            ErrMess(18, "", "", 0)

        End If

        Exit Sub
' Same cleanup as in PrtEnhm: close the shared recordset if it is open, then report the error.
err_:
        If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub

    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click

        LoadHelp()

    End Sub

    ''' <summary>
    ''' Sets the shared help file and screen names, then opens the editable help form when
    ''' MasterCode is True and the read-only viewer otherwise.
    ''' </summary>
    Private Sub LoadHelp()
        HlpFlName = "RolEnhm"
        HlpScrName = "Ενημέρωση Μισθοδοσίας"

        If MasterCode = True Then

            HelpEdit.MdiParent = Main
            HelpEdit.Show()

        Else

            HelpShow.MdiParent = Main
            HelpShow.Show()

        End If
    End Sub

End Class
