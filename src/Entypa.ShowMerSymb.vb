' Fills a blank copy of the Temp(0) template image in Pict0 with text, using a Company row read
' here and a record that RstRslt1 must already hold. It resets the scrollbars, looks up the
' company by the first 10 characters of Lrec and, only when a row comes back, draws each value at
' fixed pixel positions. Vertical placement runs through the shared CurrentX and CurrentY values.
' Most blocks add an offset to the previous CurrentY, so moving one block shifts every block below
' it until Y is set absolutely again. Letos(0) and Lapo choose between a layout that loads one
' month into Kin and a layout fed by GetApodoxes and Lpar. RstRslt2 is closed in the Finally
' block.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Many RstRslt1 columns are read by offset from Fields.Count, from Count-1 to Count-11. Adding
    ''' or reordering trailing columns in that recordset therefore moves every one of those reads.
    ''' </summary>
    Private Sub ShowMerSymb()
        Dim MerSt As String
        Dim Laperg As Byte
        Dim Lhours As Single
        Dim I As Byte
        Dim IF2 As Short

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
        ' Clone gives Pict0 its own copy of the image, so the drawing below leaves Temp(0)
        ' untouched and each call starts from the blank template.
        Pict0.Image = CType(Temp(0).Image.Clone(), System.Drawing.Image)
        ' A WinForms scrollbar can reach only Maximum - LargeChange + 1. For example, with Pict0
        ' 900 wide, Frame 600 and LargeChange 50, Maximum is 949 and the top value is 300, which
        ' is exactly how far the picture overhangs the frame.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        ' The key is the trimmed first 10 characters of Lrec with single quotes doubled. A keyset
        ' cursor is used so that RecordCount below returns a real count.
        RstRslt2.Open("Select Cepon,Codos,Cpolh,CeidComp,Yepon,Yonoma,Ypateras,Ytayf From Company Where Ccode='" & VB.Replace(VB.Trim(VB.Mid(Lrec, 1, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' RstRslt2 is opened before the Try, so the Finally close runs only after Open has
        ' succeeded.
        Try
        ' When no company row matches, nothing is drawn, but the blank template and the reset
        ' scrollbars still show.
        If RstRslt2.RecordCount > 0 Then

            ' LoadDtComp gets the same trimmed code and the year of Sdate, and it runs before any
            ' text is drawn.
            LoadDtComp(VB.Trim(VB.Mid(Lrec, 1, 10)), Year(Sdate))

            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)

            'Επωνυμία
            CurrentY = 140 : CurrentX = 153
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'ημερομηνία
            CurrentX = 550
            Graphics.FromImage(Pict0.Image).DrawString(Format(Sdate, "dd/MM/yyyy"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Ονομ.Πατρώνυμο
            CurrentY = CInt(CurrentY + 27.333333333333332) + 20 : CurrentX = 227
            ' Starting from 140, this row lands at CInt(140 + 27.33) + 20 = 187. CInt rounds
            ' before the fixed offset is added, and the next block builds on 187.
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'ΑΔΤ Εκδοθ από
            CurrentY = CInt(CurrentY + 11.333333333333334) + 20 : CurrentX = 187
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt2.Fields(2).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 453
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)


            'Δ/νση
            CurrentY = CInt(CurrentY + 12.0) + 13 : CurrentX = 253
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt2.Fields(3).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'ΤΚ , Πόλη
            CurrentY = CInt(CurrentY + 10.0) + 17 : CurrentX = 210
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt2.Fields(4).Value) & " " & VB.Trim(RstRslt2.Fields(5).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'ΑΦΜ
            CurrentX = 560
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt2.Fields(6).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)


            'Θέση
            CurrentY = CInt(CurrentY + 10.0) + 20 : CurrentX = 180
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt2.Fields(7).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Επονομασία εργασίας
            CurrentY = CInt(CurrentY + 33.333333333333336) + 15 : CurrentX = 120
            ' A non-zero field 20 switches to the second suffix string. The same test chooses
            ' between the two strings in the departure block.
            If RstRslt1.Fields(20).Value = 0 Then
                Graphics.FromImage(Pict0.Image).DrawString("oν", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                Graphics.FromImage(Pict0.Image).DrawString("ην", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 153
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(2).Value) & " " & VB.Trim(RstRslt1.Fields(3).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 433
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(5).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 630
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(12).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Ημερ.φοίτ/γοντ.διέσωσης
            CurrentY = CInt(CurrentY + 10.0) + 20 : CurrentX = 133
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(10).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 380
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(11).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 627
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Στοιχεία Αποχώρησης
            CurrentY = CInt(CurrentY + 53.333333333333336) + 20 : CurrentX = 433
            If RstRslt1.Fields(20).Value = 0 Then
                Graphics.FromImage(Pict0.Image).DrawString("oν                   o", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                Graphics.FromImage(Pict0.Image).DrawString("ην                   η", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            'αποχώρησης
            CurrentY = CInt(CurrentY + 10.666666666666666) + 15
            ' Both values are compared as strings in yyyyMMdd form, so string order matches date
            ' order, e.g. 20240315 >= 20240101. AndAlso stops at a Null or blank Count-2, and
            ' those cases put the mark at X 273.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) AndAlso VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) <> "" _
                AndAlso RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value >= RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value Then
                CurrentX = 463
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 273
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            'Διακοπή	Ημέρα Έναρξης
            CurrentY = CInt(CurrentY + 16.0) + 12 : CurrentX = 433
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) AndAlso VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) <> "" Then
                ' The Count-3 value is rebuilt from yyyyMMdd into dd/MM/yyyy, so 20240315 becomes
                ' 15/03/2024. A Null or blank value draws nothing here.
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Αναχώρησης στην υπηρεσία	αναχώρηση απ την υποχρέωση
            CurrentY = CInt(CurrentY + 10.0) + 20 : CurrentX = 433
            ' Ldates(0) takes precedence over field 148. Both are read as ddMMyyyy, so 15032024
            ' prints as 15/03/2024. Either one prints only when it is non-blank and differs from
            ' the start date taken in the same ddMMyyyy form.
            If VB.Trim(Ldates(0)) <> "" And VB.Trim(Ldates(0)) <> Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & "", 7, 2) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & "", 5, 2) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & "", 1, 4) Then
                Graphics.FromImage(Pict0.Image).DrawString(Mid(Ldates(0), 1, 2) & "/" & Mid(Ldates(0), 3, 2) & "/" & Mid(Ldates(0), 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                If VB.Trim(RstRslt1.Fields(148).Value) <> "" And VB.Trim(RstRslt1.Fields(148).Value) <> Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & "", 7, 2) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & "", 5, 2) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & "", 1, 4) Then
                    Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(148).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(148).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(148).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Λόγος αποχώρησης	Λόγος υποχρέωσης
            CurrentY = CInt(CurrentY + 10.0) + 20 : CurrentX = 433
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) AndAlso VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) <> "" _
                AndAlso RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value >= RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value Then
                ' This uses exactly the test of the X mark above, so the mark at X 463 and this
                ' dd/MM/yyyy date always appear together.
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Υποχρέωση
            Call CntDH(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value, Laperg, Lhours, RstRslt1.Fields(153).Value)
            ' This branch needs both Letos(0) and Lapo to be 0, while the later pay and appendix
            ' blocks test both non-zero. If only one is zero, this Else text is drawn and those
            ' later blocks also take their Else paths.
            If Letos(0) = 0 And Lapo = 0 Then
                'Παράρτημα Γ - Θέση Ωράριο
                CurrentY = CInt(CurrentY + 41.333333333333336) + 20 : CurrentX = 360
                ' Laperg prints with no decimals (5 gives 5), and Lhours below prints with two (40
                ' gives 40.00).
                MerSt = Format(Laperg, "##0")
                Graphics.FromImage(Pict0.Image).DrawString(MerSt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentY = CInt(CurrentY + 12.0) + 20 : CurrentX = 333
                MerSt = Format(Lhours, "##0.00")
                Graphics.FromImage(Pict0.Image).DrawString(MerSt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                ' Size 4 applies to the schedule rows and the Else label. The font returns to 6
                ' right after this If.
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)

                CurrentY = CInt(CurrentY + 26.666666666666668) + 20 : CurrentX = 120
                ' A value of 1 in field 39 prints a single word in place of the weekly times.
                If RstRslt1.Fields(39).Value = 1 Then
                    Graphics.FromImage(Pict0.Image).DrawString("Κυλιόμενο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    ' Field Count-4 is read as 5-character times, paired start-end in 10-character
                    ' slots. Characters 1-70 give the seven labelled pairs of this row, so if
                    ' characters 1-10 are 08:0016:00, the first pair reads 08:00-16:00. Mid
                    ' returns an empty string past the end, so a short value leaves blank pairs.
                    MerSt = "ΔΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 6, 5)
                    MerSt = MerSt & " ΤΡ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 11, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 16, 5)
                    MerSt = MerSt & " ΤΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 21, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 26, 5)
                    MerSt = MerSt & " ΠΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 31, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 36, 5)
                    MerSt = MerSt & " ΠΑ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 41, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 46, 5)
                    MerSt = MerSt & " ΣΑ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 51, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 56, 5)
                    MerSt = MerSt & " ΚΥ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 61, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 66, 5)
                    Graphics.FromImage(Pict0.Image).DrawString(MerSt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    ' This row adds a plain 10, with no CInt or extra offset, so it sits just
                    ' under the first row. Its spaces line up characters 71-140 under the pairs
                    ' above.
                    CurrentY = CurrentY + 10 : CurrentX = 120
                    MerSt = "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 71, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 76, 5)
                    MerSt = MerSt & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 81, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 86, 5)
                    MerSt = MerSt & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 91, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 96, 5)
                    MerSt = MerSt & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 101, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 106, 5)
                    MerSt = MerSt & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 111, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 116, 5)
                    MerSt = MerSt & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 121, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 126, 5)
                    MerSt = MerSt & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 131, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 136, 5)
                    Graphics.FromImage(Pict0.Image).DrawString(MerSt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

            Else
                CurrentY = CInt(CurrentY + 100.0) + 20 : CurrentX = 340
                Graphics.FromImage(Pict0.Image).DrawString("Μεταβαλόμενο Ωράριο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)

            ' Y is set absolutely here, so everything from this point on is independent of how
            ' many rows the variable-height blocks above produced.
            CurrentY = 789 : CurrentX = 353
            'Διεύθυνση 3ης διοίκησης/διεύθυνσης
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value) Then
                If VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value) <> "" Then
                    Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) & " " & VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) & " " & VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            Else
                Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) & " " & VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) & " " & VB.Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            'Τίτλος εργασίας
            CurrentY = CInt(CurrentY + 4.666666666666667) + 20 : CurrentX = 353
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value) Then
                ' The slice start and length come from Codes(1).FldStart(0) and FldLen(0). A Null
                ' Count-1 draws nothing.
                Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, Codes(1).FldStart(0), Codes(1).FldLen(0))), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Αποδοχές	ανά μήνα
            If Letos(0) <> 0 And Lapo <> 0 Then
                ' Kin is keyed by fields 0 and 1, year Letos(0) and month Lapo, with Kapod reset
                ' to 0. CalcKinSums runs after LoadKinKin and before any Kin value is read below.
                Kin.Ccode = RstRslt1.Fields(0).Value
                Kin.Ecode = RstRslt1.Fields(1).Value
                Kin.Ketos = Letos(0)
                Kin.Kmonth = Lapo
                Kin.Kapod = 0
                LoadKinKin(Kin, False, True, True, True, False, False, False, False)
                CalcKinSums(Kin)
            End If

            ' This is the same test as the load above, so Kin is read only when it has just been
            ' filled for this record.
            If Letos(0) <> 0 And Lapo <> 0 Then
                CurrentY = CInt(CurrentY + 7.333333333333333) + 25 : CurrentX = 387
                ' Amounts are held in hundredths. A Sapod of 123456 prints as 1,234.56, with
                ' separators taken from the current culture.
                MerSt = Format(Kin.Sapod / 100, "###,##0.00")
                Graphics.FromImage(Pict0.Image).DrawString("Αποδοχές Μήνα : " & CStr(Letos(0)) & "/" & CStr(Lapo) & " - " & MerSt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                If RstRslt1.Fields(58).Value <= 1 Then
                    ' Work is Kin.Sapod less the twelve Kin.Kaxia amounts. For field 58 values
                    ' above 1, the next line divides that by Khour/1000. For example, a net of
                    ' 160000 with a Khour of 160000 gives 160000 / 160 = 1000.
                    Work = Kin.Sapod - Kin.Kaxia(0) - Kin.Kaxia(1) - Kin.Kaxia(2) - Kin.Kaxia(3) - Kin.Kaxia(4) - Kin.Kaxia(5) - Kin.Kaxia(6) - Kin.Kaxia(7) - Kin.Kaxia(8) - Kin.Kaxia(9) - Kin.Kaxia(10) - Kin.Kaxia(11)
                Else
                    Work = (Kin.Sapod - Kin.Kaxia(0) - Kin.Kaxia(1) - Kin.Kaxia(2) - Kin.Kaxia(3) - Kin.Kaxia(4) - Kin.Kaxia(5) - Kin.Kaxia(6) - Kin.Kaxia(7) - Kin.Kaxia(8) - Kin.Kaxia(9) - Kin.Kaxia(10) - Kin.Kaxia(11)) / (Kin.Khour / 1000)
                End If

                CurrentY = CInt(CurrentY + 6.666666666666667) + 20 : CurrentX = 387
                ' This branch passes Kin.Khmeres to CalcOrom, while the other layout passes 0 in
                ' that position.
                Graphics.FromImage(Pict0.Image).DrawString("  (Ωρομ.: " & CalcOrom(RstRslt1.Fields(0).Value, RstRslt1.Fields(1).Value, Laperg, Lhours, Kin.Khmeres) & ")", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentY = CInt(CurrentY + 7.333333333333333) + 25 : CurrentX = 353
                ' Values of field 58 other than 0, 1, 2 and 5 match no Case, so no label is drawn,
                ' but the amount row below still prints.
                Select Case RstRslt1.Fields(58).Value
                    Case 0
                        Graphics.FromImage(Pict0.Image).DrawString("Ημερομίσθιο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 1, 5
                        Graphics.FromImage(Pict0.Image).DrawString("Μισθός", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        Graphics.FromImage(Pict0.Image).DrawString("Ωρομίσθιο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
                CurrentY = CInt(CurrentY + 6.666666666666667) + 20 : CurrentX = 380 'Φόρμα
                ' Work is passed as the last argument and is formatted right after the call, so
                ' this call supplies the amount shown. Year and month come from Sdate, and field
                ' 58 is passed through.
                Call GetApodoxes(RstRslt1, Year(Sdate), 0, Month(Sdate), 0, RstRslt1.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
                MerSt = Format(Work / 100, "###,##0.00")
                ' Only field 58 values of 1 or less get the CalcOrom figure appended. Larger
                ' values get a trailing space.
                If RstRslt1.Fields(58).Value <= 1 Then
                    MerSt = MerSt & "  (Ωρομ.: " & CalcOrom(RstRslt1.Fields(0).Value, RstRslt1.Fields(1).Value, Laperg, Lhours, 0) & ")"
                Else
                    MerSt = MerSt & " "
                End If

                Graphics.FromImage(Pict0.Image).DrawString(MerSt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If

            'Εκχωρήθηκαν την περίοδο
            CurrentY = CInt(CurrentY + 8.0) + 25 : CurrentX = 487
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            ' Both fields must be non-blank. Each is quote-doubled before it goes into the Symb
            ' query, the same escaping used for the Company lookup.
            If VB.Trim(RstRslt1.Fields(75).Value) <> "" And VB.Trim(RstRslt1.Fields(76).Value) <> "" Then
                RstRslt3.Open("Select Sper From Symb Where Scode='" & VB.Replace(RstRslt1.Fields(75).Value, "'", "''") & "' And Spin='" & VB.Replace(RstRslt1.Fields(76).Value, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt3.RecordCount > 0 Then
                    RstRslt1.MoveFirst()
                    Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                ' Close is inside the If, so RstRslt3 is closed exactly when this block opened it.
                RstRslt3.Close()
            End If

            'Τεχνοτροπία Εργασίας
            CurrentY = 935 : CurrentX = 423
            ' Characters 171 to 230 of field 29 are trimmed and drawn. Mid gives an empty string
            ' when the value is shorter than 171 characters.
            Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(Mid(RstRslt1.Fields(29).Value, 171, 60)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Παραρτήματα
            If Letos(0) = 0 And Lapo = 0 And RstRslt1.Fields(39).Value = 0 Then

                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)

                'Διάλειμμα Ωρολογίου Προγράμματος
                CurrentY = CInt(CurrentY + 16.0) + 20 : CurrentX = 83
                ' Count-9 is drawn as it stands after the prefix. Count-8 below is expanded into
                ' seven labelled pairs with the same 10-character slot layout as Count-4.
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) <> "" Then
                    Graphics.FromImage(Pict0.Image).DrawString("Διάλειμμα " & RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) <> "" Then
                    MerSt = "Διάλειμμα ΔΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 1, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 6, 5)
                    MerSt = MerSt & " ΤΡ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 11, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 16, 5)
                    MerSt = MerSt & " ΤΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 21, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 26, 5)
                    MerSt = MerSt & " ΠΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 31, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 36, 5)
                    MerSt = MerSt & " ΠΑ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 41, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 46, 5)
                    MerSt = MerSt & " ΣΑ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 51, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 56, 5)
                    MerSt = MerSt & " ΚΥ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 61, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 66, 5)
                    Graphics.FromImage(Pict0.Image).DrawString(MerSt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

            End If

            'Π Α Ρ Α Ρ Τ Η Μ Α	Α 
            If Letos(0) <> 0 And Lapo <> 0 Then
                ' PutOrario runs only in the monthly layout. Otherwise the five Lpar lines are
                ' drawn below, each row advancing Y by CInt(Y + 12) + 20, i.e. 32.
                PutOrario(120)
            Else
                For I = 0 To 4
                    ' InStr from position 100 finds the first space at or after character 100. For
                    ' a 130-character line whose first such space is at 104, characters 1-104 fill
                    ' one row and the remaining 26 fill the next. With no such space, or a line
                    ' shorter than 100, IF2 becomes the full length and the line prints whole.
                    IF2 = InStr(100, Lpar(I), " ")
                    If IF2 = 0 Then IF2 = Len(Lpar(I))
                    CurrentY = CInt(CurrentY + 12.0) + 20 : CurrentX = 123
                    Graphics.FromImage(Pict0.Image).DrawString(VB.Left(Lpar(I), IF2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    ' Right takes the Len - IF2 characters after the break. When that part is
                    ' empty or all spaces, no second row is drawn and CurrentY does not advance.
                    If Trim(VB.Right(Lpar(I), Len(Lpar(I)) - IF2)) <> "" Then
                        CurrentY = CInt(CurrentY + 12.0) + 20 : CurrentX = 123
                        Graphics.FromImage(Pict0.Image).DrawString(VB.Right(Lpar(I), Len(Lpar(I)) - IF2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                Next
            End If

        End If
        Finally
            ' This runs whether the drawing succeeds, throws, or the Company lookup found no row.
            RstRslt2.Close()
        End Try
    End Sub
End Class
