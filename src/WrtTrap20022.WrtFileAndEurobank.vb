' Builds an ISO 20022 pain.001 salary credit-transfer file from the payroll records of one
' company, bank code and month. WrtFile asks through popup menus for the bank and the payment
' kind, then builds SQL filters from the screen: selected employees, checked pay periods, and the
' chosen advance column. It makes a first pass over the rows to total the cents and count
' employees with a positive amount, and asks the user to confirm that total. It then rewinds the
' recordset and hands it to WrtErg, which dispatches on TrapNo to the bank writer. Eurobank is
' that writer: it walks the same rows again and prints the XML to file number 1. The shared form
' fields carry the choices between these methods: TrapNo, TrapTyp, PopSelected, FlExtName,
' CodeAnaf, LogTrap and TrapPos.
Imports ADODB

Partial Public Class WrtTrap20022
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the whole export: menus, validation, query building, the first summing pass,
    ''' confirmation, writing, and storing the file sequence number.
    ''' </summary>
    Private Sub WrtFile()
        Dim Prtkin As Lbprog.Kinrec
        Dim I As Byte
        Dim ApodWhere As String
        Dim ApodLekt As String
        Dim KinWhere As String
        Dim PeliatiKap As Boolean
        Dim BlankAt As Integer
        Dim i0, i1 As Integer
        Dim SumSum As Integer
        Dim Keyer As String
        Dim KeyStrFld As String

        Dim RstRslt As New Recordset
        Dim WkPop As New Lbprint

        ' Reset first so an early exit from any menu leaves no bank or type chosen.
        TrapNo = 0
        TrapTyp = 0
        Call Prtkin.Initialize()
        PopStr = "Eurobank|Τράπεζα Πειραιώς|Alpha Bank|Εθνική Τραπεζα|"
        ' ProCredit is offered only when the serial number ends in these five digits, which shifts
        ' Εξοδος from position 5 to 6.
        If Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "50538" Then PopStr = PopStr & "ProCredit|"
        PopStr = PopStr & "Εξοδος|"
        LbPopUp.ShowDialog()
        ' 0 means the menu was closed and 6 is Εξοδος, or 5 when ProCredit is not listed. The bank
        ' is kept by its menu position (1 to 5).
        If PopSelected = 6 Or PopSelected = 0 Or (PopSelected = 5 And Microsoft.VisualBasic.Right(Appl.SerialNo, 5) <> "50538") Then
            Exit Sub
        Else
            TrapNo = PopSelected
        End If
        ' Only Alpha Bank asks for a file or WebBanking variant; TrapTyp becomes 1 or 2 and stays
        ' 0 for every other bank.
        If TrapNo = 3 Then
            PopStr = "Αρχείο|WebBanking|Εξοδος|"
            LbPopUp.ShowDialog()
            If PopSelected = 3 Or PopSelected = 0 Then
                Exit Sub
            Else
                TrapTyp = PopSelected
            End If
        End If
        ' From here PopSelected holds the payment kind: 1 for Εξόφληση, 2 to 5 for advances 1 to
        ' 4. The later SQL, the summing and Eurobank all read it.
        PopStr = "Εξόφληση|Προκαταβολή 1|Προκαταβολή 2|Προκαταβολή 3|Προκαταβολή 4|Εξοδος|"
        LbPopUp.ShowDialog()
        If PopSelected = 6 Or PopSelected = 0 Then
            Exit Sub
        Else
            ' And binds tighter than Or here. Company code and bank code are always required,
            ' while PelCode, PostDt and CreateDt are required unless TrapTyp is 2 (WebBanking).
            If ((Trim(Me.Ccode.Text) = "") Or _
                (Trim(Me.Trap.Text) = "")) Or _
                ((Trim(Me.PelCode.Text) = "") Or _
                (Trim(Me.PostDt.Text) = "") Or _
                (Trim(Me.CreateDt.Text) = "")) And _
                (TrapTyp <> 2) Then
                Call ErrMess(11, "", "", 0)

            Else
                ' Any runtime error from here on jumps to ErrLab, which closes file 1 and then
                ' falls through to GetOut.
                On Error GoTo ErrLab
                KeyPr = 0
                i0 = 0
                i1 = 0
                ' ScrStr is read as one character per employee, in the same Eepon,Ecode order as
                ' this query. A "1" at position n selects the n-th employee, so "101" adds the
                ' first and third Ecodes to an Or list.
                If Lbprog.ScrStr <> "" Then
                    KinWhere = "("
                    Call RstRslt.Open("Select Ecode From Ergaz Where Ccode='" & Replace(Me.Ccode.Text, "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & CStr(Val(Me.Etos.Text)) & " And Kmonth=" & CStr(Val(Me.Mon.Text)) & ") Order By Eepon,Ecode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        RstRslt.MoveFirst()
                        BlankAt = 1
                        Do
                            If Mid(Lbprog.ScrStr, BlankAt, 1) = "1" Then
                                KinWhere = KinWhere & "Kins.Ecode='" & RstRslt.Fields(0).Value & "' Or "
                            End If
                            Call RstRslt.MoveNext()
                            BlankAt = BlankAt + 1
                        Loop Until RstRslt.EOF
                    End If
                    Call RstRslt.Close()
                End If
                ' A trailing " Or " (4 characters) is cut and the bracket closed. If nothing was
                ' selected only "(" remains, its length is not above 3, and no employee filter is
                ' applied.
                If Len(KinWhere) > 3 Then KinWhere = Microsoft.VisualBasic.Left(KinWhere, Len(KinWhere) - 4) & ")" Else KinWhere = ""
                ApodWhere = "("
                ApodLekt = ""
                ' Each checked period box adds its index to the SQL In list and its abbreviation
                ' to the label. Checking 0 and 1 gives "(0,1," and "ΤΑ ΔΠ ".
                For I = 0 To 8
                    If Pperiod(I).CheckState = CheckState.Checked Then
                        ApodWhere = ApodWhere & I & ","
                        Select Case I
                            Case 0
                                ApodLekt = ApodLekt & "ΤΑ "
                            Case 1
                                ApodLekt = ApodLekt & "ΔΠ "
                            Case 2
                                ApodLekt = ApodLekt & "ΔΧ "
                            Case 3
                                ApodLekt = ApodLekt & "ΕΑ "
                            Case 4
                                ApodLekt = ApodLekt & "ΑΔ "
                            Case 5
                                ApodLekt = ApodLekt & "ΑΑπ "
                            Case 6
                                ApodLekt = ApodLekt & "ΑΛ "
                            Case 7
                                ApodLekt = ApodLekt & "ΜΛ "
                            Case 8
                                ApodLekt = ApodLekt & "ΑΝ "
                        End Select
                    End If
                Next
                ' The telework checkbox replaces the whole period label with a fixed
                ' telework-expenses text.
                If Me.ThlEpil.CheckState = CheckState.Checked Then
                    ApodLekt = "ΚΑΤΑΒΟΛΗ ΔΑΠΑΝΩΝ ΤΗΛΕΡΓΑΣΙΑΣ "
                End If
                ' With period 1 checked and the year box holding this exact year, period code 10
                ' is also included in the In list.
                If ((Me.Pperiod(1).CheckState = CheckState.Checked) And Me.Etos.Text = "2020") Then
                    ApodWhere = ApodWhere & "10,"
                End If
                ' The trailing space is dropped and month and year are appended. Periods 0 and 1
                ' for month 5 give "ΤΑ ΔΠ 5 " followed by the year.
                If Trim(ApodLekt) <> "" Then
                    ApodLekt = Microsoft.VisualBasic.Left(ApodLekt, Len(ApodLekt) - 1) & " " & Trim(Me.Mon.Text) & " " & Me.Etos.Text
                End If
                ' The last comma becomes ")". With no period checked, "(" turns into ")" and the
                ' export stops quietly.
                ApodWhere = Microsoft.VisualBasic.Left(ApodWhere, Len(ApodWhere) - 1) & ")"
                If ApodWhere = ")" Then
                    On Error GoTo 0
                    Exit Sub
                End If

                ' Later code reads this field order by index: 1 Ecode, 5 Company.ClogTrap, 6
                ' Company.Cepon, 7 Ergaz.EtrapLog. Ordering by Ccode and Ecode keeps each
                ' employee's rows consecutive, which both grouping loops depend on.
                KeyStrFld = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Company.ClogTrap,Company.Cepon,Ergaz.EtrapLog,Ergaz.EtrapYpo,Ergaz.Eepon,Ergaz.Eonoma,Company.Ctrap,Company.Ckrypt,Eodos,Earithm,Epolh,Etk From (Kins Inner Join Company On Kins.Ccode=Company.Ccode) Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " & _
                    "Where Kins.Ccode='" & Replace(Me.Ccode.Text, "'", "''") & "' And " & "Ltrim(Ergaz.Etrap)='" & Replace(Trim(Me.Trap.Text), "'", "''") & "' And " & "Kins.Ketos=" & CStr(Val(Me.Etos.Text)) & " And " & "Kins.Kmonth=" & CStr(Val(Me.Mon.Text)) & " And " & "Kins.Kapod In " & ApodWhere
                If KinWhere <> "" Then KeyStrFld = KeyStrFld & " And " & KinWhere
                ' For advances, SQL column Kprokat1..4 is PopSelected-1, while the in-memory array
                ' Kprokat(0..3) below uses PopSelected-2.
                If PopSelected > 1 Then KeyStrFld = KeyStrFld & " And Kins.Kprokat" & CStr(PopSelected - 1) & "<>0"
                KeyStrFld = KeyStrFld & " Order By Kins.Ccode,Ergaz.Ecode"
                Call RstRslt.Open(KeyStrFld, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    ' Keyer holds the Ecode of the group being summed; the inner loop runs until
                    ' the Ecode changes.
                    Keyer = RstRslt.Fields(1).Value
                    Do
                        SumSum = 0
                        ' ---------------------------------------------------------------------
                        ' Αθροιση συνολου πιστωσεων προς μεταφορα
                        ' ---------------------------------------------------------------------
                        Do
                            ' ---------------------------------------------------------------------
                            ' Διαβασμα στοιχειων ανα κινηση και υπολογισμος οταν χρειαζονται
                            ' ---------------------------------------------------------------------
                            Call GetKin(Prtkin, RstRslt)
                            ' The amount rules here must match those in Eurobank, or the confirmed
                            ' total and the CtrlSum will differ from the sum of the written
                            ' transactions.
                            Select Case PopSelected
                                Case 1
                                    ' ---------------------------------------------------------------------
                                    ' Εφαρμογη μονο στο εξοφληση
                                    ' Eπανυπολογισμος σε περιπτωση οπου δεν υπαρχει κατακρατηση επιδομάτων
                                    ' ---------------------------------------------------------------------
                                    If Me.ThlEpil.CheckState = CheckState.Unchecked Then
                                        ' For each of the five allowance slots, its value is
                                        ' deducted once if flagged in KepEidos and once more if
                                        ' flagged in KepThl; KepidT is deducted after the loop.
                                        For I = 0 To 4
                                            If Prtkin.KepEidos(I) = 1 Then
                                                Prtkin.Splhr = Prtkin.Splhr - Prtkin.KepidAxia(I)
                                            End If
                                            If Prtkin.KepThl(I) = 1 Then
                                                Prtkin.Splhr = Prtkin.Splhr - Prtkin.KepidAxia(I)
                                            End If
                                        Next I
                                        Prtkin.Splhr = Prtkin.Splhr - Prtkin.KepidT
                                        SumSum = SumSum + Prtkin.Splhr
                                    Else
                                        ' With telework checked, only the slot values flagged in
                                        ' KepThl are paid, and net pay is ignored.
                                        For I = 0 To 4
                                            If Prtkin.KepThl(I) = 1 Then
                                                SumSum = SumSum + Prtkin.KepidAxia(I)
                                            End If
                                        Next I
                                    End If
                                Case 2 To 5
                                    ' ---------------------------------------------------------------------
                                    ' Εφαρμογη μονο στις προκαταβολες 1 εως 4
                                    ' ---------------------------------------------------------------------
                                    SumSum = SumSum + Prtkin.Kprokat(PopSelected - 2)
                            End Select
                            Call RstRslt.MoveNext()
                            ' The EOF test must come before the Loop Until condition, which reads
                            ' Fields(1) and would fail past the last row.
                            If RstRslt.EOF Then Exit Do
                        Loop Until Keyer <> RstRslt.Fields(1).Value
                        ' ---------------------------------------------------------------------
                        ' Αν το ποσο για μεταφορα ειναι μεγαλυτερο απο το μηδεν
                        ' Προσθεση στο συνολικο ποσο και στο πλιθος εργαζομενων για μεταφορα
                        ' Στην συνεχεια διαβαζει και τον επομενο
                        ' ---------------------------------------------------------------------
                        If SumSum > 0 Then
                            ' Employees netting zero or less are not counted, matching the writer,
                            ' which emits no transfer for such an amount.
                            i0 = i0 + SumSum
                            i1 = i1 + 1
                        End If
                        ' The Ecode of the next group's first row becomes the new key.
                        If Not RstRslt.EOF Then Keyer = RstRslt.Fields(1).Value
                    Loop Until RstRslt.EOF
                    ' The writer walks the same rows again, so the recordset is rewound after the
                    ' first pass.
                    Call RstRslt.MoveFirst()
                    ' ---------------------------------------------------------------------
                    ' Ενμερωση σχετικα με το συνολο πιστωσεων ώστε ναδουμε αν ειναι σωστο
                    ' ---------------------------------------------------------------------
                    If MsgBox("Συνολο Πιστώσεων : " & Format(i0 / 100, "#,###,##0.00"), vbInformation + vbYesNo, "ΠΡΟΣΟΧΗ") = vbNo Then
                        ' Declining the total leaves no file and no sequence update.
                        GoTo GetOut
                    End If
                    ' i0 (total cents) and i1 (count of positive employees) feed the header's
                    ' CtrlSum and NbOfTxs, since the header is printed before any transaction.
                    Call WrtErg(ApodLekt, RstRslt, i0, Prtkin, Keyer, PeliatiKap, i1)
                    If PeliatiKap Then GoTo GetOut
                    ' The file sequence number from Faa is stored in the column TrapAa<TrapPos+1>
                    ' of CompRest, but only after the writer reports no abort.
                    MisCon.Execute("Update CompRest Set TrapAa" & CStr(TrapPos + 1) & "=" & CStr(Val(Me.Faa.Text)) & " Where Ccode='" & Replace(Me.Ccode.Text, "'", "''") & "'", CommandTypeEnum.adCmdText)
                    ' ---------------------------------------------------------------------
                    ' Ενημέρωση "Οι εγγραφές ολοκληρώθηκαν κανονικα"
                    ' ---------------------------------------------------------------------
                    Call ErrMess(43, "", "", 0)
                Else
                    ' ---------------------------------------------------------------------
                    ' Ενημέρωση "Άδειο αρχείο"
                    ' ---------------------------------------------------------------------
                    Call ErrMess(18, "", "", 0)
                End If
                GoTo GetOut
' File number 1 is the one the bank writer opens; closing it here keeps a half-written file from
' staying open.
ErrLab:
                MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ΠΡΟΣΟΧΗ")
                Call FileClose(1)
GetOut:
                ' Reached on success, on cancel and after an error, so the recordset is always
                ' closed on these paths.
                Call RstRslt.Close()
                RstRslt = Nothing
                On Error GoTo 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Copies the key columns of the current row into Prtkin, then has Lbprog load that payroll
    ''' record and compute its totals, so Splhr, KepEidos, KepThl, KepidAxia, KepidT and Kprokat are
    ''' filled for this row.
    ''' </summary>
    Private Sub GetKin(ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As Recordset)
        With Prtkin
            Prtkin.Ccode = RstRslt.Fields(0).Value
            .Ecode = RstRslt.Fields(1).Value
            .Ketos = RstRslt.Fields(2).Value
            .Kmonth = RstRslt.Fields(3).Value
            .Kapod = RstRslt.Fields(4).Value
            Call Lbprog.LoadKinKin(Prtkin, False, False, True, False, False, False, False, False)
            Call Lbprog.CalcKinSums(Prtkin)
        End With
    End Sub
    ''' <summary>
    ''' Sends the cursor, label, total and count to the writer for TrapNo; Exsub comes back True
    ''' when the writer gave up before writing.
    ''' </summary>
    Private Sub WrtErg(ByRef ApodLekt As String, ByRef RstRslt As Recordset, ByRef Splhr As Integer, ByRef Prtkin As Lbprog.Kinrec, ByRef Oerg As String, ByRef Exsub As Boolean, ByRef Serg As Integer)
        Select Case TrapNo
            Case 1
                Call Eurobank(ApodLekt, RstRslt, Prtkin, Serg, Splhr, Oerg, Exsub)
            Case 2
                ' Pireus takes Oerg before Splhr, unlike the other writers.
                Call Pireus(ApodLekt, RstRslt, Prtkin, Serg, Oerg, Splhr, Exsub)
            Case 3
                Call Alpha(ApodLekt, RstRslt, Prtkin, Serg, Splhr, Oerg, Exsub)
            Case 4
                Call Ethnikh(ApodLekt, RstRslt, Prtkin, Serg, Splhr, Oerg, Exsub)
            Case 5
                Call Procredit(ApodLekt, RstRslt, Prtkin, Serg, Splhr, Oerg, Exsub)
        End Select
    End Sub
    ''' <summary>
    ''' Writes the pain.001.001.03 XML for Eurobank from the rewound recordset. The group header
    ''' holds the count and total from the first pass, followed by one payment block and one
    ''' transaction per employee whose recomputed amount is positive.
    ''' </summary>
    Private Sub Eurobank(ByRef ApodLekt As String, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Serg As Integer, ByRef Splhr As Integer, ByRef Oerg As String, ByRef Exsub As Boolean)
        Dim Mmonth As Byte
        Dim str As String
        Dim Credt As Date

        ' The creation date text is converted to Date here, so an unparsable CreateDt raises an
        ' error that WrtFile handles.
        Credt = Me.CreateDt.Text
        ' ---------------------------------------------------------------------
        ' Ετοιμασμα ονοματος αρχειου
        ' ---------------------------------------------------------------------
        FlExtName = IIf(Val(Me.Mon.Text) <= 9, "0" & Val(Me.Mon.Text), CStr(Val(Me.Mon.Text))) & CStr(Val(Me.Etos.Text))
        ' The name is the two-digit month, the year, then "1" for Εξόφληση or "P" plus the advance
        ' number. Month 3 with advance 2 gives "03", the year digits, then "P2".
        If PopSelected = 1 Then
            FlExtName = FlExtName & "1"
        Else
            FlExtName = FlExtName & "P" & CStr(PopSelected - 1)
        End If
        FlExtName = "C:\" & FlExtName & ".xml"
        ' ---------------------------------------------------------------------
        ' Διαβασμα παροχης ονοματος και δρομου
        ' ---------------------------------------------------------------------
        CodeAnaf(0) = Val(Me.Faa.Text)
        ' The same Faa number serves as both MsgId and PmtInfId.
        CodeAnaf(1) = CodeAnaf(0)
        ' If GetFile returns False, nothing is opened or written and the caller is told to stop.
        If Not Lbmodule.GetFile("", "") Then
            Exsub = True
            Exit Sub
        End If
        ' File number 1 is shared with ErrLab in WrtFile, which closes it on error.
        Call FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
        ' ---------------------------------------------------------------------
        ' Ετοιμασμα "Επικεφαλίδων"
        ' ---------------------------------------------------------------------
        Call PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""no""?>")
        Call PrintLine(1, "<Document xmlns=""urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"" xmlns:xs=""http://www.w3.org/2001/XMLSchema"">")

        Call PrintLine(1, "<CstmrCdtTrfInitn>")
        Call PrintLine(1, "<GrpHdr>") ' Group Header
        Call PrintLine(1, "<MsgId>" & CodeAnaf(0) & "</MsgId>")

        Call PrintLine(1, "<CreDtTm>" & Format(Credt, "yyyy-MM-ddTHH:mm:ss") & "</CreDtTm>")

        ' Serg is the first-pass count, so it matches the number of CdtTrfTxInf blocks only if
        ' both passes apply the same rules.
        Call PrintLine(1, "<NbOfTxs>" & Serg & "</NbOfTxs>")
        str = Format(Splhr / 100, "#######0.00") ' Apodoxes & aporiptheisses
        ' Format uses the locale's decimal sign, so the character two places from the end is
        ' forced to a period. 123456 cents formats as "1234,56" under a comma locale and becomes
        ' "1234.56".
        Mid(str, Len(str) - 2) = "."
        Call PrintLine(1, "<CtrlSum>" & str & "</CtrlSum>")
        Call PrintLine(1, "<InitgPty>")
        ' Field 6 is Company.Cepon, the company name, used for both InitgPty and Dbtr.
        Call PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</Nm>")
        Call PrintLine(1, "</InitgPty>")
        Call PrintLine(1, "</GrpHdr>") ' /Group Header
        ' ---------------------------------------------------------------------
        ' Ετοιμασμα κεφαλαιου διαταγης
        ' ---------------------------------------------------------------------
        Call PrintLine(1, "<PmtInf>")
        Call PrintLine(1, "<PmtInfId>" & CodeAnaf(1) & "</PmtInfId>") ' Payment Information Identification
        Call PrintLine(1, "<PmtMtd>TRF</PmtMtd>") ' Payment Method
        Call PrintLine(1, "<PmtTpInf>") 'Payment Type Information
        Call PrintLine(1, "<SvcLvl>")
        Call PrintLine(1, "<Cd>SEPA</Cd>")
        Call PrintLine(1, "</SvcLvl>")
        Call PrintLine(1, "<LclInstrm>")
        ' Advances get a fixed "advances of month m/year" text, and payoff uses the period label
        ' built in WrtFile.
        If PopSelected <> 1 Then
            str = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & Trim(CStr(Me.Mon.Text)) & "/" & Me.Etos.Text
        Else
            str = ApodLekt
        End If
        Call PrintLine(1, "<Prtry>" & ConvStrUtf(str) & "</Prtry>")
        Call PrintLine(1, "</LclInstrm>")
        Call PrintLine(1, "<CtgyPurp>")
        Call PrintLine(1, "<Cd>SALA</Cd>")
        Call PrintLine(1, "</CtgyPurp>")
        Call PrintLine(1, "</PmtTpInf>")
        Call PrintLine(1, "<ReqdExctnDt>" & Format(CDate(Me.PostDt.Text), "yyyy-MM-dd") & "</ReqdExctnDt>")
        ' ---------------------------------------------------------------------
        ' Αποστολεας
        ' ---------------------------------------------------------------------
        Call PrintLine(1, "<Dbtr>") 'Debtor
        Call PrintLine(1, "<Nm>" & ConvStrUtf(Trim(RstRslt.Fields(6).Value)) & "</Nm>")
        Call PrintLine(1, "<Id>")
        Call PrintLine(1, "<OrgId>")
        Call PrintLine(1, "<Othr>")
        Call PrintLine(1, "<Id>" & Trim(Me.PelCode.Text) & "</Id>")
        Call PrintLine(1, "</Othr>")
        Call PrintLine(1, "</OrgId>")
        Call PrintLine(1, "</Id>")
        Call PrintLine(1, "</Dbtr>")
        ' ---------------------------------------------------------------------
        ' Λογαριασμος αποστολεα
        ' ---------------------------------------------------------------------
        Call PrintLine(1, "<DbtrAcct>") ' Debtor account
        Call PrintLine(1, "<Id>")
        ' A non-empty LogTrap overrides the company's account from field 5.
        If LogTrap <> "" Then Call PrintLine(1, "<IBAN>" & LogTrap & "</IBAN>") Else Call PrintLine(1, "<IBAN>" & Trim(RstRslt.Fields(5).Value) & "</IBAN>")
        Call PrintLine(1, "</Id>")
        Call PrintLine(1, "</DbtrAcct>")
        ' ---------------------------------------------------------------------
        ' Τράπεζα αποστολέα
        ' ---------------------------------------------------------------------
        Call PrintLine(1, "<DbtrAgt>") 'DebtorAgent
        Call PrintLine(1, "<FinInstnId>")
        ' The debtor bank identifier is fixed for this writer.
        Call PrintLine(1, "<BIC>ERBKGRAA</BIC>")
        Call PrintLine(1, "</FinInstnId>")
        Call PrintLine(1, "</DbtrAgt>")
        ' ---------------------------------------------------------------------
        ' Εγγραφες εργαζομενων
        ' ---------------------------------------------------------------------
        Oerg = RstRslt.Fields(1).Value
        Do
            Splhr = 0
            ' ---------------------------------------------------------------------
            ' Αποθεση συνολου πιστωσεων προς μεταφορα
            ' ---------------------------------------------------------------------
            Do
                ' ---------------------------------------------------------------------
                ' Διαβασμα στοιχειων ανα κινηση και υπολογισμος οταν χρειαζονται
                ' ---------------------------------------------------------------------
                Call GetKin(Prtkin, RstRslt)
                Select Case PopSelected
                    Case 1
                        ' ---------------------------------------------------------------------
                        ' Εφαρμογη μονο στο εξοφληση
                        ' Eπανυπολογισμος σε περιπτωση οπου δεν υπαρχει κατακρατηση επιδομάτων
                        ' ---------------------------------------------------------------------
                        If Me.ThlEpil.CheckState = CheckState.Unchecked Then
                            ' Same arithmetic as the first pass, written as net pay minus the
                            ' flagged slot values and KepidT.
                            Splhr = Splhr + Prtkin.Splhr
                            For Mmonth = 0 To 4
                                If Prtkin.KepEidos(Mmonth) = 1 Then
                                    Splhr = Splhr - Prtkin.KepidAxia(Mmonth)
                                End If
                                If Prtkin.KepThl(Mmonth) = 1 Then
                                    Splhr = Splhr - Prtkin.KepidAxia(Mmonth)
                                End If
                            Next Mmonth
                            Splhr = Splhr - Prtkin.KepidT
                        Else
                            For Mmonth = 0 To 4
                                If Prtkin.KepThl(Mmonth) = 1 Then
                                    Splhr = Splhr + Prtkin.KepidAxia(Mmonth)
                                End If
                            Next Mmonth
                        End If
                    Case 2 To 5
                        ' ---------------------------------------------------------------------
                        ' Εφαρμογη μονο στις προκαταβολες 1 εως 4
                        ' ---------------------------------------------------------------------
                        Splhr = Splhr + Prtkin.Kprokat(PopSelected - 2)
                End Select
                Call RstRslt.MoveNext()
                If RstRslt.EOF Then Exit Do
            Loop Until Oerg <> RstRslt.Fields(1).Value
            ' The inner loop stops one row past the group, or at EOF. Stepping back leaves the
            ' cursor on the group's last row, so field 7 below comes from that employee, and the
            ' MoveNext further down lands on the next group.
            If RstRslt.EOF Then Call RstRslt.MoveLast() Else Call RstRslt.MovePrevious()
            ' ---------------------------------------------------------------------
            ' Δεν δημιουργηται εγγραφη για ποσο ισο η μικροτερο απο μηδεν
            ' ---------------------------------------------------------------------
            If Splhr > 0 Then
                Call PrintLine(1, "<CdtTrfTxInf>")

                Call PrintLine(1, "<PmtId>")
                If PopSelected <> 1 Then
                    str = "ΠΡΟΚΑΤΑΒΟΛΕΣ ΜΗΝΑ " & Trim(CStr(Me.Mon.Text)) & "/" & Me.Etos.Text
                Else
                    str = ApodLekt
                End If
                ' Every transaction carries the same EndToEndId text: the label or the advance
                ' text.
                Call PrintLine(1, "<EndToEndId>" & ConvStrUtf(str) & "</EndToEndId>")
                Call PrintLine(1, "</PmtId>")
                ' ---------------------------------------------------------------------
                ' Ετοιμασμα ποσου πίστωσης
                ' ---------------------------------------------------------------------
                Call PrintLine(1, "<Amt>")
                str = Format(Splhr / 100, "#######0.00")
                Mid(str, Len(str) - 2) = "."
                Call PrintLine(1, "<InstdAmt Ccy=""EUR"">" & str & "</InstdAmt>")
                Call PrintLine(1, "</Amt>")
                ' ---------------------------------------------------------------------
                ' Ετοιμασμα λογαριασμου πιστωτη
                ' ---------------------------------------------------------------------
                Call PrintLine(1, "<CdtrAcct>")
                Call PrintLine(1, "<Id>")
                ' Field 7 is Ergaz.EtrapLog, the employee's account, taken from the group's last
                ' row.
                Call PrintLine(1, "<IBAN>" & Trim(RstRslt.Fields(7).Value) & "</IBAN>")
                Call PrintLine(1, "</Id>")
                Call PrintLine(1, "</CdtrAcct>")
                Call PrintLine(1, "</CdtTrfTxInf>")
            End If
            Call RstRslt.MoveNext()
            If Not RstRslt.EOF Then Oerg = RstRslt.Fields(1).Value
        Loop Until RstRslt.EOF
        Call PrintLine(1, "</PmtInf>")
        Call PrintLine(1, "</CstmrCdtTrfInitn>")
        Call PrintLine(1, "</Document>")
        ' Exsub False tells WrtFile to store the sequence number and report success.
        Call FileClose(1)
        Exsub = False
    End Sub
End Class
