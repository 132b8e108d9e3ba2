' Two printed reports built from the Oik table, plus a quoting helper that both use for SQL text.
' PrtOikSumHmerEid sums Odays per company, project, phase and specialty. It walks the grouped
' rows, printing a header line when the company or project changes and a detail line for each row,
' and looks up display names row by row. PrtOikMisthKat reads one year and month of Oik rows and
' gathers consecutive rows for the same worker into a Kin record. At worker, pay-type, project and
' company breaks it hands that state to the PrtOne_ and PrtProjSums_ helpers. Both reports fill an
' Lbprint window under Main through the shared Lin buffer, then set titles, call Initprint and
' call PictPages, or show message 18 when the query returns no rows.
Partial Module LbOik

    ''' <summary>
    ''' Returns "" for Nothing or DBNull. Otherwise it doubles each single quote so the value can
    ''' sit inside a quoted SQL literal, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Function EscSql(Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Replace(CStr(Value), "'", "''")
    End Function

    Sub PrtOikSumHmerEid(Acomp As String, Ecomp As String, Mcomp As String, Aproj As String, Eproj As String, Mproj As String, Aergaz As String, Eergaz As String, Mergaz As String, Etos As Integer, Mon As Byte)
        Dim Rs As New ADODB.Recordset
        Dim Rc As New ADODB.Recordset
        Dim Prn As New Lbprint
        Dim Sel As String
        Dim R96 As String = ""
        Dim R95 As String = ""
        Dim Per As String = ""
        Dim Oik As String = ""
        Dim Job As String = ""
        ' Company and project bounds are always added. Rows with Oapod 8 are left out of every
        ' total.
        Sel = "Select Oik.Ccode,Pcode,Jcode,Ergaz.Eeidik,Sum(Odays) From Oik Inner Join Ergaz On Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode Where Oik.Oapod<>8 And Oik.Ccode>='" & EscSql(Acomp) & "' And Oik.Ccode<='" & EscSql(Ecomp) & "' And Pcode>='" & EscSql(Aproj) & "' And Pcode<='" & EscSql(Eproj) & "'"
        ' Either value zero means all periods are summed together.
        If Etos <> 0 And Mon <> 0 Then Sel += " And Oetos=" & Etos & " And Omonth=" & Mon
        ' & binds tighter than <>, so the worker range is added when at least one bound is
        ' non-empty.
        If Aergaz & Eergaz <> "" Then Sel += " And Oik.Ecode>='" & EscSql(Aergaz) & "' And Oik.Ecode<='" & EscSql(Eergaz) & "'"
        ' Ten asterisks act as a match-all pattern, the same as leaving the field empty.
        If Not Mcomp = New String("*", 10) And Mcomp <> "" Then Sel += " And Oik.Ccode Like '" & EscSql(Mcomp) & "'"
        If Not Mproj = New String("*", 10) And Mproj <> "" Then Sel += " And Oik.Pcode Like '" & EscSql(Mproj) & "'"
        If Not Mergaz = New String("*", 10) And Mergaz <> "" Then Sel += " And Oik.Ecode Like '" & EscSql(Mergaz) & "'"
        ' Ordering by the grouping columns keeps each company and project together, so the loop
        ' can detect breaks by comparing each row with the previous one.
        Sel += " Group By Oik.Ccode,Pcode,Jcode,Ergaz.Eeidik Order By Oik.Ccode,Pcode,Jcode,Ergaz.Eeidik"
        ' A keyset cursor reports a real RecordCount, which the empty check below depends on.
        Rs.Open(Sel, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Prn.MdiParent = Main
            Prn.Show()
            Prn.InitTitles("LbCompDt  ProDt     JobDt", "Εταιρεία  Οικ.Εργο  Φάση")
            Rs.MoveFirst()
            Do Until Rs.EOF
                ' Oik and Job hold the previous row's company and project. Fields are 0 company, 1
                ' project, 2 phase, 3 specialty and 4 summed days.
                If Oik <> Rs.Fields(0).Value Or Job <> Rs.Fields(1).Value Then
                    If Oik <> Rs.Fields(0).Value Then
                        ' Before every company except the first, a blank line tagged 1# separates
                        ' the blocks.
                        If Oik <> "" Then Prn.PutLine(New String(" ", 92) + "1#   ", "")
                        ' The company name fills a 41-column slot. When only the project changed,
                        ' that slot stays blank.
                        Rc.Open("Select Cepon From Company Where Ccode='" & EscSql(Rs.Fields(0).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rc.RecordCount > 0 Then
                            Lin = Rc.Fields(0).Value & New String(" ", 41 - Len(Rc.Fields(0).Value))
                        Else
                            Lin = New String(" ", 41)
                        End If
                        Rc.Close()
                    Else
                        Lin = New String(" ", 41)
                    End If
                    If Job <> Rs.Fields(1).Value Or Oik <> Rs.Fields(0).Value Then
                        ' The project name is appended, padded to 51 columns. If no project is
                        ' found, nothing is added.
                        Rc.Open("Select Pper From Project Where Ccode='" & EscSql(Rs.Fields(0).Value) & "' And Pcode='" & EscSql(Rs.Fields(1).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rc.RecordCount > 0 Then
                            Lin += Rc.Fields(0).Value & New String(" ", 51 - Len(Rc.Fields(0).Value))
                        End If
                        Rc.Close()
                    End If
                    ' The line is padded to 92 columns and tagged 1^. The key string is the
                    ' company code padded to 47, then the company and project codes padded to 10
                    ' each. For example, company "01" gives "01" plus 45 spaces plus "01" plus 8
                    ' spaces, then the project code.
                    Prn.PutLine(Lin & New String(" ", 92 - Len(Lin)) & "1^   ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)))
                    Oik = Rs.Fields(0).Value
                    Job = Rs.Fields(1).Value
                    ' Clearing Per makes the first phase under every new header print its name.
                    Per = ""
                End If
                ' Per is reset when the company or project changes. The phase name prints only when
                ' the phase code differs from the previous row's.
                If Per <> Rs.Fields(2).Value Then
                    Rc.Open("Select Jper From Jobs Where Jcode='" & EscSql(Rs.Fields(2).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rc.RecordCount > 0 Then
                        R96 = Rc.Fields(0).Value
                    Else
                        R96 = ""
                    End If
                    Rc.Close()
                    Per = Rs.Fields(2).Value
                    Lin = R96 & New String(" ", 41 - Len(R96))
                Else
                    Lin = New String(" ", 41)
                End If
                ' The specialty label is stored in Codes under "01" followed by the specialty
                ' code. It is cut to 20 characters and padded to 21.
                Rc.Open("Select Cline From Codes Where Ccode='01" & EscSql(Rs.Fields(3).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rc.RecordCount > 0 Then
                    Lin += Left(Rc.Fields(0).Value, 20) & New String(" ", 21 - Len(Left(Rc.Fields(0).Value, 20)))
                Else
                    Lin += New String(" ", 21)
                End If
                Rc.Close()
                ' The day total gets thousands separators and is right-aligned in 11 columns. For
                ' example, 12345 becomes "12,345" with 5 leading spaces.
                R95 = Format(Rs.Fields(4).Value, "###,###,###")
                If Len(R95) < 11 Then R95 = New String(" ", 11 - Len(R95)) & R95
                Lin += R95 & " "
                ' The detail key starts with the same company and project parts as its header's
                ' key, and the phase code is appended after padding.
                Prn.PutLine(Lin & New String(" ", 92 - Len(Lin)) & "2    ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)) & New String(" ", 47 - Len(Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)))) & Rs.Fields(2).Value)
                Rs.MoveNext()
            Loop
            ' Titles are set only after all lines exist. Initprint then lays out 92-column pages
            ' with 3 title rows.
            Prn.FixTitles("Πραγματοποιηθέντα Ημερομίσθια / Φάση / Ειδικότητα", 0, False)
            Prn.FixTitles("Εταιρεία                                |Οικοδομικό Εργο                                   |", 1, True)
            Prn.FixTitles("Φάση                                    |Ειδικότητα          |Πραγμ.Ημερ.|                 |", 2, True)
            Prn.Initprint(92, 3, 0, 0, True, True, False, "", "Example Company Ltd", "")
            Prn.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        Rs.Close()
        Rs = Nothing
        Rc = Nothing
    End Sub

    ''' <summary>
    ''' Etos and Month always filter. EidosKin orders rows by pay type before worker instead of
    ''' after. AsfHm and the HmerFor array are passed through to the print helpers.
    ''' </summary>
    Sub PrtOikMisthKat(Acomp As String, Ecomp As String, Mcomp As String, Aproj As String, Eproj As String, Mproj As String, Etos As Short, Month As Byte, EidosKin As Boolean, AsfHm As Boolean, Aergaz As String, Eergaz As String, Mergaz As String)
        Dim Prn As New Lbprint
        Dim Rs As New ADODB.Recordset
        Dim Kin As Lbprog.Kinrec
        Dim Apod As Byte = 0
        ' A value of 255 marks that no pay type has been seen yet.
        Dim Akapod As Byte = 255
        Dim AKcomp As String = ""
        Dim AKproj As String = ""
        Dim AScode As String = ""
        Dim AKcode As String = ""
        Dim HmerFor(,) As Integer
        Dim AnOne As Boolean = False
        ReDim HmerFor(11, 2)
        Kin.Initialize()
        ' Columns are read by position. Fields 0–6 are the leading Oik columns loaded into Kin,
        ' Cepon is at Count-6 and Pper is the last column, so a change to Oik's leading columns
        ' shifts these reads.
        Dim Sel As String = "Select Oik.*,Company.Cepon,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,(Select Pper From Project Where Project.Ccode=Oik.Ccode And Project.Pcode=Oik.Pcode) As Pper " &
                            "From (Oik Inner Join Ergaz On Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode) Inner Join Company On Company.Ccode=Oik.Ccode " &
                            "Where Oik.Oetos=" & Etos & " And Oik.Omonth=" & Month
        ' And binds tighter than Or. The project and worker filters apply whenever their own limits
        ' are given.
        If Acomp <> "" Or Ecomp <> "" Or Mcomp <> "" And Not Mcomp = New String("*", 10) Then
            Sel += " And OIk.Ccode>='" & EscSql(Trim(Acomp)) & "' And Oik.Ccode<='" & EscSql(Trim(Ecomp)) & "'"
            If Mcomp <> "" And Not Mcomp = New String("*", 10) Then Sel += " And Oik.Ccode Like '" & EscSql(Trim(Mcomp)) & "'"
        End If
        If Aproj <> "" Or Eproj <> "" Or Mproj <> "" And Not Mproj = New String("*", 10) Then
            Sel += " And Oik.Pcode>='" & EscSql(Trim(Aproj)) & "' And Oik.Pcode<='" & EscSql(Trim(Eproj)) & "'"
            If Mproj <> "" And Not Mproj = New String("*", 10) Then Sel += " And Oik.Pcode Like '" & EscSql(Trim(Mproj)) & "'"
        End If
        If Aergaz <> "" Or Eergaz <> "" Or Mergaz <> "" And Not Mergaz = New String("*", 10) Then
            Sel += " And Oik.Ecode>='" & EscSql(Trim(Aergaz)) & "' And Oik.Ecode<='" & EscSql(Trim(Eergaz)) & "'"
            If Mergaz <> "" And Not Mergaz = New String("*", 10) Then Sel += " And Oik.Ecode Like '" & EscSql(Trim(Mergaz)) & "'"
        End If
        ' The order chosen here decides which column changes trigger the breaks tested in the
        ' loop.
        If EidosKin Then
            Sel += " Order By Oik.Ccode,Oik.Pcode,Oik.Oapod,Oik.Ecode"
        Else
            Sel += " Order By Oik.Ccode,Oik.Pcode,Oik.Ecode,Oik.Oapod"
        End If
        ' A static cursor gives the RecordCount checked next.
        Rs.Open(Sel, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            AnOne = True
            Prn.MdiParent = Main
            Prn.Show()
            Prn.InitTitles("LbCompDt  ProDt     ErgDt", "Εταιρεία  Οικ.Εργο  Εργ/μενος")
            Rs.MoveFirst()
            Do Until Rs.EOF
                ' On the first row, the company and project header is printed directly. At later
                ' company changes, the accumulated state goes to PrtProjSums_OikMisthKat.
                If AKcomp <> Rs.Fields(0).Value Or AKcomp = "" Then
                    If AKcomp <> "" Then
                        PrtProjSums_OikMisthKat(Prn, Rs, Kin, Apod, AsfHm, HmerFor, Etos, Month, AKcode)
                    Else
                        Lin = Rs.Fields(Rs.Fields.Count - 6).Value & New String(" ", 41 - Len(Rs.Fields(Rs.Fields.Count - 6).Value)) & Rs.Fields(Rs.Fields.Count - 1).Value
                        Prn.PutLine(Lin & New String(" ", 171 - Len(Lin)) & "1^   ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)))
                    End If
                    AKcomp = Rs.Fields(0).Value
                    AKproj = Rs.Fields(1).Value
                    Akapod = Rs.Fields(6).Value
                    AKcode = Rs.Fields(Rs.Fields.Count - 1).Value
                    AScode = ""
                End If
                ' A company break has just set AKproj, so this fires only on a project change
                ' within the same company.
                If AKproj <> Rs.Fields(1).Value Or AKproj = "" Then
                    If AKproj <> "" Then
                        PrtProjSums_OikMisthKat(Prn, Rs, Kin, Apod, AsfHm, HmerFor, Etos, Month, AKcode)
                    End If
                    AKproj = Rs.Fields(1).Value
                    Akapod = Rs.Fields(6).Value
                    AKcode = Rs.Fields(Rs.Fields.Count - 1).Value
                    AScode = ""
                End If
                ' When grouping by pay type, a change of pay type flushes the group. Clearing
                ' AScode forces the next row to start a new worker record.
                If EidosKin And Akapod <> Rs.Fields(6).Value Then
                    If Akapod <> 255 Then
                        PrtProjSums_OikMisthKat(Prn, Rs, Kin, Apod, AsfHm, HmerFor, Etos, Month, AKcode)
                    End If
                    AScode = ""
                End If
                ' A new worker, or a new pay type when ordering by worker, closes the current
                ' record. CalcKinSums totals it and PrtOne prints it before Kin is rekeyed from
                ' this row and reloaded through LoadOikKin. Otherwise this row is merged into the
                ' current record by AddOikKin.
                If AScode <> Rs.Fields(3).Value Or (Akapod <> Rs.Fields(6).Value And Not EidosKin) Then
                    If AScode <> "" Then
                        Lbprog.CalcKinSums(Kin)
                        PrtOne_OikMisthKat(Prn, Rs, Kin, AsfHm, HmerFor, Apod, Etos, Month)
                    End If
                    Kin.Ccode = Rs.Fields(0).Value
                    Kin.Pcode = Rs.Fields(1).Value
                    Kin.Jcode = Rs.Fields(2).Value
                    Kin.Ecode = Rs.Fields(3).Value
                    Kin.Ketos = Rs.Fields(4).Value
                    Kin.Kmonth = Rs.Fields(5).Value
                    Kin.Kapod = Rs.Fields(6).Value
                    Lbprog.LoadOikKin(Kin, 0, False, True, False)
                    AScode = Rs.Fields(3).Value
                Else
                    AddOikKin(Kin, Rs)
                End If
                ' Stores this row's pay type for the comparisons on the next row.
                Akapod = Rs.Fields(6).Value
                Rs.MoveNext()
            Loop
            ' Flushes the final group. Rs is at EOF at this point.
            PrtProjSums_OikMisthKat(Prn, Rs, Kin, Apod, AsfHm, HmerFor, Etos, Month, AKcode)
        End If
        Rs.Close()
        ' AnOne is set only when the query returned rows.
        If AnOne Then
            Prn.FixTitles("Μισθοδοτική Κατάσταση " & Month & "/" & Etos, 0, False)
            Prn.FixTitles("Εταιρεία                                |Οικοδομικό Εργο                                   |", 1, True)
            Prn.FixTitles("Κωδικός    Επωνυμία                       Ονομα           Πατρώνυμο       ΑΜ Ι.Κ.Α.  ΑΜ Επι/κου                                                                           |", 2, True, 1)
            Prn.FixTitles("Απ Ημερες    Ωρες Αποδοχές                           Αξία Εισ.Εργαζ. Εισ.Εργοδ.     Σύνολο  Χαρ/μο  Ο.Γ.Α.     Φ.Μ.Υ.  Κρατήσεις  Καθ.Αποδ.     Κόστος  Προκ/λή   Πληρωτέο|", 3, True)
            ' 171-column pages with 4 title rows, matching the padding used in the lines above.
            Prn.Initprint(171, 4, 0, 0, True, True, False, "", "Example Company Ltd", "")
            Prn.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        Rs = Nothing
    End Sub

End Module
