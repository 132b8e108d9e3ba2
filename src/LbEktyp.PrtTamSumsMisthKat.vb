' Builds fixed-width report lines in the shared buffer Lin(0) for a per-category earnings listing,
' working from a Lbprog.Kinrec record and the current recordset row. PrtTam_MisthKat and
' PrtProk_MisthKat append one fund or one extra-amount column, add the printed value into Sums
' column 0, and advance their caller's counter. PrtSums_MisthKat renders one column of the Sums
' table as a totals line, and PrtYpoSums_MisthKat uses it to print a subtotal line. After
' printing, PrtYpoSums_MisthKat moves Sums column 2 into column 3. Amounts are integers in
' hundredths, printed divided by 100.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module LbEktyp

    ''' <summary>
    ''' Appends the columns for fund TamCnt at position Pos to Lin(0), scaling each amount by
    ''' Pososto percent. Callers can loop on TamCnt because it always advances.
    ''' </summary>
    Private Sub PrtTam_MisthKat(ByRef Prtkin As Lbprog.Kinrec, ByRef Rstrslt As ADODB.Recordset, ByRef Sums(,) As Integer, ByRef Pososto As Single, ByRef Pos As Byte, ByRef Wlong As Integer, ByRef TamCnt As Byte, ByRef Keys1 As String, ByRef Keys2 As String)


        'εκτυπωση του Ανά Ανά Ταμειο
        Lin(0) = Lin(0) & New String(" ", 58 - Len(Lin(0)))

        ' PosEisf stays 1, so no scaling, unless CalcPosEisf sets it. AdeiaMh starts False.
        PosEisf = 1

        Dim AdeiaMh As Boolean
        If Lbprog.TamSynErg(Prtkin.KtamCod(TamCnt), Prtkin.Ktameio(TamCnt), (CStr(Rstrslt.Fields(Rstrslt.Fields.Count - 7).Value)), (CStr(Rstrslt.Fields(Rstrslt.Fields.Count - 9).Value))) Then

            ' Field 170 is EsynErg.
            CalcPosEisf(Prtkin, PosEisf, AdeiaMh, Rstrslt.Fields(170).Value)
        End If

        ' When both amounts are zero, nothing is printed for this fund, but TamCnt still advances
        ' below.
        If Prtkin.KergazAx(TamCnt, Pos) + Prtkin.KergodAx(TamCnt, Pos) <> 0 Then
            ' For fund 0 only, Keee and Kmee are taken out. In the IIf test And binds before Or,
            ' so Keee is removed when Pos is 0, or when Pos is 1 and Khmeres is 0.
            If TamCnt = 0 Then
                ' Αποδοχες
                Wlong = RoundNum(((Prtkin.KergazAx(TamCnt, Pos) - IIf(Pos = 0 Or Pos = 1 And Prtkin.Khmeres = 0, Prtkin.Keee, 0)) - IIf(Prtkin.Itsmede = 1, Prtkin.Kmee(Pos), 0)) * Pososto / 100, 0)
            Else
                Wlong = RoundNum(Prtkin.KergazAx(TamCnt, Pos) * Pososto / 100, 0)
            End If
            Sums(1, 0) = Sums(1, 0) + Wlong
            ' Example: Wlong 10000 formats as 100.00, six characters, so four spaces pad it to a
            ' 10-wide column.
            Wstr = Format(Wlong / 100, "###,##0.00")
            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "


            If TamCnt = 0 Then
                ' Δεουμενα
                Wlong = RoundNum(((Prtkin.KergodAx(TamCnt, Pos) - IIf(Prtkin.Itsmede = 0, Prtkin.Kmee(Pos), 0)) * Pososto) / 100, 0)
            Else
                Wlong = RoundNum(Prtkin.KergodAx(TamCnt, Pos) * Pososto / 100, 0)
            End If
            ' When Kconst is 0 the second amount is scaled by PosEisf, or zeroed entirely when
            ' AdeiaMh is set.
            If Prtkin.Kconst(TamCnt, 1) = 0 Then
                Wlong = IIf(Not AdeiaMh, RoundNum(Wlong * PosEisf, 0), 0)
            End If
            Sums(2, 0) = Sums(2, 0) + Wlong
            Wstr = Format(Wlong / 100, "###,##0.00")
            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            ' Στοιχεια Θεσης για το Επνυμο
            If Pos = 0 Then
                ' The position amounts are shown only on the Pos 0 line. Other lines keep the
                ' column aligned with 11 blanks.
                Wlong = Prtkin.KposAxia(TamCnt, 0) + Prtkin.KposAxia(TamCnt, 1)
                Wstr = Format(Wlong / 100, "###,##0.00")
                Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            Else
                Lin(0) = Lin(0) & New String(" ", 11)
            End If
            ' Συνολο 'Αποδοχων
            Wlong = RoundNum(Prtkin.KergazAx(TamCnt, Pos) * Pososto / 100, 0)
            ' The total applies PosEisf and AdeiaMh to the KergodAx share whatever Kconst holds.
            Wlong = Wlong + IIf(Not AdeiaMh, RoundNum(Prtkin.KergodAx(TamCnt, Pos) * Pososto * PosEisf / 100, 0), 0)
            If TamCnt = 0 And (Pos = 0 Or Prtkin.Khmeres = 0) Then Wlong = Wlong - RoundNum(Prtkin.Keee * Pososto / 100, 0)
            If TamCnt = 0 Then Wlong = Wlong - RoundNum(Prtkin.Kmee(Pos) * Pososto / 100, 0)
            ' Αποδοχές Μείον Εισφορές (ΜΦΜΑΤΑ, ΤΥΠΕΑ-Α, ΕΤΕΑ για Ασθενείς ΚΔΑΠΜΕΑ )
            Sums(3, 0) = Sums(3, 0) + Wlong
            ' Αφαιρω απο το συνολο το ποσο της θεσης για το επνυμο οταν υπαρχει για να τα εμφανισω στηλωμενα
            If Pos = 0 Then Wlong = Wlong - Prtkin.KposAxia(TamCnt, 0) - Prtkin.KposAxia(TamCnt, 1)
            ' Sums(3,0) keeps the full total. For Pos 0, the printed figure leaves out the
            ' position amounts already shown in their own column.
            Wstr = Format(Wlong / 100, "###,##0.00")
            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "

            ' KtamLekt is printed as four slices of 7, 7, 10 and 5 characters, each followed by a
            ' space.
            Lin(0) = Lin(0) & VB.Mid(Prtkin.KtamLekt(TamCnt), 1, 7) & " " & VB.Mid(Prtkin.KtamLekt(TamCnt), 8, 7) & " " & VB.Mid(Prtkin.KtamLekt(TamCnt), 15, 10) & " " & VB.Mid(Prtkin.KtamLekt(TamCnt), 25, 5) & " "

            ' keys1=Synolika Keys Keys2=Analytika Keys 
            If Len(Keys2) = 0 Then Keys2 = New String(" ", 47)
            ' Keys2 starts with 47 blanks. Each fund code is then appended padded to a
            ' 47-character slot.
            Keys2 = Keys2 & Prtkin.KtamCod(TamCnt) & New String(" ", 47 - Len(Prtkin.KtamCod(TamCnt)))
        End If

        TamCnt = TamCnt + 1

    End Sub

    ''' <summary>
    ''' Pads Lin(0) to column 162 and appends the Pososto share of Kprokat(ProCnt) in a 9-wide field
    ''' when it is nonzero. ProCnt advances either way.
    ''' </summary>
    Private Sub PrtProk_MisthKat(ByRef Prtkin As Lbprog.Kinrec, ByRef Sums(,) As Integer, ByRef Wlong As Integer, ByRef ProCnt As Byte, ByRef Pososto As Single)
        Lin(0) = Lin(0) & New String(" ", 162 - Len(Lin(0)))
        If Prtkin.Kprokat(ProCnt) <> 0 Then
            Wlong = RoundNum(Prtkin.Kprokat(ProCnt) * Pososto / 100, 0)
            Wstr = Format(Wlong / 100, "#,##0.00")
            Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
            Sums(10, 0) = Sums(10, 0) + Wlong
        End If
        ProCnt = ProCnt + 1
    End Sub

    ''' <summary>
    ''' Appends column Pos of Sums to Lin(0) as one totals line after padding it to column 47.
    ''' </summary>
    Private Sub PrtSums_MisthKat(ByRef Sums(,) As Integer, ByRef Pos As Byte, ByVal AsfHm As Boolean)
        Lin(0) = Lin(0) & New String(" ", 47 - Len(Lin(0)))
        ' Rows 14 and 15 are written over existing text with the Mid statement, so the padding
        ' above must come first.
        If Pos <> 0 Then
            ' &na fanei kai rantebou kai worded kai dese kai ergazesimes meres
            If AsfHm Then
                Wstr = Format(Sums(14, Pos), "#####0")
            Else
                ' Without AsfHm, row 14 is shown in thousandths. Example: 21500 prints as 21.50.
                Wstr = Format(Sums(14, Pos) / 1000, "##0.00")
            End If
            ' Values wider than the field print as asterisks rather than shifting the columns
            ' after them.
            If Len(Wstr) > 6 Then Wstr = New String("*", 6)
            Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
            Mid(Lin(0), 4, 6) = Wstr

            Wstr = Format(Sums(15, Pos) / 10, "####0.0")
            If Len(Wstr) > 7 Then Wstr = New String("*", 7)
            Wstr = New String(" ", 7 - Len(Wstr)) & Wstr
            Mid(Lin(0), 11, 7) = Wstr
        End If
        For I = 0 To 12
            ' Row 13 is printed just before row 3, so the row order is 0, 1, 2, 13, 3, and so on.
            ' A zero there leaves a blank field.
            If I = 3 Then
                Wstr = ""
                If Sums(13, Pos) <> 0 Then
                    Wstr = Format(Sums(13, Pos) / 100, "###,##0.00")
                    If Len(Wstr) > 10 Then Wstr = Format(Sums(13, Pos) / 100, "######0.00")
                End If
                Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            End If
            Select Case I
                Case 4, 5
                    Wstr = Format(Sums(I, Pos) / 100, "###0.00")
                    If Len(Wstr) > 7 Then Wstr = New String("*", 7)
                    Lin(0) = Lin(0) & New String(" ", 7 - Len(Wstr)) & Wstr & " "
                Case 10, 11
                    If I = 10 Then
                        ' Rows 10 and 11 are combined into one 9-wide field printed at I = 10. I =
                        ' 11 adds nothing.
                        Wstr = Format((Sums(I, Pos) + Sums(I + 1, Pos)) / 100, "##,##0.00")
                        If Len(Wstr) > 9 Then Wstr = Format((Sums(I, Pos) + Sums(I + 1, Pos)) / 100, "#####0.00")
                        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
                        Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
                    End If

                Case Else
                    Wstr = Format(Sums(I, Pos) / 100, "###,##0.00")
                    ' Too wide with thousands separators, so the value is reformatted without
                    ' them.
                    If Len(Wstr) > 10 Then Wstr = Format(Sums(I, Pos) / 100, "######0.00")
                    Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            End Select

        Next

    End Sub


    ''' <summary>
    ''' Prints a subtotal line from Sums column 2. While records remain, it then prints header lines
    ''' for the next group and finally rolls column 2 into column 3.
    ''' </summary>
    Private Sub PrtYpoSums_MisthKat(ByRef Prt As Lbprint, _
                                          ByVal RstRslt1 As ADODB.Recordset, _
                                          ByVal RstRslt2 As ADODB.Recordset, _
                                          ByVal OypoLekt As String, _
                                          ByRef Sums(,) As Integer, _
                                          ByRef Pos As Byte, _
                                          ByVal AsfHm As Boolean, _
                                          ByVal Synola As Boolean, _
                                          ByVal Etos As Integer, _
                                          ByVal Mon1 As Byte, _
                                          ByVal Mon2 As Byte, _
                                          ByVal Mon As Byte, _
                                          ByVal Taxin As Byte)

        ' 18 blanks plus at most 28 label characters give at most 46 characters, which
        ' PrtSums_MisthKat pads to 47.
        Lin(0) = New String(" ", 18) & VB.Left(OypoLekt, 28)


        ' Pos is ByRef, so the caller's Pos is also left at 2.
        Pos = 2
        PrtSums_MisthKat(Sums, Pos, AsfHm)


        Lin(0) = Lin(0) & New String(" ", 183 - Len(Lin(0)))

        If Not Synola Then
            Prt.PutLine(Lin(0) & "3#   ", "")
        Else
            ' Ean einai synola eidikis nomikis
            Prt.PutLine(Lin(0) & "3    ", "")

        End If

        ' Headers for the next group are printed only while RstRslt1 has rows and this is not a
        ' totals run. Taxin 2 adds a line taken from RstRslt2.
        If Not RstRslt1.EOF And Not Synola Then
            If Taxin = 2 Then
                Lin(0) = RstRslt2.Fields(1).Value
                Prt.PutLine(Lin(0) & New String(" ", 183 - Len(Lin(0))) & "1^   ", "")
            End If
            ' The group label is padded to 41 characters. Year and month follow it only when Mon1
            ' and Mon2 differ.
            Lin(0) = RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value _
                     & New String(" ", 41 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value)) _
                     & IIf(Mon1 <> Mon2, Etos & "/" & Mon, "")
            Prt.PutLine(Lin(0) & New String(" ", 183 - Len(Lin(0))) & "1^   ", "")

        End If

        ' Each row is added into column 3 before column 2 is cleared. Column 3 therefore
        ' accumulates across subtotals, while column 2 starts the next group at zero.
        For I = 0 To 15
            Sums(I, 3) = Sums(I, 3) + Sums(I, 2)
            Sums(I, 2) = 0
        Next

    End Sub

End Module
