' Builds a monthly printout from Kins rows for the chosen year and month, grouped by the fund
' codes that GetTameia loads. PrtTEAPOZO filters and sorts the rows, then scans the whole
' recordset once for each fund code, printing a line per matching row through PrtOne_PrtTEAPOZO
' and a closing total through PrtSums_PrtTEAPOZO. PrtSums_PrtTEAYFE and ChgPage_PrtTEAYFE print
' page totals and page breaks. They share the line counter LinNo, the Prt printer and the running
' sums, all passed ByRef so each call updates the caller's state.
Imports ADODB.LockTypeEnum
Imports VB = Microsoft.VisualBasic
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

#Region "Δήλωση μεταβλητών"
#End Region

#Region "Εκτύπωση Απόδειξης/Απολογισμού Τ.Ε.Α.Ν.Ε.Π."

    'Τυπώνει την άθροιση της σελίδας
    Private Sub PrtSums_PrtTEAYFE(ByRef Prt As Lbprint,
                           ByRef Seisf(,) As Integer,
                           ByRef Sdays As Integer, ByRef Sapods As Integer,
                           ByRef LinNo As Short, ByRef Prtkin As Lbprog.Kinrec,
                           ByRef L As Byte, ByRef RstRslt As ADODB.Recordset)
        ' If fewer than two lines are left, LinNo is raised to 46 so that ChgPage_PrtTEAYFE, which
        ' acts only at 46 or more, starts a new page before the totals.
        If LinNo >= 44 Then
            LinNo = 46
            ChgPage_PrtTEAYFE(Prtkin, LinNo, L, Prt, RstRslt)
        End If
        Prt.PutLine(Space(138) & "0^   ", "")
        Lin = Space(86)
        ' Each column has a fixed width, and a value too long for it becomes a row of asterisks so
        ' later columns keep their positions.
        Wstr = VB.Format(Sdays, "###0") : If Len(Wstr) > 4 Then Wstr = New String("*", 4)
        Wstr = Space(4 - Len(Wstr)) & Wstr
        Lin = Lin + Wstr + " "
        ' Amounts are held in hundredths, so a stored 123456 prints as "  1234.56" in the 9-wide
        ' column.
        Wstr = VB.Format(Sapods / 100.0, "#####0.00") : If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin + Wstr + " "
        Wstr = VB.Format((Seisf(0, 0)) / 100.0, "####0.00") : If Len(Wstr) > 8 Then Wstr = New String("*", 8)
        Wstr = Space(8 - Len(Wstr)) & Wstr
        Lin = Lin + Wstr + " "
        Wstr = VB.Format((Seisf(0, 1)) / 100.0, "####0.00") : If Len(Wstr) > 8 Then Wstr = New String("*", 8)
        Wstr = Space(8 - Len(Wstr)) & Wstr
        Lin = Lin + Wstr + " "
        Wstr = VB.Format((Seisf(1, 0)) / 100.0, "####0.00") : If Len(Wstr) > 8 Then Wstr = New String("*", 8)
        Wstr = Space(8 - Len(Wstr)) & Wstr
        Lin = Lin + Wstr + " "
        ' The last column adds the three printed cells; Seisf(1, 1) is not printed but is still
        ' cleared below.
        Wstr = VB.Format((Seisf(0, 0) + Seisf(0, 1) + Seisf(1, 0)) / 100.0, "####0.00") : If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin + Wstr
        ' Pads the line to 138 characters so the trailing marker always lands in the same column.
        Lin = Lin & Space(138 - Len(Lin))
        Prt.PutLine(Lin & "0#   ", "")
        ' Clears the page counters so the next page starts its sums from zero.
        LinNo = 0 : Sdays = 0 : Sapods = 0 : Seisf(0, 0) = 0 : Seisf(0, 1) = 0 : Seisf(1, 0) = 0 : Seisf(1, 1) = 0
    End Sub

    'Αλλαγή σελίδας
    Private Sub ChgPage_PrtTEAYFE(ByRef Prtkin As Lbprog.Kinrec, ByRef LinNo As Short,
                           ByRef L As Byte, ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset)
        ' Does nothing under 46 lines; otherwise it closes the page, resets LinNo and prints the
        ' page heading through PrtComp_PrtTEAYFE.
        If LinNo >= 46 Then
            Prt.PutLine(Space(138) & "0#   ", "")
            LinNo = 0 : PrtComp_PrtTEAYFE(Prtkin, L, Prt, RstRslt, LinNo)
        End If
    End Sub

    Private Sub PrtTEAPOZO()
        Dim RstRslt As New ADODB.Recordset
        Dim Prt As New Lbprint
        Dim Kin As Lbprog.Kinrec
        Dim Prtstarted As Boolean
        Dim Kcodes(99) As String
        Dim Tcodes(99) As String
        Dim Tkinon(99) As Byte
        Dim Idays(99) As Integer
        Dim Sdays(4) As Integer
        Dim LinNo As Short
        Dim Mcount, Tcount As Byte
        Dim I3 As Byte

        Kin.Initialize()
        LinNo = 0 : Prtstarted = False : I = 0
        Do
            Sdays(I) = 0 : I = I + 1
        Loop Until I > 4
        GetTameia(Kcodes, Tcodes, Tkinon, Idays)
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo," &
                   "Ergaz.EariMhtr1,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht," &
                   "Ergaz.EhmGenDt,Ergaz.EariMhtr,(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik," &
                   "Company.Camt,Kins.Ktamcod From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " &
                   "Inner Join Company On Company.Ccode=Kins.Ccode Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' With no compound filter, range and Like conditions come from the C, Y and E bounds;
        ' otherwise SqlComp is appended as it stands.
        If SqlComp = "" Then                      'Οι συνθήκες όταν όχι 'Σύνθετες Συνθήκες Φιλτραρίσματος'
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' The Like condition is added only when the pattern is not ten asterisks.
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                ' Kypo bounds are nested in the Ccode block, so they apply only when some Ccode
                ' bound is set.
                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or
                      (Trim(E(2)) <> "" And E(2) <> New String("*", 10)) Then
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
            End If
        Else                                      'Οι συνθήκες όταν με 'Σύνθετες Συνθήκες Φιλτραρίσματος'
            Sql = Sql & SqlComp
        End If
        ' Index 9 adds no Kapod condition, so all the listed Kapod values stay in.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        ' When SumYpo is unchecked, Kypo joins the sort, so rows group by Kypo within each Ccode
        ' and Kapod.
        If SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked Then Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon" Else Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"
        ' A static cursor gives a usable RecordCount and allows MoveFirst to rewind for each fund
        ' code.
        RstRslt.Open(Sql, Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            ' The fund list ends at the first empty code, and every code costs a full pass over
            ' the rows.
            For I3 = 0 To 99
                If Kcodes(I3) = "" Then Exit For
                RstRslt.MoveFirst()
                Do
                    For I = 0 To 11
                        If Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, I * 4 + 1, 4) = Kcodes(I3) Then
                            Kin.Ccode = RstRslt.Fields(0).Value
                            Kin.Ecode = RstRslt.Fields(1).Value
                            Kin.Ketos = RstRslt.Fields(2).Value
                            Kin.Kmonth = RstRslt.Fields(3).Value
                            Kin.Kapod = RstRslt.Fields(4).Value
                            Lbprog.LoadKinKin(Kin, False, True, True, False, False, False, False, False)
                            ' The integer sum is tested as a Boolean, so the row prints only when
                            ' the four amounts do not add to zero.
                            If Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 1) Then
                                PrtOne_PrtTEAPOZO(Prtstarted, Prt, RstRslt, Kin, Tcodes, Sdays, LinNo, Mcount, Tcount, I3)
                            End If
                            ' Only the first matching slot is used, even when its amounts add to
                            ' zero.
                            Exit For
                        End If
                    Next
                    RstRslt.MoveNext()
                Loop Until RstRslt.EOF
                ' After the scan the cursor sits at EOF, so it moves back onto the last row before
                ' the totals read it.
                RstRslt.MoveLast()
                PrtSums_PrtTEAPOZO(Prt, Sdays, LinNo, Mcount, RstRslt, Kin, Tcodes, Tcount, I3)
            Next
            ' The print job is set up and shown only if at least one line was printed.
            If Prtstarted Then
                Prt.FixTitles(New String(" ", 132) & "|", 0, True)
                Prt.Initprint(133, 1, 0.0, 0, True, True, False, "", "", "")
                Prt.PictPages()
            End If
        End If
        ' An empty result and a result with no printable rows both end in the same message.
        If Prtstarted = False Then Lbmodule.ErrMess(18)
        RstRslt.Close() : RstRslt = Nothing
    End Sub

#End Region

End Class
