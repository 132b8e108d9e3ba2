Imports ADODB

Partial Public Class PrtTapit
  Inherits System.Windows.Forms.Form

  Private Sub PrtTAPIT()

    Dim Rsec As New Recordset
    Dim Prtprn As New Lbprint
    Dim Eggrafh, PFtiaxmena As Lbprog.Kinrec

    Dim Prwth As Boolean
    Dim Tam(99), Epon(99) As String
    Dim Poso(99) As Byte, Axia(99) As Integer
    Dim Jj, Lkin As Byte
    Dim Period, Prevth As Short
    Dim Topos As Boolean
    Dim Arrdays(24) As Short
    Dim Arrapod(24) As Integer
    Dim Eisf(24, 1) As Integer
    Dim Isfall As Integer, Eis As Integer, Eleft As Integer

    PFtiaxmena.Initialize()
    Oapod = 255
    Ocomp = ""
    Oypo = ""
    Period = 0
    Prwth = False
    Prevth = 0
    Isfall = 0
    Eis = 0
    Eleft = 0

    For I = 0 To 24
      Arrdays(I) = 0
      Arrapod(I) = 0
      Eisf(I, 0) = 0
      Eisf(I, 1) = 0
    Next

    GetTameia(Tam, Epon, Poso, Axia, EidTam.Text, T)
    ' AccSql = 0 selects the Access dialect with Iif, otherwise CASE is used. Both versions report
    ' Kapod 6 as 0 in the fifth column and in the sort, so a 6 row and a 0 row of one employee
    ' come out together as category 0.
    If Appl.AccSql = 0 Then
      Sql = "Select Kins.Ccode,Kins.Ecode,Ketos,Kmonth,Iif(Kapod=6,0,Kapod),Kypo,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,Ergaz.EariMhtr1,Ergaz.EstProg,Ergaz.EendProg,Company.CafmTayf,Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk,Ypo.Ythl, Company.Cepon,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cthlef,Company.CeidComp,Company.Camt " & _
        "From (((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo) Inner Join ErgRest On Kins.Ccode=ErgRest.Ccode And Kins.Ecode=ErgRest.Ecode " & _
        "Where Kins.Kapod In (0,1,2,3,6,8,9,10,11) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text)
    Else
      Sql = "Select Kins.Ccode,Kins.Ecode,Ketos,Kmonth,(Case Kapod When 6 Then 0 Else Kapod End),Kypo,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,Ergaz.EariMhtr1,Ergaz.EstProg,Ergaz.EendProg,Company.CafmTayf,Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk,Ypo.Ythl, Company.Cepon,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cthlef,Company.CeidComp,Company.Camt " & _
        "From (((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo) Inner Join ErgRest On Kins.Ccode=ErgRest.Ccode And Kins.Ecode=ErgRest.Ecode " & _
        "Where Kins.Kapod In (0,1,2,3,6,8,9,10,11) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text)
    End If
    ' The branch filter is nested, so it only applies along with the company filter. A Like clause
    ' is skipped when the pattern box holds only asterisks (10 for company, 4 for branch). Quotes
    ' are doubled so the typed codes stay inside the literals.
    If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
      Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
      If Ccode(2).Text <> StrDup(10, "*") Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
      If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
        Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
        If Ycode(2).Text <> StrDup(4, "*") Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
      End If
    End If

    ' Index 9 means no category filter. Otherwise the index itself is the Kapod, plus a companion
    ' for 0, 1 and 2; for example, index 1 yields "And Kapod In (1,10)".
    If Apod.SelectedIndex <> 9 Then
      Sql = Sql & " And Kapod In (" & Apod.SelectedIndex
      If Apod.SelectedIndex = 0 Then Sql = Sql & ",9"
      If Apod.SelectedIndex = 1 Then Sql = Sql & ",10"
      If Apod.SelectedIndex = 2 Then Sql = Sql & ",11"
      Sql = Sql & ")"
    End If

    If Appl.AccSql = 0 Then
      ' With SumYpo checked, Kypo is dropped from the sort, so a company's branches are merged
      ' rather than grouped.
      If SumYpo.CheckState = CheckState.Unchecked Then
        Sql = Sql & " Order By Kins.Ccode,Iif(Kapod=6,0,Kapod),Kypo,Ergaz.Eepon,Kins.Ecode"
      Else
        Sql = Sql & " Order By Kins.Ccode,Iif(Kapod=6,0,Kapod),Ergaz.Eepon,Kins.Ecode"
      End If
    Else
      If SumYpo.CheckState = CheckState.Unchecked Then
        Sql = Sql & " Order By Kins.Ccode,(Case Kapod When 6 Then 0 Else Kapod End),Kypo,Ergaz.Eepon,Kins.Ecode"
      Else
        Sql = Sql & " Order By Kins.Ccode,(Case Kapod When 6 Then 0 Else Kapod End),Ergaz.Eepon,Kins.Ecode"
      End If
    End If

    ' A static cursor gives a usable RecordCount and allows the MoveLast below.
    Rsec.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
    If Rsec.RecordCount > 0 Then
      Topos = False
      Rsec.MoveFirst()
      Do
        ' For category 0, the Kapod 6 record of the same employee and month is loaded first and
        ' summed without printing. Lkin keeps its last matching fund slot and Eggrafh the record,
        ' for the fallback below.
        If Rsec.Fields(4).Value = 0 Then
          With PFtiaxmena
            .Ccode = Rsec.Fields(0).Value
            .Ecode = Rsec.Fields(1).Value
            .Ketos = Rsec.Fields(2).Value
            .Kmonth = Rsec.Fields(3).Value
            .Kapod = 6
          End With
          Lbprog.LoadKinKin(PFtiaxmena, False, True, True, True, False, False, False, False)
          If PFtiaxmena.Ketos <> 0 Then
            If PFtiaxmena.ProgCode = "0001" Then
              PFtiaxmena.Kprog(0) = Mid(Rsec.Fields(11).Value, 1, 2) & "/" & Mid(Rsec.Fields(11).Value, 3, 2) & "/" & Mid(Rsec.Fields(11).Value, 5, 4)
              PFtiaxmena.Kprog(1) = Mid(Rsec.Fields(12).Value, 1, 2) & "/" & Mid(Rsec.Fields(12).Value, 3, 2) & "/" & Mid(Rsec.Fields(12).Value, 5, 4)
            End If
            For I = 0 To 11
              For Jj = 0 To 99
                ' A slot counts when its non-blank code equals a Tam entry and its four
                ' employee/employer amounts do not sum to zero. Duplicate Tam entries would sum it
                ' again.
                If PFtiaxmena.KtamCod(I) = Tam(Jj) And Trim(PFtiaxmena.KtamCod(I)) <> "" And PFtiaxmena.KergazAx(I, 0) + PFtiaxmena.KergodAx(I, 0) + PFtiaxmena.KergazAx(I, 1) + PFtiaxmena.KergodAx(I, 1) <> 0 Then
                  SumOne_PrtTAPIT(PFtiaxmena, Eisf, Arrapod, Arrdays)
                  Lkin = I
                End If
              Next
            Next
            Eggrafh = PFtiaxmena
          End If
        End If
        With PFtiaxmena
          .Ccode = Rsec.Fields(0).Value
          .Ecode = Rsec.Fields(1).Value
          .Ketos = Rsec.Fields(2).Value
          .Kmonth = Rsec.Fields(3).Value
          .Kapod = Rsec.Fields(4).Value
        End With
        Lbprog.LoadKinKin(PFtiaxmena, False, True, True, True, False, False, False, False)
        If PFtiaxmena.Ketos <> 0 Then
          If PFtiaxmena.ProgCode = "0001" Then
            PFtiaxmena.Kprog(0) = Mid(Rsec.Fields(11).Value, 1, 2) & "/" & Mid(Rsec.Fields(11).Value, 3, 2) & "/" & Mid(Rsec.Fields(11).Value, 5, 4)
            PFtiaxmena.Kprog(1) = Mid(Rsec.Fields(12).Value, 1, 2) & "/" & Mid(Rsec.Fields(12).Value, 3, 2) & "/" & Mid(Rsec.Fields(12).Value, 5, 4)
          End If
          For I = 0 To 11
            For Jj = 0 To 99
              If PFtiaxmena.KtamCod(I) = Tam(Jj) And Trim(PFtiaxmena.KtamCod(I)) <> "" And PFtiaxmena.KergazAx(I, 0) + PFtiaxmena.KergodAx(I, 0) + PFtiaxmena.KergazAx(I, 1) + PFtiaxmena.KergodAx(I, 1) <> 0 Then
                SumOne_PrtTAPIT(PFtiaxmena, Eisf, Arrapod, Arrdays)
                PrtOne_PrtTAPIT(Prevth, Prwth, Prtprn, Rsec, Eleft, PFtiaxmena, Eisf, Arrapod, Period, Isfall, Eis, Arrdays, Topos)
              End If
            Next
          Next
        Else
          ' When the row's own category has no record, the saved Kapod 6 record and its slot are
          ' restored so it is still printed.
          I = Lkin
          PFtiaxmena = Eggrafh
          PrtOne_PrtTAPIT(Prevth, Prwth, Prtprn, Rsec, Eleft, PFtiaxmena, Eisf, Arrapod, Period, Isfall, Eis, Arrdays, Topos)
        End If
        Rsec.MoveNext()
        If Rsec.EOF = False Then
          ' The next row is skipped when it has the same company, employee, year, month and
          ' category as the record just handled, so it is not summed and printed twice.
          If PFtiaxmena.Ccode = Rsec.Fields(0).Value And PFtiaxmena.Ecode = Rsec.Fields(1).Value And PFtiaxmena.Ketos = Rsec.Fields(2).Value And PFtiaxmena.Kmonth = Rsec.Fields(3).Value And PFtiaxmena.Kapod = Rsec.Fields(4).Value Then Rsec.MoveNext()
        End If
      Loop Until Rsec.EOF
      ' The recordset is left on its last row so the closing totals can read from it.
      Rsec.MoveLast()
      If Eleft <> 0 Then PrtSums(Prtprn, Rsec, Period, Isfall, Eis, Eleft, Prevth)
      If Prwth Then
        Prtprn.FixTitles(StrDup(137, " ") & "|", 0, True)
        Prtprn.Initprint(138, 1, 0, 0, True, True, False, "", "", "")
        Prtprn.PictPages()
      End If
    End If
    ' If Prwth is still False after the loop, message 18 is shown instead of a printout.
    If Prwth = False Then ErrMess(18, "", "", 0)

    Rsec.Close()
    Rsec = Nothing

  End Sub

  Private Sub SumOne_PrtTAPIT(ByRef Prtkin As Lbprog.Kinrec, ByRef Eisf(,) As Integer, ByRef Apods() As Integer, ByRef Days() As Short)

    Dim J, Asth As Integer
    Dim Zz As Byte
    ' J is the rate of fund slot I, taken from the shared I.
    J = Prtkin.Kposost(I, 0)
    ' Kapod is mapped to a slot: 0/6→0, 8→1, 2→2, 1→3, 3→4, 9→11, 10→12, 11→13. Any other value
    ' leaves K at whatever it last held.
    Select Case Prtkin.Kapod
      Case 0, 6
        K = 0
      Case 1
        K = 3
      Case 2
        K = 2
      Case 3
        K = 4
      Case 8
        K = 1
      Case 9
        K = 11
      Case 10
        K = 12
      Case 11
        K = 13
    End Select
    Asth = 0
    If Prtkin.Kapod <> 8 Then 'Den einai apousia
      ' Each of the six values is divided by 10 and rounded separately; for example, 30 and 20
      ' give 3 + 2 = 5.
      Asth = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + RoundNum(Prtkin.KdtAsth(1) / 10, 0) + _
             RoundNum(Prtkin.KdtAsth(2) / 10, 0) + RoundNum(Prtkin.KdtAsth(3) / 10, 0) + _
             RoundNum(Prtkin.KdtAsth(4) / 10, 0) + RoundNum(Prtkin.KdtAsth(5) / 10, 0)
      If Asth Then
        Days(5) = Days(5) + Asth
        Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
        For Zz = 0 To 28
          If Mid(Prtkin.Kstype, Zz + 2, 1) <> "Α" Then Apods(5) = Apods(5) + Prtkin.Ksposo(Zz, 1)
        Next
        ' Slot 5 is assigned here, not added to.
        Eisf(5, 0) = Prtkin.KergazAx(I, 1)
      End If
      ' Under the mapping above, only Kapod 0/6 (K = 0) and Kapod 9 (K = 11) add days, net of the
      ' days counted in slot 5.
      If K = 0 Or K = 10 Or K = 11 Then Days(K) = Days(K) + Prtkin.Kdays - Asth

      Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro
      For Zz = 0 To 28
        ' Entries whose Kstype letter at position Zz+2 is the Greek "Α" are left out of the sum.
        If Mid(Prtkin.Kstype, Zz + 2, 1) <> "Α" Then Apods(K) = Apods(K) + Prtkin.Ksposo(Zz, 0)
        If Zz <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(Zz)
        ' Only the first five allowances are checked: KepTakt 1 puts one into the record's
        ' category, and any other value puts it into slot 9.
        If Zz <= 4 Then
          If Prtkin.KepTakt(Zz) = 1 Then
            Apods(K) = Apods(K) + Prtkin.KepidAxia(Zz)
          Else
            Apods(9) = Apods(9) + Prtkin.KepidAxia(Zz)
          End If
        End If
      Next
      Apods(6) = Apods(6) + Prtkin.Kprim
      Apods(8) = Apods(8) + Prtkin.Kisol

      Eisf(K, 0) = Eisf(K, 0) + Prtkin.KergazAx(I, 0)
    Else
      ' The category slot is overwritten here rather than accumulated.
      Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
      Eisf(K, 0) = Prtkin.KergazAx(I, 0)
    End If 'Endif den einai apousia
    ' Slot 0's contribution is shared out in proportion to the amounts. For example, Eisf(0,0) =
    ' 1000 with Apods(0) = 600 and Apods(6) = 400 gives Eisf(6,0) = 400, leaving 600 in slot 0.
    ' These loops leave the shared K at 10, or at 25 after the next loop.
    Dim Epod As Integer = Apods(0) + Apods(6) + Apods(7) + Apods(8) + Apods(9)
    If Epod Then
      For K = 6 To 9
        If Apods(K) Then Eisf(K, 0) = RoundNum(Eisf(0, 0) * (Apods(K) / Epod), 0)
      Next
      Eisf(0, 0) = Eisf(0, 0) - Eisf(6, 0) - Eisf(7, 0) - Eisf(8, 0) - Eisf(9, 0)
    End If

    If J Then
      For K = 0 To 24
        ' Every slot's amount is replaced by its contribution scaled by 1000000 / J; for example,
        ' 1000 at J = 200000 becomes 5000.
        Apods(K) = RoundNum(Eisf(K, 0) * (1000000 / J), 0)
      Next
    End If

  End Sub

End Class
