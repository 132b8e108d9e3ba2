' Builds one SQL query for a company, a period and a set of range and type filters, opens it as a
' static read-only ADO recordset, and then walks the rows several times to feed the PrtOne,
' PrtOneSyn, PutOne and page routines. A first pass counts employees, branch groups and print
' blocks, and fills the totals arrays. A second pass splits the rows into groups and calls PrtOne
' or PrtOneSyn with MonTyp set to True. When ApdSel is not 1, a third pass repeats the same
' grouping and sends each group to the print routines (ApdSel 0) or to the Put routines. Grouping
' and totals both depend on the ORDER BY clause, and the module-level ApdSel, Duplex, IkaCode and
' IkaPass tie this procedure to the routines it calls.
Imports ADODB

Partial Module LbEktyp
    ''''''''''''''''''''''''''''''''''''''''
    ''''''' ΕΚΤΥΠΩΣΗ ΑΠΟΔΕΙΞΕΩΝ ΑΠΟΔΟΧΩΝ '''''''
    ''''''''''''''''''''''''''''''''''''''''
    Sub PrtApd(ByVal Comp As String, ByVal Aerg As String, ByVal Eerg As String, ByVal Merg As String, ByVal Aypo As String, ByVal Eypo As String, ByVal Mypo As String, ByVal Etos As Short, ByVal Amon As Byte, ByVal Emon As Byte, ByVal Eidos As Short, ByRef Apod() As String, ByVal PrtAll As Boolean, ByVal ErgSel As String, ByVal DuplexPrt As Byte, ByVal PrtAllEpid As Boolean, ByVal EpikTamOnly As Byte, ByVal BurnIt As Boolean, ByVal MetafDoro As Boolean, ByVal PrtFree As Boolean, ByVal PrtEidSkop As Boolean, ByVal PrtTeka As Boolean)
        Dim PrtAT As New Lbprint 'Εκτύπωση
        Dim TelT As New Recordset 'Kinbasme Telous
        Dim TelT1 As New Recordset
        Dim Temp As String 'Προσωρινό String
        Dim EergOld As String 'Κωδ. Εργαζομένου
        Dim KinY As String 'Κωδ. Υπηρεσίας Εργαζομένου
        Dim ApotPr As String, E4690Old As String
        Dim ELastApod As String, Ergosym As String
        Dim EApod As String, ErgsEpid As String, BufPrt As String
        Dim Ypo As Short
        Dim ApotExt As Short 'ApotExt=1-Mhnes Apox. Ekt.
        Dim EtyL As Byte 'Προηγούμενο Τέλους
        Dim Eapd As Byte 'Κωδ. Αποδοχής
        Dim EApodTypeOld As Byte, EapodTypeLast As Byte 'EapodTypeOld=Προηγ. Είδος Αποδόχης,EapodTypeLast=Τελευταίο Είδος Αποδόχης
        ' One flag per month, indexed by field 3 minus 1 (0..11). The flags are cleared at every
        ' new employee in the first pass and record that a month has already opened a block
        ' counted in bo.
        Dim Apod_AllRath(11) As Boolean
        Dim IInd As Integer, EmiPrt As Integer, Synol As Integer, synEpid As Integer, EpidPr As Integer, ErgosEp As Integer
        Dim EApodType As Byte, EyrEpid As Byte
        Dim MonTyp As Boolean
        ' Used as SynolApod(row, column). The row is Eapd - Amon, or 0 when PrtFree is set. Column
        ' 0 sums field 6, column 1 sums field 8, and column 2 sums fields 9 + 10 - 11 - 12.
        Dim SynolApod(2, 2) As Integer
        Dim EitsMede As Integer, ENpth As Integer, EyrEpik As Integer
        ' Slots 1..3 hold rows whose field 4 is 1..3 or 10..11, with 10 mapped to 1 and 11 mapped
        ' to 2. Slot 0 takes every other field 4 value.
        Dim SynolMon(3) As Integer, SynolEpid(3) As Integer, EpidMikto_Mon(3) As Integer
        'SynolApod(0,x)=Σύνολα Αποδοχών, SynolApod(1,x)=Σύνολα Εργ. Εισφοράς Ταμείων,SynolApod(2,x)=Σύνολα Εργοδ. Εισφοράς Ταμείων
        'SynolApod(x,0)=Κύριες Αποδοχές Μήνα,SynolApod(x,1)=Επικουρικές Αποδοχές Μήνα,SynolApod(2,2)=Επικ. Μικτές Αποδοχές
        'EyrEpik=Συνολ. Εργ. Εισφ. Ταμ. Επικ
        'E4690Old=Πρόγραμμα
        '============================
        Dim STS As Boolean
        ' bo counts blocks during the first pass and is later reduced to a page count. bp starts
        ' at 0 and is passed to the page and PrtOneSyn routines.
        Dim bo As Short, bp As Short
        Dim Epo, Epo2 As String
        ' Any runtime error jumps to Err_, and every exit path then runs Exit_ so the recordset
        ' gets closed.
        On Error GoTo Err_

        Call FixOria(Aerg, Eerg, Merg, 10)
        Call FixOria(Aypo, Eypo, Mypo, 4)
        ' A blank Apod(0) becomes "999" so the In list in the query is never empty. Because "999"
        ' contains a 9, it also adds the AapdType=6 alternative.
        If Trim(Apod(0)) = "" Then Apod(0) = "999"
        If Trim(Apod(1)) = "" Then Apod(1) = "999"
        If Trim(Apod(2)) = "" Then Apod(2) = "999"

        ' KinsApd.* comes first, so the explicit columns keep fixed offsets from the end however
        ' wide KinsApd is. Fields.Count-41 is Kins.KposDec, -40 is Kins.KposMon, -37 is
        ' Ergaz.EypalOrom, -32 is KinsIst.Itsmede, -30/-29 are Company.CikaCode/CikaPass, -26 is
        ' KinsIst.Ikad and -14 is Ergaz.EariMhtr. Adding or moving a column in this list shifts
        ' all of these offsets.
        Temp = "Select " &
                "KinsApd.*," &
                "Ctpte1,EtekaKad,EsynErg,Ykad,EergTyp,DkadEid,E4690,Kins.KposDec,Kins.KposMon," &
                "KinsIst.IorioAsf,KinsIst.Imee,Ergaz.EypalOrom,Ergaz.EariMhtr1,Company.Ctpte,Kins.KtamCod,Company.Ckad,KinsIst.Itsmede,(Select Top 1 Dpros From ErgDates Where Ccode=KinsApd.Ccode And Ecode=KinsApd.Ecode Order By Dpros Desc),Company.CikaCode," &
                "Company.CikaPass,Params.RedEis,Kins.Kypo,KinsIst.Ikad,KinsIst.IkadEid,KinsIst.IeidAsf,KinsIst.Iplhres,KinsIst.Ifull,Ypo.Ypar," &
                "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht,Ergaz.EhmGenDt,Ergaz.Eafm,Ergaz.EariMhtr,Ergaz.Eamk," &
                "Company.Cepon,Company.Yepon,Company.Yonoma,Company.Ypateras,Company.CafmTayf,Company.Camt,Company.CypokIka,Company.CnomMorf,Company.Codos,Company.Cpolh,Company.Ctk,Ika.Iper " &
                "From (((((((KinsApd " &
                "Inner Join KinsIst On (KinsApd.AapodType = KinsIst.Iapod) And (KinsApd.Amonth = KinsIst.Imonth) And (KinsApd.Aetos = KinsIst.Ietos) And (KinsApd.Ecode = KinsIst.Ecode) And (KinsApd.Ccode = KinsIst.Ccode)) " &
                "Inner Join Company On KinsApd.Ccode = Company.Ccode) " &
                "Inner Join Ika On Company.CypokIka = Ika.Icode) " &
                "Inner Join Ergaz On (KinsApd.Ecode = Ergaz.Ecode) And (KinsApd.Ccode = Ergaz.Ccode)) " &
                "Inner Join Kins On (KinsApd.AapodType = Kins.Kapod) And (KinsApd.Amonth = Kins.Kmonth) And (KinsApd.Aetos = Kins.Ketos) And (KinsApd.Ecode = Kins.Ecode) And (KinsApd.Ccode = Kins.Ccode)) " &
                "Inner Join Ypo On (Kins.Ccode = Ypo.Ccode) And (Kins.Kypo = Ypo.Ycode)) " &
                "Inner Join Params On Params.Etos=KinsApd.Aetos) " &
                "Inner Join CompRest On KinsApd.Ccode=CompRest.Ccode Where OthPrg=0 And "
        '&////////////////////////////////////
        'Insert E4690. Για να μην κτυπιέται
        'ταυτόχρονα με τα Συνεργεία.
        '&////////////////////////////////////
        'Insert Koikodom.
        '&////////////////////////////////////

        Temp = Temp & " Kins.Koikodom=0 And Ergaz.Eapd=1 "
        'Teka Prog
        If PrtTeka Then Temp = Temp & " And Apaket In ('4161','4162','4163','4164','4165','4166','4167','4168','4169')" Else Temp = Temp & " And Apaket Not In ('4161','4162','4163','4164','4165','4166','4167','4168','4169')"
        'Print Eid. Skopimotitas
        If PrtEidSkop Then Temp = Temp & " And AapodType In (9,10,11)"

        ' In ApdSel mode 1, AapodType 9, 10 and 11 rows pass only when their trimmed Apaket is 025
        ' or 047. All other types pass unchanged. When PrtEidSkop is set, this filter is skipped.
        If ApdSel = 1 And Not PrtEidSkop Then
            Temp = Temp & " And ((AapodType In (9,10,11) And (Ltrim(KinsApd.Apaket)='025' Or Ltrim(KinsApd.Apaket)='047')) Or (AapodType Not In (9,10,11)))"
        End If
        ' Any nonzero EpikTamOnly keeps only rows with Aepik=1. Value 2 also narrows Apaket below,
        ' and value 1 changes the sort order and the grouping rules further down.
        If EpikTamOnly <> 0 Then
            Temp = Temp & " And KinsApd.Aepik=1"
        End If
        'Σε αυτην την περίπτωση που τυπώνονται μόνο οι επικουρικοί, κάνουμε φίλτρο για τα προγραμμ. μέσων Eid. Προγ
        If EpikTamOnly = 2 Then
            ' This is a string comparison on the left-trimmed Apaket, so it only behaves like a
            ' numeric range for equal-width codes such as '023' through '042'.
            Temp = Temp & " And Ltrim(KinsApd.Apaket)>='023' And Ltrim(KinsApd.Apaket)<='042'"
        End If

        '-------------------------------------
        '------- Εκτύπωση Απλής Μίσθωσης -----
        If Not PrtFree Then
            ' The first clause keeps the single month Amon of year Etos. If Apod(0) contains the
            ' character 9 anywhere, the type test widens. For example, "1,2,9" gives
            ' "(KinsApd.AapodType In (1,2,9) Or KinsApd.AapdType=6)". Without a 9, the IIf
            ' supplies only the closing parenthesis.
            Temp = Temp & " And " _
              & "((KinsApd.Aetos=" & Etos & " And KinsApd.Amonth=" & Amon & " And " _
              & "(KinsApd.AapodType In (" & Apod(0) & ")" _
              & IIf(InStr(1, Apod(0), "9") <> 0, " Or KinsApd.AapdType=6)", ")") _
              & IIf(Trim(ErgSel) <> "", " And KinsApd.Ecode In (" & ErgSel & ")", "") _
              & " And Kins.Ksympl=0)"

            ' MetafDoro adds an Or clause pulling in extra rows: the previous December with types
            ' 2 and 11 when Amon is 1, or April of the same year with types 1 and 10 when Amon is
            ' 5. Other months add nothing.
            If MetafDoro Then
                If Amon = 1 Then
                    Temp = Temp _
                           & " Or (KinsApd.Aetos=" & Etos - 1 & " And KinsApd.Amonth=12" _
                           & " And KinsApd.AapodType In (2,11)" _
                           & IIf(Trim(ErgSel) <> "", " And KinsApd.Ecode In (" & ErgSel & ")", "") & " And Kins.Ksympl=0" _
                           & ")"
                ElseIf Amon = 5 Then
                    Temp = Temp _
                           & " Or (KinsApd.Aetos=" & Etos & " And KinsApd.Amonth=4" _
                           & " And KinsApd.AapodType In (1,10)" _
                           & IIf(Trim(ErgSel) <> "", " And KinsApd.Ecode In (" & ErgSel & ")", "") & " And Kins.Ksympl=0" _
                           & ")"
                End If
            End If
            ' This closes the outer parenthesis opened by " And " so that the Or clauses cannot
            ' escape the earlier filters.
            Temp = Temp & ")"
        Else
            '-------------------------------------------
            '--- Εκτύπωση Αθροίσματος Μίσθωσης Round ---
            Temp = Temp & " And (" _
              & "(KinsApd.Aetos=" & Etos & " And KinsApd.Amonth>=" & Amon & " And KinsApd.Amonth<=" & Emon & " And " _
              & "(KinsApd.AapodType In (" & Apod(0) & ")" _
              & IIf(InStr(1, Apod(0), "9") <> 0, " Or KinsApd.AapdType=6)", ")") _
              & IIf(Trim(ErgSel) <> "", " And KinsApd.Ecode In (" & ErgSel & ")", "") _
              & " And Kins.Ksympl=0)"

            ' The range mode applies the same MetafDoro clauses, but they are keyed only to Amon,
            ' the first month of the range.
            If MetafDoro Then
                If Amon = 1 Then
                    Temp = Temp _
                           & " Or (KinsApd.Aetos=" & Etos - 1 & " And KinsApd.Amonth=12" _
                           & " And KinsApd.AapodType In (2,11)" _
                           & IIf(Trim(ErgSel) <> "", " And KinsApd.Ecode In (" & ErgSel & ")", "") & " And Kins.Ksympl=0" _
                           & ")"
                ElseIf Amon = 5 Then
                    Temp = Temp _
                           & " Or (KinsApd.Aetos=" & Etos & " And KinsApd.Amonth=4" _
                           & " And KinsApd.AapodType In (1,10)" _
                           & IIf(Trim(ErgSel) <> "", " And KinsApd.Ecode In (" & ErgSel & ")", "") & " And Kins.Ksympl=0" _
                           & ")"
                End If
            End If
            Temp = Temp & ")"
        End If

        ' Single quotes in the company code are doubled so the code stays inside its string
        ' literal.
        Temp = Temp & " And KinsApd.Ccode='" & Replace(Trim(Comp), "'", "''") & "'"
        '-------------------------------------
        'Προσθέτουμε και τους 'Εργαζόμενους'
        If Aerg <> "" Or Eerg <> "" Or (Merg <> "" And Merg <> New String("*", 10)) Then
            ' The range is added as soon as any one of the three employee filters is given. A
            ' blank bound becomes an empty string and compares as the lowest value.
            Temp = Temp & " And KinsApd.Ecode>='" & Replace(Trim(Aerg), "'", "''") & "' And KinsApd.Ecode<='" & Replace(Trim(Eerg), "'", "''") & "'"
            ' A mask of ten asterisks counts as "no mask" and adds no Like test.
            If Merg <> "" And Merg <> New String("*", 10) Then Temp = Temp & " And KinsApd.Ecode Like '" & Replace(Trim(Merg), "'", "''") & "'"
        End If
        '--------------------------------------
        'Προσθέτουμε και τους 'Υποκαταστήματα'
        If Aypo <> "" Or Eypo <> "" Or (Mypo <> "" And Mypo <> New String("*", 4)) Then
            ' Same rule for Kins.Kypo, with a four-asterisk mask treated as empty.
            Temp = Temp & " And Kins.Kypo>='" & Replace(Trim(Aypo), "'", "''") & "' And Kins.Kypo<='" & Replace(Trim(Eypo), "'", "''") & "'"
            If Mypo <> "" And Mypo <> New String("*", 4) Then Temp = Temp & " And Kins.Kypo Like '" & Replace(Trim(Mypo), "'", "''") & "'"
        End If

        ' The grouping loops below compare each row with the next one. They only form correct
        ' groups because rows of one employee, month, Apaket and type arrive next to each other in
        ' this order. Mode EpikTamOnly=1 sorts by Adays instead of Apos, AapdType and AapodType.
        If EpikTamOnly <> 1 Then
            Temp = Temp & " Order By KinsApd.Ccode,Left(Ergaz.EariMhtr,10),KinsApd.Ecode,KinsApd.Aetos,KinsApd.Amonth,KinsApd.Apaket,KinsApd.Apos,KinsApd.AapdType,KinsApd.AapodType"
        Else
            Temp = Temp & " Order By KinsApd.Ccode,Left(Ergaz.EariMhtr,10),KinsApd.Ecode,KinsApd.Aetos,KinsApd.Amonth,KinsApd.Apaket,KinsApd.Adays"
        End If
        ' A static cursor gives a usable RecordCount and allows the MoveFirst and MovePrevious
        ' calls that the repeated passes need.
        TelT.Open(Temp, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        'Ενημέρωση Params πριν την Εκτύπωση
        With TelT
            If .RecordCount > 0 Then
                ' When field 2 of the first row is 2020, LoadDtComp runs for 2020 first. It then
                ' always runs for Etos, so the Etos call is the last one made.
                If .Fields(2).Value = 2020 Then Call LoadDtComp(.Fields(0).Value, 2020)
                Call LoadDtComp(.Fields(0).Value, Etos)

                MonTyp = True
                ApotPr = ""
                KinY = ""
                EergOld = ""
                Ypo = 0
                Eapd = 0
                EApodTypeOld = 0
                EapodTypeLast = 0
                E4690Old = ""
                EtyL = 0
                ELastApod = ""
                Ergosym = ""
                bo = 0
                bp = 0
                ApotExt = 0
                EitsMede = 0
                EyrEpik = 0
                ENpth = 0
                I = 0
                Do
                    If I <= 2 Then
                        SynolApod(I, 0) = 0
                        SynolApod(I, 1) = 0
                        SynolApod(I, 2) = 0
                    End If
                    SynolMon(I) = 0
                    SynolEpid(I) = 0
                    EpidMikto_Mon(I) = 0
                    I = I + 1
                Loop While I <= 3
                ' First pass: this only counts and sums; nothing is printed here.
                .MoveFirst()
                'Προσδιορισμός των σελίδων
                Do
                    ' The first row, or any change of field 1, counts one more employee in
                    ' EitsMede and clears that employee's month flags.
                    If EergOld <> Trim(.Fields(1).Value) Or EergOld = "" Then
                        EitsMede = EitsMede + 1
                        I = 0
                        Do
                            Apod_AllRath(I) = False
                            I += 1
                        Loop While I <= 11
                    End If
                    ' ENpth counts changes of the first ten characters of Ergaz.EariMhtr, the same
                    ' key the query sorts by. A change counts only when EypalOrom is at most 2,
                    ' Ikad is not "0810" and field 14 is not "210".
                    If KinY <> Trim(Mid(.Fields(.Fields.Count - 14).Value, 1, 10)) Or KinY = "" Then
                        If (.Fields(.Fields.Count - 37).Value <= 2 And .Fields(.Fields.Count - 26).Value <> "0810" And Trim(.Fields(14).Value) <> "210") Then
                            ENpth = ENpth + 1
                        End If
                    End If
                    EergOld = Trim(.Fields(1).Value)
                    KinY = Trim(Mid(.Fields(.Fields.Count - 14).Value, 1, 10))
                    If EpikTamOnly = 0 Then
                        ' And binds tighter than Or here, so the middle test reads as "field 5 is
                        ' neither 0 nor 10". Any listed change, or a month not yet flagged, adds a
                        ' block, but only on rows whose KposDec is 0.
                        If (Not Apod_AllRath(.Fields(3).Value - 1) Or .Fields(5).Value <> 0 And .Fields(5).Value <> 10 Or
                            ELastApod <> Trim(.Fields(16).Value) Or
                            Ergosym <> Trim(.Fields(17).Value) Or
                            E4690Old <> Trim(.Fields(14).Value) Or
                            EtyL <> .Fields(18).Value) And
                            .Fields(.Fields.Count - 41).Value = 0 Then
                            bo = bo + 1
                        End If
                        ' A month is flagged once it meets a row with field 5 = 10, or with field
                        ' 5 = 0 and Itsmede = 0. Later such rows of that month, with no other
                        ' change, then add no block.
                        Apod_AllRath(.Fields(3).Value - 1) = Apod_AllRath(.Fields(3).Value - 1) Or
                                                       (.Fields(5).Value = 0 And .Fields(.Fields.Count - 32).Value = 0) Or
                                                       .Fields(5).Value = 10
                    Else
                        'Έχω Επικουρικό ή είναι Αυτοτελής
                        If (Not Apod_AllRath(.Fields(3).Value - 1) And .Fields(6).Value <> 0 Or
                            ELastApod <> Trim(.Fields(16).Value) Or
                            Ergosym <> Trim(.Fields(17).Value) Or
                            .Fields(6).Value = 0 Or
                            E4690Old <> Trim(.Fields(14).Value)) And
                            .Fields(.Fields.Count - 41).Value = 0 Then
                            bo = bo + 1
                        End If
                        ' In the EpikTamOnly modes, a row whose field 6 is 0 always adds a block
                        ' when KposDec is 0. Only a nonzero field 6 flags the month.
                        Apod_AllRath(.Fields(3).Value - 1) = (Apod_AllRath(.Fields(3).Value - 1) Or .Fields(6).Value <> 0)
                    End If
                    Eapd = CByte(.Fields(3).Value)
                    E4690Old = Trim(.Fields(14).Value)
                    EtyL = CByte(.Fields(18).Value)
                    ELastApod = Trim(.Fields(16).Value)
                    Ergosym = Trim(.Fields(17).Value)

                    If MetafDoro Then
                        ' This remaps the carried-over rows so that Eapd - Amon is 0. A December
                        ' type-2 row fetched for Amon 1 is counted as month 1, and an April
                        ' type-10 row for Amon 5 is counted as month 5.
                        If (.Fields(4).Value = 2 Or .Fields(4).Value = 11) And .Fields(3).Value = 12 Then Eapd = 1
                        If (.Fields(4).Value = 1 Or .Fields(4).Value = 10) And .Fields(3).Value = 4 Then Eapd = 5
                    End If

                    ' Field 6 is left out of column 0 for the codes listed. "507." is compared
                    ' untrimmed, while the others are trimmed. It is also left out for Ikad
                    ' "0835", and for EypalOrom 4 when PrtTeka is set.
                    If .Fields(14).Value <> "507." And Trim(.Fields(14).Value) <> "025" And Trim(.Fields(14).Value) <> "071" And Trim(.Fields(14).Value) <> "2356" And Trim(.Fields(14).Value) <> "047" And Trim(.Fields(.Fields.Count - 26).Value) <> "0835" And
                       (.Fields(.Fields.Count - 37).Value <> 4 Or Not PrtTeka) Then
                        If Not PrtFree Then
                            ' Without PrtFree the query returns only month Amon plus the remapped
                            ' rows, so the row index Eapd - Amon comes out as 0 for them.
                            SynolApod(Eapd - Amon, 0) += .Fields(6).Value
                        Else
                            SynolApod(0, 0) += .Fields(6).Value
                        End If
                    End If
                    ' Field 8 enters column 1 for every code except 025 and 047.
                    If Trim(.Fields(14).Value) <> "025" And Trim(.Fields(14).Value) <> "047" Then
                        If Not PrtFree Then
                            SynolApod(Eapd - Amon, 1) += .Fields(8).Value
                        Else
                            SynolApod(0, 1) += .Fields(8).Value
                        End If
                    End If

                    If .Fields(4).Value >= 1 And .Fields(4).Value <= 3 Or .Fields(4).Value >= 10 And .Fields(4).Value <= 11 Then
                        If .Fields(14).Value <> "507." And Trim(.Fields(14).Value) <> "025" And Trim(.Fields(14).Value) <> "071" And Trim(.Fields(14).Value) <> "2356" And Trim(.Fields(14).Value) <> "047" And (.Fields(.Fields.Count - 37).Value <> 4 Or Not PrtTeka) Then
                            ' The IIf folds field 4 values onto slots 1..3. For example, 11 gives
                            ' 11 - 9 = 2 and 3 stays 3. The Ikad "0835" exclusion from column 0 is
                            ' not applied to these per-type sums.
                            SynolMon(IIf(.Fields(4).Value >= 10, .Fields(4).Value - 9, .Fields(4).Value)) += .Fields(6).Value
                        End If
                        If Trim(.Fields(14).Value) <> "025" And Trim(.Fields(14).Value) <> "047" Then
                            SynolEpid(IIf(.Fields(4).Value >= 10, .Fields(4).Value - 9, .Fields(4).Value)) += .Fields(8).Value
                        End If
                    Else
                        If .Fields(14).Value <> "507." And Trim(.Fields(14).Value) <> "025" And Trim(.Fields(14).Value) <> "071" And Trim(.Fields(14).Value) <> "2356" And Trim(.Fields(14).Value) <> "047" And (.Fields(.Fields.Count - 37).Value <> 4 Or Not PrtTeka) Then
                            SynolMon(0) += .Fields(6).Value
                        End If
                        If Trim(.Fields(14).Value) <> "025" And Trim(.Fields(14).Value) <> "047" Then
                            SynolEpid(0) += .Fields(8).Value
                        End If
                    End If


                    If Not PrtFree Then
                        ' Field 12 is subtracted only when EpikTamOnly is 0, which matches how
                        ' ErgosEp is summed in the grouping loops.
                        SynolApod(Eapd - Amon, 2) = SynolApod(Eapd - Amon, 2) + .Fields(9).Value + .Fields(10).Value - .Fields(11).Value - IIf(EpikTamOnly = 0, .Fields(12).Value, 0)
                    Else
                        SynolApod(0, 2) = SynolApod(0, 2) + .Fields(9).Value + .Fields(10).Value - .Fields(11).Value - IIf(EpikTamOnly = 0, .Fields(12).Value, 0)
                    End If

                    If .Fields(4).Value >= 1 And .Fields(4).Value <= 3 Or .Fields(4).Value >= 10 And .Fields(4).Value <= 11 Then
                        EpidMikto_Mon(IIf(.Fields(4).Value >= 10, .Fields(4).Value - 9, .Fields(4).Value)) = EpidMikto_Mon(IIf(.Fields(4).Value >= 10, .Fields(4).Value - 9, .Fields(4).Value)) + .Fields(9).Value + .Fields(10).Value - .Fields(11).Value - IIf(EpikTamOnly = 0, .Fields(12).Value, 0)
                    Else
                        EpidMikto_Mon(0) = EpidMikto_Mon(0) + .Fields(9).Value + .Fields(10).Value - .Fields(11).Value - IIf(EpikTamOnly = 0, .Fields(12).Value, 0)
                    End If
                    ' This running total is kept across all rows and employees and is handed only
                    ' to PrtSynod_Apd.
                    EyrEpik = EyrEpik + .Fields(11).Value + IIf(EpikTamOnly = 0, .Fields(12).Value, 0) 'Εργοδοτικές Εισφορές Ταμείων Επικουρικών

                    'Για 2014   Αυξησης.Ιστορικο.Συνολα
                    EmiPrt = 0
                    Synol = 0
                    synEpid = 0
                    ' This applies only to code 1720 when Etos is 2014 and Emon is 2. It resets
                    ' the three counters, calls SumPak1720 with the recordset, and adds whatever
                    ' it leaves in EmiPrt, Synol and synEpid to the same slots the normal sums
                    ' use.
                    If Trim(.Fields(14).Value) = "1720" And Etos = 2014 And Emon = 2 Then
                        Call SumPak1720(EApod, ErgsEpid, EmiPrt, Synol, synEpid, TelT)
                        Dim Row As Integer = If(PrtFree, 0, Eapd - Amon)
                        SynolApod(Row, 1) += EmiPrt 'Eργαζομενου Epikuriki Eisfora Tam. Epik.
                        SynolApod(Row, 2) = SynolApod(Row, 2) + Synol + synEpid ' Εργοδοτης Epikuriki Eisfora
                        SynolEpid(IIf(.Fields(4).Value >= 10, .Fields(4).Value - 9, .Fields(4).Value)) += EmiPrt
                        EpidMikto_Mon(IIf(.Fields(4).Value >= 10, .Fields(4).Value - 9, .Fields(4).Value)) = EpidMikto_Mon(IIf(.Fields(4).Value >= 10, .Fields(4).Value - 9, .Fields(4).Value)) + Synol + synEpid
                    End If
                    .MoveNext()
                Loop While Not .EOF

                ' Second pass: for each group it calls PrtOne or PrtOneSyn with MonTyp still True.
                ' Rows whose code is 025 or 047 are skipped here.
                .MoveFirst()
                Do
                    IInd = 0
                    EmiPrt = 0
                    Synol = 0
                    synEpid = 0
                    EpidPr = 0
                    ErgosEp = 0
                    EyrEpid = 0
                    EApodType = 0
                    EApod = ""
                    ErgsEpid = ""
                    If Trim(.Fields(14).Value) <> "025" And Trim(.Fields(14).Value) <> "047" Then
                        ApotPr = Trim(.Fields(1).Value)
                        Ypo = CShort(.Fields(2).Value)
                        Eapd = CByte(.Fields(3).Value)
                        EApodTypeOld = CByte(.Fields(5).Value)
                        E4690Old = Trim(.Fields(14).Value)
                        EtyL = CByte(.Fields(18).Value)
                        ' Starting from the group's first row, this sums fields 6 and 8 to 13 and
                        ' keeps the last non-blank fields 16 and 17. After each MoveNext it peeks
                        ' at the next row to decide whether the group ends.
                        Do
                            If .Fields(14).Value <> "507." Then IInd = IInd + .Fields(6).Value 'Σύνολο Πλήρωσης Μήνα
                            EmiPrt = EmiPrt + .Fields(8).Value 'Ημ.Πρτών Μήνα
                            Synol = Synol + .Fields(9).Value 'Συνολική Απόδ.
                            synEpid = synEpid + .Fields(10).Value 'Συνολ. Εργατ Εισφορ. Επικ.
                            EpidPr = EpidPr + .Fields(11).Value 'Εργοδοτ. Εισφορά Επικ.
                            If EpikTamOnly = 0 Then ErgosEp = ErgosEp + .Fields(12).Value 'Εργο. Εισφ. Ταμ. Επικ.
                            EyrEpid = EyrEpid + .Fields(13).Value 'Συν. Ειφορ. Ταμ. Επικ.
                            EApodType = CByte(.Fields(18).Value)
                            If Trim(.Fields(16).Value) <> "" Then EApod = .Fields(16).Value
                            If Trim(.Fields(17).Value) <> "" Then ErgsEpid = .Fields(17).Value
                            .MoveNext()
                            If Not .EOF Then
                                If EpikTamOnly <> 1 Then
                                    ' The next row starts a new group when any key changes (fields
                                    ' 1, 2, 3, 14, 18, trimmed 16 and 17, or 5). It also does so
                                    ' when its field 5 is 5 or 6, or is 0 with Itsmede 1, or when
                                    ' its field 4 is 9 or more. This means type 9+ rows never
                                    ' merge into the group before them.
                                    If ApotPr <> Trim(.Fields(1).Value) Or
                                        Ypo <> .Fields(2).Value Or
                                        Eapd <> .Fields(3).Value Or
                                        Trim(EApod) <> Trim(.Fields(16).Value) Or
                                        Trim(ErgsEpid) <> Trim(.Fields(17).Value) Or
                                        (EApodTypeOld <> .Fields(5).Value Or .Fields(5).Value = 5 Or .Fields(5).Value = 6 Or (.Fields(5).Value = 0 And .Fields(.Fields.Count - 32).Value = 1)) Or
                                        E4690Old <> Trim(.Fields(14).Value) Or
                                        EtyL <> .Fields(18).Value Or
                                        .Fields(4).Value >= 9 Then Exit Do
                                Else
                                    ' In mode EpikTamOnly=1 the field 5 and field 18 tests are
                                    ' dropped. Instead, the group also ends while IInd is still 0,
                                    ' so a zero-total start never absorbs a following row.
                                    If ApotPr <> Trim(.Fields(1).Value) Or
                                        Ypo <> .Fields(2).Value Or
                                        Eapd <> .Fields(3).Value Or
                                        Trim(EApod) <> Trim(.Fields(16).Value) Or
                                        Trim(ErgsEpid) <> Trim(.Fields(17).Value) Or
                                        IInd = 0 Or
                                        E4690Old <> Trim(.Fields(14).Value) Or
                                        .Fields(4).Value >= 9 Then Exit Do
                                End If
                            End If
                        Loop While Not .EOF
                        ' Stepping back leaves the cursor on the group's last row, which is the
                        ' row the print routines read. Without it, the outer MoveNext would skip
                        ' the first row of the next group.
                        If .EOF Then
                            .MoveLast()
                        Else
                            .MovePrevious()
                        End If


                        ' Groups whose last row has KposDec and KposMon both 0 go to PrtOne. Any
                        ' other group goes to PrtOneSyn, which also receives bp and bo.
                        If .Fields(.Fields.Count - 41).Value = 0 And .Fields(.Fields.Count - 40).Value = 0 Then
                            Call PrtOne(TelT, PrtAT, Etos, Emon, EApod, ErgsEpid, EmiPrt, Synol, synEpid, ApotExt, EpikTamOnly, BufPrt, EyrEpid, Epo, Epo2, MetafDoro, IInd, EpidPr, EApodType, ErgosEp, Eidos, MonTyp, SynolApod(0, 2), EpidMikto_Mon, PrtTeka)
                        Else
                            Call PrtOneSyn(TelT, PrtAT, Etos, Emon, EApod, ErgsEpid, EmiPrt, Synol, synEpid, ApotExt, BufPrt, EyrEpid, Epo, Epo2, MetafDoro, IInd, EpidPr, EApodType, ErgosEp, Eidos, bp, bo, MonTyp, SynolApod(0, 2), EpidMikto_Mon, PrtTeka)
                        End If
                    End If
                    .MoveNext()
                Loop While Not .EOF


                ' This turns the block count into the value the page routines compare with bp. For
                ' example, bo = 7 gives (7 - 1) / 2 = 3, then 3 + 2 = 5.
                bo = RoundNum((bo - 1) / 2, 0) + 2 'Για να φτιαξει το Trigono εκ νέου. Αλλιώς του ειναι το πρωτο pritup
                MonTyp = False
                ' Only ApdSel 0 and 1 open the print form, as an MDI child of Main. Mode 0 sets
                ' three 10-character title columns that line up with the padded key built into
                ' BufPrt.
                If ApdSel = 0 Then
                    PrtAT.MdiParent = Main
                    PrtAT.Show()
                    PrtAT.InitTitles("LbCompDt  ErgDt     KinDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ.")
                End If
                If ApdSel = 1 Then
                    PrtAT.MdiParent = Main
                    PrtAT.Show()
                    PrtAT.InitTitles("LbCompDt", "Εταιρεία")
                End If
                ' Stored in the module-level Duplex before any page routine runs.
                Duplex = DuplexPrt

                ApotExt = 0
                ApotPr = ""
                EergOld = ""
                Ypo = 0
                Eapd = 0
                EApodTypeOld = 0
                E4690Old = ""
                EtyL = 0
                EapodTypeLast = 0
                ELastApod = ""
                Ergosym = ""
                ' Third pass: it runs only when ApdSel is not 1. The Ika code and password come
                ' from the first row, since the query is limited to the single company Comp.
                If ApdSel <> 1 Then
                    .MoveFirst()
                    IkaCode = CStr(.Fields(.Fields.Count - 30).Value)
                    IkaPass = CStr(.Fields(.Fields.Count - 29).Value)
                    Do
                        ' The first-page routine runs at the start of any group that finds bp at
                        ' 0. ApdSel 0 prints it, and other values use the Put variant with BurnIt.
                        If bp = 0 Then
                            If ApdSel = 0 Then
                                Call PrtFrstPg_Apd(PrtAT, TelT, Etos, Amon, Emon, SynolApod, PrtFree, Eidos, bp, bo, PrtTeka)
                            Else
                                Call PutFrstPg_Apd(TelT, BurnIt, Etos, Amon, Emon, SynolApod, bp, Eidos, EpikTamOnly)
                            End If
                        End If
                        IInd = 0
                        EmiPrt = 0
                        Synol = 0
                        synEpid = 0
                        EpidPr = 0
                        ErgosEp = 0
                        EyrEpid = 0
                        EApodType = 0
                        EApod = ""
                        ErgsEpid = ""
                        ApotPr = Trim(.Fields(1).Value)
                        Ypo = CShort(.Fields(2).Value)
                        Eapd = CByte(.Fields(3).Value)
                        EApodTypeOld = CByte(.Fields(5).Value)
                        E4690Old = Trim(.Fields(14).Value)
                        EtyL = CByte(.Fields(18).Value)
                        Do
                            If .Fields(14).Value <> "507." Then IInd = IInd + .Fields(6).Value 'Σύνολο Πλήρωσης Μήνα
                            EmiPrt = EmiPrt + .Fields(8).Value 'Ημ.Πρτών Μήνα
                            Synol = Synol + .Fields(9).Value 'Συνολική Απόδ.
                            synEpid = synEpid + .Fields(10).Value 'Συνολ. Εργατ Εισφορ. Επικ.
                            EpidPr = EpidPr + .Fields(11).Value 'Εργοδοτ. Εισφορά Επικ.
                            If EpikTamOnly = 0 Then ErgosEp = ErgosEp + .Fields(12).Value 'Εργο. Εισφ. Ταμ. Επικ.
                            EyrEpid = EyrEpid + .Fields(13).Value 'Συν. Ειφορ. Ταμ. Επικ.
                            EApodType = CByte(.Fields(18).Value)
                            If Trim(.Fields(16).Value) <> "" Then EApod = .Fields(16).Value
                            If Trim(.Fields(17).Value) <> "" Then ErgsEpid = .Fields(17).Value
                            .MoveNext()
                            If Not .EOF Then
                                If EpikTamOnly <> 1 Then
                                    If ApotPr <> Trim(.Fields(1).Value) Or
                                        Ypo <> .Fields(2).Value Or
                                        Eapd <> .Fields(3).Value Or
                                        Trim(EApod) <> Trim(.Fields(16).Value) Or
                                        Trim(ErgsEpid) <> Trim(.Fields(17).Value) Or
                                        (EApodTypeOld <> .Fields(5).Value Or .Fields(5).Value = 5 Or .Fields(5).Value = 6 Or (.Fields(5).Value = 0 And .Fields(.Fields.Count - 32).Value = 1)) Or
                                        E4690Old <> Trim(.Fields(14).Value) Or
                                        EtyL <> .Fields(18).Value Or
                                        .Fields(4).Value >= 9 Then Exit Do
                                Else
                                    If ApotPr <> Trim(.Fields(1).Value) Or
                                        Ypo <> .Fields(2).Value Or
                                        Eapd <> .Fields(3).Value Or
                                        Trim(EApod) <> Trim(.Fields(16).Value) Or
                                        Trim(ErgsEpid) <> Trim(.Fields(17).Value) Or
                                        IInd = 0 Or
                                        E4690Old <> Trim(.Fields(14).Value) Or
                                        .Fields(4).Value >= 9 Then Exit Do
                                End If
                            End If
                        Loop While Not .EOF
                        If .EOF Then
                            .MoveLast()
                        Else
                            .MovePrevious()
                        End If
                        ' This builds the fixed-width key line. It has field 0 padded to 47, then
                        ' fields 0 and 1 padded to 10 each, then spaces that bring those 20
                        ' characters up to 47, then fields 0 and 1 again, field 2, field 3 as two
                        ' digits (4 becomes "04", 12 stays "12") and field 4.
                        BufPrt = .Fields(0).Value & New String(Chr(32), 47 - Len(.Fields(0).Value)) &
                                 .Fields(0).Value & New String(Chr(32), 10 - Len(.Fields(0).Value)) &
                                 .Fields(1).Value & New String(Chr(32), 10 - Len(.Fields(1).Value)) &
                                 New String(Chr(32), 47 - Len(.Fields(0).Value & New String(Chr(32), 10 - Len(.Fields(0).Value)) &
                                 .Fields(1).Value & New String(Chr(32), 10 - Len(.Fields(1).Value)))) &
                                 .Fields(0).Value & New String(Chr(32), 10 - Len(.Fields(0).Value)) &
                                 .Fields(1).Value & New String(Chr(32), 10 - Len(.Fields(1).Value)) & CStr(.Fields(2).Value) &
                                 IIf(.Fields(3).Value <= 9, "0", "") & CStr(.Fields(3).Value) & CStr(.Fields(4).Value)
                        If ApdSel = 0 Then
                            ' Codes 025 and 047 always take PrtOne here, even with nonzero KposDec
                            ' or KposMon. In the second pass those rows were not sent at all.
                            If (.Fields(.Fields.Count - 41).Value = 0 And .Fields(.Fields.Count - 40).Value = 0) Or Trim(.Fields(14).Value) = "025" Or Trim(.Fields(14).Value) = "047" Then
                                Call PrtOne(TelT, PrtAT, Etos, Emon, EApod, ErgsEpid, EmiPrt, Synol, synEpid, ApotExt, EpikTamOnly, BufPrt, EyrEpid, Epo, Epo2, MetafDoro, IInd, EpidPr, EApodType, ErgosEp, Eidos, MonTyp, SynolApod(0, 2), EpidMikto_Mon, PrtTeka)
                                ' And binds tighter than Or, so the marked line is written when
                                ' ApotExt is 2, or when ApotExt is 1 on bp 1. ApotExt is then
                                ' cleared so the mark is not repeated.
                                If bp = 1 And ApotExt = 1 Or ApotExt = 2 Then
                                    ApotExt = 0
                                    PrtAT.PutLine(Lin(0) & "0#   ", BufPrt)
                                    ' PrtCommon2 is skipped when bp + 1 equals bo.
                                    If bp + 1 <> bo Then Call PrtCommon2(TelT, PrtAT, Amon, Emon, Etos, bp, bo)
                                Else
                                    PrtAT.PutLine(Lin(0) & "0    ", BufPrt)
                                End If
                            Else
                                Call PrtOneSyn(TelT, PrtAT, Etos, Emon, EApod, ErgsEpid, EmiPrt, Synol, synEpid, ApotExt, BufPrt, EyrEpid, Epo, Epo2, MetafDoro, IInd, EpidPr, EApodType, ErgosEp, Eidos, bp, bo, MonTyp, SynolApod(0, 2), EpidMikto_Mon, PrtTeka)
                            End If
                        Else
                            ' Values of ApdSel other than 0 use the same split between PutOne and
                            ' PutOneSyn, including the 025/047 rule.
                            If (.Fields(.Fields.Count - 41).Value = 0 And .Fields(.Fields.Count - 40).Value = 0) Or Trim(.Fields(14).Value) = "025" Or Trim(.Fields(14).Value) = "047" Then
                                Call PutOne(TelT, EergOld, Etos, Emon, EApod, ErgsEpid, EmiPrt, Synol, synEpid, EpikTamOnly, EyrEpid, Epo, Epo2, MetafDoro, IInd, EpidPr, EApodType, ErgosEp, Eidos, PrtTeka)
                            Else
                                Call PutOneSyn(TelT, EergOld, Etos, Emon, EApod, ErgsEpid, EmiPrt, Synol, synEpid, EyrEpid, Epo, Epo2, MetafDoro, IInd, EpidPr, EApodType, ErgosEp, Eidos, PrtTeka)
                            End If

                        End If
                        .MoveNext()
                    Loop While Not .EOF

                End If
                If ApdSel <> 1 Then
                    'Κώδικας Αναλυτικής
                    If .EOF Then .MoveLast()
                    If ApdSel = 0 Then
                        Call PrtLastPg_Apd(PrtAT, TelT, ApotExt, Etos, Amon, Emon, bp, bo)
                    Else
                        Call PutLastPg_Apd(TelT, BurnIt, STS, Etos, Amon, Emon, PrtTeka)
                    End If
                Else
                    ' Mode 1 skips the per-group passes and prints one summary from the totals
                    ' gathered in the first pass.
                    Call PrtSynod_Apd(PrtAT, TelT, PrtAll, Etos, Amon, Emon, SynolApod, EpidMikto_Mon, SynolMon, SynolEpid, ENpth, EitsMede, EyrEpik, Eidos, PrtEidSkop, PrtTeka)
                End If
                ' Only the two on-screen modes lay out the 80-column print form and build its
                ' pages.
                If ApdSel <= 1 Then
                    PrtAT.FixTitles(New String(Chr(32), 80) & "|", 0, True)
                    PrtAT.Initprint(80, 1, 0, 0, False, False, False)
                    PrtAT.PictPages()
                End If
            Else
                ' An empty result shows message 18 and prints nothing.
                ErrMess(18)
            End If
        End With
        GoTo Exit_
Err_:
        ' Error 71 offers Retry. Resume then re-runs the statement that failed, while Cancel falls
        ' through to Exit_.
        If Err.Number = 71 Then
            If MsgBox("Το Drive δεν είναι έτοιμο.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Retry Then
                Resume
            End If
        Else
            ' Any other error shows its description and then falls through to Exit_.
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
Exit_:
        ' The recordset is closed only if it actually opened, because an error can arrive before
        ' or during Open.
        If TelT.State <> ObjectStateEnum.adStateClosed Then TelT.Close()
        TelT = Nothing
        On Error GoTo 0
    End Sub
End Module
