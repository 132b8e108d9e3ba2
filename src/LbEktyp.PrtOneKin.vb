' Prints one insured person's record from the current recordset row as a block of fixed-width text
' lines. The block covers identification, payroll period, employment dates, earnings-type code and
' money totals. Each line is padded to 80 characters, followed by a five-character marker and sent
' to Prt: "0    " marks a plain line and "0#   " marks the line that closes a page. The slot M
' selects which entry of the per-person sum arrays is printed, and it also steers the package, the
' dates and the earnings-type code. Text is built in the shared Lin(0) and Wstr. FixKad,
' FixCodEid, FixEidAsf and FixCodKin receive working values by reference before those values are
' printed. OneCnt, passed in and out, decides when a page is closed and PrtCommon2 is called.
Partial Module LbEktyp
    ''' <summary>
    ''' Reads whatever row RstRslt is positioned on, so the caller must position it first. Many
    ''' columns are addressed as Fields.Count minus an offset, which counts them from the last
    ''' column; they shift if columns are added or removed at the end of the query. Other columns
    ''' use fixed indices from the front.
    ''' </summary>
    Private Sub PrtOneKin(ByRef RstRslt As Adodb.Recordset, ByRef Prt As Lbprint, ByVal FixSums As Boolean, _
                          ByRef SynDates() As Date, ByRef M As Byte, ByRef Keys As String, ByRef Etos As Integer,
                          ByRef Emon As Byte, ByRef OneCnt As Short, ByRef Ekyriak As Byte, ByRef CodEid As String,
                          ByRef Eidasf As String, ByRef MetafDoro As Boolean, ByRef PageNo As Integer, _
                          ByRef PageTot As Integer, ByRef SynDays() As Byte, ByRef SynApod() As Integer, _
                          ByRef SynErgaz() As Integer, ByRef SynErgod() As Integer, ByRef SynEee() As Integer, _
                          ByRef SynMee() As Integer, ByRef SynPos() As Integer, ByRef InPerD As Boolean, _
                          ByVal Paket As String, ByVal PrtTeka As Boolean)
        ' Both dates are set to OLE Automation value 0, which the date tests below treat as unset,
        ' and the pair is handed to every FixCodKin call.
        Dim KSAux(1) As Date
        Dim i As Short, CodKin As String

        KSAux(0) = Date.FromOADate(0)
        KSAux(1) = Date.FromOADate(0)
        ' Counts records printed on the current page; the last line of this block checks it to
        ' decide whether the page closes.
        OneCnt = OneCnt + 1
        ' Separator line of 80 spaces with the plain marker, sent with an empty key instead of
        ' Keys.
        Prt.PutLine(New String(Space(1), 80) & "0    ", "")
        Lin(0) = "ΑΡ.ΠΑΡΑΡΤ./ΚΑΔ:      "
        ' Branch number, zero-padded to four characters, so "12" becomes "0012/". A value longer
        ' than four makes the padding count negative, and the String constructor then throws.
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 21).Value)
        Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr & "/"
        ' An empty package string is passed when M is 0 and slot-0 earnings are nonzero, or when M
        ' is 1 and slot-0 earnings are zero; otherwise Paket is passed. After the call, whatever
        ' Wstr holds is padded and printed as the activity code.
        FixKad(RstRslt, IIf((M = 0 And SynApod(0) <> 0) Or (M = 1 And SynApod(0) = 0), "", Paket), Wstr)
        Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
        ' Every line is padded to exactly 80 characters. A label plus value longer than 80 makes
        ' the count negative and throws, so each value must fit.
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----Αριθμός Μητρώου ΙΚΑ
        Lin(0) = "ΑΡΙΘΜ.ΜΗΤΡΩΟΥ.ΑΣΦ:   "
        ' Joins up to 10 characters of one column with up to 5 of another, cuts the result at the
        ' first "*", and zero-pads it to 15. For example, "123456" and "7" give "1234567", printed
        ' as "000000001234567".
        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 10)) & _
               Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 36).Value, 1, 5))
        i = InStr(1, Wstr, "*")
        If i <> 0 Then Wstr = Left$(Wstr, i - 1)
        Lin(0) = Lin(0) & New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        Lin(0) = "Α.Μ.Κ.Α:             "
        ' Zero-padded to 11 characters, with the same overflow rule as above.
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value)
        Lin(0) = Lin(0) & New String("0", 11 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        Lin(0) = "ΕΠΩΝΥΜΟ:             " & RstRslt.Fields(RstRslt.Fields.Count - 20).Value
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        Lin(0) = "ΟΝΟΜΑ:               " & RstRslt.Fields(RstRslt.Fields.Count - 19).Value
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        Lin(0) = "ONOMA ΠΑΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 18).Value
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        Lin(0) = "ΟΝΟΜΑ ΜΗΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 17).Value
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        ' Expects the birth column as day, month, year text: characters 1-2, 3-4 and 5-8 are
        ' joined with slashes without any date parsing.
        Lin(0) = "ΗΜ/ΝΙΑ ΓΕΝΝΗΣΗΣ:     " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 1, 2) & "/" & _
                 Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 3, 2) & "/" & _
                 Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 5, 4)
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----Α.Φ.Μ
        Lin(0) = "Α.Φ.Μ.:              " & Left$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 9)
        ' The tax number above keeps only its first nine characters; Left$ returns a shorter value
        ' whole.
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        ' Any nonzero flag prints ΝΑΙ and zero prints ΟΧΙ; the next line follows the same rule for
        ' its column.
        Lin(0) = "ΠΛΗΡΕΣ ΩΡΑΡΙΟ:       " & IIf(RstRslt.Fields(RstRslt.Fields.Count - 23).Value = 0, "ΟΧΙ", "ΝΑΙ")
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        Lin(0) = "ΟΛΕΣ ΟΙ ΕΡΓΑΣΙΜΕΣ:   " & IIf(RstRslt.Fields(RstRslt.Fields.Count - 22).Value = 0, "ΟΧΙ", "ΝΑΙ")
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        ' The Sunday count is shown only for slot 0; other slots always print 0.
        Lin(0) = "ΚΥΡΙΑΚΕΣ:        :   " & IIf(M = 0, CStr(Ekyriak), "0")
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        ' Uses the same package rule as the FixKad call. CodEid must be filled here before
        ' FixEidAsf, which takes it as input.
        FixCodEid(RstRslt, IIf((M = 0 And SynApod(0) <> 0) Or (M = 1 And SynApod(0) = 0), "", Paket), CodEid)
        Lin(0) = "ΚΩΔΙΚΌΣ ΕΙΔΙΚΟΤΗΤΑΣ: " & CodEid
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        FixEidAsf(RstRslt, Eidasf, CodEid)
        '-----Ειδικό Περιστατικό Ασφάλισης
        Lin(0) = "ΕΙΔ.ΠΕΡΙΠΤ.ΑΣΦΑΛ.:   "
        ' The insurance case is printed when field 15 is 0, or when it is 1 and Eidasf is none of
        ' 09, 22, 43, 52. Any other field-15 value leaves the label blank, and a package column of
        ' "4172" blanks it even when the test passes.
        If RstRslt.Fields(15).Value = 0 Or _
           (Eidasf <> "09" And Eidasf <> "22" And Eidasf <> "43" And Eidasf <> "52" And _
            RstRslt.Fields(15).Value = 1) Then _
                Lin(0) = Lin(0) & IIf(Trim(RstRslt.Fields(14).Value) <> "4172", Eidasf, "")
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----Κωδικός Πακέτου Καλύψεων ....        ΟΑΕΕ (75)
        If (RstRslt.Fields(RstRslt.Fields.Count - 44).Value >= 1 And RstRslt.Fields(RstRslt.Fields.Count - 44).Value <= 3) And _
           RstRslt.Fields(5).Value = 0 Then
            ' Paket replaces the stored package only when the column at Count-44 is 1 to 3, field
            ' 5 is 0, and the slot is 2 or is 1 with nonzero slot-0 earnings. And binds tighter
            ' than Or, so this reads (M = 1 And ...) Or M = 2.
            If M = 1 And SynApod(0) <> 0 Or _
               M = 2 Then
                Lin(0) = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:      " & Paket
            Else
                ' A stored package ending in "." is cut to its first three characters, so "025."
                ' prints as "025".
                Lin(0) = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:      " & IIf(Right(RstRslt.Fields(14).Value, 1) = ".", Left$(RstRslt.Fields(14).Value, 3), RstRslt.Fields(14).Value)
            End If
        Else
            Lin(0) = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:      " & IIf(Right(RstRslt.Fields(14).Value, 1) = ".", Left$(RstRslt.Fields(14).Value, 3), RstRslt.Fields(14).Value)
        End If
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        ' Field 3 is printed as the month and field 2 as the year. With MetafDoro set and field 4
        ' in {1, 10}, a month of 4 is shown as 5. With field 4 in {2, 11}, a month of 12 is shown
        ' as 1 with Etos as the year. Every other case prints the stored pair.
        If MetafDoro And (RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 2 Or RstRslt.Fields(4).Value = 10 Or RstRslt.Fields(4).Value = 11) Then
            If RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 10 Then
                If RstRslt.Fields(3).Value = 4 Then Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     5/" & RstRslt.Fields(2).Value _
                                          Else Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & _
                                                        RstRslt.Fields(3).Value & "/" & _
                                                        RstRslt.Fields(2).Value
            End If
            If RstRslt.Fields(4).Value = 2 Or RstRslt.Fields(4).Value = 11 Then
                If RstRslt.Fields(3).Value = 12 Then Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     1/" & CStr(Etos) _
                                                   Else Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & _
                                                                 RstRslt.Fields(3).Value & "/" & _
                                                                 RstRslt.Fields(2).Value
            End If
        Else
            Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & RstRslt.Fields(3).Value & "/" & RstRslt.Fields(2).Value
        End If
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        ' A date with OLE Automation value 0 counts as unset and leaves the value blank. For
        ' field-5 kinds 0, 3 and 10, slot 0 prefers SynDates(2); failing that, it prints the first
        ' of Emon/Etos when SynDates(0) is set and not on day 1. Other slots take SynDates(2) only
        ' if it is later than SynDates(0), else SynDates(0). Other kinds print SynDates(2) alone.
        Lin(0) = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
        If RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10 Or RstRslt.Fields(5).Value = 3 Then
            If M = 0 Then
                ' New Date(Etos, Emon, 1) throws if Emon is outside 1 to 12 or Etos is not a valid
                ' year.
                If SynDates(2).ToOADate <> 0 Then Lin(0) = Lin(0) & Format(SynDates(2), "dd/MM/yyyy") _
                              Else If SynDates(0).Day <> 1 And SynDates(0).ToOADate <> 0 Then _
                                                 Lin(0) = Lin(0) & Format(New Date(Etos, Emon, 1), "dd/MM/yyyy")
            Else
                If SynDates(2).ToOADate <> 0 And SynDates(2) > SynDates(0) Then Lin(0) = Lin(0) & Format(SynDates(2), "dd/MM/yyyy") _
                              Else If SynDates(0).ToOADate <> 0 Then Lin(0) = Lin(0) & Format(SynDates(0), "dd/MM/yyyy")
            End If
        Else
            If SynDates(2).ToOADate <> 0 Then Lin(0) = Lin(0) & Format(SynDates(2), "dd/MM/yyyy")
        End If
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        ' Mirrors the start date. In slot 0 with field 3 equal to 6, a SynDates(0) on the 15th
        ' prints the 14th, one day earlier; otherwise SynDates(3) is printed if set. For other
        ' field-3 values, SynDates(3) is used only when it is earlier than SynDates(1), else
        ' SynDates(1). Other slots print SynDates(1), and kinds outside 0, 3, 10 print
        ' SynDates(3).
        Lin(0) = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
        If RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10 Or RstRslt.Fields(5).Value = 3 Then
            If M = 0 Then
                If RstRslt.Fields(3).Value = 6 Then
                    If SynDates(0).Day <> 1 And SynDates(0).ToOADate <> 0 Then _
                                Lin(0) = Lin(0) & Format(SynDates(0).AddDays(-1), "dd/MM/yyyy") _
                    Else If SynDates(3).ToOADate <> 0 Then _
                                Lin(0) = Lin(0) & Format(SynDates(3), "dd/MM/yyyy")
                Else
                    If SynDates(3).ToOADate <> 0 And SynDates(3) < SynDates(1) Then Lin(0) = Lin(0) & Format(SynDates(3), "dd/MM/yyyy") _
                                  Else If SynDates(1).ToOADate <> 0 Then Lin(0) = Lin(0) & Format(SynDates(1), "dd/MM/yyyy")

                End If
            Else
                If SynDates(1).ToOADate <> 0 Then Lin(0) = Lin(0) & Format(SynDates(1), "dd/MM/yyyy")
            End If
        Else
            If SynDates(3).ToOADate <> 0 Then Lin(0) = Lin(0) & Format(SynDates(3), "dd/MM/yyyy")
        End If
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)
        ' The three-digit earnings type depends on field 5 and, for several kinds, on slot M and
        ' InPerD. Codes passed through FixCodKin get a "0" prefix when two characters come back,
        ' so "04" becomes "004", while a three-character result is kept as it is. Field-5 values
        ' above 13 append nothing.
        Lin(0) = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      "
        Select Case RstRslt.Fields(5).Value
            Case 0
                Select Case M
                    Case 0
                        ' Code 01 applies when field 15 is 0, when characters 5-8 of either column
                        ' fall between "0011" and "0026", or when the package is one of the listed
                        ' codes; otherwise the fixed code 015 is used. The range test compares
                        ' text, so it assumes four digits with leading zeros.
                        If RstRslt.Fields(15).Value = 0 Or (Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4)) >= "0011" And _
                                                            Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4)) <= "0026") Or _
                            (Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) >= "0011" And _
                             Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) <= "0026") Or _
                            Trim(RstRslt.Fields(14).Value) = "4169" Or _
                            Trim(RstRslt.Fields(14).Value) = "4161" Or _
                            Trim(RstRslt.Fields(14).Value) = "4162" Or _
                            Trim(RstRslt.Fields(14).Value) = "4163" Or _
                            Trim(RstRslt.Fields(14).Value) = "4164" Or _
                            Trim(RstRslt.Fields(14).Value) = "4165" Or _
                            Trim(RstRslt.Fields(14).Value) = "4166" Or _
                            Trim(RstRslt.Fields(14).Value) = "4167" Or _
                            Trim(RstRslt.Fields(14).Value) = "4168" Or _
                            Trim(RstRslt.Fields(14).Value) = "565" Or _
                            Trim(RstRslt.Fields(14).Value) = "587" Or _
                            Trim(RstRslt.Fields(14).Value) = "561" Or _
                            Trim(RstRslt.Fields(14).Value) = "571" Or _
                            Trim(RstRslt.Fields(14).Value) = "586" Or _
                            Trim(RstRslt.Fields(14).Value) = "589" Or _
                            Trim(RstRslt.Fields(14).Value) = "590" Or _
                            Trim(RstRslt.Fields(14).Value) = "591" Then
                            CodKin = "01"
                            ' This branch passes SynApod(0) where the other kinds pass SynApod(M);
                            ' since M is 0 here, the value is the same.
                            FixCodKin(RstRslt, CodKin, SynApod(0), "", KSAux)
                            Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
                        Else
                            Lin(0) = Lin(0) & "015"
                        End If
                    Case 1
                        ' Slots 1 and 2 use fixed codes without FixCodKin, and InPerD picks one of
                        ' a pair. Kinds 1, 3 and 10 follow the same pattern.
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "068" Else _
                            Lin(0) = Lin(0) & "040"
                    Case 2
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "069" Else _
                            Lin(0) = Lin(0) & "060"
                End Select
            Case 1
                Select Case M
                    Case 0
                        CodKin = "04"
                        FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                        Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
                    Case 1
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "119" Else _
                            Lin(0) = Lin(0) & "121"
                    Case 2
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "120" Else _
                            Lin(0) = Lin(0) & "122"
                End Select
            Case 2
                Select Case M
                    Case 0
                        CodKin = "03"
                        FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                        Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
                    Case 1
                        ' For kind 2, both InPerD branches give the same code within each slot.
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "114" Else _
                            Lin(0) = Lin(0) & "114"
                    Case 2
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "115" Else _
                            Lin(0) = Lin(0) & "115"
                End Select
            Case 3
                Select Case M
                    Case 0
                        CodKin = "05"
                        FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                        Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
                    Case 1
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "070" Else _
                            Lin(0) = Lin(0) & "053"
                    Case 2
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "071" Else _
                            Lin(0) = Lin(0) & "054"
                End Select
            ' Kinds 4 to 9 and 11 to 13 ignore the slot's branching and always go through
            ' FixCodKin with SynApod(M).
            Case 4
                CodKin = "06"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
            Case 5
                CodKin = "07"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
            Case 6
                CodKin = "08"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
            Case 7
                ' Kind 7 starts from 09 when the slot's earnings are nonzero and from 17 when they
                ' are zero.
                If SynApod(M) <> 0 Then CodKin = "09" Else CodKin = "17"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
            Case 8
                CodKin = "10"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
            Case 9
                CodKin = "11"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
            ' Kind 10 reuses kind 0's slot-1 and slot-2 codes, but slot 0 starts from 13 without
            ' the field-15 and package tests.
            Case 10
                Select Case M
                    Case 0
                        CodKin = "13"
                        FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                        Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
                    Case 1
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "068" Else _
                            Lin(0) = Lin(0) & "040"
                    Case 2
                        If Not InPerD Then _
                            Lin(0) = Lin(0) & "069" Else _
                            Lin(0) = Lin(0) & "060"
                End Select
            Case 11
                CodKin = "14"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
            Case 12
                CodKin = "16"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
            Case 13
                CodKin = "12"
                FixCodKin(RstRslt, CodKin, SynApod(M), "", KSAux)
                Lin(0) = Lin(0) & IIf(Len(CodKin) = 2, ("0" & CodKin), CodKin)
        End Select
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----Ημέρες Ασφάλισης
        Lin(0) = "ΗΜΕΡΕΣ ΑΣΦΑΛΙΣΗΣ:    "
        ' Days are printed as 0 for packages 025, 071, 2356 and 047, for a Count-26 column of
        ' 0835, and when PrtTeka is set and the Count-37 column is 4. Otherwise SynDays(M) is
        ' printed, right-aligned in 15 spaces.
        If (Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "071" And _
            Trim(RstRslt.Fields(14).Value) <> "2356" And Trim(RstRslt.Fields(14).Value) <> "047" And _
            Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) <> "0835") And _
           (RstRslt.Fields(RstRslt.Fields.Count - 37).Value <> 4 Or Not PrtTeka) Then
            Wstr = SynDays(M)
        Else
            Wstr = "0"
        End If
        Lin(0) = Lin(0) & New String(Space(1), 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----Ημερομίσθιο
        Lin(0) = "ΗΜΕΡΟΜΙΣΘΙΟ:         "
        ' Amounts are stored in hundredths, so 523456 formats as 5,234.56 using the current
        ' culture's separators. A result longer than 15 characters becomes 15 asterisks, which
        ' keeps the padding count from going negative. The field is right-aligned in 15 characters
        ' plus one trailing space.
        Wstr = Format(RstRslt.Fields(7).Value / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)


        '-----Συνολικές Αποδοχές
        Lin(0) = "ΑΠΟΔΟΧΕΣ:            "
        ' Earnings are replaced by the literal "0,00" for packages 025 and 047.
        If Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" _
            Then Wstr = Format(SynApod(M) / 100, "###,###,##0.00") _
             Else Wstr = "0,00"
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)


        '-----Εισφορές ασφαλισμένου
        Lin(0) = "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:  "
        Wstr = Format(SynErgaz(M) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----Εισφορές εργοδότη
        Lin(0) = "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:   "
        ' Employer contributions are replaced by "0,00" only for package 025.
        If Trim(RstRslt.Fields(14).Value) <> "025" Then _
            Wstr = Format(SynErgod(M) / 100, "###,###,##0.00") _
            Else Wstr = "0,00"
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----Συνολικές εισφορές
        Lin(0) = "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:  "
        ' Adds SynErgod(M) directly, so for package 025 the total still includes the employer
        ' amount that printed as zero above. Integer addition that overflows throws.
        Wstr = Format((SynErgaz(M) + SynErgod(M)) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)


        '-----Σύνολο Επιδοτ. Εισπραιτών εργασ. Ασφαλιστική Εισφορά
        Lin(0) = "ΕΠΙΔΟΤ.ΑΣΦΑΛ.(ΠΟΣΟ): "
        Wstr = Format(SynEee(M) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----ΠΟΣΟΣΤΟ ΕΠΙΔΟΤΗΣΗΣ ΕΡΓΟΔ. ΑΣΦΑΛ. ΕΙΣΦΟΡΑΣ (Δ.Υ.17358/22-12-2020 Π-639.0/16)
        Lin(0) = "ΕΠΙΔΟΤΗΣΗ ΕΡΓΟΔ.(%): "
        ' Requires slot 0 or 1, a nonzero employer subsidy, field 2 of 2019 or later, and the two
        ' end-relative columns at 0 and 1; the fixed text 6,66 is then printed. Otherwise
        ' SynPos(M) is printed with two decimals, so 12 becomes 12.00, with no asterisk cap.
        If ((M = 0 Or M = 1) And SynMee(M) <> 0 And RstRslt.Fields(RstRslt.Fields.Count - 32).Value = 0 And _
            RstRslt.Fields(2).Value >= 2019 And RstRslt.Fields(2).Value >= 2019 And _
            RstRslt.Fields(RstRslt.Fields.Count - 38).Value = 1) Then
            Wstr = "6,66"
        Else
            Wstr = Format(SynPos(M), "##0.00")
        End If
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        Lin(0) = "ΕΠΙΔΟΤ.ΕΡΓΟΔ.(ΠΟΣΟ): "
        Wstr = Format(SynMee(M) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", Keys)

        '-----Καταβαλλόμενες εισφορές  (Συν.Εισφορών Εργοδ+Εργαζ. - Επιδοτ. Εργοδ. - Επιδοτ. ασφαλ.)
        Lin(0) = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΕΣ:     "
        ' Payable amount is employee plus employer contributions minus both subsidies. For
        ' example, 1000 + 2000 − 100 − 200 hundredths prints 27.00.
        Wstr = Format((SynErgaz(M) + SynErgod(M) - SynEee(M) - SynMee(M)) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Space(1), 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(Space(1), 80 - Len(Lin(0)))
        ' When FixSums is True, this last line is built but not sent to Prt, and OneCnt is not
        ' reset.
        If FixSums = False Then
            ' On page 1, a count of 1 closes the page; on any page, a count of 2 does. Closing
            ' resets OneCnt, marks the line "0#   " and calls PrtCommon2, unless PageNo + 1 equals
            ' PageTot. For example, on page 2 the first record leaves OneCnt at 1 and the second
            ' record closes the page.
            If (PageNo = 1 And OneCnt = 1) Or OneCnt = 2 Then
                OneCnt = 0
                Prt.PutLine(Lin(0) & "0#   ", Keys)
                If (PageNo + 1) <> PageTot Then _
                    PrtCommon2(RstRslt, Prt, Emon, Emon, Etos, PageNo, PageTot)
            Else
                Prt.PutLine(Lin(0) & "0    ", Keys)
            End If
        End If
    End Sub

End Module
