' Builds a staff list for employees active on a reference date, either as fixed-width lines in a
' print window or as one XML file per group. One joined query returns a row per employee, and a
' second recordset is reused in turn for hire dates, working hours, salary history and pay rows.
' Rows are grouped by company code and column 40. Group state (current keys, row counter, two
' tallies, schedule codes, open-group flag) lives in locals and is passed to the header,
' line-check and footer helpers. A group opens on its first row and closes when the next row
' changes keys or the rows run out.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module LbEktyp

    ''' <summary>
    ''' Mdate is read as a date string whose first four characters are the year and next two the
    ''' month, e.g. "20230531", and it is compared as text against stored dates. ErgEpil, when not
    ''' empty, is a string of flags aligned with the query's row order. PrtXml chooses XML files
    ''' over the print window, and PrtOrar controls whether working hours go into the XML.
    ''' </summary>
    Public Sub PrtKatProsop(Acomp As String, Ecomp As String, Mcomp As String, Aerg As String, Eerg As String, Merg As String, Aypo As String, Eypo As String, Mypo As String, Adate As String, Edate As String, Mdate As String, Parat1 As String, Parat2 As String, PrtApod As Boolean, ErgEpil As String, ByRef PrtErgo As Boolean, ByRef PrtXml As Boolean, ByRef PrtOrar As Boolean, HmApod As String, PutYpeyth As Boolean, PinEidos As Byte, MetDik As Boolean)
        Dim PrintWin As New Lbprint
        ' Main result set with one row per employee, read by column position, so both the fixed
        ' indexes and the Count-relative ones below depend on the exact select list.
        Dim Rs As New ADODB.Recordset
        ' Reused for each secondary lookup in turn; it must be closed before every new Open,
        ' because an ADO recordset cannot be opened while it is already open.
        Dim Rs1 As New ADODB.Recordset
        ' Company code of the group now open; together with Cline it forms the key compared on
        ' every row.
        Dim Cscode As String

        Dim Pflag As Boolean
        Dim NewErgFlag As Boolean
        Dim Sql, P2, P4, Card, SYPcode, Cline As String
        ' Loop1 numbers the employees inside the current group; Sepog counts every main row read,
        ' selected or not, so it can index ErgEpil.
        Dim Loop1, Sepog As Short
        Dim Pign, PageNo As Byte
        Dim Apod, Oapod, ApodErg, Dummy As Integer
        Dim TotPyl As Single
        ' Two counters indexed by the value of column 20, which the shown mappings treat as 0 or
        ' 1; reset at each XML group start and passed to the header and footer.
        Dim Ypoloip(1) As Short
        Cline = ""
        Cscode = ""
        Card = ""
        Sepog = 0
        Pflag = False
        PageNo = 0
        ' Any runtime error from here on resumes at the statement after the failing one, so a bad
        ' field value skips only that step.
        On Error GoTo Err_Handler
        ' The columns after Ergaz.* are 62 named expressions, and Fields.Count - n below counts
        ' from the end of this list: Count - 38 is the Eidik lookup, Count - 39 is Odial, Count -
        ' 58 is OdialOres, Count - 57 is Opar, Count - 59 is EtopErg, Count - 48 is Especial and
        ' Count - 55 is EidCode. The Exists clause keeps only employees with a hire row starting
        ' on or before Mdate whose end date is blank or not before Mdate. Every spliced value has
        ' its single quotes doubled.
        Sql = "Select Ergaz.*,Ypo.Tlhxh,Ypo.Ilhxh,YkadEfor,EtopErg,(Select OdialOres From Orario Where Orario.Ocode=Ergaz.Eorario) As OdialOres,(Select Oparat From Orario Where Orario.Ocode=Ergaz.Eorario) As Opar,Company.Lmemo,EidCode,Ypo.YprotPin,Ypo.YdatPin,Company.Thour,Company.Ihour,Ypo.Thour,Ypo.Ihour,Especial,Ypo.Tkepek,Ypo.Ikepek,Company.Ikepek,Ypo.Ypar,Company.CkadEfor,Company.CikaCode,Company.CikaPass,Company.Tkepek,(Select Odial From Orario Where Orario.Ocode=Ergaz.Eorario) As Odial,(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik,Company.Tepon,Company.Tafm,Company.Tmemo,Company.Iepon,Company.Iafm,Company.Imemo,Company.Cepon,Company.CeidComp,Company.CafmTayf,Company.Cdoy,Company.Cthlef,Company.Yepon,Company.Yonoma,Company.Ypateras,Company.Yodos,Company.Ypolh,Company.Ytk,Company.Yafm,Company.Ydoy,Company.Ythlef, Company.Lepon,Company.Lodos,Company.Lthlef,Company.Lafm,Company.Lmemo,Company.Ldoy,Company.Lmhtroo,Company.Ladeias, Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk,Ypo.Tepon,Ypo.Tafm,Ypo.Tmemo,Ypo.Iepon,Ypo.Iafm,Ypo.Imemo " &
            "From ((Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode " &
            "Where Company.Cactive=1 And Ergaz.EapodType2<>2 And Ergaz.Eoikodom=0 And Ergaz.EypalOrom<=2 And Exists " &
            "(Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Replace(Mdate, "'", "''") & "') And Dpros<='" & Replace(Mdate, "'", "''") & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) "
        ' Each company bound is added when it is given, and the mask when it is not all asterisks.
        If Acomp <> "" Then Sql = Sql & "And Ergaz.Ccode>='" & Replace(Trim(Acomp), "'", "''") & "'"
        If Ecomp <> "" Then Sql = Sql & " And Ergaz.Ccode<='" & Replace(Trim(Ecomp), "'", "''") & "'"
        If Mcomp <> "" And Mcomp <> New String("*", 10) Then Sql = Sql & " And Ergaz.Ccode Like '" & Replace(Trim(Mcomp), "'", "''") & "'"
        ' And binds tighter than Or, so this reads as: Aerg given, or Eerg given, or a real mask
        ' given. Once the block is entered, both the lower and the upper employee bounds are
        ' appended.
        If Aerg <> "" Or Eerg <> "" Or Merg <> "" And Merg <> New String("*", 10) Then
            Sql = Sql & " And Ergaz.Ecode>='" & Replace(Trim(Aerg), "'", "''") & "' And Ergaz.Ecode<='" & Replace(Trim(Eerg), "'", "''") & "'"
            If Merg <> "" And Merg <> New String("*", 10) Then Sql = Sql & " And Ergaz.Ecode Like '" & Replace(Trim(Merg), "'", "''") & "'"
        End If
        ' Same shape for the Eypo code, with a four-asterisk mask meaning no filter.
        If Aypo <> "" Or Eypo <> "" Or Mypo <> "" And Mypo <> New String("*", 4) Then
            Sql = Sql & " And Ergaz.Eypo>='" & Replace(Trim(Aypo), "'", "''") & "' And Ergaz.Eypo<='" & Replace(Trim(Eypo), "'", "''") & "'"
            If Mypo <> "" And Mypo <> New String("*", 4) Then Sql = Sql & " And Ergaz.Eypo Like '" & Replace(Trim(Mypo), "'", "''") & "'"
        End If
        ' Unless MetDik is set, employees with EergTyp 1 are dropped.
        If Not MetDik Then Sql = Sql & " And EergTyp<>1"
        ' Group boundaries are detected only between consecutive rows, so this ordering is what
        ' keeps rows with the same keys next to each other.
        Sql = Sql & " Order By Ergaz.Ccode,Ergaz.Eypo,Ergaz.Eepon,Ergaz.Eonoma"

        ' A static cursor gives a real RecordCount, and both the empty test below and the
        ' hire-date test rely on it.
        Rs.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            ' Only print mode uses the window; XML mode writes files and shows no window.
            If Not PrtXml Then
                PrintWin.MdiParent = Main
                PrintWin.Show()
                PrintWin.InitTitles("LbCompDt  ErgDt     OraDt     YpoDt", "Εταιρεία  Εργ/μενος Ωραριο    Υποκ/μα")
            End If
            Rs.MoveFirst()
            Do
                SYPcode = ""
                ' Fetches this employee's hire start dates up to Mdate in ascending order, so the
                ' first match is the earliest and the last row is the most recent.
                Rs1.Open("Select Dpros From ErgDates Where Ccode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Rs.Fields(1).Value & "", "'", "''") & "' And Dpros<='" & Replace(Mdate, "'", "''") & "' Order By Ccode,Ecode,Dpros", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then
                    ' With a date window, the earliest start date inside Adate..Edate wins, and a
                    ' blank bound is open. For example, dates 20190301 and 20220110 with Adate
                    ' "20200101" pick 20220110. With no window the latest start date is taken. If
                    ' nothing matches, SYPcode stays blank and the employee is skipped.
                    If Adate <> "" Or Edate <> "" Then
                        Rs1.MoveFirst()
                        Do
                            If ((Rs1.Fields(0).Value >= Adate) Or (Adate = "")) And ((Rs1.Fields(0).Value <= Edate) Or (Edate = "")) Then
                                SYPcode = Rs1.Fields(0).Value
                                Exit Do
                            End If
                            Rs1.MoveNext()
                            If Rs1.EOF Then Exit Do
                        Loop
                    Else
                        Rs1.MoveLast()
                        SYPcode = Rs1.Fields(0).Value
                    End If
                End If
                Rs1.Close()
                ' Counted before the selection test, so position n of ErgEpil always refers to the
                ' n-th row of the query; e.g. ErgEpil "101" keeps rows 1 and 3.
                Sepog = Sepog + 1
                If (SYPcode <> "") And ((Mid(ErgEpil, Sepog, 1) = "1") Or (ErgEpil = "")) Then
                    ' A change of company code or of column 40 starts a new group, and a blank
                    ' current key counts as a change too.
                    If (Cscode <> Trim((Rs.Fields(0).Value))) Or (Cscode = "") Or (Cline <> Trim((Rs.Fields(40).Value))) Or (Cline = "") Then
                        ' Company data is reloaded only when the company itself changes, with the
                        ' year taken from Mdate, e.g. 2023 from "20230531".
                        If Cscode <> Rs.Fields(0).Value Then LoadDtComp(Rs.Fields(0).Value, Val(Mid(Mdate, 1, 4)))
                        ' P4 collects the schedule codes seen in this group and is handed to the
                        ' footer, so it starts empty with each group.
                        P4 = ""
                        If Not PrtXml Then
                            PrtHeader_KatProsop(PrintWin, PageNo, Rs, Ypoloip, Pflag, Cline, Cscode, Loop1)
                        Else
                            ' XML mode does here what the print header does for printing: it marks
                            ' a group open, resets the row counter and both tallies, and records
                            ' the new keys.
                            Pflag = True
                            Loop1 = 0
                            Ypoloip(0) = 0
                            Ypoloip(1) = 0
                            Cscode = Trim((Rs.Fields(0).Value))
                            Cline = Trim((Rs.Fields(40).Value))
                            LoadKatProsData_KatProsop(Rs, Mdate, PutYpeyth)

                            ' One file per group, named from the company code and column 40; e.g.
                            ' company "0012" and key "01" give "C:\0012-01.xml".
                            FlExtName = "C:\" & Trim(Rs.Fields(0).Value) & "-" & Trim(Rs.Fields(40).Value) & ".xml"
                            ' When GetFile returns False the whole run ends at Err_Exit, before
                            ' this group's file is opened.
                            If Not Lbmodule.GetFile(Trim(Rs.Fields(0).Value), "") Then GoTo Err_Exit

                            ' File number 1 is shared by every PrintLine below. A group's file
                            ' must therefore be closed at the group change before the next group
                            ' opens it. Output mode replaces any existing file.
                            FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                            ' Three leading characters precede the XML declaration, and the next
                            ' line opens the root element that the group-closing code ends.
                            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=" & """1.0" & """" & " encoding=" & """utf-8" & """" & "?>")
                            PrintLine(1, "<Ergazomenoi xmlns:xsi=" & """http://www.w3.org/2001/XMLSchema-instance" & """" & " xmlns:xsd=" & """http://www.w3.org/2001/XMLSchema" & """" & " xmlns=""http://www.yeka.gr/SK"">")
                        End If
                    End If
                    If Not PrtXml Then
                        ' For rows whose column 39 is 0, the schedule code in column 65 is added
                        ' to P4 once, in a 4-character slot.
                        If (Rs.Fields(39).Value = 0) Then
                            NewErgFlag = False
                            ' Scans P4 in 4-character steps against each trimmed slot; e.g. P4 "A1
                            ' B2  " holds "B2" at position 5, so "B2" is not appended again.
                            For I = 1 To Len(P4) - 3 Step 4
                                If Rs.Fields(65).Value = Trim(Mid(P4, I, 4)) Then
                                    NewErgFlag = True
                                    Exit For
                                End If
                            Next
                            If Not NewErgFlag Then
                                P4 = P4 + Rs.Fields(65).Value & New String(" ", 4 - Len(Rs.Fields(65).Value))
                            End If
                        End If
                        ' Loop1 is the per-group serial, and Ypoloip counts rows by the value in
                        ' column 20; a value outside 0 to 1 raises an error that the handler
                        ' resumes past.
                        Loop1 = Loop1 + 1
                        Ypoloip(Rs.Fields(20).Value) = Ypoloip(Rs.Fields(20).Value) + 1
                        ' Right-aligns the serial in three characters plus a space, e.g. 7 becomes
                        ' "  7 ".
                        Lin(0) = New String(" ", 3 - Len(CStr(Loop1))) & Loop1 & " "
                        ' Each text column is cut or padded to a fixed width so the printed
                        ' columns line up. Column 2 takes 31 characters here, or 30 plus a space
                        ' when it is longer.
                        If Len(Trim(Rs.Fields(2).Value)) > 30 Then
                            Lin(0) = Lin(0) & Mid(Trim(Rs.Fields(2).Value), 1, 30) & " "
                        Else
                            Lin(0) = Lin(0) & Trim(Rs.Fields(2).Value) & New String(" ", 31 - Len(Trim(Rs.Fields(2).Value)))
                        End If
                        If Len(Rs.Fields(5).Value) > 10 Then
                            Lin(0) = Lin(0) & Mid(Rs.Fields(5).Value, 1, 10) & " "
                        Else
                            Lin(0) = Lin(0) & Rs.Fields(5).Value & New String(" ", 11 - Len(Rs.Fields(5).Value))
                        End If
                        If Len(Rs.Fields(43).Value) > 9 Then
                            Lin(0) = Lin(0) & Mid(Rs.Fields(43).Value, 1, 9) & " "
                        Else
                            Lin(0) = Lin(0) & Rs.Fields(43).Value & New String(" ", 10 - Len(Rs.Fields(43).Value))
                        End If
                        If Trim(Rs.Fields(18).Value) <> "" Then
                            ' Column 18 is read as day, month and year in positions 1–2, 3–4 and
                            ' 5–8. The print shows the last two year digits, e.g. "05031990" gives
                            ' "05/03/90", while the XML keeps all four.
                            Lin(0) = Lin(0) & Mid(Rs.Fields(18).Value, 1, 2) & "/" & Mid(Rs.Fields(18).Value, 3, 2) & "/" & Mid(Rs.Fields(18).Value, 7, 2) & " "
                        Else
                            Lin(0) = Lin(0) & "        "
                        End If
                        ' Marital codes 0 to 3 map to five-character labels; any other value adds
                        ' nothing and shifts the columns that follow.
                        Select Case Rs.Fields(19).Value
                            Case 0
                                Lin(0) = Lin(0) & "Eγγ  "
                            Case 1
                                Lin(0) = Lin(0) & "Aγαμ "
                            Case 2
                                Lin(0) = Lin(0) & "Διαζ "
                            Case 3
                                Lin(0) = Lin(0) & "Χηρ  "
                        End Select
                        Lin(0) = Lin(0) & "  " & Rs.Fields(45).Value & " "
                        ' The Eidik lookup is NULL when no code row exists, so it is tested with
                        ' IsDBNull before Len. The first line shows its first 14 characters and
                        ' the second line the next 14.
                        If Not IsDBNull(Rs.Fields(Rs.Fields.Count - 38).Value) Then
                            If Len(Rs.Fields(Rs.Fields.Count - 38).Value) > 14 Then
                                Lin(0) = Lin(0) & Mid(Rs.Fields(Rs.Fields.Count - 38).Value, 1, 14) & " "
                            Else
                                Lin(0) = Lin(0) & Rs.Fields(Rs.Fields.Count - 38).Value & New String(" ", 15 - Len(Rs.Fields(Rs.Fields.Count - 38).Value))
                            End If
                        Else
                            Lin(0) = Lin(0) & New String(" ", 15)
                        End If
                        ' The hire date from ErgDates is stored year first; e.g. "20230415" prints
                        ' as "15/04/23".
                        Lin(0) = Lin(0) & Mid(SYPcode, 7, 2) & "/" & Mid(SYPcode, 5, 2) & "/" & Mid(SYPcode, 3, 2) & "  "
                        ' Column 92 is split by integer division into a count of 300s and a count
                        ' of 25s in the remainder; e.g. 700 gives 2 and 4, printed " 2  4 ".
                        ' Values under 25 print "ΟΧΙ" instead. The XML writes only the 300s part.
                        If Rs.Fields(92).Value >= 25 Then
                            Card = Rs.Fields(92).Value \ 300
                            Lin(0) = Lin(0) & New String(" ", 2 - Len(Card)) & Card & " "
                            Card = (Rs.Fields(92).Value Mod 300) \ 25
                            Lin(0) = Lin(0) & New String(" ", 2 - Len(Card)) & Card & " "
                        Else
                            Lin(0) = Lin(0) & "  ΟΧΙ "
                        End If
                        Lin(0) = Lin(0) & Rs.Fields(48).Value & New String(" ", 11 - Len(Rs.Fields(48).Value))
                        Lin(0) = Lin(0) & Mid(Rs.Fields(61).Value, 1, 9) & New String(" ", 10 - Len(Mid(Rs.Fields(61).Value, 1, 9)))
                        Lin(0) = Lin(0) & Rs.Fields(62).Value & New String(" ", 12 - Len(Rs.Fields(62).Value))
                        Lin(0) = Lin(0) & Rs.Fields(49).Value & New String(" ", 11 - Len(Rs.Fields(49).Value))
                        Lin(0) = Lin(0) & Rs.Fields(50).Value & New String(" ", 21 - Len(Rs.Fields(50).Value))
                        ' Break text in Odial is printed only for rows whose column 39 is 0; other
                        ' rows get blanks.
                        If (Not IsDBNull(Rs.Fields(Rs.Fields.Count - 39).Value) And Rs.Fields(39).Value = 0) Then
                            Lin(0) = Lin(0) & Rs.Fields(Rs.Fields.Count - 39).Value & New String(" ", 12 - Len(Rs.Fields(Rs.Fields.Count - 39).Value))
                        Else
                            Lin(0) = Lin(0) & New String(" ", 12)
                        End If
                        ' With PrtApod, GetApodoxes is called with the year and month of Mdate and
                        ' the category in column 58. Apod is then shown divided by 100 with
                        ' thousands grouping, e.g. 123456 as "1,234.56". Anything wider than nine
                        ' characters prints as asterisks.
                        If PrtApod Then
                            GetApodoxes(Rs, Val(Mid(Mdate, 1, 4)), 0, Val(Mid(Mdate, 5, 2)), 0, Rs.Fields(58).Value, "", "", 0, 0, 0, "", "", Apod)
                            Card = Format(Apod / 100, "###,##0.00")
                            If (Len(Card) > 9) Then Card = New String("*", 9)
                            Card = New String(" ", 9 - Len(Card)) & Card
                            Lin(0) = Lin(0) & Card & " "
                        Else
                            Lin(0) = Lin(0) & New String(" ", 10)
                        End If
                        ' Column 39 decides between showing the schedule code and the fixed label
                        ' used for non-zero rows.
                        If Rs.Fields(39).Value = 0 Then
                            Lin(0) = Lin(0) & Rs.Fields(65).Value & New String(" ", 9 - Len(Rs.Fields(65).Value))
                        Else
                            Lin(0) = Lin(0) & "Κυλιόμενο"
                        End If
                        ' The second argument is a fixed-width string of company code, employee
                        ' code, schedule code and column 40, each padded to a set width. The same
                        ' string is built for the second line, so both lines carry the same key.
                        PrintWin.PutLine(Lin(0) & "0    ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)) & New String(" ", 47 - Len(Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)))) & Rs.Fields(65).Value & New String(" ", 47 - Len(Rs.Fields(65).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(40).Value & New String(" ", 4 - Len(Rs.Fields(40).Value)))
                        ' PageNo advances once per printed line, and CheckLin_KatProsop runs after
                        ' every line with the shared group state.
                        PageNo = PageNo + 1
                        CheckLin_KatProsop(PrintWin, PageNo, Rs, Ypoloip, Pflag, Cline, Cscode, Loop1)
                        Lin(0) = "    "
                        Lin(0) = Lin(0) & Trim(Rs.Fields(3).Value) & New String(" ", 31 - Len(Trim(Rs.Fields(3).Value)))
                        If Len(Rs.Fields(7).Value) > 10 Then
                            Lin(0) = Lin(0) & Mid(Rs.Fields(7).Value, 1, 10) & " "
                        Else
                            Lin(0) = Lin(0) & Rs.Fields(7).Value & New String(" ", 11 - Len(Rs.Fields(7).Value))
                        End If
                        ' The category in column 58 (0, 1 or 2) and the value in column 20 (0 or
                        ' 1) each map to fixed-width labels; other values add nothing.
                        Select Case Rs.Fields(58).Value
                            Case 0
                                Lin(0) = Lin(0) & "Εργάτης   "
                            Case 1
                                Lin(0) = Lin(0) & "Υπάλληλος "
                            Case 2
                                Lin(0) = Lin(0) & "Ωρ/σθιος  "
                        End Select
                        Select Case Rs.Fields(20).Value
                            Case 0
                                Lin(0) = Lin(0) & "Αρρεν"
                            Case 1
                                Lin(0) = Lin(0) & "Θήλυ "
                        End Select
                        Lin(0) = Lin(0) & New String(" ", 13)

                        If Not IsDBNull(Rs.Fields(Rs.Fields.Count - 38).Value) Then
                            If Len(Mid(Rs.Fields(Rs.Fields.Count - 38).Value, 15, 14)) > 14 Then
                                Lin(0) = Lin(0) & Mid(Rs.Fields(Rs.Fields.Count - 38).Value, 15, 14) & " "
                            Else
                                Lin(0) = Lin(0) & Mid(Rs.Fields(Rs.Fields.Count - 38).Value, 15, 14) & New String(" ", 15 - Len(Mid(Rs.Fields(Rs.Fields.Count - 38).Value, 15, 14)))
                            End If
                        Else
                            Lin(0) = Lin(0) & New String(" ", 15)
                        End If
                        ' A non-blank HmApod replaces the stored change date on every row, using
                        ' its first six and last two characters; e.g. "15/04/2023" prints as
                        ' "15/04/23". Otherwise column 148 is shown like the birth date.
                        If Trim(HmApod) <> "" Then
                            Lin(0) = Lin(0) & Left(HmApod, 6) & Right(HmApod, 2) & "  "
                        Else
                            If Trim(Rs.Fields(148).Value) <> "" Then Lin(0) = Lin(0) & Mid(Rs.Fields(148).Value, 1, 2) & "/" & Mid(Rs.Fields(148).Value, 3, 2) & "/" & Mid(Rs.Fields(148).Value, 7, 2) & "  "
                        End If
                        ' Pads the second line to 196 characters, the page width given to
                        ' FixTitles and Initprint at the end.
                        Lin(0) = Lin(0) & New String(" ", 196 - Len(Lin(0)))
                        PrintWin.PutLine(Lin(0) & "0    ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)) & New String(" ", 47 - Len(Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)))) & Rs.Fields(65).Value & New String(" ", 47 - Len(Rs.Fields(65).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(40).Value & New String(" ", 4 - Len(Rs.Fields(40).Value)))
                        PageNo = PageNo + 1
                        CheckLin_KatProsop(PrintWin, PageNo, Rs, Ypoloip, Pflag, Cline, Cscode, Loop1)
                    Else
                        ' The empty xmlns on each employee element takes it and its children out
                        ' of the root element's default namespace.
                        PrintLine(1, "<Ergazomenos xmlns=""""" & ">")
                        Loop1 = Loop1 + 1
                        PrintLine(1, "<f_aa>" & Loop1 & "</f_aa>")
                        ' The first nine characters of column 43 become f_afm. f_amika takes up to
                        ' ten characters of column 61, and an empty value is written as a
                        ' self-closing tag, as with the other optional elements.
                        PrintLine(1, "<f_afm>" & Trim(Left(Rs.Fields(43).Value, 9)) & "</f_afm>")
                        PrintLine(1, "<f_amka>" & Trim(Rs.Fields(62).Value) & "</f_amka>")
                        If Not Trim(Mid(Rs.Fields(61).Value, 1, 10)) = "" Then
                            PrintLine(1, "<f_amika>" & Trim(Mid(Rs.Fields(61).Value, 1, 10)) & "</f_amika>")
                        Else
                            PrintLine(1, "<f_amika/>")
                        End If
                        PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(Rs.Fields(2).Value)) & "</f_eponymo>")
                        ' f_onoma joins column 3 with the trimmed column 154.
                        PrintLine(1, "<f_onoma>" & ConvStrUtf(Rs.Fields(3).Value & Trim(Rs.Fields(154).Value)) & "</f_onoma>")
                        PrintLine(1, "<f_onoma_patera>" & ConvStrUtf(Trim(Rs.Fields(5).Value)) & "</f_onoma_patera>")
                        PrintLine(1, "<f_onoma_miteras>" & ConvStrUtf(Trim(Rs.Fields(7).Value)) & "</f_onoma_miteras>")
                        PrintLine(1, "<f_sex>" & Rs.Fields(20).Value & "</f_sex>")
                        If Trim(Rs.Fields(18).Value) <> "" Then
                            PrintLine(1, "<f_birthdate>" & Mid(Rs.Fields(18).Value, 1, 2) & "/" & Mid(Rs.Fields(18).Value, 3, 2) & "/" & Mid(Rs.Fields(18).Value, 5, 4) & "</f_birthdate>")
                        Else
                            PrintLine(1, "<f_birthdate/>")
                        End If
                        ' The XML marital codes swap the first two values: 0 becomes 1 and 1
                        ' becomes 0, while 2 and 3 are written unchanged.
                        Select Case Rs.Fields(19).Value
                            Case 0
                                PrintLine(1, "<f_marital_status>1</f_marital_status>")
                            Case 1
                                PrintLine(1, "<f_marital_status>0</f_marital_status>")
                            Case 2
                                PrintLine(1, "<f_marital_status>2</f_marital_status>")
                            Case 3
                                PrintLine(1, "<f_marital_status>3</f_marital_status>")
                        End Select
                        PrintLine(1, "<f_arithmos_teknon>" & Rs.Fields(45).Value & "</f_arithmos_teknon>")
                        If Trim(Rs.Fields(Rs.Fields.Count - 38).Value) <> "" Then
                            PrintLine(1, "<f_eidikothta>" & ConvStrUtf(Trim(Rs.Fields(Rs.Fields.Count - 38).Value)) & "</f_eidikothta>")
                        Else
                            PrintLine(1, "<f_eidikothta/>")
                        End If
                        ' Same hire date as on the print line but with a four-digit year, e.g.
                        ' "20230415" gives "15/04/2023".
                        PrintLine(1, "<f_date_proslipsis>" & Mid(SYPcode, 7, 2) & "/" & Mid(SYPcode, 5, 2) & "/" & Mid(SYPcode, 1, 4) & "</f_date_proslipsis>")
                        PrintLine(1, "<f_proipiresia>" & Rs.Fields(92).Value \ 300 & "</f_proipiresia>")
                        If Trim(Rs.Fields(48).Value) <> "" Then
                            PrintLine(1, "<f_date_anaggelias>" & Rs.Fields(48).Value & "</f_date_anaggelias>")
                        Else
                            PrintLine(1, "<f_date_anaggelias/>")
                        End If
                        If Trim(Rs.Fields(49).Value) <> "" Then
                            PrintLine(1, "<f_arithmos_vivliou_anilikou>" & ConvStrUtf(Trim(Rs.Fields(49).Value)) & "</f_arithmos_vivliou_anilikou>")
                        Else
                            PrintLine(1, "<f_arithmos_vivliou_anilikou/>")
                        End If
                        If Trim(Rs.Fields(50).Value) <> "" Then
                            PrintLine(1, "<f_arithmos_adeias_ergasias>" & ConvStrUtf(Trim(Rs.Fields(50).Value)) & "</f_arithmos_adeias_ergasias>")
                        Else
                            PrintLine(1, "<f_arithmos_adeias_ergasias/>")
                        End If
                        ' Pign and TotPyl are cleared before CntDH and read afterwards. Pign gates
                        ' a salary branch below, and TotPyl is the weekly hours figure used in the
                        ' salary formulas and in f_week_hours.
                        Pign = 0
                        TotPyl = 0
                        ' The schedule's Oores text holds seven 10-character slots from position 1
                        ' and seven more from position 71. Each slot is a 5-character start and a
                        ' 5-character end; e.g. "08:0016:00" becomes "08:00-16:00", placed after
                        ' that slot's two-letter label.
                        Rs1.Open("Select Oores From Orario Where Ocode='" & Replace(Rs.Fields(65).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                        ' When no schedule row exists, no f_wres_ergasias element is written at
                        ' all.
                        If Rs1.RecordCount > 0 Then
                            If PrtOrar Then
                                Card = ""
                                For I = 0 To 6
                                    If Trim(Mid(Rs1.Fields(0).Value, I * 10 + 1, 10) & Mid(Rs1.Fields(0).Value, I * 10 + 71, 10)) <> "" Then
                                        Select Case I
                                            Case 0
                                                Card = Card & "ΔΕ "
                                            Case 1
                                                Card = Card & "ΤΡ "
                                            Case 2
                                                Card = Card & "ΤΕ "
                                            Case 3
                                                Card = Card & "ΠΕ "
                                            Case 4
                                                Card = Card & "ΠΑ "
                                            Case 5
                                                Card = Card & "ΣΑ "
                                            Case 6
                                                Card = Card & "ΚΥ "
                                        End Select
                                        If Trim(Mid(Rs1.Fields(0).Value, I * 10 + 1, 10)) <> "" Then
                                            Card = Card & Trim(Mid(Rs1.Fields(0).Value, I * 10 + 1, 5)) & IIf(Trim(Mid(Rs1.Fields(0).Value, I * 10 + 1, 5)) <> "", "-", "")
                                            Card = Card & Trim(Mid(Rs1.Fields(0).Value, I * 10 + 6, 5)) & " "
                                        End If
                                        If Trim(Mid(Rs1.Fields(0).Value, I * 10 + 71, 10)) <> "" Then
                                            Card = Card & Trim(Mid(Rs1.Fields(0).Value, I * 10 + 71, 5)) & IIf(Trim(Mid(Rs1.Fields(0).Value, I * 10 + 71, 5)) <> "", "-", "")
                                            Card = Card & Trim(Mid(Rs1.Fields(0).Value, I * 10 + 76, 5)) & " "
                                        End If
                                    End If
                                Next I
                                ' Hours are filled in only for rows whose column 39 is 0, even
                                ' when PrtOrar is set.
                                If Rs.Fields(39).Value = 0 Then
                                    PrintLine(1, "<f_wres_ergasias>" & ConvStrUtf(Trim(Card)) & "</f_wres_ergasias>")
                                Else
                                    PrintLine(1, "<f_wres_ergasias/>")
                                End If
                            Else
                                PrintLine(1, "<f_wres_ergasias/>")
                            End If
                        End If
                        CntDH(Rs.Fields(65).Value, Pign, TotPyl, Rs.Fields(153).Value)
                        ' Closing here frees Rs1 for the Kins or ErgIst query that follows.
                        Rs1.Close()
                        ' f_wres_external is 1 for rows whose column 39 is 1, or when hours were
                        ' not requested; otherwise it is 0.
                        PrintLine(1, "<f_wres_external>" & IIf(Rs.Fields(39).Value = 1 Or Not PrtOrar, 1, 0) & "</f_wres_external>")
                        ' Break times prefer the Odial text. When it is blank, the seven
                        ' 10-character OdialOres slots are formatted like the working hours, one
                        ' range per slot.
                        If Trim(Rs.Fields(Rs.Fields.Count - 39).Value) <> "" Or Trim(Rs.Fields(Rs.Fields.Count - 58).Value) <> "" Then
                            If Trim(Rs.Fields(Rs.Fields.Count - 39).Value) <> "" Then
                                PrintLine(1, "<f_wres_dialeimatos>" & ConvStrUtf(Rs.Fields(Rs.Fields.Count - 39).Value) & "</f_wres_dialeimatos>")
                            Else
                                Card = ""
                                For I = 0 To 6
                                    If Trim(Mid(Rs.Fields(Rs.Fields.Count - 58).Value, I * 10 + 1, 10)) <> "" Then
                                        Select Case I
                                            Case 0
                                                Card = Card & "ΔΕ "
                                            Case 1
                                                Card = Card & "ΤΡ "
                                            Case 2
                                                Card = Card & "ΤΕ "
                                            Case 3
                                                Card = Card & "ΠΕ "
                                            Case 4
                                                Card = Card & "ΠΑ "
                                            Case 5
                                                Card = Card & "ΣΑ "
                                            Case 6
                                                Card = Card & "ΚΥ "
                                        End Select
                                        Card = Card & Trim(Mid(Rs.Fields(Rs.Fields.Count - 58).Value, I * 10 + 1, 5)) & IIf(Trim(Mid(Rs.Fields(Rs.Fields.Count - 58).Value, I * 10 + 1, 5)) <> "", "-", "")
                                        Card = Card & Trim(Mid(Rs.Fields(Rs.Fields.Count - 58).Value, I * 10 + 6, 5)) & " "
                                    End If
                                Next I
                                PrintLine(1, "<f_wres_dialeimatos>" & ConvStrUtf(Card) & "</f_wres_dialeimatos>")
                            End If
                        Else
                            PrintLine(1, "<f_wres_dialeimatos></f_wres_dialeimatos>")
                        End If

                        ' The salary elements depend on check boxes of the PrtKatPros form, not on
                        ' the PrtApod parameter.
                        If PrtKatPros.MetApod.CheckState = CheckState.Checked Then
                            GetApodoxes(Rs, Val(Mid(Mdate, 1, 4)), 0, Val(Mid(Mdate, 5, 2)), 0, Rs.Fields(58).Value, "", "", 0, 0, 0, "", "", Apod)
                            ' For column 103 equal to 3 with FreeOrar checked, CalcAdoSums totals
                            ' the year's Kins rows with Kapod 0. f_apodoxes is the first sum minus
                            ' the second, divided by 100, and Dummy absorbs the unused outputs. No
                            ' rows means no element.
                            If Rs.Fields(103).Value = 3 And PrtKatPros.FreeOrar.CheckState = CheckState.Checked Then
                                Rs1.Open("Select * From Kins Where Ccode='" & Replace(Trim(Rs.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(Rs.Fields(1).Value), "'", "''") & "' And Ketos=" & Val(Mid(Mdate, 1, 4)) & " And Kapod=0 Order By Ketos,Kins.Kmonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                If Rs1.RecordCount > 0 Then
                                    Rs1.MoveLast()
                                    CalcAdoSums(Rs1, False, ApodErg, Dummy, Dummy, Oapod, Dummy, Dummy, Dummy)
                                    Card = Format((ApodErg - Oapod) / 100, "###,##0.00")
                                    PrintLine(1, "<f_apodoxes>" & Trim(Card) & "</f_apodoxes>")
                                End If
                            Else
                                ApodErg = Apod
                                ' ErgIst rows up to Mdate's year are walked backwards from the
                                ' last one to the newest row not after Mdate's year and month;
                                ' e.g. for May 2023, rows (2023,7) and (2023,3) give (2023,3).
                                Rs1.Open("Select * From ErgIst Where Ccode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Rs.Fields(1).Value & "", "'", "''") & "' And Ietos<=" & Val(Mid(Mdate, 1, 4)) & " Order By Ccode,Ecode,Ietos,Imon", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                If Rs1.RecordCount > 0 Then
                                    Rs1.MoveLast()
                                    Do
                                        If ((Val(Mid(Mdate, 1, 4)) = Rs1.Fields(2).Value And Val(Mid(Mdate, 5, 2)) >= Rs1.Fields(3).Value) Or Val(Mid(Mdate, 1, 4)) > Rs1.Fields(2).Value) Then
                                            Select Case Rs.Fields(58).Value
                                                Case 0
                                                    If Rs.Fields(103).Value = 0 And Rs.Fields(68).Value = 0 And Pign <> 6 And (Rs.Fields(87).Value = 0 Or (Rs.Fields(87).Value = 1 And Rs.Fields(88).Value = 0 And Rs.Fields(89).Value <= 2)) Then
                                                        ' Each Format call rounds to two or one decimal
                                                        ' places and is converted back to a number for the
                                                        ' product. For example, ApodErg 6000, Rs1 column 5
                                                        ' equal to 1000 and 40 weekly hours give 6000 / 1.2
                                                        ' = 5000, then /100 = 50.00, then × 40.0 × 433.3 =
                                                        ' 866600, printed as "8,666.00".
                                                        ApodErg = Format((ApodErg / (Rs1.Fields(5).Value * 1.2 / 1000)) / 100, "###0.00") * Format(RoundNum(TotPyl * 10, 0) / 10, "#0.0") * 433.3
                                                        Card = Format(ApodErg / 100, "###,##0.00")
                                                        PrintLine(1, "<f_apodoxes>" & Trim(Card) & "</f_apodoxes>")
                                                    Else
                                                        ApodErg = Format((ApodErg / (Rs1.Fields(5).Value / 1000)) / 100, "###0.00") * Format(RoundNum(TotPyl * 10, 0) / 10, "#0.0") * 433.3
                                                        Card = Format(ApodErg / 100, "###,##0.00")
                                                        PrintLine(1, "<f_apodoxes>" & Trim(Card) & "</f_apodoxes>")
                                                    End If
                                                Case 1
                                                    ' When column 89 is non-zero and column 105 is under
                                                    ' 2500, the amount is first scaled by 5 divided by
                                                    ' column 89; e.g. a column 89 of 4 multiplies it by
                                                    ' 1.25.
                                                    If Rs.Fields(89).Value <> 0 And Rs.Fields(105).Value < 2500 Then
                                                        ApodErg = Format((ApodErg * (5 / Rs.Fields(89).Value) / (Rs1.Fields(5).Value / 1000)) / 100, "###0.00") * Format(RoundNum(TotPyl * 10, 0) / 10, "#0.0") * 416.6
                                                        Card = Format(ApodErg / 100, "###,##0.00")
                                                        PrintLine(1, "<f_apodoxes>" & Trim(Card) & "</f_apodoxes>")
                                                    Else
                                                        ' With columns 87 and 88 both equal to 1, ApodErg
                                                        ' keeps the GetApodoxes amount and is printed
                                                        ' unchanged.
                                                        If Rs.Fields(87).Value <> 1 Or Rs.Fields(88).Value <> 1 Then
                                                            ApodErg = Format((ApodErg / (Rs1.Fields(5).Value / 1000)) / 100, "###0.00") * Format(RoundNum(TotPyl * 10, 0) / 10, "#0.0") * 416.6
                                                        End If
                                                        Card = Format(ApodErg / 100, "###,##0.00")
                                                        PrintLine(1, "<f_apodoxes>" & Trim(Card) & "</f_apodoxes>")
                                                    End If
                                                Case 2
                                                    ' Category 2 skips the division by column 5; column
                                                    ' 127 only chooses the multiplier.
                                                    If Rs.Fields(127).Value = 0 Then
                                                        ApodErg = Format(ApodErg / 100, "###0.00") * Format(RoundNum(TotPyl * 10, 0) / 10, "#0.0") * 416.6
                                                    Else
                                                        ApodErg = Format(ApodErg / 100, "###0.00") * Format(RoundNum(TotPyl * 10, 0) / 10, "#0.0") * 433.3
                                                    End If
                                                    Card = Format(ApodErg / 100, "###,##0.00")
                                                    PrintLine(1, "<f_apodoxes>" & Trim(Card) & "</f_apodoxes>")
                                            End Select
                                            Exit Do
                                        End If
                                        Rs1.MovePrevious()
                                        If Rs1.BOF Then Exit Do
                                    Loop
                                End If
                            End If
                        Else
                            PrintLine(1, "<f_apodoxes></f_apodoxes>")
                        End If
                        ' Closes whichever secondary recordset the salary branch opened.
                        Rs1.Close()
                        ' Remarks start from Opar and then add EtopErg when it is present;
                        ' otherwise they add columns 10 to 13 when PinEidos is 1 or 2.
                        P2 = CStr(Rs.Fields(Rs.Fields.Count - 57).Value)
                        If Trim(Rs.Fields(Rs.Fields.Count - 59).Value) <> "" Then
                            P2 = P2 & " " & Rs.Fields(Rs.Fields.Count - 59).Value
                        Else
                            If PinEidos = 1 Or PinEidos = 2 Then P2 = P2 & " " & Trim(Rs.Fields(10).Value) & " " & Trim(Rs.Fields(11).Value) & " " & Trim(Rs.Fields(12).Value) & " " & Trim(Rs.Fields(13).Value)
                        End If
                        If Trim(P2) <> "" Then
                            PrintLine(1, "<f_parathrhseis>" & ConvStrUtf(P2) & "</f_parathrhseis>")
                        Else
                            PrintLine(1, "<f_parathrhseis/>")
                        End If
                        If Rs.Fields(Rs.Fields.Count - 48).Value <> 0 Then
                            PrintLine(1, "<f_special_case>" & Rs.Fields(Rs.Fields.Count - 48).Value & "</f_special_case>")
                        Else
                            PrintLine(1, "<f_special_case/>")
                        End If
                        ' f_xaraktirismos is 0 for category 0 and 1 for categories 1 and 2.
                        If Rs.Fields(58).Value <> 0 Then
                            PrintLine(1, "<f_xaraktirismos>1</f_xaraktirismos>")
                        Else
                            PrintLine(1, "<f_xaraktirismos>0</f_xaraktirismos>")
                        End If
                        ' Written with the same one-decimal rounding of TotPyl that the salary
                        ' formulas use, so the two figures agree.
                        PrintLine(1, "<f_week_hours>" & Format(RoundNum(TotPyl * 10, 0) / 10, "#0.0") & "</f_week_hours>")
                        ' HmApod is written here exactly as given, while column 148 is expanded to
                        ' a four-digit year.
                        If Trim(HmApod) <> "" Then
                            PrintLine(1, "<f_change_date>" & HmApod & "</f_change_date>")
                        Else
                            If Trim(Rs.Fields(148).Value) <> "" Then
                                PrintLine(1, "<f_change_date>" & Mid(Rs.Fields(148).Value, 1, 2) & "/" & Mid(Rs.Fields(148).Value, 3, 2) & "/" & Mid(Rs.Fields(148).Value, 5, 4) & "</f_change_date>")
                            Else
                                PrintLine(1, "<f_change_date/>")
                            End If
                        End If
                        If PrtKatPros.MetApod.CheckState = CheckState.Checked Then
                            ' The same ErgIst walk runs again for the hourly amount, this time
                            ' using Apod rather than the monthly figure computed above.
                            Rs1.Open("Select * From ErgIst Where Ccode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Rs.Fields(1).Value & "", "'", "''") & "' And Ietos<=" & Val(Mid(Mdate, 1, 4)) & " Order By Ccode,Ecode,Ietos,Imon", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                            If Rs1.RecordCount > 0 Then
                                Rs1.MoveLast()
                                Do
                                    If ((Val(Mid(Mdate, 1, 4)) = Rs1.Fields(2).Value And Val(Mid(Mdate, 5, 2)) >= Rs1.Fields(3).Value) Or Val(Mid(Mdate, 1, 4)) > Rs1.Fields(2).Value) Then
                                        Select Case Rs.Fields(58).Value
                                            Case 0
                                                If Rs.Fields(103).Value = 0 And Rs.Fields(68).Value = 0 And Pign <> 6 And (Rs.Fields(87).Value = 0 Or (Rs.Fields(87).Value = 1 And Rs.Fields(88).Value = 0 And Rs.Fields(89).Value <= 2)) Then
                                                    ' This branch changes Apod itself; e.g. 6000 becomes
                                                    ' Math.Round(50, 2) × 100 = 5000 before the division
                                                    ' by column 5.
                                                    Apod = Math.Round(Apod / 120, 2) * 100
                                                    PrintLine(1, "<f_hour_apodoxes>" & Format(Apod / (Rs1.Fields(5).Value / 1000) / 100, "###0.00") & "</f_hour_apodoxes>")
                                                Else
                                                    PrintLine(1, "<f_hour_apodoxes>" & Format(Apod / (Rs1.Fields(5).Value / 1000) / 100, "###0.00") & "</f_hour_apodoxes>")
                                                End If
                                            Case 1
                                                If Rs.Fields(89).Value <> 0 And Rs.Fields(105).Value < 2500 Then
                                                    PrintLine(1, "<f_hour_apodoxes>" & Format(Apod * (5 / Rs.Fields(89).Value) / (Rs1.Fields(5).Value / 1000) / 100, "###0.00") & "</f_hour_apodoxes>")
                                                ElseIf Rs.Fields(87).Value = 1 And Rs.Fields(88).Value = 1 Then
                                                    ' A zero TotPyl would divide by zero, so a fixed
                                                    ' "0,00" is written instead.
                                                    If TotPyl <> 0 Then
                                                        PrintLine(1, "<f_hour_apodoxes>" & Format(Apod / (((RoundNum(TotPyl * 10, 0) / 10) * 416.6)), "###0.00") & "</f_hour_apodoxes>")
                                                    Else
                                                        PrintLine(1, "<f_hour_apodoxes>0,00</f_hour_apodoxes>")
                                                    End If
                                                Else
                                                    PrintLine(1, "<f_hour_apodoxes>" & Format(Apod / (Rs1.Fields(5).Value / 1000) / 100, "###0.00") & "</f_hour_apodoxes>")
                                                End If
                                            Case 2
                                                PrintLine(1, "<f_hour_apodoxes>" & Format(Apod / 100, "###0.00") & "</f_hour_apodoxes>")
                                        End Select
                                        Exit Do
                                    End If
                                    Rs1.MovePrevious()
                                    If Rs1.BOF Then Exit Do
                                Loop
                            End If
                            Rs1.Close()
                        Else
                            PrintLine(1, "<f_hour_apodoxes></f_hour_apodoxes>")
                        End If
                        If Trim(Rs.Fields(Rs.Fields.Count - 55).Value) <> "" Then
                            PrintLine(1, "<f_step>" & Trim(Rs.Fields(Rs.Fields.Count - 55).Value) & "</f_step>")
                        Else
                            PrintLine(1, "<f_step/>")
                        End If
                        If Rs.Fields(141).Value = 0 Then
                            PrintLine(1, "<f_sxeshapasxolisis>0</f_sxeshapasxolisis>")
                        Else
                            PrintLine(1, "<f_sxeshapasxolisis>1</f_sxeshapasxolisis>")
                        End If
                        ' Columns 87 and 88 map to three codes: both 1 gives 0, 1 and 0 gives 2,
                        ' and anything else gives 1.
                        If Rs.Fields(87).Value = 1 And Rs.Fields(88).Value = 1 Then
                            PrintLine(1, "<f_kathestosapasxolisis>0</f_kathestosapasxolisis>")
                        ElseIf Rs.Fields(87).Value = 1 And Rs.Fields(88).Value = 0 Then
                            PrintLine(1, "<f_kathestosapasxolisis>2</f_kathestosapasxolisis>")
                        Else
                            PrintLine(1, "<f_kathestosapasxolisis>1</f_kathestosapasxolisis>")
                        End If
                        PrintLine(1, "</Ergazomenos>")
                    End If
                End If
                ' Keys are compared with the next row only after moving, so a group closes exactly
                ' where the keys change.
                Rs.MoveNext()
                If (Not Rs.EOF) Then
                    If ((Cscode <> Trim(Rs.Fields(0).Value)) Or (Cline <> Trim(Rs.Fields(40).Value))) And Pflag Then
                        If Not PrtXml Then
                            ' Print mode hands the whole group state to the footer. XML mode ends
                            ' the root element, closes file 1 and shows InterKatPros before
                            ' clearing the flag.
                            PrtFooter_KatProsop(PrintWin, PageNo, Rs, PrtErgo, Parat1, Parat2, Ypoloip, Pflag, P4, Cline, Cscode, Loop1)
                        Else
                            PrintLine(1, "</Ergazomenoi>")
                            FileClose(1)
                            InterKatPros.ShowDialog()
                            Pflag = False
                        End If
                    End If
                End If
            Loop Until Rs.EOF
            ' The last group is still open after the loop, so it is closed here in the same way.
            If Pflag Then
                If Not PrtXml Then
                    PrtFooter_KatProsop(PrintWin, PageNo, Rs, PrtErgo, Parat1, Parat2, Ypoloip, Pflag, P4, Cline, Cscode, Loop1)
                Else
                    PrintLine(1, "</Ergazomenoi>")
                    FileClose(1)
                    InterKatPros.ShowDialog()
                End If
            End If
            ' Finalizes the print window with a 196-column page and builds its pages.
            If Not PrtXml Then
                PrintWin.FixTitles(New String(" ", 196) & "|", 0, True, 1)
                PrintWin.Initprint(196, 1, 0, 0, True, True, False, "", "", "")
                PrintWin.PictPages()
            End If
        Else
            ' An empty result shows message 18 and nothing else.
            ErrMess(18, "", "", 0)
        End If
        ' Jumps over the handler label so the normal path goes straight to cleanup.
        GoTo Err_Exit
Err_Handler:
        Resume Next
Err_Exit:
        ' Closes the main recordset and releases both references; Rs1 is closed after each use
        ' inside the loop, so here it is only released.
        Rs.Close()
        Rs1 = Nothing
        Rs = Nothing
        On Error GoTo 0
    End Sub
End Module
