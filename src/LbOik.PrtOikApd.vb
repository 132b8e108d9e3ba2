#Region "Imports"

Imports ADODB
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility

#End Region

Partial Module LbOik

    ''' <summary>
    ''' Prints totals for the row before the current position: an ΑΠ line and, when Werg(1) is not
    ''' zero, a ΠΡ line. It adds both amounts to Wlong(1), then clears Werg for the caller's next
    ''' accumulation.
    ''' </summary>
    Private Sub PrtErg_OikLogArth(ByVal Prt As Lbprint, ByVal RstRslt1 As Recordset, ByRef Werg() As Object, ByRef Wlong() As Object, ByVal Ocomp As String, ByVal Oproj As String, ByVal Oerg As String)

        ' At EOF the previous row is the last one, so MoveLast is used. The MoveNext at the end
        ' then puts the cursor back where it was, at EOF or on the following row.
        If RstRslt1.EOF Then
            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If

        ' The name comes from three fields counted back from the end of the row, so the
        ' recordset's column order matters.
        Lin = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value)

        ' Names are cut to 34 characters plus a space, or padded to 35, so the code column always
        ' starts at character 36.
        If Len(Lin) > 34 Then
            Lin = Left(Lin, 34) & " "
        Else
            Lin = Lin & New String(" ", 35 - Len(Lin))
        End If
        Lin = Lin + RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value & New String(" ", 17 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value))

        ' Amounts are in hundredths, so 123456 prints as "1,234.56". A value wider than 13
        ' characters becomes 13 asterisks, which keeps the column width.
        Wstr = Format(Werg(0) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = New String("*", 13)
        Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
        Lin = Lin & New String(" ", 14) & Wstr & " ΑΠ"
        ' The second argument has three 47-character segments. The first is Ocomp. The second is
        ' Ocomp and Oproj, each padded to 10. The third is Ocomp and Oerg, each padded to 10. A
        ' code longer than 10 makes a pad count negative, and New String then throws.
        Prt.PutLine(Lin & "3    ", Ocomp & New String(" ", 47 - Len(Ocomp)) _
            & Ocomp & New String(" ", 10 - Len(Ocomp)) _
            & Oproj & New String(" ", 10 - Len(Oproj)) _
            & New String(" ", 47 - Len(Ocomp + New String(" ", 10 - Len(Ocomp)) + Oproj + New String(" ", 10 - Len(Oproj)))) _
            & Ocomp & New String(" ", 10 - Len(Ocomp)) & Oerg & New String(" ", 10 - Len(Oerg)))

        ' Both amounts are added even when Werg(1) is zero and no ΠΡ line is printed.
        Wlong(1) = Wlong(1) + Werg(0) + Werg(1)

        If Werg(1) <> 0 Then
            Lin = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value)
            If Len(Lin) > 34 Then
                Lin = Left(Lin, 34) & " "
            Else
                Lin = Lin & New String(" ", 35 - Len(Lin))
            End If
            Lin = Lin + RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & New String(" ", 17 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value))
            Wstr = Format(Werg(1) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*", 13)
            Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
            Lin = Lin & New String(" ", 14) & Wstr & " ΠΡ"
            Prt.PutLine(Lin & "3    ", Ocomp & New String(" ", 47 - Len(Ocomp)) _
                & Ocomp & New String(" ", 10 - Len(Ocomp)) _
                & Oproj & New String(" ", 10 - Len(Oproj)) _
                & New String(" ", 47 - Len(Ocomp + New String(" ", 10 - Len(Ocomp)) + Oproj + New String(" ", 10 - Len(Oproj)))) _
                & Ocomp & New String(" ", 10 - Len(Ocomp)) & Oerg & New String(" ", 10 - Len(Oerg)))
        End If

        RstRslt1.MoveNext()

        Werg(0) = 0
        Werg(1) = 0

    End Sub

#Region "LoadLogs"

    ''' <summary>
    ''' Field 1 holds forty 4-character codes. Fields 2, 3, 15 and 16 each hold ten 16-character
    ''' accounts, for DtamLogs rows 0–9, 10–19, 20–29 and 30–39. Field 11 fills DhmLogs 0–10, and
    ''' field 12 fills DhmLogs 11–19. For I = 3, the code is Mid(…, 13, 4) and the account is Mid(…,
    ''' 49, 16). With no Logs row, the arrays keep their previous contents.
    ''' </summary>
    Private Sub LoadLogs_OikLogArth(ByRef Arth As LogArth, ByVal Ocomp As String)
        Dim Rstmis As New Recordset

        Rstmis.Open("Select * From Logs Where Ccode='" & Replace(Ocomp, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rstmis.RecordCount > 0 Then
            For I = 0 To 39
                Arth.DtamLogs(I, 1) = Trim(Mid(Rstmis.Fields(1).Value, I * 4 + 1, 4))
                LoadTamCod_OikLogArth(Arth)
                If I <= 9 Then
                    Arth.DtamLogs(I, 0) = Mid(Rstmis.Fields(2).Value, I * 16 + 1, 16)
                    Arth.DtamLogs(I + 10, 0) = Mid(Rstmis.Fields(3).Value, I * 16 + 1, 16)
                    Arth.DtamLogs(I + 20, 0) = Mid(Rstmis.Fields(15).Value, I * 16 + 1, 16)
                    Arth.DtamLogs(I + 30, 0) = Mid(Rstmis.Fields(16).Value, I * 16 + 1, 16)
                End If
                If I <= 8 Then
                    Arth.DhmLogs(I + 11) = Mid(Rstmis.Fields(12).Value, I * 16 + 1, 16)
                End If
                If I <= 10 Then
                    Arth.DhmLogs(I) = Mid(Rstmis.Fields(11).Value, I * 16 + 1, 16)
                End If
            Next I
        End If
        Rstmis.Close()
        Rstmis = Nothing
    End Sub

    ''' <summary>
    ''' Clears DhmAxia rows 0–3 in columns 0–10, and columns 0 and 1 of DtamAxia rows 0–40. Every
    ''' other cell keeps its value.
    ''' </summary>
    Private Sub ZeroLogs_OikLogArth(ByRef Arth As LogArth)

        For I = 0 To 40
            For J = 0 To 3
                If I <= 10 Then
                    Arth.DhmAxia(J, I) = 0
                End If
                If J <= 1 Then
                    Arth.DtamAxia(I, J) = 0
                End If
            Next J
        Next I

    End Sub

    Private Sub LoadTamCod_OikLogArth(ByRef Arth As LogArth)
        Dim Rstmis As New Recordset

        If Trim(Arth.DtamLogs(I, 1)) <> "" Then
            Rstmis.Open("Select Tper From Tam Where Tcode='" & Replace(Arth.DtamLogs(I, 1), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rstmis.RecordCount > 0 Then Arth.DtamLogs(I, 2) = Rstmis.Fields(0).Value
            Rstmis.Close()
        End If
        Rstmis = Nothing

    End Sub

#End Region

    Public Sub PrtOikApd(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Aproj As String, ByVal Eproj As String, ByVal Mproj As String, ByVal Etos As Short, ByVal Month As Byte, ByVal Eidos As Short, ByVal Aapo As Byte, ByVal Eapo As Byte, ByVal ErgSel As String, ByVal PrtTeka As Boolean)
        Dim Prt As New Lbprint
        Dim Rstmis As New Recordset
        Dim I As Byte, Pcod As Short
        Dim Sel, Sel1 As String
        Dim Bookm As Object
        Dim PagLas As Short
        Dim Synola(2) As Integer, SynEg As Integer, Erg As String

        OikCcode = "" : Sel1 = "" : Erg = ""
        On Error GoTo Err1

        Sel = "Select OikApd.*,Project.*,Oik.Otriet,Oik.Oeidasf,Oik.Okadeid,Oik.Okyriak1,Oik.Okyriak2,Oik.Okyriak3,Oik.Okyriak4,Oik.Oapol1,Oik.Oapol2,Oik.Oapol3,Oik.Oapol4,Oik.Odiast1,Oik.Odiast2,Oik.Odiast3,Oik.Odiast4,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht,Ergaz.EhmGenDt,Ergaz.Eafm,Ergaz.EariMhtr,Ergaz.Eamk,Ergaz.Eoikokat,Company.Cepon,Company.Yepon,Company.Yonoma,Company.Ypateras,Company.CafmTayf,Company.Camt,Company.CnomMorf,Company.Codos,Company.Cpolh,Company.Ctk,Ika.Iper From ((((OikApd Inner Join Oik On (OikApd.AapodType = Oik.Oapod) And (OikApd.Amonth = Oik.Omonth) And (OikApd.Aetos = Oik.Oetos) And (OikApd.Ecode = Oik.Ecode) And (OikApd.Ccode = Oik.Ccode) And (OikApd.Pcode=Oik.Pcode) And (OikApd.Jcode=Oik.Jcode)) Inner Join Company On OikApd.Ccode = Company.Ccode) Inner Join Project On (OikApd.Ccode=Project.Ccode) And (OikApd.Pcode=Project.Pcode)) Inner Join Ergaz On (OikApd.Ecode = Ergaz.Ecode) And (OikApd.Ccode = Ergaz.Ccode)) Inner Join Ika On Project.Pika = Ika.Icode Where Ergaz.Eapd=1 And "

        ' Eapo works as a switch: 0 caps AapodType at 0, and any other value caps it at 8. For
        ' example, Aapo = 0 with Eapo = 0 selects only type 0.
        Sel = Sel & " OikApd.Aetos=" & Etos & " And OikApd.Amonth=" & Month & " And OikApd.AapodType>=" & Aapo & " And OikApd.AapodType<=" & IIf(Eapo = 0, 0, 8)
        ' Range filters are added only when a bound or a pattern is given. A pattern of ten
        ' asterisks counts as no pattern.
        If Acomp <> "" Or Ecomp <> "" Or (Mcomp <> "" And Mcomp <> New String("*", 10)) Then
            Sel = Sel & " And OikApd.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "' And OikApd.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
            If Mcomp <> "" And Mcomp <> New String("*", 10) Then
                Sel = Sel & " And OikApd.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
            End If
        End If
        If Aproj <> "" Or Eproj <> "" Or (Mproj <> "" And Mproj <> New String("*", 10)) Then
            Sel = Sel & " And OikApd.Pcode>='" & Replace(Trim(Aproj), "'", "''") & "' And OikApd.Pcode<='" & Replace(Trim(Eproj), "'", "''") & "'"
            If Mproj <> "" And Mproj <> New String("*", 10) Then
                Sel = Sel & " And OikApd.Pcode Like '" & Replace(Trim(Mproj), "'", "''") & "'"
            End If
        End If
        If ErgSel <> "" Then
            Sel = Sel & " And OikApd.Ecode In (" & ErgSel & ")"
        End If
        ' PrtTeka selects either the rows whose Apaket is '4162' or all the others.
        If PrtTeka = True Then
            Sel = Sel & " And Apaket='4162'"
        Else
            Sel = Sel & " And Apaket<>'4162'"
        End If
        ' Company and project come first in the order, so each group is contiguous, which the
        ' group loop depends on.
        Sel = Sel & " Order By OikApd.Ccode,OikApd.Pcode,Left(Ergaz.EariMhtr,10),OikApd.AapdType"

        Rstmis.Open(Sel, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rstmis.RecordCount > 0 Then

            If ApdOikSel = 0 Then
                Prt.MdiParent = Main
                Prt.Show()
                Prt.InitTitles("LbCompDt  ProDt     JobDt     ErgDt     OikDt", _
                                "Εταιρεία  Οικ.Εργο  Φάση      Εργ/μενος Οικ.Κιν.")
            End If
            If ApdOikSel = 1 Then
                Prt.MdiParent = Main
                Prt.Show()
                Prt.InitTitles("LbCompDt  ProDt", _
                                "Εταιρεία  Οικ.Εργο")
            End If

            Do
                ' A group starts on the first row, where OikCcode is still blank, or when the
                ' company or project changes. The previous group is closed while the cursor is on
                ' the new group's first row, which is why PrtLastPg_OikApd steps back one row.
                If OikCcode <> Trim(Rstmis.Fields(0).Value) Or OikCcode = "" Or Sel1 <> Trim(Rstmis.Fields(2).Value) Then
                    If OikCcode <> "" Then
                        Select Case ApdOikSel
                            Case 0
                                PrtLastPg_OikApd(Prt, Rstmis, I, Etos, Month, PagLas, Pcod)
                            Case 1
                                PrtSynod_OikApd(Prt, Rstmis, Etos, Month, Synola, SynEg, Eidos)
                            Case 2, 3
                                PutLastPg_OikApd(PrtTeka)
                        End Select
                    End If
                    OikCcode = Trim(Rstmis.Fields(0).Value)
                    Sel1 = Trim(Rstmis.Fields(2).Value)
                    OikIcode = Trim(Rstmis.Fields(48).Value)
                    OikIpass = Trim(Rstmis.Fields(49).Value)
                    OikAmoe = Trim(Rstmis.Fields(23).Value)

                    ' The first pass totals fields 8, 10, and 11 plus 12, and counts rows and
                    ' employees, before anything of the group is printed.
                    Bookm = Rstmis.Bookmark
                    Pcod = 0 : PagLas = 0 : I = 0 : SynEg = 0
                    Synola(0) = 0 : Synola(1) = 0 : Synola(2) = 0
                    Do Until (OikCcode <> Trim(Rstmis.Fields(0).Value)) Or (Sel1 <> Trim(Rstmis.Fields(2).Value))
                        ' Field Count-14 is Ergaz.EariMhtr by the select list. Counting changes in
                        ' its first 10 characters matches the ORDER BY, so each employee is
                        ' counted once.
                        If Erg <> Trim(Mid(Rstmis.Fields(Rstmis.Fields.Count - 14).Value, 1, 10)) Or Erg = "" Then
                            SynEg = SynEg + 1
                        End If
                        Erg = Trim(Mid(Rstmis.Fields(Rstmis.Fields.Count - 14).Value, 1, 10))

                        Pcod = Pcod + 1
                        Synola(0) = Synola(0) + Rstmis.Fields(8).Value
                        Synola(1) = Synola(1) + Rstmis.Fields(10).Value
                        Synola(2) = Synola(2) + Rstmis.Fields(11).Value + Rstmis.Fields(12).Value
                        Rstmis.MoveNext()
                        If Rstmis.EOF Then
                            Exit Do
                        End If
                    Loop
                    ' In summary mode nothing is printed per row, so a first pass that reaches the
                    ' end leaves the loop. PrtSynod_OikApd after the loop then prints that last
                    ' group.
                    If Rstmis.EOF And ApdOikSel = 1 Then Exit Do
                    ' The row count becomes the page total. For example, 5 rows give (5 − 1) / 2 =
                    ' 2, plus 2, so 4 pages.
                    Pcod = RoundNum((Pcod - 1) / 2, 0) + 2
                    Erg = ""
                    ' The cursor returns to the group's first row, so the second pass reads the
                    ' same rows for printing.
                    Rstmis.Bookmark = Bookm
                End If

                If ApdOikSel <> 1 Then
                    ' PagLas is 0 only before the group's first page. Printing that page raises it
                    ' through PrtPage_OikApd.
                    If PagLas = 0 Then
                        If ApdOikSel = 0 Then
                            PrtFrstPg_OikApd(Prt, Rstmis, Etos, Month, Synola, PagLas, Pcod, Eidos)
                        Else
                            PutFrstPg_OikApd(Rstmis, Etos, Month, Eidos, PagLas, Synola, Sel1)
                        End If
                    End If

                    If ApdOikSel = 0 Then
                        PrtOne_OikApd(Prt, Rstmis, I, PagLas, Pcod, Etos, Month, PrtTeka)
                    Else
                        PutOne_OikApd(Rstmis, Erg, PrtTeka)
                    End If
                End If

                Rstmis.MoveNext()
            Loop Until Rstmis.EOF

            ' The last group has to be closed here, because the group-change test never runs after
            ' the final row.
            If ApdOikSel <> 1 Then
                If ApdOikSel = 0 Then
                    PrtLastPg_OikApd(Prt, Rstmis, I, Etos, Month, PagLas, Pcod)
                Else
                    PutLastPg_OikApd(PrtTeka)
                End If
            Else
                PrtSynod_OikApd(Prt, Rstmis, Etos, Month, Synola, SynEg, Eidos)
            End If

            If ApdOikSel < 2 Then
                Prt.FixTitles(New String(" ", 80) & "|", 0, True)
                Prt.Initprint(80, 1, 0, 0, False, False, False, "", "", "")
                Prt.PictPages()
            End If
        Else
            ErrMess(18, "", "", 0)
        End If
        GoTo OK
Err1:

        ' Error 71 offers a retry, and Resume runs the failing statement again.
        If Err.Number = 71 Then
            If MsgBox("Το Drive δεν είναι έτοιμο.", vbRetryCancel + vbCritical, _
            "ΠΡΟΣΟΧΗ") = vbRetry Then Resume
        Else
            MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        End If
OK:
        ' The recordset may still be closed if the error happened before Open succeeded.
        If Rstmis.State <> ObjectStateEnum.adStateClosed Then Rstmis.Close()
        Rstmis = Nothing
        On Error GoTo 0
    End Sub

End Module
