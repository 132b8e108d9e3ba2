' Writes the fixed-width text lines for one accumulated record into file number 1. For each of
' five categories (M = 0 to 4) with nonzero amounts in Eisf, it writes a regular line built from
' the positive amounts. Where any checked amount is negative, it also writes a separate STORNO
' line carrying the magnitudes of the negatives. Text fields come from the recordset row just
' before the cursor, reference dates from Prtkin, and the closing reason from the selected item of
' Plhr. Amounts are integers in hundredths; they are added into the running totals Sapods and
' Seisf, with computed VAT going to column 2 of Seisf. Afterwards Apods and Eisf are zeroed and
' the cursor is moved forward again, so the caller can refill the arrays and call this once per
' record.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' M, K and J are ByRef and serve as loop counters, so the caller's variables keep the final
    ''' loop values (M ends at 5). Lapods, Seisf and Sapods are outputs that the caller keeps
    ''' between calls.
    ''' </summary>
    Private Sub WrtOne_WrtNewTSMEDE(ByRef ArMhtrErg As String, ByRef Apods() As Int32, ByRef Eisf(,,) As Int32, ByRef RstRslt As ADODB.Recordset, ByRef M As Byte, ByRef Lapods As Int32, ByRef K As Byte, ByRef ProstPos As Int32, ByRef Seisf(,) As Int32, ByRef Prtkin As Lbprog.Kinrec, ByRef Sapods As Int32, ByRef J As Byte, ByRef ArMhtrCom As String)
        ' Set when a matching receipt date from Prtkin.Iapoxorisi has been written for the current
        ' line.
        Dim Epin As Boolean
        Dim Arnitika As Boolean = False
        Dim Epistrofi As Boolean = False
        Dim Nxj As Int32

        '  Εφόσον βρίσκομαι στη συγκεκριμένη εγγραφή βρίσκω την προηγούμενη να σταματάω και να επιστρέφω στην τωρινή
        If (RstRslt.EOF) Then
            ' At EOF there is no previous row to move to, so MoveLast lands on the final row
            ' instead. The MoveNext at the end returns the cursor to where it started, which is
            ' EOF again in that case.
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        ' One pass per category row of Eisf and Apods; the Select Case blocks below pick the codes
        ' and reference dates by this index.
        For M = 0 To 4
            ' A row whose ten cells add up to zero prints nothing and adds nothing to the totals.
            ' This includes a row whose positive and negative values cancel out.
            If Eisf(M, 0, 0) + Eisf(M, 0, 1) + Eisf(M, 1, 0) + Eisf(M, 1, 1) + Eisf(M, 2, 0) + Eisf(M, 2, 1) + Eisf(M, 3, 0) + Eisf(M, 3, 1) + Eisf(M, 4, 0) + Eisf(M, 4, 1) <> 0 Then

                ' Ελέγχουμε αν πρόκειται να γίνει κάποια εγγραφή Αρνητικών στοιχείων -> Επιστροφής
                Arnitika = Eisf(M, 0, 0) < 0 Or Eisf(M, 0, 1) < 0 Or Eisf(M, 1, 0) < 0 Or Eisf(M, 1, 1) < 0 Or Eisf(M, 2, 0) < 0 Or Eisf(M, 3, 0) < 0 Or Eisf(M, 4, 0) < 0 Or Eisf(M, 4, 1) < 0
                ' Arnitika is true if any of the eight tested cells is negative, and Epistrofi
                ' only if all eight are; cells (2,1) and (3,1) are not tested. So a row with no
                ' negatives prints only the regular line, an all-negative row only the STORNO
                ' line, and a mixed row prints both.
                Epistrofi = Eisf(M, 0, 0) < 0 And Eisf(M, 0, 1) < 0 And Eisf(M, 1, 0) < 0 And Eisf(M, 1, 1) < 0 And Eisf(M, 2, 0) < 0 And Eisf(M, 3, 0) < 0 And Eisf(M, 4, 0) < 0 And Eisf(M, 4, 1) < 0
                ' Είσπραξη
                If Not Epistrofi Then
                    ' Κοινός για το Ημερολόγιο κ. τ
                    Call PutCommon_WrtNewTSMEDE(RstRslt, ArMhtrCom)
                    ' ArMhtrErg follows directly after the common part written by
                    ' PutCommon_WrtNewTSMEDE.
                    Lin = Lin & ArMhtrErg

                    'ΠΟΣΟ ΞΕΝΩΝ ΠΡΟΙΟΝΤΩΝ (7η μέχρι 17η θέση)
                    Lin = Lin & RstRslt.Fields(9).Value & New String(" ", 11 - Len(RstRslt.Fields(9).Value))
                    ' ΕΙΔΟΣ ΤΙΜΟΛΟΓΙΟΥ
                    Lin = Lin & Mid(RstRslt.Fields(5).Value, 1, 20) & New String(" ", 20 - Len(Mid(RstRslt.Fields(5).Value, 1, 20)))
                    '  ΠΡΟΣΗΜΟ ΕΙΣΑΓΩΓΗΣ
                    Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(6).Value, 1, 9)))
                    ' ΠΡΟΣΗΜΟ ΕΞΟΔΟΥ
                    Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(7).Value, 1, 9)))
                    ' ΠΟΣΟ Φ.Π.Α. & ΚΑΘΑΡΗ
                    Wstr = Format(IIf(Apods(M) > 0, Apods(M), 0) / 100, "######0.00")
                    ' Amounts are in hundredths: Apods 12345 formats as "123.45" and is
                    ' zero-padded on the left to the fixed 10-character width, giving
                    ' "0000123.45". Negative values were already replaced by 0 in the IIf, so no
                    ' minus sign ever reaches this field.
                    If Len(Wstr) < 10 Then
                        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' ΠΟΣΟ ΕΙΣΓΩΓΩΝ
                    'a. Προμήθειες εμπορευμάτων - Τεχνήτή Α' Ύλη
                    Wstr = Format(IIf(Eisf(M, 0, 0) > 0, Eisf(M, 0, 0), 0) / 100, "#####0.00")
                    ' Same scheme at width 9. For example, 5000 becomes "50.00" and then
                    ' "000050.00".
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'β. Έξοδα, παροχή υπηρεσιών  
                    Wstr = Format(IIf(Eisf(M, 0, 1) > 0, Eisf(M, 0, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'γ. Πάγια
                    Wstr = Format(IIf(Eisf(M, 2, 0) > 0, Eisf(M, 2, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'δ. Αποθέματα
                    Wstr = Format(IIf(Eisf(M, 1, 0) > 0, Eisf(M, 1, 0), 0) / 100, "#####0.00")
                    ' The output order of the eight amount columns is (0,0), (0,1), (2,0), (1,0),
                    ' (1,1), (3,0), (4,0), (4,1), not index order, so any reordering changes the
                    ' file layout.
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'ε. Τέλη, φόρους, κρατήσεις κ.λ.π.
                    Wstr = Format(IIf(Eisf(M, 1, 1) > 0, Eisf(M, 1, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'ς.Λοιπές αμοιβές 
                    Wstr = Format(IIf(Eisf(M, 3, 0) > 0, Eisf(M, 3, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'η.Πάγια τιμολογημένα
                    Wstr = Format(IIf(Eisf(M, 4, 0) > 0, Eisf(M, 4, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' β. ΠΟΣΟΣΤΟΣ ΣΥΜΜΕΤΟΧΗΣ
                    Wstr = Format(IIf(Eisf(M, 4, 1) > 0, Eisf(M, 4, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' ΠΟΣΟ ΕΚΠΩΡΟΥΜΕΝΟΥ Φ.Π.Α
                    Lapods = 0
                    '  Σενάριο με ΤΕΛΗ ΠΑΓΙΩΝΈπειδή μπαίνει ελευθερία στην Νέα Έκδοση για την εισαγωγή του ποσού του Φ.Π.Α
                    'a. Προμήθειες εμπορευμάτων (1*2=2)
                    Nxj = 0
                    ' VAT is the positive group sum times ProstPos/1000000, passed to RoundNum
                    ' with 0 decimals. For example, 10000 with ProstPos 240000 gives 10000 × 0.24
                    ' = 2400, written as "00024.00". When ProstPos is 0, or the sum is not
                    ' positive, the zero placeholder is written instead.
                    If (Eisf(M, 0, 0) + Eisf(M, 0, 1)) > 0 And ProstPos <> 0 Then
                        Nxj = RoundNum((Eisf(M, 0, 0) + Eisf(M, 0, 1)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Nxj / 100, "######0.00")
                        ' These VAT fields are 8 characters wide, the same width as the "00000,00"
                        ' literal used in the Else branches. Format uses the current culture's
                        ' decimal separator, while the literal always contains a comma.
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        '  Αθροιστικά ποσά κυκλικής 
                        Seisf(0, 2) += Nxj
                        ' Seisf column 2 collects VAT per group across calls, and Lapods collects
                        ' the VAT of this line so it can be added into the acquisition value
                        ' below.
                        Lapods += Nxj
                    Else
                        ' Keeps the field present at its fixed width so the later columns stay in
                        ' position.
                        Lin = Lin & "00000,00"
                    End If

                    'γ. Πάγια (2*2=3)
                    Nxj = 0
                    ' Only cell (2,0) is taxed here; cell (2,1) does not take part in any VAT
                    ' field.
                    If Eisf(M, 2, 0) > 0 And ProstPos <> 0 Then
                        Nxj = RoundNum((Eisf(M, 2, 0)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Nxj / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        '  Αθροιστικά ποσά κυκλικής 
                        Seisf(2, 2) += Nxj
                        Lapods += Nxj
                    Else
                        Lin = Lin & "00000,00"
                    End If

                    'd. Αποθέματα (3*2=4)+ ε 
                    If (Eisf(M, 1, 0) + Eisf(M, 1, 1)) > 0 And ProstPos <> 0 Then
                        ' Both cells of group 1 are taxed together, and the result goes to
                        ' Seisf(1, 2).
                        Nxj = RoundNum((Eisf(M, 1, 0) + Eisf(M, 1, 1)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Nxj / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        '  Αθροιστικά ποσά κυκλικής 
                        Seisf(1, 2) += Nxj
                        Lapods += Nxj
                    Else
                        Lin = Lin & "00000,00"
                    End If

                    'ς. Λοιπές αμοιβές (4*2=5)
                    Nxj = 0
                    ' Only cell (3,0) is taxed; cell (3,1) is left out here as well.
                    If Eisf(M, 3, 0) > 0 And ProstPos <> 0 Then
                        Nxj = RoundNum((Eisf(M, 3, 0)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Nxj / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        '  Αθροιστικά ποσά κυκλικής 
                        Seisf(3, 2) += Nxj
                        Lapods += Nxj
                    Else
                        Lin = Lin & "00000,00"
                    End If

                    'η. Πάγια τιμολογημένα (5*2=6)
                    If (Eisf(M, 4, 0) + Eisf(M, 4, 1)) > 0 And ProstPos <> 0 Then
                        ' Both cells of group 4 are taxed together, so the (4,1) column printed
                        ' above is part of this VAT base.
                        Nxj = RoundNum((Eisf(M, 4, 0) + Eisf(M, 4, 1)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Nxj / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        '  Αθροιστικά ποσά κυκλικής 
                        Seisf(4, 2) += Nxj
                        Lapods += Nxj
                    Else
                        Lin = Lin & "00000,00"
                    End If

                    ' ΤΙΜΗ ΚΤΗΣΕΩΣ ( ΠΟΣΟ ΤΙΜΟΛΟΓΙΟΥ )
                    For K = 0 To 4
                        ' Adds every positive cell of the row, all ten including (2,1) and (3,1),
                        ' on top of the VAT already in Lapods. For example, VAT 2400 plus positive
                        ' cells 10000 gives 12400, written as "0000124.00".
                        Lapods = Lapods + IIf(Eisf(M, K, 0) > 0, Eisf(M, K, 0), 0) + IIf(Eisf(M, K, 1) > 0, Eisf(M, K, 1), 0)
                    Next K
                    ' Lapods is ByRef, so the caller sees this total after the regular line.
                    Wstr = Format(Lapods / 100, "######0.00")
                    If Len(Wstr) < 10 Then
                        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'ΗΜ/ΝΙΑ ΤΙΜΟΛ. ΕΚΔΟΣΗΣ (6ης  μήνες στην έκδοση της υπηρεσίας μόνον για τιμολόγια μετά τις 05/06/2013)
                    Lin = Lin & Format(Sdate, "yyyyMMdd")
                    ' After the date from Sdate, each category appends a two-character code
                    ' followed by two 8-character reference dates, one for the invoice and one for
                    ' the receipt.
                    Select Case M
                        ' Τιμολόγια Πώλησης
                        Case 0
                            ' ΚΩΔΙΚΟΣ ΠΕΡΙΟΔΟΥ Ή ΕΠΟΧΗΣ Ή ΗΜΕΡΟΜΗΝΙΑΣ - Τιμολόγιο
                            If RstRslt.Fields(10).Value = 0 Then Lin = Lin & "00" Else Lin = Lin & "50"
                            '  ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Τιμολόγιο
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) = Prtkin.Kmonth Then
                                ' When the first invoice date falls in the current year and month,
                                ' the "00"/"50" code just written is dropped and replaced by "01"
                                ' followed by that date.
                                Lin = Microsoft.VisualBasic.Left(Lin, Len(Lin) - 2) & "01" & Prtkin.Iproslipsi(0)
                            Else
                                ' Otherwise the first day of the current month is used; months up
                                ' to 9 get a leading zero, so month 7 becomes "07".
                                Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            End If
                            ' ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Απόδειξη
                            Epin = False
                            ' Scans from index 9 down and stops at the highest index whose
                            ' Iproslipsi entry is non-empty. Only that index is checked, even when
                            ' its receipt date does not match.
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    ' The receipt date is taken from Iapoxorisi at the same index
                                    ' as the non-empty Iproslipsi entry.
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        ' Drops the last two characters already on Lin and then
                                        ' appends "02" and the receipt date.
                                        Lin = Microsoft.VisualBasic.Left(Lin, Len(Lin) - 2) & "02" & Prtkin.Iapoxorisi(I)
                                        Epin = True
                                    End If
                                    Exit For
                                End If
                            Next
                            ' Without a matching receipt, the last day of the current month from
                            ' GetMaxMonthDay is used.
                            If Not Epin Then Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                            '     ΤΙΜΟΛΟΓΙΑ & ΠΑΡΑΣΤΑΤΙΚΑ ΑΓΟΡΑΣ  Αγορών
                        Case 1 'Αγορές ολόκληρο το έτος   
                            ' Purchases use code "03". The invoice date is accepted for any month
                            ' of the current year up to Kmonth, otherwise the first day of the
                            ' year is used.
                            Lin = Lin & "03"
                            '  ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Τιμολόγιο
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0101"
                            End If
                            ' ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Απόδειξη
                            Epin = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Epin = True
                                    End If
                                    Exit For
                                End If
                            Next
                            ' Fallback receipt date is the 30th of April of the current year.
                            If Not Epin Then Lin = Lin & Prtkin.Ketos & "0430"
                            '  ΣΧΕΤΙΚΕΣ ΕΠΙΣΤΡΟΦΕΣ
                        Case 2
                            Lin = Lin & "05"
                            '  ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Τιμολόγιο
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) >= 5 Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0501"
                            End If
                            ' ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Απόδειξη
                            Epin = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Epin = True
                                    End If
                                    Exit For
                                End If
                            Next
                            If Not Epin Then Lin = Lin & Prtkin.Ketos & "1231"
                            '  ΠΙΣΤΩΤΙΚΟ ΔΕΛΤΙΟ & ΠΡΟΪΟΝΤΩΝ ΤΟΥ ΕΞΩΤΕΡΙΚΟΥ (τιμολόγιο)
                        Case 3
                            ' Code "04" follows the purchase rules for the invoice date, but uses
                            ' the end of the year as the receipt fallback.
                            Lin = Lin & "04"
                            '  ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Τιμολόγιο
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0101"
                            End If
                            ' ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Απόδειξη
                            Epin = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Epin = True
                                    End If
                                    Exit For
                                End If
                            Next
                            If Not Epin Then Lin = Lin & Prtkin.Ketos & "1231"
                        Case 4
                            ' Category 4 ignores Prtkin's dates and always writes the first and
                            ' last day of the current month.
                            Lin = Lin & "60"
                            Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                    End Select
                    ' Λόγος Οριστικοποίησης Ή Επιστροφής
                    Lin = Lin & Trim(GetItemString(Plhr, Plhr.SelectedIndex))
                    ' The line is padded with spaces to exactly 330 characters. If Lin is already
                    ' longer than 330, New String gets a negative count and raises an error.
                    Lin = Lin & New String(" ", 330 - Len(Lin))           '  Συμπλήρωση των κενών χαρακτήρων για το τέλος της γραμμής
                    ' File number 1 must already be open for output.
                    PrintLine(1, Lin)
                End If

                ' Επιστροφή STORNO
                If Arnitika Then
                    ' Κοινός για το Ημερολόγιο κ. τ
                    Call PutCommon_WrtNewTSMEDE(RstRslt, ArMhtrCom)

                    'ΠΟΣΟ ΞΕΝΩΝ ΠΡΟΙΟΝΤΩΝ (7η μέχρι 17η θέση)
                    Mid(Lin, 9, 1) = "-"
                    ' The Mid statement above puts a minus sign in the 9th character of Lin, which
                    ' requires Lin to be at least 9 characters long at that point. The rest of the
                    ' line then mirrors the regular layout.
                    Lin = Lin & ArMhtrErg
                    Lin = Lin & RstRslt.Fields(9).Value & New String(" ", 11 - Len(RstRslt.Fields(9).Value))
                    ' ΕΙΔΟΣ ΤΙΜΟΛΟΓΙΟΥ
                    Lin = Lin & Mid(RstRslt.Fields(5).Value, 1, 20) & New String(" ", 20 - Len(Mid(RstRslt.Fields(5).Value, 1, 20)))
                    '  ΠΡΟΣΗΜΟ ΕΙΣΑΓΩΓΗΣ
                    Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(6).Value, 1, 9)))
                    ' ΠΡΟΣΗΜΟ ΕΞΟΔΟΥ
                    Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(7).Value, 1, 9)))
                    ' ΠΟΣΟ Φ.Π.Α. & ΚΑΘΑΡΗ
                    Wstr = Format(IIf(Apods(M) < 0, -1 * Apods(M), 0) / 100, "######0.00")
                    ' In the STORNO line only negative values count, written as positive
                    ' magnitudes; positive values become 0. For example, Apods -5000 becomes
                    ' "0000050.00".
                    If Len(Wstr) < 10 Then
                        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' ΠΟΣΟ ΕΙΣΓΩΓΩΝ
                    'Α. Προμήθειες εμπορευμάτων
                    Wstr = Format(IIf(Eisf(M, 0, 0) < 0, -1 * Eisf(M, 0, 0), 0) / 100, "#####0.00")
                    ' The eight amount columns keep the same order as in the regular line.
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Β. Εξοδα, παροχή υπηρεσιών
                    Wstr = Format(IIf(Eisf(M, 0, 1) < 0, -1 * Eisf(M, 0, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' Γ. Πάγια
                    Wstr = Format(IIf(Eisf(M, 2, 0) < 0, -1 * Eisf(M, 2, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' Δ. Αποθέματα
                    Wstr = Format(IIf(Eisf(M, 1, 0) < 0, -1 * Eisf(M, 1, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' ε. Τέλη, φόροι, κρατήσεις
                    Wstr = Format(IIf(Eisf(M, 1, 1) < 0, -1 * Eisf(M, 1, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' !Τλοιπές αμοιβές 
                    Wstr = Format(IIf(Eisf(M, 3, 0) < 0, -1 * Eisf(M, 3, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' Η.Πάγια τιμολογημένα
                    Wstr = Format(IIf(Eisf(M, 4, 0) < 0, -1 * Eisf(M, 4, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' β Πόσοστό συμμετοχής
                    Wstr = Format(IIf(Eisf(M, 4, 1) < 0, -1 * Eisf(M, 4, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr

                    '  ΠΟΣΟ ΕΚΠΩΡΟΥΜΕΝΟΥ Φ.Π.Α
                    Lin = Lin & "00000,0000000,0000000,0000000,0000000,00"
                    'ΤΙΜΗ ΚΤΗΣΕΩΣ (ποσό τιμολογίου)
                    Lapods = 0
                    ' No VAT is computed for the STORNO line: the five VAT fields above are the
                    ' 40-character zero literal. Lapods is reset and holds only the sum of the
                    ' negative magnitudes of all ten cells, so the caller sees that value instead.
                    For K = 0 To 4
                        Lapods = Lapods + _
                        IIf(Eisf(M, K, 0) < 0, -1 * Eisf(M, K, 0), 0) + _
                        IIf(Eisf(M, K, 1) < 0, -1 * Eisf(M, K, 1), 0)
                    Next K
                    Wstr = Format(Lapods / 100, "######0.00")
                    If Len(Wstr) < 10 Then
                        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'ΗΜ/ΝΙΑ ΤΙΜΟΛ. ΕΚΔΟΣΗΣ (8ης ημερομηνία στην έκδοση της υπηρεσίας μόνον για τιμολόγια μετά τις 05/06/2013)
                    Lin = Lin & Format(Sdate, "yyyyMMdd")
                    ' The STORNO line always uses code "07". It is written before the Select, so
                    ' category 0 appends its dates without replacing the code.
                    Lin = Lin & "07"
                    Select Case M
                        ' Τιμολόγια Πώλησης
                        Case 0
                            '  ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Τιμολόγιο
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) = Prtkin.Kmonth Then
                                ' Same invoice-date rule as the regular line for category 0, but
                                ' the matching date is appended directly.
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            End If
                            ' ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Απόδειξη
                            Epin = False
                            ' Same backward scan as in the regular line: only the highest
                            ' non-empty Iproslipsi index is examined, and a match appends the
                            ' receipt date without any code substitution.
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Epin = True
                                    End If
                                    Exit For
                                End If
                            Next
                            If Not Epin Then Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                            ''  ΤΙΜΟΛΟΓΙΑ & ΠΑΡΑΣΤΑΤΙΚΑ ΑΓΟΡΑΣ  Αγορών
                        Case 1
                            '  ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Τιμολόγιο
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0101"
                            End If
                            ' ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Απόδειξη
                            Epin = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Epin = True
                                    End If
                                    Exit For
                                End If
                            Next
                            If Not Epin Then Lin = Lin & Prtkin.Ketos & "0430"
                            '  ΣΧΕΤΙΚΕΣ ΕΠΙΣΤΡΟΦΕΣ
                        Case 2
                            '  ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Τιμολόγιο
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) >= 5 Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0501"
                            End If
                            ' ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Απόδειξη
                            Epin = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Epin = True
                                    End If
                                    Exit For
                                End If
                            Next
                            If Not Epin Then Lin = Lin & Prtkin.Ketos & "1231"
                            ' ΠΙΣΤΩΤΙΚΟ ΔΕΛΤΙΟ & ΠΡΟΪΟΝΤΩΝ ΤΟΥ ΕΞΩΤΕΡΙΚΟΥ (τιμολόγιο)
                        Case 3
                            '  ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Τιμολόγιο
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0101"
                            End If
                            ' ΗΜΕΡΟΜΗΝΙΑ ΑΝΑΦΟΡΑΣ - Απόδειξη
                            Epin = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Epin = True
                                    End If
                                    Exit For
                                End If
                            Next
                            If Not Epin Then Lin = Lin & Prtkin.Ketos & "1231"
                        ' Category 4 again writes the first and last day of the current month.
                        Case 4
                            Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                    End Select
                    ' Λόγος Οριστικοποίησης Ή Επιστροφής
                    Lin = Lin & Trim(GetItemString(Plhr, Plhr.SelectedIndex))
                    Lin = Lin & New String(" ", 330 - Len(Lin))           '  Συμπλήρωση των κενών χαρακτήρων για το τέλος της γραμμής
                    ' Same 330-character padding and output file as the regular line.
                    PrintLine(1, Lin)
                End If
                ' Συλλογικά αθροίσματα 
                Sapods += Apods(M)              ' α΄ μέρος φυλλ. κατάστασης
                ' Totals take the signed values from Apods and Eisf, so a mixed row adds its net
                ' amount once, whichever lines were printed. VAT totals in Seisf column 2 only
                ' grow in the regular branch.
                For K = 0 To 4                    ' β΄ μέρος φυλλ. κατάστασης 
                    Seisf(K, 0) += Eisf(M, K, 0)
                    Seisf(K, 1) += Eisf(M, K, 1)
                Next K
            End If
        Next M

        'Μηδένισμα
        For I = 0 To 4
            ' Clears this record's amounts so the caller can accumulate the next record from zero.
            ' This runs even when every row was skipped.
            Apods(I) = 0
            ' J is ByRef, so the caller's J is left at 5 after this loop.
            For J = 0 To 4
                Eisf(I, J, 0) = 0
                Eisf(I, J, 1) = 0
            Next
        Next

        ' Cancels the step back made at the start, so the cursor returns to the row it was on when
        ' the method was called.
        RstRslt.MoveNext()
    End Sub
End Class
