' Draws a payroll header onto the bitmap held in Pict0.Image using GDI+ text calls, placing each
' item at the form's CurrentX and CurrentY, which this code moves by fixed steps. The top lines
' come from RstRslt3 and Kin (an optional image, a name and address, the period, the kind of
' earnings and a tax number), and the employee block comes from RstRslt1 and Kin. The flags
' Lprokat, Ljpg, Lsel, LprtGen, Lparat and the value of Kin fields choose font sizes, whether
' Greek captions are drawn and which optional lines appear. Pict0.Image must already hold an
' image, and RstRslt1 and RstRslt3 must be on the wanted row before the call. CurrentY on entry
' sets the top margin, and on return it is left at the last line drawn so a caller can continue
' below.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    Private Sub PutTop()
        If Not Lprokat Then
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 10)
        Else
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
        End If
        CurrentX = 53
        ' The image is drawn only when field 6 is non-blank, Lsel is not 5 and Dir finds a file at
        ' that path. Even then, the picture comes from Temp(2).Image, scaled to the width in field
        ' 7 and the height in field 8 at the top-left corner, not loaded from the path.
        If Trim(RstRslt3.Fields(6).Value) <> "" And Lsel <> 5 Then
            If Dir(RstRslt3.Fields(6).Value) <> "" Then
                Dim graph As Graphics
                graph = Graphics.FromImage(Pict0.Image)
                graph.DrawImage(Temp(2).Image, New Rectangle(0, 0, RstRslt3.Fields(7).Value, RstRslt3.Fields(8).Value))
            End If
        End If

        Dim My_Graph As Graphics
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        If Not Lprokat Then
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 10)
        Else
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
        End If
        CurrentY = CurrentY + 20
        CurrentX = 53
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(RstRslt3.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        If Not Ljpg Then
            CurrentX = 447
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Μισθ.Περίοδος :", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentX = CInt((9650 + IIf(Lsel = 5, 900, 0)) / 15)
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(CStr(Kin.Kmonth) & "/" & CStr(Kin.Ketos), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CurrentY + 20
        CurrentX = 53
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(Trim(RstRslt3.Fields(2).Value) & " " & Trim(RstRslt3.Fields(3).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        If Not Ljpg Then
            CurrentX = 447
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Είδος Αποδοχων:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentX = CInt((9650 + IIf(Lsel = 5, 900, 0)) / 15)
        My_Graph = Graphics.FromImage(Pict0.Image)
        ' Lbprog.FixApod turns the Kin.Kapod code into the text shown.
        My_Graph.DrawString(Lbprog.FixApod(Kin.Kapod), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CurrentY + 20
        CurrentX = 53
        My_Graph = Graphics.FromImage(Pict0.Image)
        ' The caption suffix is added only when Ljpg is False; the tax number from field 4 is
        ' always written.
        My_Graph.DrawString("Α.Φ.Μ.:" & RstRslt3.Fields(4).Value & IIf((Ljpg = False), "          Στοιχεία Εργαζόμενου", ""), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        ' When Kin.IadEidSk is not 1, only a blank is drawn, so nothing shows and CurrentX stays
        ' at 53.
        If Kin.IadEidSk = 1 Then
            CurrentX = 633
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("(Ειδικού Σκοπού)", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Else
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        If LprtGen Then
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6 + IIf(Ljpg = False, 1, 0))
            CurrentY = CInt(CurrentY - 250 / 15) + 30
            CurrentX = 657
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Ημερομηνία Εκτύπωσης:" & Format(Sdate, "dd/MM/yyyy"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 250 / 15) + 30
        End If
        ' This font is used for the employee block: 8 or 7 without Lprokat, 7 or 6 with it, always
        ' one point larger when Ljpg is False.
        If Not Lprokat Then
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 7 + IIf(Ljpg = False, 1, 0))
        Else
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6 + IIf(Ljpg = False, 1, 0))
        End If
        Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)

        ' Both IIf branches give -40, so the gap is (180 - 40) / 15 plus 28 whatever Lanal holds:
        ' from 160 it is CInt(169.33) + 28 = 197.
        CurrentY = CInt(CurrentY + (180 + IIf(Lanal = True, -10 * 4, -10 * 4)) / 15) + 28
        ' From here, each caption is drawn in bold at X 13 or 433 only when Ljpg is False. The
        ' value then follows in regular weight at X 160 or 593, so bold must be switched off again
        ' before the value is drawn.
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 13
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Επώνυμο:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 160
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(RstRslt1.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 433
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Ειδικότητα:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 593
        ' The second-to-last column of RstRslt1 is a packed string. The slice used starts at
        ' Codes(1).FldStart(0) and runs for Codes(1).FldLen(0), shortened by 50 when the last five
        ' characters of Appl.SerialNo equal the fixed text. A DBNull value is skipped.
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) Then
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, Codes(1).FldStart(0), Codes(1).FldLen(0) - IIf(Strings.Right(Appl.SerialNo, 5) = "51482", 50, 0)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        ' Each row steps down CInt(CurrentY + 5.33) + 20, that is 25 pixels: 197 becomes
        ' CInt(202.33) + 20 = 222.
        CurrentY = CInt(CurrentY + 80 / 15) + 20
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 13
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Ονομα:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 160
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(RstRslt1.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 433
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Διευθ.Εργασίας:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 593
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(Kin.KypoLekt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CInt(CurrentY + 80 / 15) + 20
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 13
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Ον.Πατρός:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 160
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(RstRslt1.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 433
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Κέντρο Κόστους:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If

        CurrentX = 593
        ' The last column of RstRslt1 is sliced with Codes(5) the same way the second-to-last
        ' column was sliced with Codes(1).
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value) Then
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, Codes(5).FldStart(0), Codes(5).FldLen(0)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CInt(CurrentY + 80 / 15) + 20
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 13
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Α.Φ.Μ.:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 160
        My_Graph = Graphics.FromImage(Pict0.Image)
        ' Only the first nine characters of field 43 are shown.
        My_Graph.DrawString(Strings.Left(RstRslt1.Fields(43).Value, 9), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 433
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Εργ.Κατάσταση:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 593
        ' Kin.IypalOrom picks the employment category caption. Values outside 0 to 6 draw nothing
        ' in this column.
        Select Case Kin.IypalOrom
            Case 0
                My_Graph = Graphics.FromImage(Pict0.Image)
                My_Graph.DrawString("ΗΜΕΡΟΜΙΣΘΙΟΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 1
                ' VB's And does not short-circuit, so field 127 is read whenever IypalOrom is 1.
                ' The alternate caption is drawn only when the serial suffix matches and that
                ' field equals 1.
                If (Strings.Right(Appl.SerialNo, 5) = "50406" And RstRslt1.Fields(127).Value = 1) Then
                    My_Graph = Graphics.FromImage(Pict0.Image)
                    My_Graph.DrawString("ΕΡΓΑΤΗΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    My_Graph = Graphics.FromImage(Pict0.Image)
                    My_Graph.DrawString("ΥΠΑΛΛΗΛΟΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            Case 2
                My_Graph = Graphics.FromImage(Pict0.Image)
                My_Graph.DrawString("ΩΡΟΜΙΣΘΙΟΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 3
                My_Graph = Graphics.FromImage(Pict0.Image)
                My_Graph.DrawString("ΕΛΕΥΘΕΡΟΣ ΕΠΑΓΓΕΛΜΑΤΙΑΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 4
                My_Graph = Graphics.FromImage(Pict0.Image)
                My_Graph.DrawString("ΑΜΟΙΒΕΣ ΔΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 5
                My_Graph = Graphics.FromImage(Pict0.Image)
                My_Graph.DrawString("ΤΡΙΤΟΙ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 6
                My_Graph = Graphics.FromImage(Pict0.Image)
                My_Graph.DrawString("ΦΑΣΟΝ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Select
        ' These rows use +18, so each steps 23 pixels instead of 25.
        CurrentY = CInt(CurrentY + 80 / 15) + 18
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 13
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("ΑΜ ΙΚΑ:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 160
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(Mid(RstRslt1.Fields(61).Value, 1, 10) & Mid(RstRslt1.Fields(160).Value, 1, 5), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 433
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("ΑΜ Επικουρικού:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        ' Bold is reset here outside the Ljpg test, so the right-hand value is regular weight in
        ' both modes.
        Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        CurrentX = 593
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(Mid(RstRslt1.Fields(61).Value, 11, 10) & Mid(RstRslt1.Fields(160).Value, 6, 5), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CInt(CurrentY + 80 / 15) + 18
        If Ljpg = False Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 13
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Σύμβαση:", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        CurrentX = 160
        ' The contract text is written when Kin.IactSymb is 1, or when field 74 is 1 while Lsel is
        ' 5. Both sides of Or are evaluated.
        If Kin.IactSymb = 1 Or (RstRslt1.Fields(74).Value = 1 And Lsel = 5) Then
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString(Kin.KsymbLekt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        ' Kin.Kstype is scanned character by character, 1-based, while Kin.Ksepidomata is indexed
        ' from 0, hence I - 1. Each Ω position draws an "M/K" amount at X 845 on the contract row.
        For I = 1 To Len(Kin.Kstype)
            If Mid(Kin.Kstype, I, 1) = "Ω" Then
                CurrentX = 845
                If Kin.Kscode = "0190" Then
                    My_Graph = Graphics.FromImage(Pict0.Image)
                    ' For scode 0190 the last character of the quotient's text is dropped: 1255 /
                    ' 100 is 12.55, which prints as 12.5 (the decimal separator follows the
                    ' current culture).
                    My_Graph.DrawString("M/K " & Strings.Left(CStr(Kin.Ksepidomata(I - 1) / 100), Len(CStr(Kin.Ksepidomata(I - 1) / 100)) - 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    My_Graph = Graphics.FromImage(Pict0.Image)
                    My_Graph.DrawString("M/K " & Kin.Ksepidomata(I - 1) / 100, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If
        Next I
        My_Graph = Graphics.FromImage(Pict0.Image)
        My_Graph.DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' An extra line holding the column eight from the end of RstRslt1 appears only when
        ' Kin.Koikodom is 1 and Lsel is 5. It is placed CInt(CurrentY + 8) + 20, that is 28
        ' pixels, lower.
        If Kin.Koikodom = 1 And Lsel = 5 Then
            CurrentX = 160
            CurrentY = CInt(CurrentY + 120 / 15) + 20
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        End If
        If Lparat And Trim(Kin.Kparat) <> "" Then
            CurrentX = 47
            CurrentY = CInt(CurrentY + 60 / 15) + 20
            My_Graph = Graphics.FromImage(Pict0.Image)
            My_Graph.DrawString("Παρατηρήσεις:" & Kin.Kparat, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY - 60 / 15) + 20

        End If
    End Sub
End Class
