' Builds a one-month summary for one company from the Kins, Ergaz and Company tables, grouped by
' the first nine characters of Eafm and by EapodType2. One SQL query collects the rows, in Access
' or non-Access syntax. A loop over those rows feeds the Sum and Prt helpers, which share the
' totals table EntSums and the per-group arrays declared here. ErgNo sets what else happens: 0
' clears EntSums and runs a count check, 1 prints a heading line, and 2 or more writes file number
' 1, zips it and hands it to Transfer_CalcProsMonth. Any error shows a message box and then falls
' through to the shared cleanup at NX4.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module LbEktyp

    ''' <summary>
    ''' Etos and Mon give the year and month. ErgazNo picks which EypalOrom codes qualify. EntSums
    ''' is passed ByRef and keeps adding up across calls unless ErgNo is 0.
    ''' </summary>
    Sub CalcProsMonth(ByVal Prt As Lbprint, ByVal Ccode As String, ByVal Etos As Short, ByVal Mon As Byte, ByRef EntSums(,) As Integer, ByVal ErgNo As Byte, ByVal ErgazNo As Byte, ByVal Oikodom As Boolean, ByVal Nayt As Boolean)
        '1 Emfanish & Mhnes
        Dim Kinea As Lbprog.Kinrec
        Dim Rs1 As New Recordset, Rs2 As New Recordset, RsE As New Recordset
        Dim Rss(1) As Recordset
        Dim Slct, SlctErg, Lmemo, CC As String, Yp As Integer
        Dim ApodArr(5), ApodPlArr(10), ApodEntArr(5) As Integer
        Dim ApodEntInp(5), ApodEntOut(6) As Integer
        ' Doubling single quotes lets Ccode sit inside the quoted SQL literals built below without
        ' ending the string early.
        Dim CcodeSql As String = Replace(Ccode, "'", "''")

        ' The month and year are stored in shared Lbprog state before any query runs.
        Lbprog.EntEos = Mon : Lbprog.EntEtos(0) = Etos

        On Error GoTo ERR1
        Kinea.Initialize()
        ' The helpers receive the whole Rss array, but only Rss(0) is opened here.
        Rss = New Recordset() {Rs1, Rs2}
        ' Only ErgNo 0 clears rows 0 to 3 and columns 0 to 11. Every other call adds onto whatever
        ' totals the caller already holds.
        If ErgNo = 0 Then
            ''1ΤΟΥ ΣΥΝΟΛΟΥ
            For I = 0 To 3
                EntSums(I, 0) = 0 'Βασικός 
                EntSums(I, 1) = 0 'ΙΚΑ
                EntSums(I, 2) = 0 'Καθαρός
                EntSums(I, 3) = 0 'Φόρος 
                EntSums(I, 4) = 0 'Εργαζόμενοι

                EntSums(I, 5) = 0 'Ημερομίσθιο
                EntSums(I, 6) = 0 'Επίδομα Εορτής
                EntSums(I, 7) = 0 'Ετήσια Πάγια 
                EntSums(I, 8) = 0 'Λιμενικό Ταμείο 
                EntSums(I, 9) = 0 'Σύνολο Έκτακτων
                EntSums(I, 10) = 0 'Αποζημ.Απολύσεως
                EntSums(I, 11) = 0 'Εργοδ.Εισφορές
                '------------------------
            Next
        End If

        ' ErgazNo 3 matches only EypalOrom 99. That case still goes ahead further down even when
        ' the query returns no rows.
        Select Case ErgazNo
            Case 0
                SlctErg = "Ergaz.EypalOrom In (0,1,2,3,4,5)"
            Case 1
                SlctErg = "Ergaz.EypalOrom In (0,1,2,4)"
            Case 2
                SlctErg = "Ergaz.EypalOrom In (3,5)"
            Case 3
                SlctErg = "Ergaz.EypalOrom=99"
        End Select

        ' The Access form uses Mid, and the other form uses SubString. The union has three parts.
        ' First come rows with a Kins record for the month and Kapod 0 to 8, plus 10 when Etos is
        ' 2020. Next come rows with no such record but listed in ErgPlhr or ErgAuto, with Kmonth
        ' and Kapod returned as 0. Last come rows whose only Kins record for the month has Kapod
        ' 9, with Kmonth returned as 0.
        If Appl.AccSql = 0 Then
            Slct = "Select Kins.Kmonth,Kins.Kapod,Ergaz.Ccode,Ergaz.Ecode,EypalOrom,Eamk," + _
                    "Etekna,EapodType2,Eepon,Eonoma,EonomPat,Eafm,Cepon,CtaxisCode,CtaxisPass,Cpateras" + _
                    ",CafmTayf,CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From (Kins " + _
                    "Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " + _
                    "Inner Join Company On Kins.Ccode=Company.Ccode Where " + _
                    IIf(Nayt = True, "", "EergTyp<=3 And ") + _
                    IIf(Oikodom = False, "Eoikodom=0 And ", "") + _
                    " Kins.Ccode='" + CcodeSql + "' And " + SlctErg + _
                    " And Ergaz.Efmy=1 And Kins.Ketos=" + CStr(Etos) + _
                     " And Kmonth=" + CStr(Mon) + _
                     " And Kapod In (0,1,2,3,4,5,6,7,8" + IIf(Etos = 2020, ",10)", ")")  '10 Modified
            Slct = Slct + " Union "
            Slct = Slct + _
                "Select 0,0,Ergaz.Ccode,Ergaz.Ecode,EypalOrom,Eamk,Etekna,EapodType2,Eepon,Eonoma" + _
                    ",EonomPat,Eafm,Cepon,CtaxisCode,CtaxisPass,Cpateras,CafmTayf,CeidComp,Codos,Cpolh,Ctk" + _
                    ",Lafm,Lmemo From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode "
            Slct = Slct + "Where " + _
                    IIf(Nayt = True, "", "EergTyp<=3 And ") + _
                    IIf(Oikodom = False, "Eoikodom=0 And ", "") + _
                    "Ergaz.Ccode='" + CcodeSql + "' And " + SlctErg + " And Efmy=1"
            ' The AutDat columns are compared as text: characters 3 and 4 hold the month and the
            ' last four hold the year. The month is zero-padded, so Mon 3 becomes
            ' StrDup(1,"0")+"3" = "03", and the comparison stays two-character on both sides. The
            ' year is checked only on AutDat1.
            Slct = Slct + " And (Ecode In (Select Ecode From ErgPlhr Where ErgPlhr.Ccode=Ergaz.Ccode" + _
                    " And Petos=" + CStr(Etos) + " And Pmon=" + CStr(Mon) + _
                    ") Or " + _
                    "  Ecode In (Select Ecode From ErgAuto Where Ergauto.Ccode=Ergaz.Ccode" + _
                    " And Right(AutDat1,4)='" + CStr(Etos) + "'" + _
                    " And Mid(AutDat1,3,2)<='" + StrDup(2 - Len(CStr(Mon)), "0") + CStr(Mon) + "'" + _
                    " And Mid(AutDat2,3,2)>='" + StrDup(2 - Len(CStr(Mon)), "0") + CStr(Mon) + "'))" + _
                    " And Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Ketos=" + CStr(Etos) + " And Kmonth=" + CStr(Mon) + " And Kapod<=8)"
            Slct = Slct + " Union "
            Slct = Slct + "Select 0,Kins.Kapod,Ergaz.Ccode,Ergaz.Ecode,EypalOrom,Eamk,Etekna" + _
                    ",EapodType2,Eepon,Eonoma,EonomPat,Eafm,Cepon,CtaxisCode,CtaxisPass,Cpateras,CafmTayf" + _
                    ",CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode " + _
                    "And Kins.Ecode=Ergaz.Ecode) Inner Join Company On Ergaz.Ccode=Company.Ccode "
            Slct = Slct + "Where " + _
                    IIf(Nayt = True, "", "EergTyp<=3 And ") + _
                    IIf(Oikodom = False, "Eoikodom=0 And ", "") + _
                    "Ergaz.Ccode='" + CcodeSql + "' And " + SlctErg + " And Efmy=1 And Kins.Ketos=" + CStr(Etos) + _
                     " And Kmonth=" + CStr(Mon) + " And Kapod=9"
            ' A Kapod 9 row is kept only when no lower Kapod exists for the same month, so it
            ' never repeats a row from the first part.
            Slct = Slct + " And Kins.Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Ketos=" + CStr(Etos) + " And Kmonth=" + CStr(Mon) + " And Kapod<9)"
            ' The loop below finds group breaks by comparing each row with the one before, so it
            ' depends on this sort order.
            Slct = Slct + " Order By Ergaz.Ccode,Ergaz.Eafm,Ergaz.EapodType2"
        Else
            ' The Kins filters sit in the ON clause so that Ergaz rows without a matching record
            ' still come back, with Null Kins columns. The WHERE clause then keeps rows that
            ' either matched or have Null Ketos and pass the ErgPlhr/ErgAuto test.
            Slct = "Select Kins.Kmonth,Kins.Kapod,Ergaz.Ccode,Ergaz.Ecode,EypalOrom,Eamk," + _
            "Etekna,EapodType2,Eepon,Eonoma,EonomPat,Eafm,Cepon,CtaxisCode,CtaxisPass,Cpateras" + _
            ",CafmTayf,CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From (Ergaz " + _
            "Left Outer Join Kins On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode" + _
            " And Kins.Ketos=" + CStr(Etos) + _
             " And Kmonth=" + CStr(Mon) + _
          " And Kapod In (0,1,2,3,4,5,6,7,8" + IIf(Etos = 2020, ",10)", ")") + _
            ") Inner Join Company On Ergaz.Ccode=Company.Ccode " + _
            "Where " + _
            IIf(Nayt = True, "", "EergTyp<=3 And ") + _
            IIf(Oikodom = False, "Eoikodom=0 And ", "") + _
            " Ergaz.Ccode='" + CcodeSql + "' And " + SlctErg + _
            " And Ergaz.Efmy=1 And " + _
            "((Kins.Ketos=" + CStr(Etos) + ") Or " + _
            "(Kins.Ketos Is Null And " + _
            "(Ergaz.Ecode In (Select Ecode From ErgPlhr Where ErgPlhr.Ccode=Ergaz.Ccode" + _
            " And Petos=" + CStr(Etos) + " And Pmon=" + CStr(Mon) + ") Or " + _
                    " Ergaz.Ecode In (Select Ecode From ErgAuto Where Ergauto.Ccode=Ergaz.Ccode" + _
                    " And Right(AutDat1,4)='" + CStr(Etos) + "'" + _
                    " And SubString(AutDat1,3,2)<='" + StrDup(2 - Len(CStr(Mon)), "0") + CStr(Mon) + "'" + _
                    " And SubString(AutDat2,3,2)>='" + StrDup(2 - Len(CStr(Mon)), "0") + CStr(Mon) + "')) And " + _
                    "Ergaz.Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode" + _
                    " And Ketos=" + CStr(Etos) + " And Kmonth=" + CStr(Mon) + " And Kapod<=8)))"
            If SlctErg <> "" Then
                Slct = Slct + " Union "
                Slct = Slct + "Select 0,Kins.Kapod,Ergaz.Ccode,Ergaz.Ecode,EypalOrom,Eamk" + _
                     ",Etekna,EapodType2,Eepon,Eonoma,EonomPat,Eafm,Cepon,CtaxisCode,CtaxisPass,Cpateras" + _
                     ",CafmTayf,CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From (Ergaz " + _
                     "Left Outer Join Kins On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode" + _
                     " And Kins.Ketos=" + CStr(Etos) + _
                      " And Kmonth=" + CStr(Mon) + _
                      ") Inner Join Company On Ergaz.Ccode=Company.Ccode Where " + _
                     IIf(Nayt = True, "", "EergTyp<=3 And ") + _
                     IIf(Oikodom = False, "Eoikodom=0 And ", "") + _
                     " Ergaz.Ccode='" + CcodeSql + "' And " + SlctErg + " And Ergaz.Efmy=1 And Kapod=9 And " + _
                     "(Ergaz.Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode" + _
                     " And Ketos=" + CStr(Etos) + " And Kmonth=" + CStr(Mon) + " And Kapod<=8)) "
            End If
            Slct = Slct + " Order By Ergaz.Ccode,Ergaz.Eafm,Ergaz.EapodType2"
        End If

        ' A static cursor gives a real RecordCount and allows the MoveFirst below.
        Rss(0).Open(Slct, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        Yp = Rss(0).RecordCount

        If (Yp > 0) Or (ErgazNo = 3) Then

            If ErgNo = 0 Then
                If Mon < 12 Then
                    ' Counts rows with EypalOrom at most 2 that have an ErgDates entry with a
                    ' blank Dapol, or a Dapol whose first six characters are no earlier than the
                    ' next month. Mon 9 appends "10" to Etos, and Mon 12 instead uses Etos+1
                    ' followed by "01".
                    RsE.Open("Select Count(*) From Ergaz Where EypalOrom<=2 And Ccode='" + CcodeSql + "' And Exists (" + _
                        "Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" + _
                        " And (Rtrim(Dapol)='' Or " + _
                        "Left(Dapol,6)>='" + CStr(Etos) + IIf(Mon + 1 <= 9, "0" + CStr(Mon + 1), CStr(Mon + 1)) + "'))", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    RsE.Open("Select Count(*) From Ergaz Where EypalOrom<=2 And Ccode='" + CcodeSql + "' And Exists (" + _
                         "Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" + _
                         " And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" + CStr(Etos + 1) + "01'))", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If
                ' A zero count only raises message 107. Processing carries on anyway.
                If RsE.Fields(0).Value = 0 Then
                    ErrMess(107, "", "", 0)
                End If
                RsE.Close()
            End If

            ' The heading reads the first row before any move. It places up to 25 characters of
            ' field 12 after 11 spaces and pads the text to 123 characters.
            If (ErgNo = 1) And Not (ErgazNo = 3) Then
                'ΟΝΟΜΑΤΟΝΥΜΙΑ
                Lin(0) = Space(11) + Left(Rss(0).Fields(12).Value, 25) +
                         Space(123 - Len(Left(Rss(0).Fields(12).Value, 25)))
                Prt.PutLine(Lin(0) + "2^   ", Rss(0).Fields(2).Value & Space(47 - Len(Rss(0).Fields(2).Value)))
            End If

            ' Moves back to the first row so the loop starts with the same row the heading read.
            If Rss(0).RecordCount > 0 Then Rss(0).MoveFirst()
            If ErgNo >= 2 Then

                FlExtName = "C:\JL10"
                ' If GetFile fails, the code jumps straight to cleanup, skipping all printing and
                ' totals.
                If Not Lbmodule.GetFile("", "") Then GoTo NX4
                FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

                ' The query is replaced with a single Company row. Its first twelve columns are
                ' zero or empty placeholders, so the company fields keep indexes 12 to 22 for
                ' WrtTotal_CalcProsMonth. Yp still holds the count from the first query.
                If (ErgNo >= 2) And (ErgazNo = 3) Then
                    Rss(0).Close()
                    Rss(0).Open("Select 0,0,0,0,0,0,0,0,'','','','',Cepon,CtaxisCode,CtaxisPass,Cpateras" + _
                    ",CafmTayf,CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From Company Where Ccode='" + CcodeSql + "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                End If

                WrtTotal_CalcProsMonth(Rss, Etos, Mon, EntSums)

            End If

            '====
            Dim ApYp As Integer, ApNeaYp As Integer, ArrAp As Integer, ArrNeaAp As Integer, ApodYp As Short
            Dim ZeroMish As Boolean, Ecx As String = "", Apodx As Short = -1

            ' Clears the per-group arrays: ApodPlArr entries 0 to 10, and ApodArr and ApodEntArr
            ' entries 0 to 5.
            I = 0
            Do
                ApodPlArr(I) = 0
                If I <= 5 Then
                    ApodArr(I) = 0
                    ApodEntArr(I) = 0
                End If
                I += 1
            Loop While I <= 10

            ZeroMish = False

            If Yp > 0 Then
                Do
                    ' A new group starts when the nine-character Eafm prefix (field 11) or
                    ' EapodType2 (field 7) changes. The empty Ecx makes the first row start a
                    ' group.
                    If ((Ecx <> Left(Rss(0).Fields(11).Value, 9)) Or (Ecx = "")) Or (Apodx <> Rss(0).Fields(7).Value) Then

                        ' The previous group is printed only if its sums are nonzero or it
                        ' contained a row without a Kins record. Groups whose sums are all zero
                        ' are skipped.
                        If Ecx <> "" And ((ApodPlArr(0) + ApodPlArr(6) + ApodPlArr(7) + ApYp) <> 0 Or ApodEntArr(0) <> 0 Or ZeroMish = True) Then
                            PrtErg_CalcProsMonth(Prt, Rss, CC, ErgazNo, ErgNo, EntSums, ApodArr, ApodPlArr, ApodEntInp, ApodEntArr, ApodEntOut, Etos, Mon, Lmemo, ApYp, ApNeaYp, ArrAp, ArrNeaAp, ApodYp)
                        End If
                        ZeroMish = False

                        Ecx = Left(Rss(0).Fields(11).Value, 9)
                        Apodx = Rss(0).Fields(7).Value

                    End If


                    ' Kmonth is 0 or Null for rows from the ErgPlhr/ErgAuto and Kapod 9 parts.
                    ' Those rows add nothing to the sums and only set ZeroMish.
                    If Not IsDBNull(Rss(0).Fields(0).Value) AndAlso Rss(0).Fields(0).Value <> 0 Then

                        Kinea.Ccode = Rss(0).Fields(2).Value
                        Kinea.Ecode = Rss(0).Fields(3).Value
                        Kinea.Ketos = Etos
                        Kinea.Kmonth = Mon
                        Kinea.Kapod = Rss(0).Fields(1).Value

                        ' Loads the Kins record for this key and computes its sums. Kapod 5
                        ' records then go to SumApol_CalcProsMonth, and all others go to
                        ' SumOne_CalcProsMonth.
                        LoadKinKin(Kinea, False, False, True, False, False, False, False, False)
                        CalcKinSums(Kinea)
                        If Rss(0).Fields(1).Value <> 5 Then
                            SumOne_CalcProsMonth(Kinea, Rss, ErgNo, EntSums, ApodPlArr, Lmemo, ApYp, ApNeaYp, ArrAp, ArrNeaAp, ApodYp)
                        Else
                            '====        Αποζημίωση απόλυσης

                            SumApol_CalcProsMonth(Rss, Kinea, ErgNo, EntSums, ApodEntArr)

                        End If

                    Else
                        ZeroMish = True
                    End If

                    Rss(0).MoveNext()


                Loop While Rss(0).EOF = False

                ' The last group has no following row to trigger a break, so it is printed here
                ' using the same condition.
                If (ApodPlArr(0) + ApodPlArr(6) + ApodPlArr(7) + ApYp) <> 0 Or ApodEntArr(0) <> 0 Or ZeroMish = True Then
                    PrtErg_CalcProsMonth(Prt, Rss, CC, ErgazNo, ErgNo, EntSums, ApodArr, ApodPlArr, ApodEntInp, ApodEntArr, ApodEntOut, Etos, Mon, Lmemo, ApYp, ApNeaYp, ArrAp, ArrNeaAp, ApodYp)
                End If

                If (ErgNo <> 1) And (ErgazNo = 1) Then
                    GetRstApod_CalcProsMonth(Prt, Rss, EntSums, ApodArr, ErgNo, ErgazNo, Etos, Mon)
                End If

            End If

            ' These two calls run even when Yp is 0, which happens on the ErgazNo 3 path.
            GetMerApod_CalcProsMonth(Prt, Ccode, EntSums, ApodArr, ErgNo, ErgazNo, Etos, Mon)

            PrtTot_CalcProsMonth(Prt, ApodArr, ErgNo)

            If ErgNo >= 2 Then
                ' The file is closed before archiving so its whole content is on disk.
                FileClose(1)

                ' Shell is called with Wait set to True, so 7za finishes writing the archive
                ' before Transfer runs. The quotes keep paths that contain
                ' spaces intact.
                Shell("""" + My.Application.Info.DirectoryPath + "\7za"" a """ + FlExtName + ".zip"" """ + FlExtName + """", AppWinStyle.Hide, True, -1)

                ' CompCode is shared state set just before Transfer_CalcProsMonth runs.
                CompCode = Ccode
                Transfer_CalcProsMonth(Rss, Etos, Mon, ErgazNo, ErgNo)

            End If
        Else
            ' With no rows and ErgazNo other than 3, file output gets only WrtZero_CalcProsMonth,
            ' and nothing is printed.
            If ErgNo >= 2 Then
                WrtZero_CalcProsMonth(Rss, Ccode, Etos, Mon, EntSums, ErgazNo, ErgNo)
            End If
        End If

        GoTo NX4
' Resume NX4 clears the error and sends control to the same cleanup used on the normal path.
ERR1:   MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume NX4
NX4:
        ' Errors are ignored here because RsE is opened only when ErgNo is 0 and file 1 is not
        ' open on every path. Closing either of them can then fail.
        On Error Resume Next
        If ErgNo >= 2 Then FileClose(1)
        Rss(0).Close()
        RsE.Close()
        RsE = Nothing
        On Error GoTo 0

    End Sub
End Module
