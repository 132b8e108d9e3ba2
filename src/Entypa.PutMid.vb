' Draws the middle and closing sections of a printed form onto the bitmap in Pict0.Image, then the
' free text from Rkeim below them. PutMid takes a row table from Apod and totals from Kin, places
' each value at fixed X positions and moves the shared CurrentX and CurrentY as it goes. PutKeim
' continues from the CurrentY that PutMid leaves. Lprokat, Ljpg, Lanal and LchgPg choose font
' sizes, offsets and which blocks are drawn; when Ljpg is set, only values are drawn and the bold
' captions are left out.
Imports System.Drawing.Printing
Imports ADODB
Imports System.Drawing
Imports System.Drawing.Imaging
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support


Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws rows 0 through Lines inclusive, so Lines + 1 rows, followed by the totals. When Lines
    ''' is 15 it also draws the leave records and the bank line.
    ''' </summary>
    Private Sub PutMid(Lines As Short)
        Dim Rmid As New Recordset
        Dim Gr As Graphics = Graphics.FromImage(Pict0.Image)

        If Not Lprokat Then 'Εντυπο Αναλυτική Καρτέλα
            ' Font size depends on the form type and output mode: 6.5 on a printed card, 5.5 with
            ' Ljpg, and 5 or 4 for the other form.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5.5# + IIf(Ljpg, 0, 1))
        Else 'Εντυπο Πρωτοκόλλου
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4 + IIf(Ljpg, 0, 1))
        End If
        CurrentY = CurrentY + 15


        For I = 0 To Lines
            CurrentX = 53
            Gr.DrawString(Apod.BasSt(I), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Wstr = New String(" ", 12)
            If Apod.BasMn(I, 0) <> 0 Then
                ' Raw integers are scaled by their own decimal count. For example, BasMn 12345
                ' with BasDec 2 gives "123.450", which is then padded on the left to 12 characters
                ' so the column lines up on the right.
                Wstr = Trim(Format(Apod.BasMn(I, 0) / (10 ^ Apod.BasDec(I)), "####,##0.000"))
                Wstr = New String(" ", 12 - Len(Wstr)) & Wstr
            End If
            CurrentX = 180
            Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            Wstr = New String(" ", 5)
            If Apod.BasMn(I, 2) <> 0 Then
                ' Hours use the same decimal count. A value of six or more characters, such as
                ' 1234.5, is blanked, so only the "Ωρ.:" prefix is printed. LTrim then removes the
                ' padding again.
                Wstr = Trim(Format(Apod.BasMn(I, 2) / (10 ^ Apod.BasDec(I)), "##0.0"))
                If Len(Wstr) > 5 Then Wstr = ""
                Wstr = New String(" ", 5 - Len(Wstr)) & Wstr
                CurrentX = 149
                Gr.DrawString("Ωρ.:" & LTrim(Wstr), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            Wstr = New String(" ", 10)
            If Apod.BasMn(I, 1) <> 0 Then
                Wstr = Trim(Format(Apod.BasMn(I, 1) / 100, "###,##0.00"))
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            End If
            CurrentX = 267
            Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' The row at index EeeNo is left out of this column when EeeNo is nonzero; it is
            ' printed on its own on the totals line further down. With EeeNo 0, row 0 stays in the
            ' table and that later line is skipped.
            If I <> EeeNo Or EeeNo = 0 Then
                CurrentX = 347
                Gr.DrawString(Apod.ApodSt(I), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Wstr = New String(" ", 10)
                If Apod.ApodMn(I) <> 0 Then
                    Wstr = Trim(Format(Apod.ApodMn(I) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                End If
                CurrentX = 567
                Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 653
            Gr.DrawString(Apod.KratSt(I), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Wstr = New String(" ", 10)
            If Apod.KratMn(I) <> 0 Then
                Wstr = Trim(Format(Apod.KratMn(I) / 100, "###,##0.00"))
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            End If
            CurrentX = 833
            Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' Each row moves down 20 units.
            CurrentY = CurrentY + 4 + 16
        Next I

        ' The date ranges are drawn 62 units back up, over the space of the last table rows. Each
        ' Kadeia value is split into characters 1–2, 3–4 and 5–8 with slashes, and pairs 0/1, 2/3
        ' and 4/5 each form one range.
        If LchgPg And Kin.Kapod = 6 And Not Lprokat Then
            CurrentX = 57
            CurrentY = CurrentY - 62
            Wstr = "Αδεια: " & Mid(Kin.Kadeia(0), 1, 2) & "/" & Mid(Kin.Kadeia(0), 3, 2) & "/" & Mid(Kin.Kadeia(0), 5, 4) & "-" &
                            Mid(Kin.Kadeia(1), 1, 2) & "/" & Mid(Kin.Kadeia(1), 3, 2) & "/" & Mid(Kin.Kadeia(1), 5, 4)
            Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 310 / 15
            CurrentX = 57
            ' The second and third ranges are drawn only when their start value is not blank, but
            ' the line advance happens either way, so the layout below stays fixed.
            If Trim(Kin.Kadeia(2)) <> "" Then
                Wstr = "Adeia: " & Mid(Kin.Kadeia(2), 1, 2) & "/" & Mid(Kin.Kadeia(2), 3, 2) & "/" & Mid(Kin.Kadeia(2), 5, 4) & "-" &
                                Mid(Kin.Kadeia(3), 1, 2) & "/" & Mid(Kin.Kadeia(3), 3, 2) & "/" & Mid(Kin.Kadeia(3), 5, 4)
                Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = CurrentY + 21
            CurrentX = 57
            If Trim(Kin.Kadeia(4)) <> "" Then
                Wstr = "Αδεια: " & Mid(Kin.Kadeia(4), 1, 2) & "/" & Mid(Kin.Kadeia(4), 3, 2) & "/" & Mid(Kin.Kadeia(4), 5, 4) & "-" &
                                Mid(Kin.Kadeia(5), 1, 2) & "/" & Mid(Kin.Kadeia(5), 3, 2) & "/" & Mid(Kin.Kadeia(5), 5, 4)
                Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = CurrentY + 21
        End If

        If Not Lprokat Then
            If Not Ljpg Then
                Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
                CurrentX = 167
                Gr.DrawString("ΑΠΟΔΟΧΕΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            End If
            ' When the last five characters of appl.SerialNo equal the fixed suffix, KepidAxia(0)
            ' is moved from the second column into the first. The two figures still add up to
            ' Sapod in both cases.
            Wstr = Trim(Format((Kin.Sapod - Kin.Sepid + IIf(Microsoft.VisualBasic.Strings.Right(appl.SerialNo, 5) = "51228", Kin.KepidAxia(0), 0)) / 100, "###,##0.00"))
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            CurrentX = 267
            Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            If Not Ljpg Then
                Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
                CurrentX = 437
                Gr.DrawString("ΕΠΙΔΟΜΑΤΑ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            End If
            Wstr = Trim(Format((Kin.Sepid - IIf(Microsoft.VisualBasic.Strings.Right(appl.SerialNo, 5) = "51228", Kin.KepidAxia(0), 0)) / 100, "###,##0.00"))
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            CurrentX = 567
            Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            If Not Ljpg Then
                Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
                CurrentX = 747
                Gr.DrawString("ΚΡΑΤΗΣΕΙΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            End If
            ' The deductions total adds Skrat, both Plhr amounts, four Kprokat slots, Kdaneio and
            ' five Kexodo slots, all held in hundredths.
            Wstr = Trim(Format((Kin.Skrat + Apod.Plhr1 + Apod.Plhr2 + Kin.Kprokat(0) + Kin.Kprokat(1) + Kin.Kprokat(2) + Kin.Kprokat(3) + Kin.Kdaneio + Kin.Kexodo(0) + Kin.Kexodo(1) + Kin.Kexodo(2) + Kin.Kexodo(3) + Kin.Kexodo(4)) / 100, "###,##0.00"))
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            CurrentX = 833
            Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Else
            ' In the Lprokat form the totals line draws nothing, but the advance below still
            ' applies.
            Gr.DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentY = CurrentY + 8 + 14
        If Not Lprokat Then
            ' This is the row that was held back from the table at EeeNo.
            If EeeNo <> 0 Then
                CurrentX = 57
                Gr.DrawString(Apod.ApodSt(EeeNo), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Wstr = New String(" ", 10)
                If Apod.ApodMn(EeeNo) <> 0 Then
                    Wstr = Trim(Format(Apod.ApodMn(EeeNo) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                End If
                CurrentX = 270
                Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            If Not Ljpg Then
                Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
                CurrentX = 437
                Gr.DrawString("ΣΥΝΟΛΟ ΑΠΟΔΟΧΏΝ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            End If
            Wstr = Trim(Format(Kin.Sapod / 100, "###,##0.00"))
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            CurrentX = 567
            Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Else
            ' In the Lprokat form with LchgPg, the final amount is moved far back up the page
            ' instead of following the table.
            If LchgPg Then CurrentY = CurrentY - 2720 / 15
        End If
        If Not Ljpg Then
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 733
            Gr.DrawString("ΤΕΛΙΚΟ ΠΛΗΡΩΤΕΟ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        End If
        ' The final payable amount is drawn in every mode, at the same X as the deductions total.
        Wstr = Trim(Format(Kin.Splhr / 100, "###,##0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        CurrentX = 833
        Gr.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Adei
        If Lines = 15 Then
            ' Y is set to a fixed position here instead of following the rows: 773 when Lanal and
            ' Ljpg are set, 790 when Lanal is set without Ljpg, and 727 otherwise. CInt rounds
            ' 10900/15.
            CurrentY = CInt((11600 - IIf(Lanal, IIf(Ljpg, 0, -250), 700)) / 15)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5 + IIf(Ljpg, 0, 1))
            ' The filter uses fields 0 and 1 of the current RstRslt1 row. It matches the first six
            ' characters of Adate against field Count-5 followed by field Count-4, padded to two
            ' digits when it is 9 or less (7 becomes "07"). Single quotes are doubled before they
            ' are put into the SQL text.
            Rmid.Open("Select * From ErgAdia Where Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") &
                       "' And Ecode='" & Replace(RstRslt1.Fields(1).Value & "", "'", "''") & "' And Left(Adate,6)='" & Replace(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value), "'", "''") &
                        IIf(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value <= 9, "0" & CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value), CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

            ' A keyset cursor is opened above, so RecordCount holds a real count here. At most
            ' three records are drawn, side by side at X 57, 350 and 653, and any further ones are
            ' ignored.
            If Rmid.RecordCount > 0 Then
                Rmid.MoveFirst()
                CurrentX = 57
                PrtOneAdeia(Wstr, Rmid, CurrentX, CurrentY)
                If Not Rmid.EOF Then Rmid.MoveNext()
                CurrentX = 350
                If Not Rmid.EOF Then PrtOneAdeia(Wstr, Rmid, CurrentX, CurrentY)
                If Not Rmid.EOF Then Rmid.MoveNext()
                CurrentX = 653
                If Not Rmid.EOF Then PrtOneAdeia(Wstr, Rmid, CurrentX, CurrentY)
            End If
            Rmid.Close()
            CurrentX = 57
            CurrentY = CurrentY + CInt(IIf(Ljpg, 130, 170) / 15)
            Dim Str0 As String = ""
            ' Field Count-6 may be null, and that case prints as an empty bank name. Field 32 and
            ' DieHours, which is held in hundredths, follow on the same line.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) Then Str0 = RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value
            Gr.DrawString("ΤΡΑΠΕΖΑ: " & Str0 & " ΛΟΓΑΡΙΑΣΜΟΣ: " & Trim(RstRslt1.Fields(32).Value) & " ΩΡΕΣ ΔΙΕΥΘΕΤΗΣΗΣ:" & Format(Apod.DieHours / 100, "#,##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' The font returns to size 9, which PutKeim also uses.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 9)
            Rmid = Nothing
        End If
        Gr.Dispose()
    End Sub

    ''' <summary>
    ''' Builds one leave line from the record under the cursor and draws it at the caller's
    ''' position. The finished text is also passed back through Wstr. The record position and
    ''' coordinates are not changed.
    ''' </summary>
    Private Sub PrtOneAdeia(ByRef Wstr As String, ByRef Rslt As Recordset, ByRef CurrentX As Short, ByRef CurrentY As Short)
        Wstr = ""
        ' Codes 0 through 17 map to a label. Any other code leaves Wstr empty, so only the two
        ' dates are printed.
        Select Case Rslt.Fields(2).Value
            Case 0
                Wstr = "Συνδiκαλιστική Αδεια "
            Case 1
                Wstr = "Γονικη Αδεια "
            Case 2
                Wstr = "Αδεια Γάμου "
            Case 3
                Wstr = "Εκλογική Αδεια "
            Case 4
                Wstr = "Φοιτητική Αδεια "
            Case 5
                Wstr = "Αδεια Θανάτου Συγγενους "
            Case 6
                Wstr = "Αδεα Aids "
            Case 7
                Wstr = "Αδεια Ασθενειας Συγγενούς "
            Case 8
                Wstr = "Αδεια Φροντίδας Παιδιού "
            Case 9
                Wstr = "Αδεια Αιμοκάθαρσης "
            Case 10
                Wstr = "Αδικαιολόγητη Απουσία "
            Case 11
                Wstr = "Γέννηση Τεκνου "
            Case 12
                Wstr = "Σχολική Παρακολ/θηση "
            Case 13
                Wstr = "Αδεια Πατρότητας "
            Case 14
                Wstr = "Αδεια Φροντιστή "
            Case 15
                Wstr = "Αδεια Ανωτέρας Βίας "
            Case 16
                Wstr = "Ιατρ.Υποβοηθ.Αναπαραγ. "
            Case 17
                Wstr = "Αδεια Μονογον.Οικογεν. "
        End Select
        ' Fields 3 and 4 are read as characters 1–4, 5–6 and 7–8 and printed in reverse order as
        ' 7–8/5–6/1–4, giving a start and end separated by a space.
        Wstr = Wstr & Mid(Rslt.Fields(3).Value, 7, 2) & "/" & Mid(Rslt.Fields(3).Value, 5, 2) & "/" & Mid(Rslt.Fields(3).Value, 1, 4) & " "
        Wstr = Wstr & Mid(Rslt.Fields(4).Value, 7, 2) & "/" & Mid(Rslt.Fields(4).Value, 5, 2) & "/" & Mid(Rslt.Fields(4).Value, 1, 4)
        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
    End Sub


    ''' <summary>
    ''' Prints Rkeim.Text one line at a time at X 50, starting 40 units below the current Y and
    ''' moving down 20 per line. Text that ends in a line break finishes by drawing an empty last
    ''' line. Empty text draws a single empty string.
    ''' </summary>
    Private Sub PutKeim()
        Dim Pos As Integer = 1
        Dim Wstr As String
        Wstr = Rkeim.Text
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 9)
        CurrentY = CurrentY + 40
        Do
            ' The search always starts at position 1 because Wstr is shortened after each line is
            ' printed.
            Pos = InStr(1, Wstr, vbNewLine)
            If Pos <> 0 Then
                CurrentX = 50
                Graphics.FromImage(Pict0.Image).DrawString(Mid(Wstr, 1, Pos - 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 20
                ' Drops the printed line plus the two-character vbNewLine. The loop ends when no
                ' break remains, and the rest is drawn as the last line.
                Wstr = Microsoft.VisualBasic.Right(Wstr, Len(Wstr) - Pos - 1)
            Else
                CurrentX = 50
                Using G As Graphics = Graphics.FromImage(Pict0.Image)
                    G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Using
                Exit Do
            End If
        Loop
    End Sub


End Class
