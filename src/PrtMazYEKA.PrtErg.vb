' Prints a list of the selected company's employees whose date records fall in a chosen date
' range, filtered one of three ways by CheckSel. The SQL is built from the form's controls and run
' through RstRslt on the shared connection. Each row becomes one fixed-width line on a new Lbprint
' form, which is then titled and paged. RstRslt is closed whether or not rows were found.
Partial Class PrtMazYEKA
    Inherits System.Windows.Forms.Form

    Private Sub PrtErg()
        Dim XYER As New Lbprint
        Dim Cerg As String, Dates(1) As String, CcodeSql As String
        ' Reorders a dd/mm/yyyy field into yyyymmdd, so "05/03/2021" becomes "20210305" and string
        ' comparison in SQL orders dates correctly; single quotes are doubled for the SQL literal.
        Dates(0) = Replace(Trim(Mid(HmPros.Item(0).Text, 7, 4) & Mid(HmPros.Item(0).Text, 4, 2) & Mid(HmPros.Item(0).Text, 1, 2)), "'", "''")
        Dates(1) = Replace(Trim(Mid(HmPros.Item(1).Text, 7, 4) & Mid(HmPros.Item(1).Text, 4, 2) & Mid(HmPros.Item(1).Text, 1, 2)), "'", "''")
        CcodeSql = Replace(Trim(Ccode.Text), "'", "''")

        Cerg = ""
        KeyPr = 0
        ' Case 1 also requires Eorism=1 and tests Dapol instead of Dpros; case 2 requires
        ' Eplhres=0 or Efull=0. Any other CheckSel leaves Sql unchanged.
        Select Case CheckSel
            Case 0 ''klarosodos
                Sql = "Select Ccode,Ecode,Eepon,Eonoma,EonomPat From Ergaz Where Eoikodom=0 And EypalOrom<=2 And " + _
                "Ccode='" + CcodeSql + "' And Exists " + _
                "(Select Ccode From ErgDates Where " + _
                "Dpros>='" + Dates(0) + "' And Dpros<='" + Dates(1) + "' And " + _
                "ErgDates.Ccode=Ergaz.Ccode And " + _
                "ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"
            Case 1 ''apolisi
                Sql = "Select Ccode,Ecode,Eepon,Eonoma,EonomPat From Ergaz Where Eorism=1 And Eoikodom=0 And EypalOrom<=2 And " + _
                 "Ccode='" + CcodeSql + "' And Exists " + _
                 "(Select Ccode From ErgDates Where " + _
                 "Dapol>='" + Dates(0) + "' And Dapol<='" + Dates(1) + "' And " + _
                 "ErgDates.Ccode=Ergaz.Ccode And " + _
                   "ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"
            Case 2 ''adia
                Sql = "Select Ccode,Ecode,Eepon,Eonoma,EonomPat From Ergaz Where Eoikodom=0 And (Eplhres=0 Or Efull=0) And EypalOrom<=2 And " + _
                          "Ccode='" + CcodeSql + "' And Exists " + _
                          "(Select Ccode From ErgDates Where " + _
                          "Dpros>='" + Dates(0) + "' And Dpros<='" + Dates(1) + "' And " + _
                          "ErgDates.Ccode=Ergaz.Ccode And " + _
                          "ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"
        End Select
        ' The static cursor makes RecordCount known before any row is read.
        RstRslt.Open(Sql, Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            XYER.MdiParent = Main
            XYER.Show()
            XYER.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
            RstRslt.MoveFirst()
            XYER.PutLine(Cepon.Text & New String(" ", 41 - Len(Cepon.Text)) & "1^   ", Ccode.Text)
            Do
                ' Columns are padded to widths 11, 31, 16 and 16 to line up with the headers set
                ' below; a code of "123" gets 8 trailing spaces.
                Cerg = RstRslt(1).Value & New String(" ", 11 - Len(RstRslt(1).Value)) & _
                RstRslt(2).Value & New String(" ", 31 - Len(RstRslt(2).Value)) & _
                RstRslt(3).Value & New String(" ", 16 - Len(RstRslt(3).Value)) & _
                RstRslt(4).Value & New String(" ", 16 - Len(RstRslt(4).Value))
                ' The second argument holds the company code, padded to 47 and then to 10,
                ' followed by the employee code padded to 10.
                XYER.PutLine(Cerg & "2    ", RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & _
                RstRslt(1).Value & New String(" ", 10 - Len(RstRslt(1).Value)))
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF = True
            XYER.FixTitles("Επιλεγμένοι Εργαζόμενοι", 0, False)
            XYER.FixTitles("Εταιρεία                               |", 1, True)
            XYER.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |Πατρώνυμο      |", 2, True)
            XYER.Initprint(74, 3, 0, 0, True, True, False, "", "Demo Trading Co", "")
            XYER.PictPages()
        Else
            ' With no matching rows, message 18 is shown and no print form opens.
            ErrMess(18, "", "", 0)
        End If
        ' Closing on both branches lets RstRslt be opened again on the next call.
        RstRslt.Close()

    End Sub
End Class
