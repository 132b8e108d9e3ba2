' Draws a contributions listing onto the bitmap held by Pict0: one method prints a single result
' row, the other prints the totals row for a page. PrtOne_ShowEpidEisf prints the record just
' before the ADODB cursor on two text lines. It then adds that record's day counts and amounts
' into per-page accumulators indexed by RecPg. PrtSums_ShowEpidEisf reads those same accumulators
' to print the totals, plus an overall figure and its text form once the cursor is at EOF. State
' passes between them through ByRef arrays, the form-level Sapod array and Pict0.Font, whose size
' each method changes and leaves changed. Amounts are integer cents, divided by 100 only for
' display.
Imports ADODB
Imports Microsoft.VisualBasic.PowerPacks
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form


    Private Sub PrtOne_ShowEpidEisf(ByRef RstRslt1 As ADODB.Recordset, ByRef Saa() As Integer, ByRef RecPg As Short, ByRef Wstr As String,
                                    ByRef CurrentX As Short, ByRef CurrentY As Short, ByRef I As Byte, ByRef Eepid() As Integer, ByRef Edoro As Integer,
                                    ByRef Eea As Integer, ByRef Sdays(,) As Integer, ByRef Edays() As Integer, ByRef Eapod() As Integer,
                                    ByRef Sepid(,) As Integer, ByRef Sdoro() As Integer, ByRef Sea() As Integer)

        ' Steps back onto the record to print, and MoveNext at the end restores the cursor. At
        ' EOF, MoveLast plus MoveNext leaves it at EOF again; otherwise MovePrevious plus MoveNext
        ' leaves it where it was.
        If RstRslt1.EOF Then

            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If
        ' Row counter for the current page; its padded value is the first column.
        Saa(RecPg) = Saa(RecPg) + 1

        '''Arithmos
        Wstr = VB.Format(Saa(RecPg), "##0")
        ' Right-aligns the counter in three characters, e.g. 7 becomes two spaces then "7".
        Wstr = New String(" ", 3 - Len(Wstr)) & Wstr
        ' The size change stays on Pict0.Font, so later draws here and in PrtSums_ShowEpidEisf use
        ' whatever size was set last.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
        CurrentX = 141
        ' One Graphics serves every draw in this row and is released at the end, before the cursor
        ' moves.
        Dim g As Graphics = Graphics.FromImage(Pict0.Image)
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        '''Epwnymo
        CurrentX = 167
        ' At most the first 20 characters of this field are printed.
        g.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, 1, 20), Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        '''ARM
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 277
        ' Splits the field into characters 1–2, 3–4 and 5–8, joined with slashes.
        g.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        '''ARE
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
        CurrentX = 335
        ' First half of a 20-character field; characters 11–20 go on the second line, in the same
        ' column.
        g.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 1, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 413
        ' Reorders the field's groups as characters 7–8, 5–6, then 1–4, reversing their order.
        g.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        '''Kwdikos tameiou
        CurrentX = 471
        For I = 0 To 11
            If Kin.Ktameio(I) = Ltam Then
                g.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value, I * 10 + 1, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Exit For
            End If
        Next I

        ' Everything below goes on the row's second text line, 9 units lower.
        CurrentY = CurrentY + 9


        '''AMKA
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
        CurrentX = 169
        g.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        ''ARE
        CurrentX = 335
        g.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 11, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        ''Arithmos Pistopoihshs
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 471
        g.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        'Eisfoites
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)


        ''Imeres
        CurrentX = 520
        ' Day counts are right-aligned in six characters; the three columns are 30 units apart.
        Wstr = Trim(VB.Format(Edays(0), "##0"))
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 550
        Wstr = Trim(VB.Format(Edays(1), "##0"))
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 580
        Wstr = Trim(VB.Format(Edays(2), "##0"))
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ''Eapod
        CurrentX = 607
        ' Cents become a two-decimal amount padded to ten characters, e.g. 12345 gives "123.45"
        ' with four leading spaces.
        Wstr = Trim(VB.Format(Eapod(0) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 660
        Wstr = Trim(VB.Format(Eapod(1) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 715
        Wstr = Trim(VB.Format(Eapod(2) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Eepid
        CurrentX = 768
        Wstr = Trim(VB.Format(Eepid(0) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 823
        Wstr = Trim(VB.Format(Eepid(1) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 879
        Wstr = Trim(VB.Format(Eepid(2) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Edoro +Eea
        CurrentX = 981
        ' Edoro and Eea share one column, as their sum.
        Wstr = Trim(VB.Format((Edoro + Eea) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Synolo
        CurrentX = 1045
        ' The row total adds the three Eepid values, Edoro and Eea; the Eapod amounts are not part
        ' of it.
        Wstr = Trim(VB.Format((Eepid(0) + Eepid(1) + Eepid(2) + Edoro + Eea) / 100, "######0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' Adds this row to the page totals for RecPg that PrtSums_ShowEpidEisf prints. Sapod is a
        ' form-level array, not a parameter.
        For I = 0 To 2
            Sdays(RecPg, I) = Sdays(RecPg, I) + Edays(I)
            Sapod(RecPg, I) = Sapod(RecPg, I) + Eapod(I)
            Sepid(RecPg, I) = Sepid(RecPg, I) + Eepid(I)
        Next
        Sdoro(RecPg) = Sdoro(RecPg) + Edoro
        Sea(RecPg) = Sea(RecPg) + Eea
        g.Dispose()

        ' Returns the cursor to where the caller left it (see the step at the top).
        RstRslt1.MoveNext()
    End Sub


    ''' <summary>
    ''' Prints the totals row at a fixed height from the RecPg accumulators. It uses the current
    ''' Pict0.Font and does not set it.
    ''' </summary>
    Private Sub PrtSums_ShowEpidEisf(ByRef CurrentX As Short, ByRef CurrentY As Short, ByRef RstRslt1 As ADODB.Recordset, ByRef Wstr As String,
                                     ByRef Sepid(,) As Integer, ByRef RecPg As Short, ByRef Sdoro() As Integer, ByRef Sea() As Integer,
                                     ByRef Sdays(,) As Integer, ByRef I As Byte)
        Dim j As Short
        Dim Wsyn As Boolean
        ' The totals row always sits at the same place on the page, whatever row CurrentY last
        ' reached.
        CurrentY = 710
        ' Wsyn is a local never assigned, so this block depends only on the cursor being at EOF.
        If RstRslt1.EOF Or Wsyn Then
            'Eisfores
            CurrentX = 317
            ' Same figure as the overall total printed at 1045: own contributions plus Sdoro and
            ' Sea, without Sapod.
            Wstr = Trim(VB.Format((Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2) + Sdoro(RecPg) + Sea(RecPg)) / 100, "######0.00"))
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Dim g As Graphics = Graphics.FromImage(Pict0.Image)
            g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            g.Dispose()
        End If

        ''Imeres
        CurrentX = 520
        Wstr = Trim(VB.Format(Sdays(RecPg, 0), "##0"))
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        ' Each draw below opens and disposes its own Graphics on the same image.
        Dim g2 As Graphics = Graphics.FromImage(Pict0.Image)
        g2.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g2.Dispose()


        CurrentX = 550
        Wstr = Trim(VB.Format(Sdays(RecPg, 1), "##0"))
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        Dim g3 As Graphics = Graphics.FromImage(Pict0.Image)
        g3.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g3.Dispose()

        CurrentX = 580
        Wstr = Trim(VB.Format(Sdays(RecPg, 2), "##0"))
        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
        Dim g4 As Graphics = Graphics.FromImage(Pict0.Image)
        g4.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g4.Dispose()

        ''Ergodotikes isfores
        CurrentX = 607
        ' Employer column totals come from the form-level Sapod array filled by
        ' PrtOne_ShowEpidEisf.
        Wstr = Trim(VB.Format(Sapod(RecPg, 0) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Dim g5 As Graphics = Graphics.FromImage(Pict0.Image)
        g5.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g5.Dispose()

        CurrentX = 660
        Wstr = Trim(VB.Format(Sapod(RecPg, 1) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Dim g6 As Graphics = Graphics.FromImage(Pict0.Image)
        g6.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g6.Dispose()

        CurrentX = 715
        Wstr = Trim(VB.Format(Sapod(RecPg, 2) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Dim g7 As Graphics = Graphics.FromImage(Pict0.Image)
        g7.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g7.Dispose()

        ''Dikes eisfores
        CurrentX = 768
        Wstr = Trim(VB.Format(Sepid(RecPg, 0) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Dim g8 As Graphics = Graphics.FromImage(Pict0.Image)
        g8.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g8.Dispose()

        CurrentX = 823
        Wstr = Trim(VB.Format(Sepid(RecPg, 1) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Dim g9 As Graphics = Graphics.FromImage(Pict0.Image)
        g9.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g9.Dispose()

        CurrentX = 879
        Wstr = Trim(VB.Format(Sepid(RecPg, 2) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Dim g10 As Graphics = Graphics.FromImage(Pict0.Image)
        g10.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g10.Dispose()

        ''Doro
        CurrentX = 985
        ' Drawn at 985, while individual rows place this sum at 981.
        Wstr = Trim(VB.Format((Sdoro(RecPg) + Sea(RecPg)) / 100, "#####0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Dim g11 As Graphics = Graphics.FromImage(Pict0.Image)
        g11.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g11.Dispose()
        ''Genikwn synolo
        CurrentX = 1045
        Wstr = Trim(VB.Format((Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2) + Sdoro(RecPg) + Sea(RecPg)) / 100, "######0.00"))
        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
        Dim g12 As Graphics = Graphics.FromImage(Pict0.Image)
        g12.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        g12.Dispose()

        'm.a.
        If RstRslt1.EOF Or Wsyn Then
            Dim Sdate As String
            ' Lbmodule.Olografos gets the overall total in integer cents (not divided by 100), and
            ' the text left in Sdate is drawn below.
            Lbmodule.Olografos(Sdate, Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2) + Sdoro(RecPg) + Sea(RecPg))
            CurrentY = 757
            ' Text of up to 36 characters fits on one line at y 757.
            If Len(Sdate) <= 36 Then
                CurrentX = 148
                Dim g13 As Graphics = Graphics.FromImage(Pict0.Image)
                g13.DrawString(Sdate, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                g13.Dispose()
            Else
                ' Searches back from character 36 for a space and breaks the text there, dropping
                ' the space. E.g. 50 characters with a space at 30 give characters 1–29 at y 757
                ' and 31–50 at y 775. With no space in the first 36 characters, nothing is drawn.
                For j = 36 To 1 Step -1
                    If Mid(Sdate, j, 1) = " " Then
                        CurrentX = 148
                        Dim g14 As Graphics = Graphics.FromImage(Pict0.Image)
                        g14.DrawString(VB.Left(Sdate, j - 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        g14.Dispose()
                        CurrentY = 775
                        CurrentX = 148
                        Dim g15 As Graphics = Graphics.FromImage(Pict0.Image)
                        g15.DrawString(VB.Right(Sdate, Len(Sdate) - j), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        g15.Dispose()
                        Exit For
                    End If
                Next
            End If


        End If
    End Sub


End Class
