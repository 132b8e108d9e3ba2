' Draws text onto the bitmap held by Pict0. PutBot prints a collective-agreement pay block from
' Kin: a heading, the agreement name, a computed total, and a grid of allowance names with their
' amounts. ShowBebMhOf copies Temp(0)'s image into Pict0, resets both scroll bars, then writes the
' current RstRslt1 record one character per box at fixed positions. Both share the form's
' CurrentX/CurrentY cursor and Pict0.Font, setting the font size before drawing. PutBot also reads
' Ljpg to choose the layout, uses Wstr as scratch, and draws on whatever image Pict0 already
' holds.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Entypa
	Inherits System.Windows.Forms.Form
    Private Sub PutBot()
        Dim Bot As Integer
        ' If either the code or the pin is empty, nothing is drawn at all.
        If Kin.Kscode = "" Or Kin.Kspin = "" Then Exit Sub

        If Not Ljpg Then
            ' Inside this branch Ljpg is false, so the IIf always adds 2 and the heading is 12
            ' point.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 10 + IIf(Not Ljpg, 2, 0))
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 173
            CurrentY = 1184
            Using G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Pict0.Image)
                G.DrawString("Η Συλλογική σας Σύμβαση προβλέπει τις παρακάτω αποδοχές", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End Using
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If

        ' The body font is 7.5 point when Ljpg is false and 5.5 point when it is true.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5.5 + IIf(Not Ljpg, 2, 0))
        ' The agreement name goes at X 160, Y 1061 when Ljpg is set, and at X 57 (CInt of 57.33),
        ' Y 1211 otherwise.
        CurrentX = CInt(IIf(Ljpg, 2400, 860) / 15)
        CurrentY = 1061 + IIf(Not Ljpg, 150, 0)
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(IIf(Not Ljpg, "Σύμβαση:", "") & Kin.KsymbLekt, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        Lbprog.LoadKinSymb(Kin, False, False, LredSymb, False)
        ' Bot sums every slot 0–28 whose Ksepid flag is "1", leaving out types Ω, Υ and Τ; Ξ slots
        ' are subtracted. Amounts are in hundredths. For example, slot 0 = 100000 and a Ξ slot =
        ' 20000 give Bot = 80000.
        Bot = 0
        For I = 0 To 28
            If Mid(Kin.Ksepid, I + 1, 1) = "1" And Mid(Kin.Kstype, I + 1, 1) <> "Ω" And Mid(Kin.Kstype, I + 1, 1) <> "Υ" And Mid(Kin.Kstype, I + 1, 1) <> "Τ" Then
                If Mid(Kin.Kstype, I + 1, 1) <> "Ξ" Then
                    Bot = Bot + Kin.Ksepidomata(I)
                Else
                    Bot = Bot - Kin.Ksepidomata(I)
                End If
            End If
        Next
        ' Each flagged Υ slot holds a rate per 10000 of Bot and is overwritten in place with the
        ' resulting amount, so the grid below shows the amount. With Bot 80000 and rate 500, the
        ' slot becomes 4000, Bot becomes 84000, and the total shows "840.00".
        Dim Bot1 As Integer = 0
        For I = 0 To 28
            If Mid(Kin.Ksepid, I + 1, 1) = "1" And Mid(Kin.Kstype, I + 1, 1) = "Υ" Then
                Kin.Ksepidomata(I) = Bot * Kin.Ksepidomata(I) / 10000
                Bot1 = Bot1 + Kin.Ksepidomata(I)
            End If
        Next
        Bot = Bot + Bot1
        ' The value is formatted with two decimals and left-padded with spaces to 10 characters,
        ' so the column right-aligns: "840.00" gets four spaces.
        Wstr = Trim(Format(Bot / 100, "###,##0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        ' The total's X is CInt(828.67) − 5 = 824 with Ljpg, or 767 − 5 = 762 without.
        CurrentX = CInt(IIf(Ljpg, 12430, 11500) / 15) - 5
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(IIf(Not Ljpg, "Αποδοχές:", "") & Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        ' Each row advances by CInt(Y + 7.33) + 15, about 22 pixels. From Y 1061 the next row is
        ' at 1083.
        CurrentY = CInt(CurrentY + 7.333333333333333) + 15
        CurrentX = 60
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Βασικός Μισθός", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        ' The basic salary amount is slot 0 and is printed only when its flag is set.
        If Mid(Kin.Ksepid, 1, 1) = "1" Then
            CurrentX = 267
            Wstr = Trim(Format(Kin.Ksepidomata(0) / 100, "###,##0.00"))
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End If
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        For I = 0 To 6
            CurrentY = CInt(CurrentY + 7.333333333333333) + 15
            If Kin.KsymbEpiLekt(I * 3 + 1) <> "" And Mid(Kin.Kstype, I * 3 + 2, 1) <> "Ω" Then
                CurrentX = 60
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(Kin.KsymbEpiLekt(I * 3 + 1), 30), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                If Mid(Kin.Ksepid, I * 3 + 2, 1) = "1" And Mid(Kin.Kstype, I * 3 + 2, 1) <> "Τ" Then
                    CurrentX = 267
                    Wstr = Trim(Format(Kin.Ksepidomata(I * 3 + 1) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            If Kin.KsymbEpiLekt(I * 3 + 2) <> "" And Mid(Kin.Kstype, I * 3 + 3, 1) <> "Ω" Then
                CurrentX = 350
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(Kin.KsymbEpiLekt(I * 3 + 2), 30), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                If Mid(Kin.Ksepid, I * 3 + 3, 1) = "1" And Mid(Kin.Kstype, I * 3 + 3, 1) <> "Τ" Then
                    CurrentX = 530
                    Wstr = Trim(Format(Kin.Ksepidomata(I * 3 + 2) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            If Kin.KsymbEpiLekt(I * 3 + 3) <> "" And Mid(Kin.Kstype, I * 3 + 4, 1) <> "Ω" Then
                CurrentX = 615
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(Kin.KsymbEpiLekt(I * 3 + 3), 30), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                If Mid(Kin.Ksepid, I * 3 + 4, 1) = "1" And Mid(Kin.Kstype, I * 3 + 4, 1) <> "Τ" Then
                    CurrentX = 824
                    Wstr = Trim(Format(Kin.Ksepidomata(I * 3 + 3) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Next

        ' Slot 22 gets a row of its own in the first column. Slots 23–28 count toward the total
        ' but are not drawn.
        CurrentY = CInt(CurrentY + 7.333333333333333) + 15
        If Kin.KsymbEpiLekt(22) <> "" And Mid(Kin.Kstype, 22 + 1, 1) <> "Ω" Then
            CurrentX = 60
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(Kin.KsymbEpiLekt(22), 30), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            If Mid(Kin.Ksepid, 22 + 1, 1) = "1" And Mid(Kin.Kstype, 22 + 1, 1) <> "Τ" Then
                CurrentX = 267
                Wstr = Trim(Format(Kin.Ksepidomata(22) / 100, "###,##0.00"))
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
        End If
    End Sub
	''' <summary>
	''' Entering the vertical scroll bar hands focus straight to Pict0; any error there is skipped
	''' by Resume Next.
	''' </summary>
	Private Sub VScroll_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VScroll.Enter
		On Error GoTo err_VScroll_GotFocus
		Pict0.Focus()
		Exit Sub
err_VScroll_GotFocus: 
		Resume Next
	End Sub
    Private Sub ShowBebMhOf()
        Dim Wstr1 As String
        Dim Wstr2 As String

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 20)
        ' Clone gives Pict0 its own bitmap, so the drawing below leaves Temp(0)'s image unchanged.
        Pict0.Image = Temp(0).Image.Clone

        ' A WinForms scroll bar can only reach Maximum − LargeChange + 1. Adding LargeChange − 1
        ' makes the furthest scroll position equal to how far Pict0 extends past Frame.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        CurrentY = 160
        CurrentX = 300

        ' Characters 1–22 of field 0 go into boxes starting at X 300. Adding 14.67 and rounding
        ' with CInt lands exactly 15 pixels further each time (300, 315, 330…).
        For I = 1 To 22
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(0).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next

        CurrentY = 197
        CurrentX = 27
        ' Characters 23–40 continue on the next row from X 27. Mid past the end of a short value
        ' returns an empty string, so trailing boxes stay blank.
        For I = 23 To 40
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(0).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next

        CurrentY = 233
        CurrentX = 217
        For I = 1 To 15
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(1).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next

        CurrentY = 270
        CurrentX = 103
        For I = 1 To 15
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(2).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' This row uses an exact 14-pixel pitch rather than the 15 produced elsewhere.
            CurrentX = CInt(CurrentX + 14.0)
        Next

        ' Field 3 is read as up to ten 24-character records. The first one starting with "0001"
        ' has its next 10 characters drawn on the same row from X 673, and the search stops there.
        ' Work = 2 reads characters 53–62. If no record matches, nothing is drawn.
        For Work = 0 To 9
            If Mid(RstRslt1.Fields(3).Value, Work * 24 + 1, 4) = "0001" Then
                CurrentX = 673
                For I = 0 To 9
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(3).Value, Work * 24 + 5 + I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    CurrentX = CInt(CurrentX + 14.0)
                Next
                Exit For
            End If
        Next

        CurrentY = 351
        CurrentX = 355
        For I = 1 To 21
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(4).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next

        Wstr1 = ""
        Wstr2 = ""
        ' Splits field 5 at its last non-digit. The trailing digits go to Wstr2, everything up to
        ' and including that character goes to Wstr1. "AB 12" gives "AB " and "12". An all-digit
        ' value leaves Wstr1 empty.
        For I = Len(RstRslt1.Fields(5).Value) To 1 Step -1
            If Mid(RstRslt1.Fields(5).Value, I, 1) >= "0" And Mid(RstRslt1.Fields(5).Value, I, 1) <= "9" Then
                Wstr2 = Mid(RstRslt1.Fields(5).Value, I, 1) & Wstr2
            Else
                Wstr1 = Mid(RstRslt1.Fields(5).Value, 1, I)
                Exit For
            End If
        Next

        ' The two halves of field 5 fill 16 boxes each on the row at Y 420, Wstr1 from X 107 and
        ' Wstr2 from X 633. Field 7 follows on the same row at X 800.
        CurrentY = 420
        CurrentX = 107
        For I = 1 To 16
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(Wstr1, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next

        CurrentX = 633
        For I = 1 To 16
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(Wstr2, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next

        CurrentX = 800
        For I = 1 To 16
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(7).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next

        ' Field 6 is printed on the lower row, after field 7, together with field 8 (10 boxes at X
        ' 663), so the field indexes do not follow screen order.
        CurrentY = 460
        CurrentX = 107
        For I = 1 To 15
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(6).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next

        CurrentX = 663
        For I = 1 To 10
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(8).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = CInt(CurrentX + 14.666666666666666)
        Next
    End Sub
End Class
