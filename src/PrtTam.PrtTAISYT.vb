' Produces a per-fund contribution report for one year and month, and separately finishes XML
' export buffers written to file numbers 1 to 3. PrtTAISYT queries contribution rows joined to
' employee, company and branch data. It loads each row into a Kinrec and picks the first of its
' twelve fund slots whose code is listed and whose amounts are non-zero. It prints that line, then
' prints subtotals whenever the next row starts a new group. WrtErg_WrtNewTEAPEP appends one
' insured person to Buffer(2), using the slot in TamPos, and Transfer_WrtNewTEAPEP closes all
' three buffers into their files or deletes the files when nothing was written.
Option Strict Off
Option Explicit On

Imports ADODB
Imports DAO
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

#Region "TEAPEP"

    ''' <summary>
    ''' Reads the current row of RstRslt and slot TamPos of Prtkin, so TamPos must be set before the
    ''' call; empty tags are written for data this code does not hold.
    ''' </summary>
    Private Sub WrtErg_WrtNewTEAPEP(ByRef Buffer() As String, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec)

        Buffer(2) = Buffer(2) + "<Insured>" & vbCrLf
        Buffer(2) = Buffer(2) + "<SocialSecurityNo>" & Trim(RstRslt.Fields(7).Value) & "</SocialSecurityNo>" & vbCrLf
        ' Field 8 holds ten-character numbers side by side, one per slot: with TamPos = 2 this
        ' takes characters 21 to 30.
        Buffer(2) = Buffer(2) + "<EteapepRegNo>" & Trim(Mid(RstRslt.Fields(8).Value, (TamPos * 10) + 1, 10)) & "</EteapepRegNo>" & vbCrLf
        Buffer(2) = Buffer(2) + "<LastName>" & Trim(RstRslt.Fields(9).Value) & "</LastName>" & vbCrLf
        Buffer(2) = Buffer(2) + "<FirstName>" & Trim(RstRslt.Fields(10).Value) & "</FirstName>" & vbCrLf
        Buffer(2) = Buffer(2) + "<FatherFirstName>" & Trim(RstRslt.Fields(11).Value) & "</FatherFirstName>" & vbCrLf
        Buffer(2) = Buffer(2) + "<MotherFirstName>" & Trim(RstRslt.Fields(12).Value) & "</MotherFirstName>" & vbCrLf
        ' Field 13 is read as DDMMYYYY and reordered, e.g. 25031980 becomes 1980-03-25.
        Buffer(2) = Buffer(2) + "<DateOfBirth>" & Mid(RstRslt.Fields(13).Value, 5, 4) + "-" + Mid(RstRslt.Fields(13).Value, 3, 2) + "-" + Mid(RstRslt.Fields(13).Value, 1, 2) & "</DateOfBirth>" & vbCrLf
        Buffer(2) = Buffer(2) + "<CitizenShip></CitizenShip>" & vbCrLf
        Buffer(2) = Buffer(2) + "<Nationality></Nationality>" & vbCrLf
        ' Numeric addition runs before the & concatenation, so a stored 0 is written as 1 and 1 as
        ' 2.
        Buffer(2) = Buffer(2) + "<Gender>" & RstRslt.Fields(14).Value + 1 & "</Gender>" & vbCrLf
        ' Stored codes 0 to 3 map to 3, 1, 4 and 5; any other value writes no MaritalStatus
        ' element at all.
        Select Case RstRslt.Fields(15).Value
            Case 0
                Buffer(2) = Buffer(2) + "<MaritalStatus>3</MaritalStatus>" & vbCrLf
            Case 1
                Buffer(2) = Buffer(2) + "<MaritalStatus>1</MaritalStatus>" & vbCrLf
            Case 2
                Buffer(2) = Buffer(2) + "<MaritalStatus>4</MaritalStatus>" & vbCrLf
            Case 3
                Buffer(2) = Buffer(2) + "<MaritalStatus>5</MaritalStatus>" & vbCrLf
        End Select
        Buffer(2) = Buffer(2) + "<Occupation></Occupation>" & vbCrLf
        Buffer(2) = Buffer(2) + "<TaxRegNo>" & Strings.Left(RstRslt.Fields(6).Value, 9) & "</TaxRegNo>" & vbCrLf
        Buffer(2) = Buffer(2) + "<TaxAuthority></TaxAuthority>" & vbCrLf
        Buffer(2) = Buffer(2) + "<IDNo>" & Trim(RstRslt.Fields(16).Value) & "</IDNo>" & vbCrLf
        ' Appending "" turns a Null date into an empty string; IIf evaluates both branches, and
        ' Mid on an empty string just returns an empty string.
        Buffer(2) = Buffer(2) + "<IDIssueDate>" & IIf(Trim(RstRslt.Fields(17).Value & "") <> "", Mid(RstRslt.Fields(17).Value & "", 5, 4) + "-" + Mid(RstRslt.Fields(17).Value & "", 3, 2) + "-" + Mid(RstRslt.Fields(17).Value & "", 1, 2), "") & "</IDIssueDate>" & vbCrLf
        Buffer(2) = Buffer(2) + "<IDIssueAuthority>" & Trim(RstRslt.Fields(18).Value & "") & "</IDIssueAuthority>" & vbCrLf
        Buffer(2) = Buffer(2) + "<PassportNo></PassportNo>" & vbCrLf
        Buffer(2) = Buffer(2) + "<PassportIssueDate></PassportIssueDate>" & vbCrLf
        Buffer(2) = Buffer(2) + "<PassportIssueAuthority></PassportIssueAuthority>" & vbCrLf
        Buffer(2) = Buffer(2) + "<Street>" & Trim(RstRslt.Fields(19).Value) & "</Street>" & vbCrLf
        Buffer(2) = Buffer(2) + "<StreetNo>" & Trim(RstRslt.Fields(20).Value) & "</StreetNo>" & vbCrLf
        Buffer(2) = Buffer(2) + "<PostalCode>" & Trim(RstRslt.Fields(21).Value) & "</PostalCode>" & vbCrLf
        Buffer(2) = Buffer(2) + "<City>" & Trim(RstRslt.Fields(22).Value) & "</City>" & vbCrLf
        Buffer(2) = Buffer(2) + "<Phone>" & Trim(RstRslt.Fields(23).Value) & "</Phone>" & vbCrLf
        Buffer(2) = Buffer(2) + "<Mobile></Mobile>" & vbCrLf
        Buffer(2) = Buffer(2) + "<Email>" & Trim(RstRslt.Fields(24).Value & "") & "</Email>" & vbCrLf
        ' The category follows the slot's first Kposost value: 50000 gives 2, 42500 gives 3,
        ' anything else 1.
        Select Case Prtkin.Kposost(TamPos, 0)
            Case 50000
                Buffer(2) = Buffer(2) + "<InsuredCategory>2</InsuredCategory>" & vbCrLf
            Case 42500
                Buffer(2) = Buffer(2) + "<InsuredCategory>3</InsuredCategory>" & vbCrLf
            Case Else
                Buffer(2) = Buffer(2) + "<InsuredCategory>1</InsuredCategory>" & vbCrLf
        End Select
        Buffer(2) = Buffer(2) & "<StampType>" & Prtkin.Kbarea(TamPos) + 1 & "</StampType>" & vbCrLf
        Buffer(2) = Buffer(2) + "<MainPublicInsuranceCarrier></MainPublicInsuranceCarrier>" & vbCrLf
        Buffer(2) = Buffer(2) + "<MainPublicInsuranceCarrierRegNo></MainPublicInsuranceCarrierRegNo>" & vbCrLf
        Buffer(2) = Buffer(2) + "<MainPublicInsuranceCarrierRegDate></MainPublicInsuranceCarrierRegDate>" & vbCrLf
        ' IorioAsf 0 writes 2 and 1 writes 1; other values leave the element out.
        Select Case Prtkin.IorioAsf
            Case 0
                Buffer(2) = Buffer(2) + "<Old_New_Indicator>2</Old_New_Indicator>" & vbCrLf
            Case 1
                Buffer(2) = Buffer(2) + "<Old_New_Indicator>1</Old_New_Indicator>" & vbCrLf
        End Select
        Buffer(2) = Buffer(2) + "<MainPublicInsuranceCarrierYears></MainPublicInsuranceCarrierYears>" & vbCrLf
        Buffer(2) = Buffer(2) + "<EteapepRegDate></EteapepRegDate>" & vbCrLf
        ' Field 25 is already YYYYMMDD and only gets dashes, e.g. 20190401 becomes 2019-04-01.
        Buffer(2) = Buffer(2) + "<DateOfEmployment>" & Mid(RstRslt.Fields(25).Value, 1, 4) + "-" + Mid(RstRslt.Fields(25).Value, 5, 2) + "-" + Mid(RstRslt.Fields(25).Value, 7, 2) & "</DateOfEmployment>" & vbCrLf
        ' A blank withdrawal field gives an empty date and cause 0 on the next line; any non-blank
        ' value gives the formatted date and cause 1.
        Buffer(2) = Buffer(2) + "<DateOfWithdrawal>" & IIf(Trim(RstRslt.Fields(26).Value) <> "", Mid(RstRslt.Fields(26).Value, 1, 4) + "-" + Mid(RstRslt.Fields(26).Value, 5, 2) + "-" + Mid(RstRslt.Fields(26).Value, 7, 2), "") & "</DateOfWithdrawal>" & vbCrLf
        Buffer(2) = Buffer(2) + "<CauseOfWithdrawal>" & IIf(Trim(RstRslt.Fields(26).Value) <> "", 1, 0) & "</CauseOfWithdrawal>" & vbCrLf
        Buffer(2) = Buffer(2) + "<CauseOfWithdrawalDescription></CauseOfWithdrawalDescription>" & vbCrLf
        Buffer(2) = Buffer(2) + "<Comments></Comments>" & vbCrLf
        Buffer(2) = Buffer(2) + "</Insured>" & vbCrLf

    End Sub

    ''' <summary>
    ''' Buffers 0, 1 and 2 go to file numbers 1, 2 and 3 after their closing root tags are added.
    ''' </summary>
    Private Sub Transfer_WrtNewTEAPEP(ByRef Buffer() As String, ByRef ComFnd As Boolean)
        ' A company that wrote no row has its three files closed and deleted: FlExtName last
        ' ended in _1, so this deletes _1, then _3, then _4.
        If Not ComFnd Then
            FileClose(1) : FileClose(2) : FileClose(3)
            Kill(FlExtName)
            ' Mid as a statement overwrites in place the character that has four more after it, so
            ' the one name is reused for each file.
            Mid(FlExtName, Len(FlExtName) - 4, 1) = "3" : Kill(FlExtName)
            Mid(FlExtName, Len(FlExtName) - 4, 1) = "4" : Kill(FlExtName)
            Exit Sub
        End If
        Buffer(0) = Buffer(0) + "</SalaryContributionsMaster>" & vbCrLf
        FilePut(1, Buffer(0))
        FileClose(1)
        Buffer(1) = Buffer(1) + "</SalaryContributionsDetail>" & vbCrLf
        FilePut(2, Buffer(1))
        FileClose(2)
        Buffer(2) = Buffer(2) + "</InsuredMaster>" & vbCrLf
        FilePut(3, Buffer(2))
        FileClose(3)
        ' Cleared so the caller's flag starts false again for the next company.
        ComFnd = False
        ErrMess(43, "", "", 0)

    End Sub

    Private Sub PrtTAISYT()

        Dim RstRslt As New ADODB.Recordset
        Dim Prtrepo As New Lbprint
        Dim Prtkin As Lbprog.Kinrec
        Dim Nrec As Boolean
        Dim Tams(99) As String
        Dim TamsPrin(99) As String
        Dim LinePos As Byte
        Dim J As Byte
        Dim SumIdx As Byte
        Dim SumCnt As Byte
        Dim PrtPos As Short
        Dim KxPosTot(11) As Integer
        Dim SPster, ZCcode As String
        Dim ZYpo As Byte
        Dim CodPos(99) As Integer
        Dim OrPos(99) As Byte
        Prtkin.Initialize()
        SPster = ""
        ZCcode = ""
        ' 255 lies outside every Kapod value the query allows (0, 1, 2, 3, 6, 8).
        ZYpo = 255
        PrtPos = 0
        SumCnt = 0
        Nrec = False
        I = 0
        Do
            KxPosTot(I) = 0
            I = I + 1
        Loop While I <= 11
        ' Tams is searched in the slot loop below; CodPos and OrPos are only passed on to
        ' PrtSums_PrtTAISYT.
        Call GetTameia(Tams, TamsPrin, OrPos, CodPos)

        ' Code below reads columns by index, 0 to 5 being Ccode, Ecode, Ketos, Kmonth, Kapod and
        ' Kypo, so the select order must stay.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo," & _
        "Ergaz.Eepon,Ergaz.Eonoma," & _
        "Ergaz.EariMhtr," & _
        "Ergaz.EariMhtr1," & _
        "Company.Codos,Company.Cpolh,Company.Cthlef," & _
        "(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik," & _
        "Ypo.Yaddr,Ypo.Ycity,Ypo.Ythl," & _
        "Company.Cepon,Company.CeidComp,Company.Yepon,Company.Yonoma,Company.Cedra,Company.CafmTayf,Company.Camt " & _
        "From ((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " & _
        "Inner Join Company On Company.Ccode=Kins.Ccode) " & _
        "Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo " & _
        "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)

        ' A non-empty SqlComp replaces every range filter below with its own condition text.
        If SqlComp = "" Then

            ' Quotes are doubled so a code containing one stays inside its SQL literal; the branch
            ' filter is nested here, so it applies only with a company filter.
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then

                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
                ' Ten asterisks in the pattern box mean no pattern, so Like is added only for a
                ' real one.
                If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"

                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then

                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Ycode(2).Text <> New String("*", 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"

                End If

            End If

            ' And binds tighter than Or: a from code, a to code, or a pattern other than ten
            ' asterisks adds the filter; asterisks alone with empty bounds add none.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then

                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                If Ecode(2).Text <> New String("*", 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"

            End If

        Else

            Sql = Sql & SqlComp

        End If

        ' Index 9 means all; any other index is used directly as the Kapod value.
        If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex

        ' Without branch subtotals rows are sorted by Kypo inside each Kapod, matching the group
        ' break below; with them, branches are merged.
        If SumYpo.CheckState = CheckState.Unchecked Then

            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"

        Else

            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"

        End If

        ' A static cursor gives a reliable RecordCount, which the next test relies on.
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then

            RstRslt.MoveFirst()

            Do

                Prtkin.Ccode = RstRslt.Fields(0).Value
                Prtkin.Ecode = RstRslt.Fields(1).Value
                Prtkin.Ketos = RstRslt.Fields(2).Value
                Prtkin.Kmonth = RstRslt.Fields(3).Value
                Prtkin.Kapod = RstRslt.Fields(4).Value
                Call LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
                CalcKinSums(Prtkin)

                ' TamPos is shared with WrtErg_WrtNewTEAPEP; -1 means no slot qualified.
                TamPos = -1

                ' Takes the first slot whose code is non-blank, appears in Tams and has a non-zero
                ' sum of its four KergazAx/KergodAx amounts; e.g. 12.50 and -12.50 sum to 0 and
                ' are passed over. Rows with no such slot print nothing.
                For I = 0 To 11

                    For J = 0 To 99
                        If Prtkin.KtamCod(I) = Tams(J) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                            TamPos = I
                            Exit For
                        End If
                    Next

                    If TamPos <> -1 Then Exit For

                Next

                If TamPos <> -1 Then Call PrtOne_PrtTAISYT(Nrec, Prtrepo, RstRslt, Prtkin, ZYpo, SPster, ZCcode, KxPosTot, PrtPos, LinePos)

                RstRslt.MoveNext()

                ' The group test looks ahead at the next row, so subtotals print before that row
                ' is processed.
                If Not RstRslt.EOF Then

                    ' And binds tighter than Or: a break occurs when Kapod differs from ZYpo, when
                    ' Kypo differs from ZCcode with branch subtotals off, or when Ccode differs
                    ' from SPster.
                    If ZYpo <> RstRslt.Fields(4).Value Or ZCcode <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked Or SPster <> RstRslt.Fields(0).Value Then

                        Call PrtSums_PrtTAISYT(KxPosTot, PrtPos, Prtrepo, SumIdx, SumCnt, CodPos, OrPos, Prtkin, RstRslt, LinePos)

                    End If

                End If

            Loop Until RstRslt.EOF

            ' At EOF ADO has no current row; moving back gives the final PrtSums_PrtTAISYT call
            ' one.
            RstRslt.MoveLast()

            Call PrtSums_PrtTAISYT(KxPosTot, PrtPos, Prtrepo, SumIdx, SumCnt, CodPos, OrPos, Prtkin, RstRslt, LinePos)

            If Nrec = True Then
                ' Output is finished only when Nrec is True; both calls use a width of 188.
                Prtrepo.FixTitles(New String(" "c, 188) & "|", 0, True)
                Prtrepo.Initprint(188, 1, 0, 0, True, True, False, "", "", "")
                Prtrepo.PictPages()
            End If

        End If

        ' Nrec is never set True in this method itself, so message 18 appears whenever
        ' PrtOne_PrtTAISYT left it False, including when no rows came back.
        If Not Nrec Then ErrMess(18, "", "", 0)

        RstRslt.Close()
        RstRslt = Nothing

    End Sub

#End Region


End Class
