' Moves a window of records in steps of ten by changing RecCnt and calling LoadData, reads the
' year parameters XarPos, PosEkp and ApalFor, and fills the Apod structure from the Kin record.
' LoadApodDt copies key fields from the current row of RstRslt1 into Kin, loads and totals the
' record, sets Apodoxes and Work, and then calls LoadApod. LoadApod clears Apod and fills three
' parallel label and amount lists, BasSt/BasMn, ApodSt/ApodMn and KratSt/KratMn, each with its own
' running Index, so the order of the checks sets the order of the rows. Lprokat switches both
' methods to a single row built from one Kprokat entry. Several labels and values depend on the
' last five characters of Appl.SerialNo.
Imports System.Drawing.Printing
Imports ADODB
Imports MSFlexGridLib
Imports Excel = Microsoft.Office.Interop.Excel
Imports AxPDFBuilderX.AxInspirePDFBuilder
Imports System.Net.Mail
Imports EO.WebBrowser

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves RecCnt back by ten after setting Direction to 1. When Lsel is 39 or 40, RecCnt is 1
    ''' and OneFnd holds, RecCnt first jumps to one past the length of Lrec, so stepping back from
    ''' the start lands near the end: with Len(Lrec) = 25, RecCnt becomes 26 and then 16.
    ''' </summary>
    Private Sub PrevRec()
        Direction = 1
        If (Lsel = 39 Or Lsel = 40) And RecCnt = 1 Then
            If OneFnd Then RecCnt = Len(Lrec) + 1
        End If
        ' And binds tighter than Or, so the step is allowed for any Lsel other than 3, and for
        ' Lsel 3 only when Pages is 0. FrstRec and LastRec use the same test.
        If RecCnt > 1 And (Lsel <> 3 Or Lsel = 3 And Pages = 0) Then
            RecCnt = RecCnt - 10
            LoadData()
        End If
    End Sub

    Private Sub FrstRec()
        If Lsel <> 3 Or Lsel = 3 And Pages = 0 Then
            RecCnt = 1
            LoadData()
        End If
    End Sub

    ''' <summary>
    ''' Sets RecCnt so that a window of ten starting there ends on the last position of Lrec. With
    ''' Len(Lrec) = 25, RecCnt = 16 covers 16 to 25. A length under ten gives a value below 1, for
    ''' example 4 gives -5.
    ''' </summary>
    Private Sub LastRec()
        If Lsel <> 3 Or Lsel = 3 And Pages = 0 Then
            RecCnt = Len(Lrec) - 10 + 1
            LoadData()
        End If
    End Sub
    ''' <summary>
    ''' Zeroes all five values first, so they stay zero when no Params row matches. When Letos(0)
    ''' equals GlParam.Etos the values are copied from GlParam without a query. Otherwise the row
    ''' with the largest Etos not above Letos(0) is used. For example, rows with Etos 5 and 8 and
    ''' Letos(0) = 7 give the values of row 5.
    ''' </summary>
    Private Sub LoadParam()
        Dim RstRslt1 As New Recordset
        XarPos(0) = 0
        XarPos(1) = 0
        XarPos(2) = 0
        PosEkp = 0
        ApalFor = 0
        If GlParam.Etos <> Letos(0) Then
            ' A keyset cursor gives a real RecordCount, which the check below relies on. A
            ' forward-only cursor can report -1. The ascending order plus MoveLast selects the
            ' nearest earlier Etos.
            RstRslt1.Open("Select XarPos1,XarPos2,XarPos3,PosEkp,ApalFor From Params Where Etos<=" & Letos(0) & " Order By Etos", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt1.RecordCount > 0 Then
                RstRslt1.MoveLast()
                XarPos(0) = RstRslt1.Fields(0).Value
                XarPos(1) = RstRslt1.Fields(1).Value
                XarPos(2) = RstRslt1.Fields(2).Value
                PosEkp = RstRslt1.Fields(3).Value
                ApalFor = RstRslt1.Fields(4).Value
            End If
            RstRslt1.Close()
        Else
            XarPos(0) = GlParam.XarPos(0)
            XarPos(1) = GlParam.XarPos(1)
            XarPos(2) = GlParam.XarPos(2)
            PosEkp = GlParam.PosEkp
            ApalFor = GlParam.ApalFor(0)
        End If
        RstRslt1 = Nothing
    End Sub
    ''' <summary>
    ''' Zeroes the three lists up to the bounds used here: rows 0 to 20 for BasSt/BasMn, 0 to 25 for
    ''' KratSt/KratMn and 0 to 34 for ApodSt/ApodMn.
    ''' </summary>
    Private Sub LoadApod()
        Apod.Initialize()
        For I = 0 To 34
            If I <= 20 Then
                Apod.BasSt(I) = ""
                Apod.BasMn(I, 0) = 0
                Apod.BasMn(I, 1) = 0
                Apod.BasMn(I, 2) = 0
            End If
            If I <= 25 Then
                Apod.KratSt(I) = ""
                Apod.KratMn(I) = 0
            End If
            Apod.ApodSt(I) = ""
            Apod.ApodMn(I) = 0
            Apod.Plhr1 = 0
            Apod.Plhr2 = 0
        Next
        ' Index is the BasSt/BasMn row. It starts at 0, and later blocks increment it before
        ' writing. EeeNo is reset so it only carries a row set in this call.
        Dim Index As Short = 0
        EeeNo = 0
        If Not Lprokat Then
            ' With suffix 51228 the day row goes first at row 0, ahead of the pay row. For other
            ' suffixes it follows the pay row, in the block further down. With Ldik, column 0
            ' holds Kdays * 1000 instead of Khmeres.
            If (Kin.Khmeres <> 0 Or Kin.Khour <> 0) And Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "51228" Then
                If Kin.Kapod = 5 And Kin.IypalOrom = 1 Then
                    Apod.BasSt(Index) = "Μήνες Εργασίας"
                Else
                    If Not Ldik Then
                        Apod.BasSt(Index) = "Ημερες Εργασίας"
                    Else
                        Apod.BasSt(Index) = "Ασφαλιστικές Ημερες"
                    End If
                End If
                If Not Ldik Then
                    Apod.BasMn(Index, 0) = Kin.Khmeres
                Else
                    Apod.BasMn(Index, 0) = Kin.Kdays * 1000
                End If
                Apod.BasMn(Index, 1) = Kin.Kmisthos
                Apod.BasDec(Index) = 3
            End If

            ' Kapod 8 gets no pay row. With suffix 51228 Index moves to 1 here even when no day
            ' row was written, which leaves row 0 empty. The value is Ksepidomata(0) for that
            ' suffix, and otherwise Apodoxes as set by LoadApodDt.
            If Kin.Kapod <> 8 Then
                If Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "51228" Then Index += 1
                Select Case Kin.IypalOrom
                    Case 0
                        Apod.BasSt(Index) = "Ημερομίσθιο"
                    Case 1
                        If Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "51228" Then
                            Apod.BasSt(Index) = "Νόμ.Απ.(Ν4093/2012)"
                        Else
                            Apod.BasSt(Index) = "Μισθός"
                        End If
                    Case 2
                        Apod.BasSt(Index) = "Ωρομίσθιο"
                    Case Else
                        Apod.BasSt(Index) = "Αποδοχές"
                End Select
                If Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "51228" Then
                    Apod.BasMn(Index, 0) = Kin.Ksepidomata(0)
                Else
                    Apod.BasMn(Index, 0) = Apodoxes
                End If
                Apod.BasDec(Index) = 2
            End If
            ' For other suffixes the day row follows the pay row. With Ldik, an extra row with
            ' Kdays * 1000 in column 0 and 0 in column 1 follows it.
            If (Kin.Khmeres <> 0 Or Kin.Khour <> 0) And Microsoft.VisualBasic.Right(Appl.SerialNo, 5) <> "51228" Then
                Index += 1
                If Kin.Kapod = 5 And Kin.IypalOrom = 1 Then
                    Apod.BasSt(Index) = "Μήνες Εργασίας"
                Else
                    Apod.BasSt(Index) = "Ημερες Εργασίας"
                End If
                Apod.BasMn(Index, 0) = Kin.Khmeres
                Apod.BasMn(Index, 1) = Kin.Kmisthos
                Apod.BasDec(Index) = 3
                If Ldik Then
                    Index += 1
                    Apod.BasSt(Index) = "Ασφαλιστικές Ημερες"
                    Apod.BasMn(Index, 0) = Kin.Kdays * 1000
                    Apod.BasMn(Index, 1) = 0
                    Apod.BasDec(Index) = 3
                End If
            End If
            ' With suffix 51228 the first KepidAxia entry is listed among the base rows. The
            ' KepidAxia loop further down skips I = 0 for that suffix, so the entry appears once.
            If Kin.KepidAxia(0) <> 0 And Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "51228" Then
                Index += 1
                Apod.BasSt(Index) = Kin.KepidLekt(0)
                Apod.BasMn(Index, 1) = Kin.KepidAxia(0)
                Apod.BasDec(Index) = 2
            End If
            ' Work is the amount LoadApodDt derives as the effect of Khour on the totals.
            If Kin.Khour <> 0 Then
                Index += 1
                Apod.BasSt(Index) = "Ωρες παρ./απουσ."
                Apod.BasMn(Index, 0) = Kin.Khour
                Apod.BasMn(Index, 1) = Work
                Apod.BasDec(Index) = 3
            End If
            ' Column 2 scales the summed KhrAsth by KprAsth over KdtAsth. For example, KhrAsth sum
            ' 24, KprAsth sum 2 and KdtAsth sum 4 give 12. Kaxia3 goes on this row.
            If Kin.KprAsth(0) + Kin.KprAsth(1) + Kin.KprAsth(2) <> 0 Then
                Index += 1
                Apod.BasSt(Index) = "Ασθένεια > 3"
                Apod.BasMn(Index, 0) = Kin.KprAsth(0) + Kin.KprAsth(1) + Kin.KprAsth(2)
                Apod.BasMn(Index, 2) = (Kin.KhrAsth(0) + Kin.KhrAsth(1) + Kin.KhrAsth(2)) * (Kin.KprAsth(0) + Kin.KprAsth(1) + Kin.KprAsth(2)) / (Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2))
                Apod.BasMn(Index, 1) = Kin.Kaxia3
                Apod.BasDec(Index) = 1
            End If
            If Kin.KprAsth(3) + Kin.KprAsth(4) + Kin.KprAsth(5) <> 0 Then
                Index += 1
                Apod.BasSt(Index) = "Ασθένεια <= 3"
                Apod.BasMn(Index, 0) = Kin.KprAsth(3) + Kin.KprAsth(4) + Kin.KprAsth(5)
                Apod.BasMn(Index, 2) = (Kin.KhrAsth(3) + Kin.KhrAsth(4) + Kin.KhrAsth(5)) * (Kin.KprAsth(3) + Kin.KprAsth(4) + Kin.KprAsth(5)) / (Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5))
                ' Kaxia3 is placed here only when the row for entries 0 to 2 was skipped, so it
                ' shows on exactly one of the two rows.
                If Kin.KprAsth(0) + Kin.KprAsth(1) + Kin.KprAsth(2) = 0 Then Apod.BasMn(Index, 1) = Kin.Kaxia3
                Apod.BasDec(Index) = 1
            End If
            ' The sign of Kepidoma is reversed for suffix 51228.
            If Kin.Kepidoma <> 0 Then
                Index += 1
                Apod.BasSt(Index) = "Επιδότηση Ασθενείας"
                Apod.BasMn(Index, 1) = IIf(Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "51228", -1, 1) * Kin.Kepidoma
            End If
            If Kin.KprosDoro <> 0 Then
                Index += 1
                Apod.BasSt(Index) = "Προσαύξηση Δώρου"
                Apod.BasMn(Index, 1) = Kin.KprosDoro
            End If
            ' Adds one row per nonzero Khours entry, with Kaxia at the same position as the
            ' amount. The labels for entries 1 to 4 switch at Ketos/Kmonth thresholds.
            For I = 0 To 11
                If Kin.Khours(I) <> 0 Then
                    Index += 1
                    Select Case I
                        Case 0
                            Apod.BasSt(Index) = "Υπερεργασία 1,20"
                        Case 1
                            If Kin.Ketos >= 2015 Then
                                Apod.BasSt(Index) = "Επιπλ.Ωρες"
                            Else
                                If Kin.Ketos > 2010 Or (Kin.Ketos = 2010 And Kin.Kmonth >= 8) Then
                                    Apod.BasSt(Index) = "Υπερ. 1,20"
                                Else
                                    Apod.BasSt(Index) = "Υπερ. 1,25"
                                End If
                            End If
                        Case 2
                            If Kin.Ketos > 2010 Or (Kin.Ketos = 2010 And Kin.Kmonth >= 8) Then
                                Apod.BasSt(Index) = "Υπερ. 1,40"
                            Else
                                Apod.BasSt(Index) = "Υπερ. 1,50"
                            End If
                        Case 3
                            If Kin.Ketos > 2010 Or (Kin.Ketos = 2010 And Kin.Kmonth >= 8) Then
                                Apod.BasSt(Index) = "Υπερ. 1,60"
                            Else
                                Apod.BasSt(Index) = "Υπερ. 1,75"
                            End If
                        Case 4
                            If Kin.Ketos > 2010 Or (Kin.Ketos = 2010 And Kin.Kmonth >= 8) Then
                                If Kin.Ketos > 2021 Or (Kin.Ketos = 2021 And Kin.Kmonth >= 10) Then
                                    Apod.BasSt(Index) = "Υπερ. 2,20"
                                Else
                                    Apod.BasSt(Index) = "Υπερ. 1,80"
                                End If
                            Else
                                Apod.BasSt(Index) = "Υπερ. 2,00"
                            End If
                        Case 5
                            Apod.BasSt(Index) = "Νυχτερινές"
                        Case 6
                            Apod.BasSt(Index) = "Κυριακές/Αργίες"
                        Case 7
                            Apod.BasSt(Index) = "Νυχτ.Κυριακ./Αργίες"
                        ' The label for entry 8 differs for two serial suffixes.
                        Case 8
                            Apod.BasSt(Index) = "Υπερ."
                            If Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "50082" Then Apod.BasSt(Index) = Apod.BasSt(Index) & " Σαββάτου"
                            If Microsoft.VisualBasic.Right(Appl.SerialNo, 5) = "50402" Then Apod.BasSt(Index) = "Εργασία Σαββάτου 1,40"
                        Case 9
                            Apod.BasSt(Index) = "Υπερ. Νυχτερινή"
                        Case 10
                            Apod.BasSt(Index) = "Υπερ.Κυρ./Αργίες"
                        Case 11
                            Apod.BasSt(Index) = "Υπερ.Νυχτ.Κυρ./Αργίες"
                    End Select
                    Apod.BasMn(Index, 0) = Kin.Khours(I)
                    Apod.BasMn(Index, 1) = Kin.Kaxia(I)
                    Apod.BasDec(Index) = 2
                End If
            Next
            If Kin.Kprim <> 0 Then
                Index += 1
                Apod.BasSt(Index) = "Πριμ"
                Apod.BasMn(Index, 1) = Kin.Kprim
                Apod.BasDec(Index) = 2
            End If
            ' The Index <= 20 check keeps this row inside the range cleared above. At 21 the row
            ' is dropped, although Index still increases.
            If Kin.Kisol <> 0 Then
                Index += 1
                If Index <= 20 Then Apod.BasSt(Index) = "Επίδoμα Ισολογισμού" : Apod.BasMn(Index, 1) = Kin.Kisol : Apod.BasDec(Index) = 2
            End If
            ' Index restarts at -1 for ApodSt/ApodMn, so the first increment gives row 0.
            Index = -1
            If Kin.Kanadrom <> 0 Then
                Index += 1
                Apod.ApodSt(Index) = "Αναδρομικά " & Kin.KanMon(0) & "/" & Kin.KanEt(0) & "-" & Kin.KanMon(1) & "/" & Kin.KanEt(1)
                Apod.ApodMn(Index) = Kin.Kanadrom
            End If
            For I = 0 To 4
                If Kin.KepidAxia(I) <> 0 And (Microsoft.VisualBasic.Right(Appl.SerialNo, 5) <> "51228" Or I <> 0) Then
                    Index += 1
                    Apod.ApodSt(Index) = Kin.KepidLekt(I)
                    Apod.ApodMn(Index) = Kin.KepidAxia(I)
                End If
            Next
            ' Sums both Ksposo columns. An entry is skipped when character I + 2 of Kstype is "Ω",
            ' so entry 0 checks the second character. Its label comes from KsymbEpiLekt(I + 1),
            ' one position ahead of the Ksposo index.
            For I = 0 To 27
                If Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1) <> 0 And Mid(Kin.Kstype, I + 2, 1) <> "Ω" Then
                    Index += 1
                    Apod.ApodSt(Index) = Kin.KsymbEpiLekt(I + 1)
                    Apod.ApodMn(Index) = Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
                End If
            Next
            ' EeeNo keeps the ApodSt row of this entry.
            If Kin.Keee <> 0 Then
                Index += 1
                EeeNo = Index
                Apod.ApodSt(Index) = "Επιδότηση Εργατικής Εισφοράς"
                Apod.ApodMn(Index) = Kin.Keee
            End If
            ' Index restarts at -1 for KratSt/KratMn.
            Index = -1
            For I = 0 To 11
                ' The sum of both KergazAx columns is tested as a Boolean, so any nonzero sum adds
                ' a row. For entry 0 with Itsmede = 1, both Kmee values are taken off that row.
                If Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1) Then
                    Index += 1
                    Apod.KratSt(Index) = Kin.KtamLekt(I)
                    Apod.KratMn(Index) = Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1)
                    If I = 0 And Kin.Itsmede = 1 Then Apod.KratMn(Index) = Apod.KratMn(Index) - Kin.Kmee(0) - Kin.Kmee(1)
                End If
            Next
            If Kin.KergazXart <> 0 Then
                Index += 1
                Apod.KratSt(Index) = "Χαρτόσημο"
                Apod.KratMn(Index) = Kin.KergazXart
            End If
            If Kin.KergazOga <> 0 Then
                Index += 1
                Apod.KratSt(Index) = "OΓΑ"
                Apod.KratMn(Index) = Kin.KergazOga
            End If
            If Kin.Kfmy(0) + Kin.Kfmy(1) <> 0 Then
                Index += 1
                Apod.KratSt(Index) = "Φόρος"
                Apod.KratMn(Index) = Kin.Kfmy(0) + Kin.Kfmy(1)
            End If
            If Kin.Kdaneio <> 0 Then
                Index += 1
                Apod.KratSt(Index) = "Δάνειο"
                Apod.KratMn(Index) = Kin.Kdaneio
            End If
            ' Each nonzero Kprokat entry gets its own row under the same label.
            For I = 0 To 3
                If Kin.Kprokat(I) <> 0 Then
                    Index += 1
                    Apod.KratSt(Index) = "Προκαταβολή"
                    Apod.KratMn(Index) = Kin.Kprokat(I)
                End If
            Next
            If Kin.KeisfAll <> 0 Then
                Index += 1
                Apod.KratSt(Index) = "Εισφορά Αλληλεγγύης"
                Apod.KratMn(Index) = Kin.KeisfAll
            End If
            ' Labels come from GlParam.Exoda at the same position as Kexodo.
            For I = 0 To 4
                If Kin.Kexodo(I) <> 0 Then
                    Index += 1
                    Apod.KratSt(Index) = GlParam.Exoda(I)
                    Apod.KratMn(Index) = Kin.Kexodo(I)
                End If
            Next
            ' The two rows added below take Index up by 2. Index < 24 keeps the last row at 25 or
            ' below, inside the range cleared above. The block applies when KposDec is nonzero and
            ' either Kapod is 0 or 6 within a Ketos/Kmonth window, or Kapod is 1 to 3.
            If Index < 24 Then
                If Kin.KposDec <> 0 And ((Kin.Kapod = 0 Or Kin.Kapod = 6) And ((Kin.Ketos = 2020 And Kin.Kmonth >= 6 And Kin.Kmonth <= 12) Or (Kin.Ketos = 2021 And Kin.Kmonth <= 12) Or (Kin.Ketos = 2022 And Kin.Kmonth <= 5)) Or (Kin.Kapod >= 1 And Kin.Kapod <= 3)) Then
                    Dim TmpEtst As Integer
                    ' Only TmpEtst is read after this call. It decides whether the amount is split
                    ' over two rows.
                    GetApodoxes(RstRslt1, Year(Sdate), 0, Month(Sdate), 0, RstRslt1.Fields(58).Value, "", "", 0, 0, 0, "", "", TmpEtst)
                    ' Two rows are reserved at once. For the listed TmpEtst values only the first
                    ' is filled, and Plhr2 copies the amount of the untouched second row.
                    Index += 2
                    If TmpEtst <> 65000 And TmpEtst <> 66300 And TmpEtst <> 71300 And TmpEtst <> 2904 And TmpEtst <> 2962 And TmpEtst <> 3185 Then
                        Apod.KratSt(Index - 1) = "Κρατική Συμμετοχή"
                        Apod.KratSt(Index) = "Απώλεια Εισοδήματος"
                        ' With m = KposMon/10000 and d = KposDec/10000, the base is (KapodTakt +
                        ' KapodEk) / ((1 - m) + m(1 - d)) * m * d, split 0.6 and 0.4. Example: sum
                        ' 1000, m = d = 0.5 gives divisor 0.75, base 333.33, rows 200 and 133.33.
                        Apod.KratMn(Index - 1) = (Kin.KapodTakt + Kin.KapodEk) / ((10000 - Kin.KposMon) / 10000 + Kin.KposMon / 10000 * ((10000 - Kin.KposDec) / 10000)) * (Kin.KposMon / 10000) * (Kin.KposDec / 10000) * 0.6
                        Apod.KratMn(Index) = (Kin.KapodTakt + Kin.KapodEk) / ((10000 - Kin.KposMon) / 10000 + Kin.KposMon / 10000 * ((10000 - Kin.KposDec) / 10000)) * (Kin.KposMon / 10000) * (Kin.KposDec / 10000) * 0.4
                        Apod.Plhr1 = Apod.KratMn(Index - 1)
                        Apod.Plhr2 = Apod.KratMn(Index)
                    Else
                        Apod.KratSt(Index - 1) = "Κρατική Συμμετοχή"
                        ' The whole share goes on one row here, without the 0.6/0.4 split.
                        Apod.KratMn(Index - 1) = (Kin.KapodTakt + Kin.KapodEk) / ((10000 - Kin.KposMon) / 10000 + Kin.KposMon / 10000 * ((10000 - Kin.KposDec) / 10000)) * (Kin.KposMon / 10000) * (Kin.KposDec / 10000)
                        Apod.Plhr1 = Apod.KratMn(Index - 1)
                        Apod.Plhr2 = Apod.KratMn(Index)
                    End If
                End If
            End If
        Else
            ' In Lprokat mode only BasSt row 0 is written, from Kprokat(LproNo). The label carries
            ' LproNo + 1 only when Koikodom is 0. Splhr is replaced by that amount.
            Apod.BasSt(Index) = "Προκαταβολή " & IIf(Kin.Koikodom = 0, CStr(LproNo + 1), "")
            Apod.BasMn(Index, 1) = Kin.Kprokat(LproNo)
            Kin.Splhr = Kin.Kprokat(LproNo)

        End If
        ' DieHours is copied in both modes.
        Apod.DieHours = Kin.KdieHours
    End Sub
    ''' <summary>
    ''' Year, month and Kapod come from the fifth, fourth and third fields from the end of RstRslt1,
    ''' so the query must keep them in those positions.
    ''' </summary>
    Private Sub LoadApodDt()
        Dim KinZ As Kinrec
        KinZ.Initialize()
        Me.Kin.Ccode = RstRslt1.Fields(0).Value
        Me.Kin.Ecode = RstRslt1.Fields(1).Value
        Me.Kin.Ketos = RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value
        Me.Kin.Kmonth = RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value
        Me.Kin.Kapod = RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value
        ' LoadKinKin works from the key fields assigned just above, so those assignments must come
        ' first.
        LoadKinKin(Me.Kin, False, True, True, True, False, False, False, False)
        If Not Lprokat Then
            CalcKinSums(Me.Kin)
            ' KepidT is taken off after CalcKinSums, so it is removed from the computed totals.
            Me.Kin.Sapod -= Me.Kin.KepidT
            Me.Kin.Splhr -= Me.Kin.KepidT
            ' With IactSymb = 1 the Ksetos, Ksmon, Kscode and Kspin values are passed. Otherwise
            ' zeros and empty strings stand in their place. Apodoxes receives the result that
            ' LoadApod puts on the pay row.
            If Me.Kin.IactSymb = 1 Then
                GetApodoxes(RstRslt1, Me.Kin.Ketos, Me.Kin.Ksetos, Me.Kin.Kmonth, Me.Kin.Ksmon, Me.Kin.IypalOrom, Me.Kin.Kscode, Me.Kin.Kspin, Me.Kin.IapolProyp, Me.Kin.IkladProyp, Me.Kin.IsumDays, Me.Kin.Ksepid, Me.Kin.Ksypol, Apodoxes)
            Else
                GetApodoxes(RstRslt1, Me.Kin.Ketos, 0, Me.Kin.Kmonth, 0, Me.Kin.IypalOrom, "", "", Me.Kin.IapolProyp, Me.Kin.IkladProyp, Me.Kin.IsumDays, Me.Kin.Ksepid, Me.Kin.Ksypol, Apodoxes)
            End If
            ' Under these conditions Apodoxes is divided by 1.2 and rounded by RoundNum to 0
            ' places, for example 1200 becomes 1000.
            If Me.Kin.IcalcType = 0 And Me.Kin.Iplhres = 0 And (Me.Kin.Kapod = 1 Or Me.Kin.Kapod = 2) And Me.Kin.IamoibTekm = 0 And Ergasimes(Me.Kin) <> 6 And Me.Kin.IypalOrom = 0 Then Apodoxes = RoundNum(Apodoxes / 1.2, 0)
            Work = 0
            ' Work is the effect of Khour. A copy with Khour zeroed is recalculated, its Sapod
            ' less KepidT is subtracted from Kin.Sapod, and 1100 against 1000 gives 100. This runs
            ' before the KepEidos deductions below, so both totals are compared before those
            ' amounts are removed.
            If Me.Kin.Kapod = 0 And Me.Kin.Khour <> 0 And Me.Kin.IypalOrom <= 1 Then
                CopyKinData(Me.Kin, KinZ)
                KinZ.Khour = 0
                LoadKinRest(KinZ, False, False, False, True)
                CalcMis(KinZ, 1, False, True, False)
                CalcKinSums(KinZ)
                KinZ.Sapod -= KinZ.KepidT
                Work = Me.Kin.Sapod - KinZ.Sapod
            End If
            ' Entries flagged with KepEidos = 1 are taken off Sapod, Sepid and Splhr.
            For I = 0 To 4
                If Me.Kin.KepEidos(I) = 1 Then
                    Me.Kin.Sapod -= Me.Kin.KepidAxia(I)
                    Me.Kin.Sepid -= Me.Kin.KepidAxia(I)
                    Me.Kin.Splhr -= Me.Kin.KepidAxia(I)
                End If
            Next
        End If
        ' LoadApod reads the Kin totals, Apodoxes and Work set above, so it must be called last.
        LoadApod()
    End Sub

End Class
