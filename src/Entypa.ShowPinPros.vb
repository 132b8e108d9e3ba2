' Draws one page of a listing onto the picture box image, taking its data from the ADO recordset
' RstRslt1. ShowPinPros copies a template image and resets the scroll bars. It then calls
' PrtHeader_ShowPinPros for the header lines and draws one row per record, moving RstRslt1 forward
' until a page break. For each row it opens RstRslt2 on ErgDates to pick a date to show. Oraria
' and the counts in L are built up during the loop and passed on to PrtOraria and PrtBottom.
' AaPros keeps its running row number from one call to the next.
Option Compare Binary
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap

Imports ADODB
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The page ends after MoveNext when field 40 changes, when AaPros reaches a multiple of 12, or
    ''' when Oraria reaches 45 characters. RstRslt1 is then left on the first record not yet
    ''' printed, so the next call starts the next page.
    ''' </summary>
    Private Sub ShowPinPros()
        Dim OldApo As String
        Dim Oraria As String
        ' Counts rows by the value of field 20, so that field must hold 0 or 1 to index this
        ' array.
        Dim L(1) As Short
        Dim w1 As Integer

        L(0) = 0 : L(1) = 0
        ' Trimmed field 40 of the previous row; a change in this value starts a new page.
        OldApo = Trim(RstRslt1.Fields(40).Value)

        ' Drawing goes onto a clone, so the template in Temp(0) stays blank for the next page.
        Pict0.Image = CType(Temp(0).Image.Clone(), Image)

        ' A WinForms scroll bar can reach at most Maximum - LargeChange + 1. With width 1200,
        ' frame 800 and LargeChange 100, Maximum is 499 and the furthest scroll is 400, the exact
        ' overflow.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(Pict0.Font, True)
        ' Runs between the two font changes, so header text is drawn bold at size 4 and the rows
        ' at size 3; it also empties Oraria.
        PrtHeader_ShowPinPros(Oraria, CurrentX, CurrentY, RstRslt1)
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 3)
        CurrentY = 247
        Do
            ' Field 62 goes about 7 units above the row line and CurrentY is then restored.
            ' Because CurrentY is Short, each step rounds: 247 becomes 240 and then 247 again, and
            ' the row step makes it 268.
            CurrentY = CType(CurrentY - 7.333333333333333, Short)
            CurrentX = 771
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(62).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CType(CurrentY + 7.333333333333333, Short)
            AaPros = AaPros + 1
            L(CInt(RstRslt1.Fields(20).Value)) = CType(L(CInt(RstRslt1.Fields(20).Value)) + 1, Short)
            Wstr = Format(AaPros, "##0")
            ' Right-aligns the row number in three characters, so 7 becomes "  7".
            Wstr = New String(" "c, 3 - Len(Wstr)) & Wstr
            CurrentX = 31
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 53
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Trim(CType(RstRslt1.Fields(2).Value, String)) & " " & Trim(CType(RstRslt1.Fields(3).Value, String)), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 220
            ' Shows the year of Sdate minus the number found at positions 5 to 8 of field 18.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(Year(Lbmodule.Sdate) - Val(Mid(CType(RstRslt1.Fields(18).Value, String), 5, 4))), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 245
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(5).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 311
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(7).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' Field 19 equal to 1 marks the column at 373. Equal to 0, it marks 413 and also shows
            ' field 45 when that field is nonzero. Any other value leaves both columns blank.
            If RstRslt1.Fields(19).Value = 1 Then
                CurrentX = 373
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            If RstRslt1.Fields(19).Value = 0 Then
                CurrentX = 413
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                If RstRslt1.Fields(45).Value <> 0 Then
                    CurrentX = 457
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(45).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            CurrentX = 483
            ' Fields counted back from Fields.Count depend on how many trailing columns the query
            ' returns, not on their fixed position.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' Dates are compared as yyyyMMdd strings, so string order matches date order. The
            ' static cursor gives a usable RecordCount and allows MoveLast. Embedded quotes in the
            ' codes are doubled.
            RstRslt2.Open("Select Dpros From ErgDates Where Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & _
                "' And Ecode='" & Replace(RstRslt1.Fields(1).Value & "", "'", "''") & "' And ((Ltrim(Dapol)='' Or Dapol>='" & Format(Sdate, "yyyyMMdd") & _
                "') And Dpros<='" & Format(Sdate, "yyyyMMdd") & "') Order By Ccode,Ecode,Dpros", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstRslt2.RecordCount > 0 Then
                ' When either Ldates bound is set, the first Dpros inside the range is chosen, and
                ' an empty bound leaves that side open. If none matches the loop ends at EOF and
                ' no date is drawn. With no bounds, the last and latest Dpros is used.
                If Ldates(0) <> "" Or _
                   Ldates(1) <> "" Then
                    RstRslt2.MoveFirst()
                    Do
                        If ((RstRslt2.Fields(0).Value >= Ldates(0) Or _
                            Ldates(0) = "") And _
                            (RstRslt2.Fields(0).Value <= Ldates(1) Or _
                            Ldates(1) = "")) Then Exit Do
                        RstRslt2.MoveNext()
                    Loop While RstRslt2.EOF = False
                Else
                    RstRslt2.MoveLast()
                End If
                CurrentX = 597
                ' Turns yyyyMMdd into dd/MM/yyyy.
                If RstRslt2.EOF = False Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(CStr(RstRslt2.Fields(0).Value), 7, 2) & "/" & Mid(CStr(RstRslt2.Fields(0).Value), 5, 2) & "/" & Mid(CStr(RstRslt2.Fields(0).Value), 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            RstRslt2.Close()
            ' Splits field 92 into units of 300 and of 25. For example, 775 gives 775 \ 300 = 2
            ' and (775 Mod 300) \ 25 = 175 \ 25 = 7, shown as " 2-7". Values below 25 show the
            ' fixed text instead.
            If RstRslt1.Fields(92).Value >= 25 Then
                Wstr = CStr(RstRslt1.Fields(92).Value \ 300)
                Wstr = New String(" "c, 2 - Len(Wstr)) & Wstr & "-"
                Wstr = Wstr & CStr((RstRslt1.Fields(92).Value Mod 300) \ 25)
            Else
                Wstr = " ΟΧΙ "
            End If
            CurrentX = 673
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 717
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(48).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 771
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(CStr(RstRslt1.Fields(61).Value), 1, 10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = 817
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(49).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 871
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(CStr(RstRslt1.Fields(50).Value), 1, 11), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' When field 39 is 0 the row shows field 65 and the field at Count-39. Otherwise the
            ' text at 933 is shown. The check at 1067 repeats that text only when the value is
            ' exactly 1.
            If RstRslt1.Fields(39).Value = 0 Then
                CurrentX = 933
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Ωραριο " & RstRslt1.Fields(65).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                CurrentX = 1003
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 39).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 933
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Κυλιόμενο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            If RstRslt1.Fields(39).Value = 1 Then
                CurrentX = 1067
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Κυλιόμενο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                ' Adds field 65, padded to four characters, plus "/" to Oraria if it is not
                ' already there. Each entry takes five characters, so 45 characters means nine
                ' distinct codes, and that triggers the page break.
                If InStr(1, Oraria, CStr(RstRslt1.Fields(65).Value & New String(" "c, 4 - Len(RstRslt1.Fields(65).Value)))) = 0 Then _
                    Oraria = Oraria & RstRslt1.Fields(65).Value & New String(" "c, 4 - Len(RstRslt1.Fields(65).Value)) & "/"
            End If

            ' w1 is passed to GetApodoxes and then read as a value in hundredths. For 123456 the
            ' result is "1,234.56" (separators follow the current culture), padded to nine
            ' characters. Anything longer than nine becomes asterisks, so the column width stays
            ' fixed.
            If Lapodoxes Then
                Lbprog.GetApodoxes(RstRslt1, CShort(Year(Lbmodule.Sdate)), 0, CByte(Month(Lbmodule.Sdate)), 0, CByte(RstRslt1.Fields(58).Value), "", "", 0, 0, 0, "", "", w1)
                Wstr = Format(w1 / 100, "###,##0.00")
                If Len(Wstr) > 9 Then
                    Wstr = New String("*"c, 9)
                End If
                Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
            Else
                Wstr = New String(" "c, 10)
            End If

            CurrentX = 1170
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' Moves down to the next row; the rounding to Short makes the step 21 or 22 units.
            CurrentY = CType(CurrentY + 21.333333333333332, Short)
            RstRslt1.MoveNext()
            If RstRslt1.EOF = False Then
                If OldApo <> Trim(CStr(RstRslt1.Fields(40).Value)) Or _
                AaPros Mod 12 = 0 Or Len(Oraria) = 45 Then Exit Do
                OldApo = Trim(CStr(RstRslt1.Fields(40).Value))
            End If
        Loop While RstRslt1.EOF = False
        ' Oraria now holds the distinct codes for this page only, because the header routine
        ' cleared it at the start.
        Me.PrtOraria(Oraria, CurrentX, CurrentY, RstRslt2)
        PrtBottom(RstRslt1, CurrentX, CurrentY, L)
    End Sub

    ''' <summary>
    ''' Clears Oraria so each page builds its own list. It then draws the header fields, all taken
    ''' by offset from the end of the field list, at fixed positions in a size-4 font. CurrentX and
    ''' CurrentY are passed by reference, so the caller sees the last position.
    ''' </summary>
    Private Sub PrtHeader_ShowPinPros(ByRef Oraria As String, ByRef CurrentX As Short, ByRef CurrentY As Short, ByRef RstRslt1 As Recordset)
        Oraria = ""
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)

        CurrentY = 79
        CurrentX = 113
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentY = 95
        CurrentX = 93
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentX = 923
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Trim(CType(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value, String)) & " " & ((RstRslt1.Fields((RstRslt1.Fields.Count - 25)).Value)), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
        CurrentY = 113
        CurrentX = 113
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Trim(CType(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, String)) & " " & Trim(CType(RstRslt1.Fields((RstRslt1.Fields.Count - 8)).Value, String)) & " " & Trim(CType(RstRslt1.Fields((RstRslt1.Fields.Count - 7)).Value, String)), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
        CurrentX = 917
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
        CurrentY = 131
        CurrentX = 940
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Trim(CType(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, String)) & " " & Trim(CType(RstRslt1.Fields((RstRslt1.Fields.Count - 22)).Value, String)) & " " & Trim(CType(RstRslt1.Fields((RstRslt1.Fields.Count - 21)).Value, String)), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
        CurrentY = 147
        CurrentX = 97
        ' Pads the first value to 21 characters before adding the second, so the second value
        ' starts after a fixed number of characters.
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value & _
            New String(" "c, 21 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value)) & Trim(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value)), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentX = 853
        ' Does the same on the right side with a width of 16 characters.
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value & _
            New String(" "c, 16 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value)) & Trim(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value)), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        CurrentY = 162
        CurrentX = 117
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentX = 867
        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
    End Sub

End Class
