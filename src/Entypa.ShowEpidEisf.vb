' Renders one report page onto a copy of a template image, starting from the current record of
' RstRslt1. The header is drawn from RstRslt3, RstRslt1 and the selectors Leteam and Lapo. Records
' are then grouped by the trimmed second field, and each group's amounts are summed into three
' monthly slots starting at month Lapo and handed to PrtOne_ShowEpidEisf as one row. The page ends
' at end of data, when Saa(RecPg) reaches a multiple of 12, or when a grouping field changes.
' PrtSums_ShowEpidEisf then draws the totals, and the bookmark and running totals for page RecPg +
' 1 are stored so the next call can resume there.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RstRslt1 must not be at EOF on entry, because its fields are read before any EOF check.
    ''' </summary>
    Private Sub ShowEpidEisf()

        ' Each three-element array is indexed by Kin.Kmonth - Lapo, one slot per month of the
        ' span.
        Dim Sd(2) As Integer, Soa(2) As Integer, Sepine(2) As Integer
        Dim Earm As Integer, E3erg As Integer
        Dim Ecod1 As String, Ecod5 As String, EcodPrevGen As String

        Dim Pawein As Boolean, RowDrawn As Boolean

        ' Ecod5 and EcodPrevGen are captured once and never updated here, so the page-break test
        ' compares later records against the values at page start.
        Ecod1 = Trim(RstRslt1(1).Value)
        Ecod5 = Trim(RstRslt1(5).Value)

        Pawein = False
        EcodPrevGen = RstRslt1(RstRslt1.Fields.Count - 8).Value

        Earm = 0 : E3erg = 0

        For I = 0 To 2
            Sd(I) = 0 : Soa(I) = 0 : Sepine(I) = 0
        Next I

        ' Drawing on a clone leaves Temp(0) untouched for later pages. The previous image is
        ' disposed only when it is not the template itself.
        Dim OldImage As System.Drawing.Image = Pict0.Image
        Pict0.Image = Temp(0).Image.Clone
        If OldImage IsNot Nothing AndAlso OldImage IsNot Temp(0).Image Then OldImage.Dispose()

        With HScroll
            ' A WinForms scrollbar's highest reachable Value is Maximum - LargeChange + 1. For
            ' example, an image 1200 wide, a frame 800 wide and LargeChange 100 give Maximum 499,
            ' so Value can reach 400, exactly the hidden width.
            .Maximum = Pict0.Width - Frame.Width + .LargeChange - 1
            .Minimum = 0
            .Value = 0
        End With

        With VScroll
            .Maximum = Pict0.Height - Frame.Height + .LargeChange - 1
            .Minimum = 0
            .Value = 0
        End With

        Pict0.Font = FontChangeBold(Pict0.Font, True)

        CurrentY = 25
        Pict0.Font = FontChangeSize(Pict0.Font, 9)

        CurrentX = 27
        ' This Graphics is used only for the header and is disposed before the rows, which the
        ' helper methods draw.
        Dim Gr As Graphics = Graphics.FromImage(Pict0.Image)
        Gr.DrawString(EntTam, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' Only Leteam 0 and 2 draw a digit; other values leave this spot empty.
        Select Case Leteam
            Case 0
                CurrentX = 580
                Gr.DrawString("1", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 2
                CurrentX = 580
                Gr.DrawString("2", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Select

        Pict0.Font = FontChangeSize(Pict0.Font, 6)

        CurrentY = 43
        CurrentX = 953
        ' Mid keeps at most 30 characters. The second field continues below with its characters 31
        ' to 50.
        Gr.DrawString(Mid(RstRslt3(0).Value, 1, 30), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 55
        CurrentX = 953
        Gr.DrawString(Mid(RstRslt3(1).Value, 1, 30), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 67
        CurrentX = 953
        Gr.DrawString(Mid(RstRslt3(1).Value, 31, 20), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 80
        CurrentX = 953
        Gr.DrawString(RstRslt1(6).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Pict0.Font = FontChangeSize(Pict0.Font, 7)

        CurrentY = 147

        ' Only Lapo values 1, 4, 7 and 10 draw a letter, in both columns; any other value draws
        ' nothing.
        Select Case Lapo
            Case 1
                CurrentX = 553
                Gr.DrawString("A", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 680
                Gr.DrawString("A", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 4
                CurrentX = 553
                Gr.DrawString("B", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 680
                Gr.DrawString("B", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 7
                CurrentX = 553
                Gr.DrawString("Γ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 680
                Gr.DrawString("Γ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 10
                CurrentX = 553
                Gr.DrawString("Δ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 680
                Gr.DrawString("Δ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Select

        Pict0.Font = FontChangeSize(Pict0.Font, 4)
        Pict0.Font = FontChangeBold(Pict0.Font, True)

        Select Case Leteam
            Case 0

                CurrentX = 788
                Gr.DrawString("όλους τους κλάδους κύριας ασφα-", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
                CurrentX = 788
                Gr.DrawString("λισης του ΙΚΑ-ΕΤΑΜ εκτός της   ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
                CurrentX = 788
                Gr.DrawString("επικουρικής ασφάλισης του ΕΤΕΑΜ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
            Case 1

                CurrentX = 788
                Gr.DrawString("όλους τους κλάδους κύριας ασφα-", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
                CurrentX = 788
                Gr.DrawString("λισης του ΙΚΑ-ΕΤΑΜ και της     ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
                CurrentX = 788
                Gr.DrawString("επικουρικής ασφάλισης του ΕΤΕΑΜ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
            Case 2

                CurrentX = 788
                Gr.DrawString("τους εργαζόμενους,που αντι του ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
                CurrentX = 788
                Gr.DrawString("ΕΤΑΕM,ασφαλίζονται σε άλλα     ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
                CurrentX = 788
                Gr.DrawString("επικουρικά Ταμεία              ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7
        End Select
        Gr.Dispose()

        Pict0.Font = FontChangeBold(Pict0.Font, False)
        Pict0.Font = FontChangeSize(Pict0.Font, 5)

        ' Data rows start at Y 284, below the header.
        CurrentY = 284
        Dim Eta As Byte

        Do

            ' Totals restart for every group, so each row shows one group's sums only.
            For I = 0 To 2
                Sd(I) = 0 : Soa(I) = 0 : Sepine(I) = 0
            Next I

            Earm = 0 : E3erg = 0
            RowDrawn = False

            Do
                ' The key fields are copied into Kin first; LoadKinKin and CalcKinSums then fill
                ' in the remaining values used below.
                Kin.Ccode = RstRslt1(0).Value
                Kin.Ecode = RstRslt1(1).Value
                Kin.Ketos = RstRslt1(2).Value    '* 
                Kin.Kmonth = RstRslt1(3).Value   '*
                Kin.Kapod = RstRslt1(4).Value    '*
                Call LoadKinKin(Kin, False, False, True, False, False, False, False, False)         'ΕΛΕΟΣ
                Call CalcKinSums(Kin)

                ' Records with no used positions add nothing.
                If Kin.KposUsed(0) + Kin.KposUsed(1) <> 0 Then
                    If Letos(0) = Letos(1) Then                                          '* Εάν έτος Βάσης και Ελέγχου ίδιο
                        If Not Kin.Ketos = Letos(0) Then
                            Eta = 0
                        Else
                            Eta = Kin.Kmonth - Lapo
                        End If
                    Else
                        If Kin.Ketos = Letos(0) And Kin.Kmonth = Lapo Then
                            Eta = 0
                        End If
                        If Kin.Ketos = Letos(1) And Kin.Kmonth = Leos Then
                            Eta = 1
                        End If
                    End If

                    ' Kin.Kmonth must lie between Lapo and Lapo + 2, or the index falls outside
                    ' 0..2 and throws; for example, Lapo 4 and Kmonth 6 use slot 2. Kapod 0 and 6
                    ' add days here and still reach the Else branch below.
                    If Kin.Kapod = 0 Or Kin.Kapod = 6 Then
                        Sd(Kin.Kmonth - Lapo) += Kin.Kdays
                    End If

                    ' Kapod 3 sums into E3erg and Kapod 1 or 2 into Earm; all other Kapod values
                    ' fill Soa and Sepine. Only the twelve tameio positions equal to Ltam count,
                    ' with both KposAxia columns added.
                    If Kin.Kapod >= 1 And Kin.Kapod <= 3 Then
                        If Kin.Kapod = 3 Then
                            For I = 0 To 11
                                If Kin.Ktameio(I) = Ltam Then
                                    E3erg += Kin.KposAxia(I, 0) + Kin.KposAxia(I, 1)
                                End If
                            Next
                        Else
                            For I = 0 To 11
                                If Kin.Ktameio(I) = Ltam Then
                                    Earm += Kin.KposAxia(I, 0) + Kin.KposAxia(I, 1)
                                End If
                            Next
                        End If
                    Else
                        Soa(Kin.Kmonth - Lapo) += Kin.Sapod + Kin.Kepidoma

                        For I = 0 To 11
                            If Kin.Ktameio(I) = Ltam Then
                                Sepine(Kin.Kmonth - Lapo) += Kin.KposAxia(I, 0) + Kin.KposAxia(I, 1)
                            End If
                        Next
                    End If
                End If

                ' The inner loop stops at EOF or when the trimmed second field changes. Ecod1
                ' takes the new key, and the cursor is left on that group's first record for the
                ' next pass.
                RstRslt1.MoveNext()
                If RstRslt1.EOF = True Then Exit Do

                If Ecod1 <> Trim(RstRslt1(1).Value) Then
                    Ecod1 = Trim(RstRslt1(1).Value)
                    Exit Do
                End If
            Loop

            ' A group whose totals sum to zero, including nonzero values that cancel, draws no row
            ' and does not move CurrentY.
            If Sepine(0) + Sepine(1) + Sepine(2) + Earm + E3erg <> 0 Then
                PrtOne_ShowEpidEisf(RstRslt1,
                                    Saa, RecPg, Wstr,
                                    CurrentX, CurrentY, I,
                                    Sepine, Earm, E3erg, Sdays, Sd, Soa, Sepid, Sdoro, Sea)
                ' The row height is 80/3 units.
                CurrentY = CurrentY + 26.666666666666668
                RowDrawn = True
            End If

            If RstRslt1.EOF = False Then
                ' And binds tighter than Or. The page breaks when a row drawn in this pass brings
                ' Saa(RecPg) to a nonzero multiple of 12, when Ecod5 changes while LprtGen is set, or
                ' when the grouping key changes. VB And/Or evaluate every operand.
                If Saa(RecPg) Mod 12 = 0 And Saa(RecPg) <> 0 And RowDrawn Or (Ecod5 <> Trim(RstRslt1(5).Value) And LprtGen Or EcodPrevGen <> RstRslt1(RstRslt1.Fields.Count - 8).Value) Then
                    ' Sypo(RecPg) stores the page key, with Ecod5 in front only when LprtGen is
                    ' set.
                    Sypo(RecPg) = IIf(LprtGen, Ecod5, "") & EcodPrevGen
                    ' Pawein is true only when the break came from a key change rather than from a
                    ' full page. It decides below whether totals carry over to the next page.
                    Pawein = Ecod5 <> Trim(RstRslt1(5).Value) And LprtGen Or EcodPrevGen <> RstRslt1(RstRslt1.Fields.Count - 8).Value
                    Exit Do
                End If
            End If

        Loop Until RstRslt1.EOF = True

        ' Totals are drawn at end of data, or when Saa(RecPg) is nonzero.
        If RstRslt1.EOF = True Or Saa(RecPg) <> 0 Then
            PrtSums_ShowEpidEisf(CurrentX, CurrentY, RstRslt1, Wstr, Sepid, RecPg, Sdoro, Sea, Sdays, I)

            If RstRslt1.EOF = False Then
                ' Page slots stop at index 998; beyond that, no resume data is stored.
                If RecPg + 1 < 999 Then
                    ' The bookmark of the next group's first record lets the next page restart the
                    ' scan there.
                    RecNos(RecPg + 1) = RstRslt1.Bookmark
                    ' Within the same key, the running totals carry over to the next page. After a
                    ' key change, they restart at zero.
                    If Not Pawein Then
                        Saa(RecPg + 1) = Saa(RecPg)
                        Sdoro(RecPg + 1) = Sdoro(RecPg)
                        Sea(RecPg + 1) = Sea(RecPg)
                        For I = 0 To 2
                            Sdays(RecPg + 1, I) = Sdays(RecPg, I)
                            Sapod(RecPg + 1, I) = Sapod(RecPg, I)
                            Sepid(RecPg + 1, I) = Sepid(RecPg, I)
                        Next
                    Else
                        Saa(RecPg + 1) = 0
                        Sdoro(RecPg + 1) = 0
                        Sea(RecPg + 1) = 0
                        For I = 0 To 2
                            Sdays(RecPg + 1, I) = 0
                            Sapod(RecPg + 1, I) = 0
                            Sepid(RecPg + 1, I) = 0
                        Next
                    End If
                End If
            End If
        End If

    End Sub

End Class
