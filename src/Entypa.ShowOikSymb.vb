' Renders a filled-in form as a bitmap on Pict0, for viewing through the scrolled Frame. It starts
' from a fresh copy of the blank form in Temp(0) and resets both scroll bars to the top-left. It
' then writes text and "X" marks at fixed pixel positions. The values come from the current record
' of RstRslt1 (fields 0–27, with field 24 never read) and from the OikDt controls. CurrentX and
' CurrentY hold the position for each DrawString call, so each value must be placed after its own
' coordinates are set.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Entypa
	Inherits System.Windows.Forms.Form
	
	
    Private Sub ShowOikSymb()
        ' Drawing goes onto a clone so the blank form in Temp(0) stays unmarked and each call
        ' starts from a clean sheet; the sheet it replaces is freed.
        Dim OldImage As Image = Pict0.Image
        Pict0.Image = CType(Temp(0).Image.Clone(), Image)
        If OldImage IsNot Nothing Then OldImage.Dispose()


        ' A WinForms scroll bar's Value can only reach Maximum - LargeChange + 1, so adding
        ' LargeChange - 1 makes the last reachable value equal the hidden overflow; e.g. Pict0 900
        ' wide, Frame 600, LargeChange 50 gives Maximum 349 and a reachable 300.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0


        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        ' The font is resized before drawing starts, because every DrawString below uses
        ' Pict0.Font.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)

        ' Drawing goes onto Pict0.Image, the fresh clone, and the Graphics object is disposed at
        ' End Using, after the last value is written.
        Using Gr As Graphics = Graphics.FromImage(Pict0.Image)
        'ONOMATEPWNYMO PROMHQEYTH
        CurrentY = 177
        CurrentX = 193
        ' With Option Strict Off, each late-bound field Value is converted to the String that
        ' DrawString expects.
        Gr.DrawString(RstRslt1.Fields(2).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'EPAGGELMA PROMHQEYTH
        CurrentY = 201
        CurrentX = 193
        Gr.DrawString(RstRslt1.Fields(3).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'AFM PROMHQEYTH
        CurrentX = 567
        Gr.DrawString(RstRslt1.Fields(4).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'ONOMATEPWNYMO PARAGGELIA
        CurrentY = 224
        CurrentX = 297
        ' Two fields are trimmed and joined with one space, so padded database text doesn't leave
        ' wide gaps on the form.
        Gr.DrawString(Trim(RstRslt1.Fields(5).Value) & " " & Trim(RstRslt1.Fields(6).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'TAXDIEYTHNSH PARAGGELIA
        CurrentY = 248
        CurrentX = 230
        Gr.DrawString(Trim(RstRslt1.Fields(7).Value) & " " & Trim(RstRslt1.Fields(8).Value) & " " & Trim(RstRslt1.Fields(9).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'ONOMATEPWNYMO EIsPAKT_PARAG
        CurrentY = 313
        CurrentX = 233
        Gr.DrawString(Trim(RstRslt1.Fields(10).Value) & " " & Trim(RstRslt1.Fields(11).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'AFM EIsPAKT_PARAG
        CurrentY = 336
        CurrentX = 233
        Gr.DrawString(Trim(RstRslt1.Fields(12).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'PARFA EIsPAKT_PARAG
        CurrentX = 617
        Gr.DrawString(Trim(RstRslt1.Fields(13).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'HMERA EIsPAKT_PARAG
        CurrentY = 359
        CurrentX = 233
        ' The field is cut into characters 1–2, 3–4 and 5–8 with slashes between, so "12345678"
        ' prints as "12/34/5678"; a shorter value simply yields shorter pieces.
        Gr.DrawString(Mid(RstRslt1.Fields(14).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(14).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(14).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'THLEFWNO EIsPAKT_PARAG
        CurrentX = 520
        Gr.DrawString(Trim(RstRslt1.Fields(15).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'CHM EIsPAKT_PARAG
        CurrentY = 383
        CurrentX = 233
        Gr.DrawString(Trim(RstRslt1.Fields(16).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'AFM EIsPAKT_PARAG
        CurrentX = 520
        Gr.DrawString(Trim(RstRslt1.Fields(17).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'DOY EIsPAKT_PARAG
        CurrentX = 787
        ' Only the first 10 characters are printed, which keeps the text within its space on the
        ' line.
        Gr.DrawString(Mid(RstRslt1.Fields(18).Value, 1, 10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'DIEY EIsPAKT_PARAG
        CurrentY = 407
        CurrentX = 233
        Gr.DrawString(Trim(RstRslt1.Fields(19).Value) & " " & Trim(RstRslt1.Fields(20).Value) & " " & Trim(RstRslt1.Fields(21).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        CurrentY = 431
        CurrentX = 193
        ' Field 22 picks one of two boxes on the same line: 0 marks the box at X 290, and any
        ' other value marks the box at X 367.
        If RstRslt1.Fields(22).Value = 0 Then
            CurrentX = 290
            Gr.DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Else
            CurrentX = 367
            Gr.DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End If
        'PARA_EKPT
        CurrentX = 547
        Gr.DrawString(Trim(RstRslt1.Fields(23).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        'ΗΜΕΡΟΜΗΝΙΑ
        CurrentY = 513
        CurrentX = 250
        Gr.DrawString(OikDt.Odiast(0).Text, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        'ΔΙΕΥΘΥΝΣΗ ΤΗΣ ΚΑΤΑΣΤΑΣΗΣ
        CurrentX = 627
        ' The first of Odiast(7), (5), (3) that is non-blank after trimming is printed untrimmed;
        ' if all three are blank, Odiast(1) is printed whatever it holds.
        If Trim(OikDt.Odiast(7).Text) <> "" Then
            Gr.DrawString(OikDt.Odiast(7).Text, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Else
            If Trim(OikDt.Odiast(5).Text) <> "" Then
                Gr.DrawString(OikDt.Odiast(5).Text, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                If Trim(OikDt.Odiast(3).Text) <> "" Then
                    Gr.DrawString(OikDt.Odiast(3).Text, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    Gr.DrawString(OikDt.Odiast(1).Text, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
        End If


        CurrentY = 540
        ' Val turns Jcode's text into a number, and values 1 to 6 each mark their own box; any
        ' other value, including non-numeric text (which Val reads as 0), draws no mark.
        Select Case Val(OikDt.Jcode.Text)
            Case 1
                CurrentX = 343
                Gr.DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Case 2
                CurrentX = 383
                Gr.DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Case 3
                CurrentX = 430
                Gr.DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Case 4
                CurrentX = 477
                Gr.DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Case 5
                CurrentX = 530
                Gr.DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Case 6
                CurrentX = 577
                Gr.DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Case Else

        End Select
        'ΥΠΕΥΘΥΝΟΣ
        CurrentY = 567
        CurrentX = 327
        Gr.DrawString(Trim(RstRslt1.Fields(25).Value) & " " & Trim(RstRslt1.Fields(26).Value) & " " & Trim(RstRslt1.Fields(27).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        'ΤΙΜΕΣ ΤΜ ΠΡΟΙΟΝΤΩΝ
        CurrentY = 649
        CurrentX = 323
        ' Field 1 times 10 is divided by field 0; e.g. 500 and 2000 give 2.5, printed as "2.50".
        Gr.DrawString(Format((RstRslt1.Fields(1).Value * 10) / RstRslt1.Fields(0).Value, "##0.00"), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentX = 700
        ' Field 0 is shown in thousands with no decimals, so 2000 prints as "2".
        Gr.DrawString(Format(RstRslt1.Fields(0).Value / 1000, "##0"), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End Using

    End Sub
End Class
