' Draws payment receipts into the image of Pict0 in three layouts: one large receipt (PrtApodBig),
' one receipt with a daily work schedule (PrtApodOne), and two receipts stacked on one page
' (PrtApodTwo). Each layout resets the scroll bars and copies a template background from Temp
' (PrtApodTwo does this only for its upper half). It then moves the shared CurrentX/CurrentY
' cursor down the page while calling PutTop, PutMid and the text routines, which draw at the
' cursor. When Ljpg is False, Temp(2) is used and titles, headings and signature lines are drawn
' as text; when Ljpg is True, those strings are skipped. Pict0.Font is changed in place, so the
' routines set bold and size before each block.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the large single receipt. The declaration block is chosen by RstRslt3 field 5:
    ''' non-blank, and Lprokat False, draws that text through PutKeim; otherwise the fixed text
    ''' comes from PutConstKeim. PutBot then finishes the page.
    ''' </summary>
    Private Sub PrtApodBig()

        ' The farthest Value a scroll bar can reach is Maximum - LargeChange + 1, so this lets the
        ' bar travel exactly Pict0.Width - Frame.Width. For example, widths 1000 and 600 with
        ' LargeChange 50 give Maximum 449 and a last Value of 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1 'sets the new Maximum (Width - SBLageChange) to find the last vertical block of the panel
        HScroll.Minimum = 0
        ' Zeroing Value puts the view back at the top-left corner for the freshly drawn page.
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
        If Ljpg Then
            If Trim(RstRslt3.Fields(5).Value) = "" Then
                ' The clone keeps the Temp templates unchanged, because everything below draws
                ' into Pict0.Image.
                Pict0.Image = CType(Temp(0).Image.Clone, Image)
            Else
                Pict0.Image = CType(Temp(1).Image.Clone, Image)
            End If
        Else
            Pict0.Image = CType(Temp(2).Image.Clone, Image)
            CurrentX = 267 'Tis sthlhs apoutsas tis aures sthn kathetous grammes sto antistoixo apotelesma
            CurrentY = 67
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 16)
            If Not Lprokat Then
                ' Text is drawn straight into the cloned bitmap, so it stays in Pict0.Image.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΕΞΟΦΛΗΤIΚΗ ΑΠΟΔΕΙΞΗ ΜΙΣΘΟΔΟΣΙΑΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("     ΑΠΟΔΕΙΞΗ ΠΡΟΚΑΤΑΒΟΛΗΣ     ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
        End If
        CurrentX = 40
        CurrentY = 140
        Call PutTop()
        ' Steps down one row of 23⅓, the same size as the 350/15 step used in PrtApodOne.
        CurrentY = CurrentY + 23.33333333
        If Not Ljpg Then
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 11)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΑΠΟΔΟΧΕΣ       ΠΡΟΣΘΕΤΑ ΕΠΙΔΟΜΑΤΑ      ΚΡΑΤΗΣΕΙΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentY = CurrentY + 23.33333333
        Call PutMid(15)
        ' The declaration area starts at 837 on the Temp(2) layout and at 777 otherwise.
        CurrentY = 777 + IIf(Not Ljpg, 60, 0)
        If Not Ljpg Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("   ΥΠΕΥΘΥΝΗ ΔΗΛΩΣΗ ΕΡΓΑΖΟΜΕΝΟΥ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        If Trim(RstRslt3.Fields(5).Value) <> "" And Not Lprokat Then
            ' This branch moves the cursor to 832 before PutKeim. The other branch leaves
            ' PutConstKeim to continue from the position set above.
            CurrentY = 832
            Call PutKeim()
        Else
            Call PutConstKeim()
        End If
        If Not Ljpg Then
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)
            CurrentY = CurrentY + 10
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("  Ο Εργοδότης                                         Ο Δηλών και λαβών Εργαζόμενος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        Call PutBot()

    End Sub

	''' <summary>
	''' Builds a single receipt and adds the schedule box from PutOrario when any day is marked in
	''' Kin.Xhmer. Unlike PrtApodBig, it also uses the plain Temp(0) background when Lprokat is True
	''' or Lsel = 5.
	''' </summary>
	Private Sub PrtApodOne()

        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1 'sets the new Maximum (Width - SBLageChange) to find the last vertical block of the panel
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
        If Ljpg Then
            If Trim(RstRslt3.Fields(5).Value) = "" Or Lprokat Or Lsel = 5 Then
                Pict0.Image = CType(Temp(0).Image.Clone, Image)
            Else
                Pict0.Image = CType(Temp(1).Image.Clone, Image)
            End If
        Else
            Pict0.Image = CType(Temp(2).Image.Clone, Image)
            CurrentX = 220 'Tis sthlhs apoutsas tis aures sthn kathetous grammes sto antistoixo apotelesma
            CurrentY = 67
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 16)
            If Not Lprokat Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΕΞΟΦΛΗΤIΚΗ ΑΠΟΔΕΙΞΗ ΜΙΣΘΟΔΟΣΙΑΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΑΠΟΔΕΙΞΗ ΠΡΟΚΑΤΑΒΟΛΗΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
        End If
        CurrentX = 40
        ' The start row shrinks by 200 for Lprokat (when Lsel isn't 5) and by 550 for Lsel = 5,
        ' before dividing by 15. Plain case: 1320 / 15 = 88, + 5 = 93. Lprokat: 1120 / 15 = 74.67,
        ' CInt gives 75, + 5 = 80. Lsel = 5: 770 / 15 = 51.33, giving 51 + 5 = 56.
        CurrentY = CInt((1320 - IIf(Lprokat And Lsel <> 5, 200, 0) - IIf(Lsel = 5, 550, 0)) / 15) + 5
        Call PutTop()
        CurrentY = CurrentY + 23.33333333
        If Not Ljpg Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("   ΑΠΟΔΟΧΕΣ                ΠΡΟΣΘΕΤΑ ΕΠΙΔΟΜΑΤΑ           ΚΡΑΤΗΣΕΙΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        ' Adds 350/15 (or 450/15 when Lsel = 5) and rounds. From 93 + 23.33 = 116.33, adding 23.33
        ' gives 139.67, which CInt rounds to 140.
        CurrentY = CInt(CurrentY + (350 + IIf(Lsel = 5, 100, 0)) / 15)
        Call PutMid(15)
        CurrentY = 772
        If Not Ljpg Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("   ΥΠΕΥΘΥΝΗ ΔΗΛΩΣΗ ΕΡΓΑΖΟΜΕΝΟΥ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        If Trim(RstRslt3.Fields(5).Value) <> "" And Not Lprokat Then
            CurrentY = 803
            Call PutKeim()
        Else
            Call PutConstKeim()
        End If
        ' The schedule is skipped only when Xhmer equals exactly 31 "0" characters. Any "1", or a
        ' different length, draws it.
        If Kin.Xhmer <> New String("0"c, 31) Then
            Call PutOrario(0)
        End If

        If Not Ljpg Then
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)
            CurrentX = 45
            CurrentY = 1100
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Ο Εργοδότης                                         Ο Δηλών και λαβών Εργαζόμενος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If

    End Sub

	''' <summary>
	''' Draws one of two receipts on a shared page: WitchOne = 1 is the upper half, and any other
	''' value is the lower half. Only the upper call loads a background, so the lower call draws
	''' onto whatever image is current. The upper call must therefore come first.
	''' </summary>
	Private Sub PrtApodTwo(ByVal WitchOne As Byte)

        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1 'sets the new Maximum (Width - SBLageChange) to find the last vertical block of the panel
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        If Not Ljpg Then
            ' This sets the shared field itself, so for Lsel = 5 the rest of this routine, and any
            ' later call, works as if Ljpg were True.
            Ljpg = (Lsel = 5)
        End If
        Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
        If WitchOne = 1 Then
            If Ljpg Then
                If Trim(RstRslt3.Fields(5).Value) = "" Or Lsel = 5 Or Lprokat Then
                    Pict0.Image = CType(Temp(0).Image.Clone, Image)
                Else
                    Pict0.Image = CType(Temp(1).Image.Clone, Image)
                End If
            Else
                Pict0.Image = CType(Temp(2).Image.Clone, Image)
                CurrentX = 220 'Tis sthlhs apoutsas tis aures sthn kathetous grammes sto antistoixo apotelesma
                CurrentY = 20
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 16)
                If Not Lprokat Then
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΕΞΟΦΛΗΤIΚΗ ΑΠΟΔΕΙΞΗ ΜΙΣΘΟΔΟΣΙΑΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΑΠΟΔΕΙΞΗ ΠΡΟΚΑΤΑΒΟΛΗΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            ' The body starts lower (70 instead of 40) for Lprokat. The lower half uses 680 and
            ' 717 in the same way.
            If Not Lprokat Then
                CurrentY = 40
            Else
                CurrentY = 70
            End If
        Else
            If Not Ljpg Then
                CurrentX = 220 'Tis sthlhs apoutsas tis aures sthn kathetous grammes sto antistoixo apotelesma
                CurrentY = 653
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 16)
                If Not Lprokat Then
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΕΞΟΦΛΗΤIΚΗ ΑΠΟΔΕΙΞΗ ΜΙΣΘΟΔΟΣΙΑΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΑΠΟΔΕΙΞΗ ΠΡΟΚΑΤΑΒΟΛΗΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            If Not Lprokat Then
                CurrentY = 680
            Else
                CurrentY = 717
            End If
        End If
        CurrentX = 40
        Call PutTop()
        If Not Ljpg Then
            ' The column headings sit 26⅔ rounded plus 20 below PutTop's last row. This gap is
            ' left out when Ljpg is True.
            CurrentY = CInt(CurrentY + 26.6666666) + 20
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("   ΑΠΟΔΟΧΕΣ                ΠΡΟΣΘΕΤΑ ΕΠΙΔΟΜΑΤΑ           ΚΡΑΤΗΣΕΙΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        ' The first term picks 220 for Lsel = 5 and 280 otherwise; Ljpg adds 400. With neither
        ' set: 280 / 15 = 18.67 is added, the sum is rounded, then 5 is added.
        CurrentY = CInt(CurrentY + (IIf(Lsel = 5, 220, 280) + IIf(Ljpg, 400, 0)) / 15) + 5
        ' The row count passed to PutMid is 6 when Kin.Koikodom is 0 and 4 when it is 1, not the
        ' 15 used by the single layouts.
        Call PutMid(6 - Kin.Koikodom * 2)
        ' This layout has no PutConstKeim fallback. With a blank field, Lsel = 5 or Lprokat, no
        ' declaration text is drawn.
        If Trim(RstRslt3.Fields(5).Value) <> "" And Not Lsel = 5 And Not Lprokat Then
            CurrentY = CurrentY + 20
            Call PutKeim()
        End If
        If Not Ljpg Then
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)
            CurrentX = 45
            ' Signature line position: the upper half gives 7700 / 15 = 513.33, rounded to 513, +
            ' 20 = 533. The lower half gives 17200 / 15 = 1146.67, rounded to 1147, + 20 = 1167.
            CurrentY = CInt((7700 + IIf(WitchOne = 1, 0, 9500)) / 15) + 20
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Ο Εργοδότης                                         Ο Δηλών και λαβών Εργαζόμενος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If

    End Sub

	''' <summary>
	''' Draws the fixed declaration paragraph only on the Temp(2) layout. It moves the cursor by 40
	''' and then by 20 after each of the eight lines, 200 in total. When Ljpg is True, the cursor is
	''' left unchanged.
	''' </summary>
	Private Sub PutConstKeim()

        If Not Ljpg Then
            CurrentY = CurrentY + 40
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 9)
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" Δηλώνω ανεπιφύλακτα οτι κατά την ανωτέρω Μισθολογική Περίοδο πραγματοποίηση τα ως ανω Ημερομίσθια και τις αντίστοιχες", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" ώρες που αναφέρονται στο παρών εκκαθαριστικό σημείωμα - αποδειξη πληρωμής για κανονική εργασία, Υπερωρία, Νυχτερινή  ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" Εργασία, Κυριακές, ή Εορτες και Αργίες.", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" Με την παρούσα Εκκαθάριση και Απόδειξη Πληρωμής δέχομαι ότι εξοφλούνται οι αποδοχές μου για την παραπάνω Μισθολογική", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" Περίοδο και ουδεμία άλλη αξίωση έχω ή διατηρώ απαίτηση εκ του λόγου αυτού κατά του εργοδότη μου.Η Παρούσα της οποίας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" παρέλαβα και αντίγραφο αναγνώσθηκε και εφόσον υπογράφεται από εμενα καθίσταται εγκυρος για οποιαδήποτε χρήση ακόμη", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" και ενώπιον παντό Πολιτικού, Διοικητικού και Ποινικού Δικαστηρίου.", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20
        End If

    End Sub

	''' <summary>
	''' Draws a framed box listing the worked days of Kin.Kmonth, four entries per line, each with a
	''' weekday abbreviation, day/month and four Kin.Xores values. Y shifts the whole box
	''' vertically.
	''' </summary>
	Private Sub PutOrario(ByVal Y As Short)

        Dim LDate(2) As Date

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3.5)
        ' Rectangle at x 45.33, y (14450 + Y)/15, width 841.33 and height 118.67 after dividing by
        ' 15.
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawRectangle(Pens.Black, CSng(680 / 15), CSng((14450 + Y) / 15), CSng((13300 - 680) / 15), CSng((16230 - 14450) / 15))
        CurrentY = (14440 + Y) / 15
        CurrentX = 51
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αναλυτικό Ωραριο Εργασίας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentY = (14700 + Y) / 15
        Dim Fil As String = ""
        Dim I As Byte
        Dim J As Byte

        ' CDate reads this string with the current culture. Day-first parsing makes it the first
        ' day of the payroll month.
        LDate(0) = CDate("01/" & Kin.Kmonth & "/" & Kin.Ketos)
        If Ldates(2) <> "" Then
            ' Ldates(2) and Ldates(3) are read as ddmmyyyy: characters 1–2 are the day, 3–4 the
            ' month and 5–8 the year. An empty string falls back to the start or end of the month.
            LDate(1) = CDate(Mid(Ldates(2), 1, 2) & "/" & Mid(Ldates(2), 3, 2) & "/" & Mid(Ldates(2), 5, 4))
        Else
            LDate(1) = LDate(0)
        End If
        If Ldates(3) <> "" Then
            LDate(2) = CDate(Mid(Ldates(3), 1, 2) & "/" & Mid(Ldates(3), 3, 2) & "/" & Mid(Ldates(3), 5, 4))
        Else
            ' Mid(LDate(0), 4, 7) takes the month/year part of the date's string form. This relies
            ' on a dd/MM/yyyy layout, and GetMaxMonthDay supplies the last day.
            LDate(2) = CDate(GetMaxMonthDay(Year(LDate(0)), Month(LDate(0))) & "/" & Mid(LDate(0), 4, 7))
        End If
        ' Kin.Iproslipsi(0) and Kin.Iapoxorisi(0) are yyyymmdd strings. When either falls in the
        ' same month and year as the range bound, its day replaces that bound's day.
        If Month(LDate(1)) = Val(Mid(Kin.Iproslipsi(0), 5, 2)) And Year(LDate(1)) = Val(Mid(Kin.Iproslipsi(0), 1, 4)) Then LDate(1) = CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(LDate(1), 4, 7))
        If Month(LDate(2)) = Val(Mid(Kin.Iapoxorisi(0), 5, 2)) And Year(LDate(2)) = Val(Mid(Kin.Iapoxorisi(0), 1, 4)) Then LDate(2) = CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(LDate(2), 4, 7))
        ' Thirty-one passes cover the longest month. Index J follows the day number, so character
        ' J + 1 of Xhmer and Xadia belongs to that day.
        For J = 0 To 30
            If LDate(0) >= LDate(1) And LDate(0) <= LDate(2) Then
                If I = 4 Then
                    CurrentX = 50
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Fil, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Fil = ""
                    I = 0
                    CurrentY = CurrentY + 16.666666
                End If
                ' A day is listed only when Xhmer marks it "1" and Xadia marks it "0".
                If Mid(Kin.Xhmer, J + 1, 1) = "1" And Mid(Kin.Xadia, J + 1, 1) = "0" Then
                    Fil = Fil & Strings.Left(Hmera(LDate(0)), 3) & " " & IIf(DateAndTime.Day(LDate(0)) <= 9, "0" & DateAndTime.Day(LDate(0)), CStr(DateAndTime.Day(LDate(0)))) & "/" & Month(LDate(0)) & " " & Kin.Xores(J, 0) & " " & Kin.Xores(J, 1) & " " & Kin.Xores(J, 2) & " " & Kin.Xores(J, 3) & " "
                    I = I + 1
                End If
            End If
            ' Steps one day through the OLE date value. When the month changes, the loop ends, so
            ' shorter months stop before J reaches 30.
            LDate(0) = System.DateTime.FromOADate(LDate(0).ToOADate + 1)
            If Month(LDate(0)) <> Kin.Kmonth Then Exit For
        Next J
        ' Writes the last, partly filled line that the in-loop check did not reach.
        If Fil <> "" Then
            CurrentX = 50
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Fil, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End If

    End Sub

End Class
