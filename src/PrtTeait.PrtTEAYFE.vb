Partial Public Class PrtTeait
    Inherits System.Windows.Forms.Form
    Private Sub PrtTEAYFE()
        Dim rs As New ADODB.Recordset
        Dim prt As New Lbprint
        Dim Prtkin As Lbprog.Kinrec
        Dim Found As Boolean
        Dim Tamia(99) As String
        Dim ProsTam(99) As String
        Dim AKatTam(99) As Byte
        Dim Katigories(99) As Integer
        Dim Sarray, Katig, T1 As Byte
        Dim Lep, Prtline As Short
        Dim Kin(24) As Short
        Dim Kins(24) As Integer
        Dim Eisf(24, 1) As Integer
        Dim Kyp(1) As Integer
        Dim Ke, Ka As Integer
        Dim Ld(1) As Integer
        Dim CurrKyp, CurrYpal As String
        Dim CurDat As Byte
        Prtkin.Initialize()
        CurrKyp = ""
        CurrYpal = ""
        CurDat = 255
        Lep = 0
        Found = False
        Prtline = 0
        Ke = 0
        Ka = 0
        Ld(0) = 0
        Ld(1) = 0
        ' Kin, Kins and Eisf live for the whole report and are passed by reference on every
        ' matching row, so they start zeroed here.
        For I = 0 To 24
            Kin(I) = 0
            Kins(I) = 0
            Eisf(I, 0) = 0
            Eisf(I, 1) = 0
        Next I
        GetTameia(Tamia, ProsTam, AKatTam, Katigories, EidTam.Text, T)
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth," &
              "Kins.Kapod,Kins.Kypo,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat," &
              "Ergaz.EariMhtr,Ergaz.EariMhtr1,Ergaz.EstProg,Ergaz.EendProg," &
              "Company.CafmTayf,Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk,Ypo.Ythl, Company.Cepon," &
              "Company.Codos,Company.Cpolh,Company.Ctk,Company.Cthlef,Company.CeidComp,Company.Camt" &
              " From ((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode)" &
              " Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo" &
              " Where Kins.Kapod In (0,1,2,3,6,8,9,10,11) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" &
              Val(Mon.Text)
        ' The company filter is added only when at least one company box is non-blank, and the
        ' branch filter is nested inside it, so branch codes are ignored when all company boxes
        ' are blank. Single quotes are doubled before concatenation.
        If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
            Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
            ' Ten asterisks in Ccode(2) means no pattern, so the Like clause is skipped.
            If Ccode(2).Text <> StrDup(10, "*") Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
            If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                If Ycode(2).Text <> StrDup(4, "*") Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
            End If
        End If
        ' Index 9 means no Kapod filter. Indices 0, 1 and 2 also pull in 9, 10 and 11, so index 1
        ' yields "And Kapod In (1,10)".
        If Apod.SelectedIndex <> 9 Then
            Sql = Sql & " And Kapod In (" & Apod.SelectedIndex
            If Apod.SelectedIndex = 0 Then Sql = Sql & ",9"
            If Apod.SelectedIndex = 1 Then Sql = Sql & ",10"
            If Apod.SelectedIndex = 2 Then Sql = Sql & ",11"
            Sql = Sql & ")"
        End If
        If SumYpo.CheckState = CheckState.Unchecked Then
            ' With SumYpo unchecked, Kypo is part of the sort, so rows for one company and Kapod
            ' arrive grouped by branch.
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
        Else
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"
        End If
        ' A static cursor gives a usable RecordCount and allows MoveLast after the loop.
        rs.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do
                Prtkin.Ccode = rs.Fields(0).Value
                Prtkin.Ecode = rs.Fields(1).Value
                Prtkin.Ketos = rs.Fields(2).Value
                Prtkin.Kmonth = rs.Fields(3).Value
                Prtkin.Kapod = rs.Fields(4).Value
                ' Only the five key fields come from the row; LoadKinKin fills the rest of Prtkin
                ' before it is used.
                LoadKinKin(Prtkin, False, True, True, True, False, False, False, False)
                ' The 8-character value is split into 2, 2 and 4 characters (day, month, year), and
                ' DateSerial builds the date from them whatever the current culture.
                If Prtkin.ProgCode = "0001" Then
                    Prtkin.Kprog(0) = DateSerial(CInt(Mid(rs.Fields(11).Value, 5, 4)), CInt(Mid(rs.Fields(11).Value, 3, 2)), CInt(Mid(rs.Fields(11).Value, 1, 2)))
                    Prtkin.Kprog(1) = DateSerial(CInt(Mid(rs.Fields(12).Value, 5, 4)), CInt(Mid(rs.Fields(12).Value, 3, 2)), CInt(Mid(rs.Fields(12).Value, 1, 2)))
                End If
                For I = 0 To 11
                    For Sarray = 0 To 99
                        ' Each Tamia entry equal to the slot's code triggers one sum-and-print, so
                        ' a duplicate code processes the slot twice. Blank codes, and slots whose
                        ' four contribution amounts add up to zero, are skipped.
                        If Prtkin.KtamCod(I) = Tamia(Sarray) And Trim(Prtkin.KtamCod(I)) <> "" And
                            Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) +
                            Prtkin.KergodAx(I, 1) <> 0 Then
                            SumOne_PrtTEAYFE(Prtkin, Eisf, Kins, Kin)
                            PrtOne_PrtTEAYFE(prt, Found, Prtline, Lep, CurDat, rs, Prtkin, CurrKyp, CurrYpal, Ld,
                                Eisf, Kins, Kin, Ke, Ka)
                        End If
                    Next Sarray
                Next I
                rs.MoveNext()
            Loop Until rs.EOF
            ' At EOF there is no current record, so the cursor returns to the last row before
            ' PrtSums_PrtTEAYFE receives it.
            rs.MoveLast()
            PrtSums_PrtTEAYFE(Prtline, Lep, prt, Ke, Ka, Ld, rs)
            If Found Then
                prt.FixTitles(Space(132) & "|", 0, True)
                prt.Initprint(133, 1)
                prt.PictPages()
            End If
        End If
        ' This is also raised when rows come back but none match the Tamia table.
        If Not Found Then ErrMess(18)
        rs.Close()
        rs = Nothing
    End Sub
    ''' <summary>
    ''' Adds one slot of one record into the caller's arrays, with Apods and Days being the caller's
    ''' Kins and Kin.
    ''' </summary>
    Private Sub SumOne_PrtTEAYFE(ByRef Prtkin As Lbprog.Kinrec, ByRef Eisf(,) As Integer, ByRef Apods() As Integer, ByRef Days() As Short)
        Dim J, Ptr As Byte
        Dim KP(1) As Integer
        KP(0) = Prtkin.Kposost(I, 0)
        KP(1) = Prtkin.Kposost(I, 1)

        ' For example, Kapod 6 sends amounts to slot 10, while a Kapod not listed leaves Ptr at 0.
        Select Case Prtkin.Kapod
            Case 0
                Ptr = 0
            Case 1
                Ptr = 3
            Case 2
                Ptr = 2
            Case 3
                Ptr = 4
            Case 6
                Ptr = 10
            Case 8
                Ptr = 1
            Case 9
                Ptr = 11
            Case 10
                Ptr = 12
            Case 11
                Ptr = 13
        End Select
        ' Proswpiki asthenia
        Dim las As Integer
        If Prtkin.Kapod <> 8 Then
            ' Each of the six KdtAsth values is divided by 10 and rounded before summing, so 20
            ' and 30 give 5 days.
            las = RoundNum(Prtkin.KdtAsth(0) / 10) + RoundNum(Prtkin.KdtAsth(1) / 10) + RoundNum(Prtkin.KdtAsth(2) / 10) + RoundNum(Prtkin.KdtAsth(3) / 10) + RoundNum(Prtkin.KdtAsth(4) / 10) + RoundNum(Prtkin.KdtAsth(5) / 10)
            If las <> 0 Then
                Days(5) += las
                Apods(5) += Prtkin.Kaxia3 + Prtkin.Kepidoma
                For J = 0 To 28
                    ' Only Ksposo entries whose Kstype character at position J+2 is not "Α" count;
                    ' the first character of Kstype is never examined.
                    If Mid(Prtkin.Kstype, J + 2, 1) <> "Α" Then Apods(5) += Prtkin.Ksposo(J, 1)
                Next J
                ' Slot 5 takes the second contribution column and is assigned, not added to.
                Eisf(5, 0) = Prtkin.KergazAx(I, 1)
                Eisf(5, 1) = Prtkin.KergodAx(I, 1)
            End If
            ' Only slots 0, 10 and 11 get a day count, net of the sick days put in slot 5. The
            ' count is assigned, so it reflects the latest record.
            If Ptr = 0 Or Ptr = 10 Or Ptr = 11 Then Days(Ptr) = Prtkin.Kdays - las
            Apods(Ptr) += Prtkin.Kmisthos + Prtkin.KprosDoro
            For J = 0 To 28
                If Mid(Prtkin.Kstype, J + 2, 1) <> "Α" Then Apods(Ptr) += Prtkin.Ksposo(J, 0)
                If J <= 11 Then Apods(7) += Prtkin.Kaxia(J)
                ' The first five KepidAxia go to Ptr when KepTakt is 1 and to slot 9 otherwise.
                If J <= 4 Then
                    If Prtkin.KepTakt(J) = 1 Then
                        Apods(Ptr) += Prtkin.KepidAxia(J)
                    Else
                        Apods(9) += Prtkin.KepidAxia(J)
                    End If
                End If
            Next J
            Apods(6) += Prtkin.Kprim
            Apods(8) += Prtkin.Kisol
            Eisf(Ptr, 0) += Prtkin.KergazAx(I, 0)
            Eisf(Ptr, 1) += Prtkin.KergodAx(I, 0)
        Else
            ' Kapod 8 (slot 1) uses Kanadrom minus KanNoEisf and overwrites the slot and its
            ' contributions instead of accumulating.
            Apods(Ptr) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(Ptr, 0) = Prtkin.KergazAx(I, 0)
            Eisf(Ptr, 1) = Prtkin.KergodAx(I, 0)
        End If
        Dim Apods_PrtTEAYFESum As Integer
        ' Slot 0 contributions are split over slots 6 to 9 in proportion to their amounts, and
        ' slot 0 keeps the remainder, so rounding leaves the total unchanged. For example,
        ' Eisf(0,0)=1000, Apods(0)=600 and Apods(6)=400 give Eisf(6,0)=400 and Eisf(0,0)=600.
        Apods_PrtTEAYFESum = Apods(0) + Apods(6) + Apods(7) + Apods(8) + Apods(9)
        If Apods_PrtTEAYFESum <> 0 Then
            J = 6
            Do
                If Apods(J) <> 0 Then
                    Eisf(J, 0) = RoundNum(Eisf(0, 0) * ((Apods(J) / Apods_PrtTEAYFESum)))
                    Eisf(J, 1) = RoundNum(Eisf(0, 1) * ((Apods(J) / Apods_PrtTEAYFESum)))
                End If
                J += 1
            Loop Until J > 9
            Eisf(0, 0) = Eisf(0, 0) - Eisf(6, 0) - Eisf(7, 0) - Eisf(8, 0) - Eisf(9, 0)
            Eisf(0, 1) = Eisf(0, 1) - Eisf(6, 1) - Eisf(7, 1) - Eisf(8, 1) - Eisf(9, 1)
        End If
        ' With a nonzero KP total, each Apods slot 0 to 13 is replaced by its two contributions
        ' times 1000000 over that total, so 150 over a total of 15 gives 10000000. With a zero
        ' total, the amounts stay as accumulated.
        If KP(0) + KP(1) <> 0 Then
            For J = 0 To 13
                Apods(J) = RoundNum((Eisf(J, 0) + Eisf(J, 1)) * (1000000 / (KP(0) + KP(1))))
            Next J
        End If
    End Sub

End Class
