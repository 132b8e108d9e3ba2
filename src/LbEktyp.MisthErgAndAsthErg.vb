' Turns per-employee accumulated payroll figures into fixed-width text rows for an Lbprint report,
' and drives a per-employee sickness card report for one company. PrtErg0_MisthErg prints a
' detailed 25-row block with 12 monthly columns plus a year total. PrtErg1_MisthErg prints one
' condensed row per employee, adds that employee's figures into the YpoSum running totals and
' clears the work arrays. PrtSums_MisthErg then prints YpoSum as the totals row. I, J, Lin and
' Wstr are not declared in these routines, so they are module-level state that each routine
' overwrites.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports Access = Microsoft.Office.Interop.Access
Imports Outlook = Microsoft.Office.Interop.Outlook
Partial Module LbEktyp

    ''' <summary>
    ''' Prints one employee's detail block: 25 rows, each with an 11-character label, the 12 values
    ''' ErgSum(0..11, J) and a year total. It then prints the seven ErgRst figures and clears ErgSum
    ''' and ErgRst(0..6) so the next employee starts from zero.
    ''' </summary>
    Private Sub PrtErg0_MisthErg(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByVal Keys As String, ByRef ErgSum(,) As Integer, ByRef ErgRst() As Integer)
        Dim Ydu As Integer
        ' The cursor is moved back one row, or to the last row when it is already past the end,
        ' and the MoveNext at the end moves it forward again.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        For J = 0 To 24 'Εγγραφή περιλήψεων
            Select Case J
                Case 0
                    Lin(0) = "Ημ.Εργασ.  "
                Case 1
                    Lin(0) = "Ωρες Παρ/Απ"
                Case 2
                    Lin(0) = "Υπερ/σια   "
                Case 3
                    Lin(0) = "Επιπλ.Ωρες "
                Case 4
                    Lin(0) = "Υπερ.1,40  "
                Case 5
                    Lin(0) = "Υπερ.1,60  "
                Case 6
                    Lin(0) = "Υπερ.1,80  "
                Case 7
                    Lin(0) = "Λοιπες     "
                Case 8
                    Lin(0) = "Νυχτερινά  "
                Case 9
                    Lin(0) = "Υπερ.Νυχτ. "
                Case 10
                    Lin(0) = "Συντ/στης  "
                Case 11
                    Lin(0) = "Κυρ.Αργιες "
                Case 12
                    Lin(0) = "Υπ.Κυρ.Αργ "
                Case 13
                    Lin(0) = "Συντ/στης  "
                Case 14
                    Lin(0) = "Νυχ.Κ.Αργ. "
                Case 15
                    Lin(0) = "Υπ.Ν.Κ.Αργ "
                Case 16
                    Lin(0) = "Συντ/στης  "
                Case 17
                    Lin(0) = "Ημ.Ασθ.>3  "
                Case 18
                    Lin(0) = "Ημ.Ασθ.<=3 "
                Case 19
                    Lin(0) = "Επιδότηση  "
                Case 20
                    Lin(0) = "Αναδρομικά "
                Case 21
                    Lin(0) = "Πριμ       "
                Case 22
                    Lin(0) = "Προκ/λες   "
                Case 23
                    Lin(0) = "Δανειο     "
                Case 24
                    Lin(0) = "Προσ.Δώρων "
            End Select
            ' Ydu collects the 12 monthly values of row J for the year-total column.
            Ydu = 0
            For I = 0 To 11
                Ydu = Ydu + ErgSum(I, J)
                ' Values are stored as scaled integers. Rows 0–1 are divided by 1000, rows 17–18
                ' (Case Else) by 10 and the rest by 100; for example, 12345 prints as 12.345 in
                ' row 0, 123.45 in row 2 and 1234.5 in row 17.
                Select Case J
                    Case 0, 1
                        Wstr = VB.Format(ErgSum(I, J) / 1000, "####0.000")
                        ' A formatted value longer than the 8-character cell is replaced by eight
                        ' asterisks, so the columns never shift; for example, 123456789 in row 0
                        ' gives 123456.789, which is 10 characters long.
                        If VB.Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
                    Case 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 19, 20, 21, 22, 23, 24
                        Wstr = VB.Format(ErgSum(I, J) / 100, "#####0.00")
                        If VB.Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
                    Case Else
                        Wstr = VB.Format(ErgSum(I, J) / 10, "######0.0")
                        If VB.Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
                End Select
                ' The value is right-aligned in 8 characters and followed by a space, so each
                ' month takes 9 characters.
                Wstr = New String(" "c, 8 - VB.Len(Wstr)) + Wstr
                Lin(0) = Lin(0) + Wstr + " "
            Next
            Wstr = ""
            ' Rows 10, 13 and 16 leave the total cell blank; it is still padded to 9 spaces below,
            ' so the row keeps its width.
            If Not (J = 10 Or J = 13 Or J = 16) Then
                Select Case J
                    Case 0, 1
                        Wstr = VB.Format(Ydu / 1000, "####0.000")
                        If VB.Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
                    Case 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 19, 20, 21, 22, 23, 24
                        Wstr = VB.Format(Ydu / 100, "#####0.00")
                        If VB.Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
                    Case Else
                        Wstr = VB.Format(Ydu / 10, "######0.0")
                        If VB.Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
                End Select
            End If
            Wstr = New String(" "c, 9 - VB.Len(Wstr)) + Wstr
            Lin(0) = Lin(0) + Wstr
            ' The layout is 11 + 12×9 + 9 = 128 characters, padded to 129 before the 5-character
            ' control suffix that PutLine receives.
            Lin(0) = Lin(0) + New String(" ", 129 - Len(Lin(0)))
            ' Only rows 1, 7, 10, 13, 16, 19 and 24 get the "2^" suffix; all other rows get "2".
            If J = 1 Or J = 7 Or J = 10 Or J = 13 Or J = 16 Or J = 19 Or J = 24 Then
                Prt.PutLine((Lin(0)) + "2^   ", Keys)
            Else
                Prt.PutLine((Lin(0)) + "2    ", Keys)
            End If
        Next
        ' This header names the seven ErgRst values printed on the next line, and each label sits
        ' over one 9-character cell.
        Lin(0) = "Ημερ./Μην.   Δ.Π.     Δ.Χ.     Ε.Α.    Aπ.Αδ.  Απ.Απολ. Αδ.Ληφθ.   Μ.Λ.   "
        Lin(0) = Lin(0) + New String(" ", 129 - Len(Lin(0)))
        Prt.PutLine((Lin(0)) + "2^   ", Keys)
        Lin(0) = "           "
        ' Every ErgRst entry is divided by 1000 with three decimals, the same as rows 0–1 above.
        For I = 0 To 6
            Wstr = VB.Format(ErgRst(I) / 1000, "####0.000")
            If VB.Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
            Wstr = New String(" "c, 8 - VB.Len(Wstr)) + Wstr
            Lin(0) = Lin(0) + Wstr + " "
        Next
        Lin(0) = Lin(0) + New String(" ", 129 - Len(Lin(0)))
        Prt.PutLine((Lin(0)) + "2#   ", Keys)
        'Εκτελείται για κάθε Ημερολογ.Υπάλληλο
        RstRslt.MoveNext()
        ' Clearing has to happen after printing. ErgSum and ErgRst are ByRef, so the caller's
        ' arrays are reset for the next employee.
        For I = 0 To 11
            For J = 0 To 24
                ErgSum(I, J) = 0
            Next J
            If I <= 6 Then ErgRst(I) = 0
        Next I
    End Sub

    ''' <summary>
    ''' Prints one summary row per employee: the name, then the year totals of 16 of the 25
    ''' categories. It then adds every ErgSum cell into YpoSum and clears ErgSum and ErgRst(0..6).
    ''' </summary>
    Private Sub PrtErg1_MisthErg(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByVal Keys As String, ByRef ErgSum(,) As Integer, ByRef YpoSum() As Integer, ByRef ErgRst() As Integer)
        Dim Ydu As Integer
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' Fields 6 and 7 are read from the row just before the cursor, which the line above
        ' selects.
        Lin(0) = VB.Trim(RstRslt.Fields(6).Value) + " " + VB.Trim(RstRslt.Fields(7).Value)
        ' The name cell is always 31 characters: longer text is cut to 30 plus a space, and
        ' shorter text is padded.
        If VB.Len(Lin(0)) > 30 Then Lin(0) = VB.Mid(Lin(0), 1, 30) + " " Else Lin(0) = Lin(0) + New String(" "c, 31 - VB.Len(Lin(0)))
        ' ErgRst(5) is folded into month 0 of category 0 before totals are taken. Because of this,
        ' the printed day total and the YpoSum accumulation below both include it.
        ErgSum(0, 0) = ErgSum(0, 0) + ErgRst(5)
        For J = 0 To 24
            ' Only categories 0–9, 11, 12, 14, 15, 17 and 18 are printed. With a 31-character
            ' name, 9 characters for J=0 and 8 for each of the other 15, the row fills exactly 160
            ' characters.
            If J <= 9 Or J = 11 Or J = 12 Or J = 14 Or J = 15 Or J = 17 Or J = 18 Then
                Ydu = 0
                For I = 0 To 11
                    Ydu = Ydu + ErgSum(I, J)
                Next
                Select Case J
                    Case 0
                        Wstr = VB.Format(Ydu / 1000, "####0.000")
                        If VB.Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
                    Case 1
                        Wstr = VB.Format(Ydu / 1000, "####0.000")
                        If VB.Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
                    Case 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 19, 20, 21, 22, 23, 24
                        Wstr = VB.Format(Ydu / 100, "#####0.00")
                        If VB.Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
                    Case Else
                        Wstr = VB.Format(Ydu / 10, "######0.0")
                        If VB.Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
                End Select
                ' Category 0 gets an 8-character cell and all others get 7, each followed by a
                ' space; PrtSums_MisthErg uses the same widths so the totals line up.
                If J = 0 Then Wstr = New String(" "c, 8 - VB.Len(Wstr)) + Wstr Else Wstr = New String(" "c, 7 - VB.Len(Wstr)) + Wstr
                Lin(0) = Lin(0) + Wstr + " "
            End If
        Next
        Lin(0) = Lin(0) + New String(" ", 160 - Len(Lin(0)))
        Prt.PutLine((Lin(0)) + "3    ", Keys) 'Εκτύπωση γραμμής ΥΠΑΛΛΗΛΟΥ

        ' YpoSum is only ever added to here and is never cleared. Its caller decides when a totals
        ' run starts and prints it with PrtSums_MisthErg.
        For I = 0 To 11 ' Αθροίσεις και μηδενισμός
            For J = 0 To 24
                YpoSum(J) = YpoSum(J) + ErgSum(I, J)
                ErgSum(I, J) = 0
            Next
            If I <= 6 Then ErgRst(I) = 0
        Next I

        'Εκτελείται για κάθε Ημερολογ.Υπάλληλο
        RstRslt.MoveNext()

    End Sub

    ''' <summary>
    ''' Prints a separator line of 160 blanks, then the YpoSum totals, using the same column subset,
    ''' scaling and widths as PrtErg1_MisthErg.
    ''' </summary>
    Private Sub PrtSums_MisthErg(ByRef Prt As Lbprint, ByVal Keys As String, ByRef YpoSum() As Integer) 'Εκτύπωση Αθροισμάτων
        Prt.PutLine(New String(" "c, 160) + "3^   ", Keys) 'Εκτύπωση γραμμής αθροισμάτων
        ' 20 spaces plus the 11-character label make 31 characters, which matches the name cell of
        ' the employee rows, so every total sits under its column.
        Lin(0) = New String(" "c, 20) + "Συνολα     "
        'Εγγραφή ΑΘΡΟΙΣΜΑΤΩΝ
        For J = 0 To 24
            If J <= 9 Or J = 11 Or J = 12 Or J = 14 Or J = 15 Or J = 17 Or J = 18 Then 'Οι μη(0) άξονες δεν εκτυπώνονται
                Select Case J
                    Case 0
                        Wstr = VB.Format(YpoSum(J) / 1000, "####0.000")
                        If VB.Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
                    Case 1
                        Wstr = VB.Format(YpoSum(J) / 1000, "####0.000")
                        If VB.Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
                    Case 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 19, 20, 21, 22, 23, 24
                        Wstr = VB.Format(YpoSum(J) / 100, "#####0.00")
                        If VB.Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
                    Case Else
                        Wstr = VB.Format(YpoSum(J) / 10, "######0.0")
                        If VB.Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
                End Select
                If J = 0 Then Wstr = New String(" "c, 8 - VB.Len(Wstr)) + Wstr Else Wstr = New String(" "c, 7 - VB.Len(Wstr)) + Wstr
                Lin(0) = Lin(0) + Wstr + " "
            End If
        Next J
        Lin(0) = Lin(0) + New String(" ", 160 - Len(Lin(0)))
        Prt.PutLine((Lin(0)) + "3^   ", Keys)

    End Sub

    ''' <summary>
    ''' Builds the sickness card report for one company and year. It selects the matching employees,
    ''' prints the company line, then for each employee loads dates and prints that employee's rows
    ''' before setting the titles and paginating.
    ''' </summary>
    Public Sub PrtAsthErg(ByVal Comp As String, ByVal Etos As Short, ByVal Mon As Byte, ByVal ErgSql As String)
        Dim Prt As New Lbprint
        Dim RstEmf As New ADODB.Recordset
        Dim RstAsth As New ADODB.Recordset
        Dim Emf As String, KeysBase As String, EmfSave As String
        Dim AsthSave As String, ErgSave As String
        Dim AsthMhnas As Short()
        ' ReDim creates three zeroed Short elements; AsthMhnas(0) later appears in the report
        ' title.
        ReDim AsthMhnas(2) : AsthSave = "" : ErgSave = "" : EmfSave = ""

        ' Quotes inside the company code are doubled before it is placed in the SQL literal. The
        ' last two columns come from subqueries, so Cepon is always the final field.
        Emf = "Select Ccode,Ecode,Eepon,Eonoma,Eypalorom,Eplhres,Efull,Eweek," & _
              "(Select Oores From Orario Where Ergaz.Eorario=Orario.Ocode) As Ores," & _
              "(Select Cepon From Company Where Company.Ccode=Ergaz.Ccode) As Cepon " & _
              "From Ergaz Where Ccode='" & Replace(Trim(Comp), "'", "''") & "'"
        ' ErgSql is appended exactly as given, as an extra condition on the employee selection.
        If ErgSql <> "" Then Emf = Emf & " And " & ErgSql
        Emf = Emf & " And EypalOrom<=2 " & _
              "Order By Ergaz.Eepon"
        ' A static cursor is opened so that RecordCount holds the real row count for the empty
        ' check below.
        RstEmf.Open(Emf, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstEmf.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
            RstEmf.MoveFirst()
            ' The company name (the last field) is padded to 103 characters, the line width passed
            ' to Initprint later.
            Lin(0) = RstEmf.Fields(RstEmf.Fields.Count - 1).Value & New String(" ", 103 - Len(RstEmf.Fields(RstEmf.Fields.Count - 1).Value))
            Prt.PutLine((Lin(0)) + "1^   ", RstEmf.Fields(0).Value)
            Do
                ' KeysBase is two 47-character blocks. The first holds the company code; the
                ' second holds the company code padded to 10, the employee code padded to 10, then
                ' spaces.
                KeysBase = RstEmf.Fields(0).Value & New String(" ", 47 - Len(RstEmf.Fields(0).Value)) & RstEmf.Fields(0).Value & New String(" ", 10 - Len(RstEmf.Fields(0).Value)) & RstEmf.Fields(1).Value & New String(" ", 10 - Len(RstEmf.Fields(1).Value)) & New String(" ", 47 - Len(RstEmf.Fields(0).Value & New String(" ", 10 - Len(RstEmf.Fields(0).Value)) & RstEmf.Fields(1).Value & New String(" ", 10 - Len(RstEmf.Fields(1).Value))))

                ' The employee name is cut to 40 characters and padded to 41. Lin(0) is shared
                ' module state, so the routines called next can read or overwrite it.
                Lin(0) = Trim(RstEmf.Fields(2).Value) + " " + Trim(RstEmf.Fields(3).Value)
                If VB.Len(Lin(0)) > 40 Then Lin(0) = VB.Left(Lin(0), 40)
                Lin(0) = Lin(0) + New String(" "c, 41 - VB.Len(Lin(0)))

                ' LoadOneDates receives the company code, the employee code, the period and the
                ' three save strings, which are declared empty before the loop and not cleared
                ' between employees.
                LoadOneDates(RstEmf.Fields(0).Value, RstEmf.Fields(1).Value, Etos, Mon, ErgSave, EmfSave, AsthSave)
                PrtErg_AsthErg(RstEmf, Prt, KeysBase, Etos, Mon, ErgSave, AsthMhnas)

                RstEmf.MoveNext()
            Loop Until RstEmf.EOF
            RstEmf.Close()
            ' Titles are set after all rows are written, so the year shown comes from whatever
            ' AsthMhnas(0) holds once every employee has been processed.
            Prt.FixTitles("Καρτέλλα Ασθενειών Εργαζόμενων " + CStr(AsthMhnas(0)) + " (Εργασιακό Ετος)", 0, False)
            Prt.FixTitles("Εταιρεία                                |", 1, True)
            Prt.FixTitles("                                           Ημ/νία    Δικ/νη       Ληφθείσα  Ασθένεια      Εγγ.  Covid  ", 2, False)
            Prt.FixTitles("Εργαζόμενενος                           | Προσληψης|Ασθένεια|Ημέρες|   Δ ι ά σ τ η μ α   |Ατυχ.|Ιδ/Τεκ|", 3, True)
            Prt.Initprint(103, 4, 0, 0, True, True, False, "", "Example Company", "")
            Prt.PictPages()
        Else
            RstEmf.Close()
            ' When no employee matches, no report form is shown and error message 18 is raised
            ' instead.
            ErrMess(18, "", "", 0)
        End If
        RstEmf = Nothing
    End Sub

End Module
