' Draws report data onto a copy of a template image in Pict0 and resets the scroll bars to the top
' left of that copy. ShowEpoxikot walks every row of RstRslt3 and, for each, opens RstRslt2 with
' the date ranges from ErgDates. From those ranges it counts the months of year Letos(0), splits
' the counts by a flag in the row, and prints the twelve monthly counts with a derived start and
' end month. ShowTeayfe and ShowTayfe read only the last row of RstRslt3 and print an amount from
' ApodSums plus a coded line, using two slightly different layouts.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts, for each month of Letos(0), how many RstRslt3 rows have at least one date range
    ''' covering it. It then prints those counts onto the template.
    ''' </summary>
    Private Sub ShowEpoxikot()
        ' Index 0 of Kor, Split and Dumm is January. Dumm marks months already counted for the
        ' current RstRslt3 row, so overlapping ranges add at most one per row to each month.
        Dim Kor(11) As Integer, Split(11) As Integer, Dumm(11) As Boolean, FirstX As String, LastX As String, X(1) As Date

        ' Each call draws on a fresh clone of the template, so text from an earlier call does not
        ' remain. With this Maximum, the highest value the scroll bar can reach is the image size
        ' minus the frame size.
        Pict0.Image = CType(Temp(0).Image.Clone(), Image)
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        FirstX = "" : LastX = ""

        For I = 0 To 11 : Kor(I) = 0 : Split(I) = 0 : Next I

        RstRslt3.MoveFirst()
        Do
            For I = 0 To 11 : Dumm(I) = False : Next I

            Dim Cmd As New ADODB.Command
            Cmd.ActiveConnection = MisCon
            ' P1 and P2 both carry field 4 and P3 carries field 2, which is compared with the
            ' first nine characters of Eafm. Dates are read as YYYYMMDD text, so P4, the year as
            ' text, drops ranges that start after Letos(0).
            Cmd.CommandText = "Select Dpros,Dapol From ErgDates Where Ccode=? And Ecode In (Select Ecode From Ergaz Where Ccode=? And Left(Eafm,9)=? And EypalOrom<=2) And Left(Dpros,4)<=? Order By Ccode,Ecode,Dpros"
            Cmd.Parameters.Append(Cmd.CreateParameter("P1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "" & RstRslt3.Fields(4).Value))
            Cmd.Parameters.Append(Cmd.CreateParameter("P2", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "" & RstRslt3.Fields(4).Value))
            Cmd.Parameters.Append(Cmd.CreateParameter("P3", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "" & RstRslt3.Fields(2).Value))
            Cmd.Parameters.Append(Cmd.CreateParameter("P4", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CStr(Letos(0))))
            RstRslt2.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt2.RecordCount > 0 Then
                ' Walks ranges from the latest start backwards. It stops at the first one whose
                ' end is not blank and falls in an earlier year. A blank end counts as still open.
                RstRslt2.MoveLast()
                Do
                    If Val(Mid(RstRslt2.Fields(1).Value, 1, 4)) < Letos(0) And Trim(RstRslt2.Fields(1).Value) <> "" Then Exit Do

                    ' The start is clipped to 1 January and the end to 31 December of Letos(0), so
                    ' only that year's months are counted.
                    If Val(Mid(RstRslt2.Fields(0).Value, 1, 4)) = Letos(0) Then
                        X(0) = CDate(Mid(RstRslt2.Fields(0).Value, 7, 2) & "/" & Mid(RstRslt2.Fields(0).Value, 5, 2) & "/" & Mid(RstRslt2.Fields(0).Value, 1, 4))
                    Else : X(0) = CDate("01/01/" & CStr(Letos(0)))
                    End If

                    If Val(Mid(RstRslt2.Fields(1).Value, 1, 4)) = Letos(0) Then
                        X(1) = CDate(Mid(RstRslt2.Fields(1).Value, 7, 2) & "/" & Mid(RstRslt2.Fields(1).Value, 5, 2) & "/" & Mid(RstRslt2.Fields(1).Value, 1, 4))
                    Else : X(1) = CDate("31/12/" & CStr(Letos(0)))
                    End If

                    ' For example, a range from the 20th of month 3 to the 5th of month 6 marks
                    ' indices 2 through 5 once each.
                    For I = Month(X(0)) To Month(X(1))
                        If Dumm(I - 1) = False Then
                            ' A zero in field 3 counts toward Kor; any other value counts toward
                            ' Split.
                            If RstRslt3.Fields(3).Value = 0 Then Kor(I - 1) = Kor(I - 1) + 1 Else Split(I - 1) = Split(I - 1) + 1
                            Dumm(I - 1) = True
                        End If
                    Next I
                    RstRslt2.MovePrevious()
                Loop Until RstRslt2.BOF
            End If

            ' RstRslt2 is reused for each row, so it must be closed before the next Open.
            RstRslt2.Close()
            RstRslt3.MoveNext()
        Loop Until RstRslt3.EOF

        For I = 0 To 11
            ' A month qualifies when Kor is at most a quarter of the total and the total is
            ' non-zero. For example, Kor 2 with Split 6 gives 2 <= 2 and qualifies, while Kor 3
            ' with Split 6 gives 3 > 2.25 and does not. FirstX is the first qualifying month.
            ' LastX is the first month after it that does not qualify, which includes an empty
            ' month. If the run reaches December, LastX stays empty.
            If Kor(I) <= (Kor(I) + Split(I)) / 4 And Kor(I) + Split(I) <> 0 Then
                If FirstX = "" Then FirstX = Mhnas(CDate("01/" & I + 1 & "/" & CStr(Letos(0))))
            Else : If FirstX <> "" Then LastX = Mhnas(CDate("01/" & I + 1 & "/" & CStr(Letos(0)))) : Exit For
            End If
        Next

        ' The header fields drawn below come from the last row of RstRslt3.
        RstRslt3.MoveLast()

        Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 10)

        CurrentY = 490 : CurrentX = 390
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt3.Fields(0).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 517 : CurrentX = 353
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt3.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 759 : CurrentX = 220
        Graphics.FromImage(Pict0.Image).DrawString(FirstX, Pict0.Font, Brushes.Black, CurrentX, CurrentY) : CurrentX = 480
        Graphics.FromImage(Pict0.Image).DrawString(LastX, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 779 : CurrentX = 467
        Graphics.FromImage(Pict0.Image).DrawString(CStr(Letos(0)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        For I = 0 To 11
            ' Positions are given in twips and divided by 15 to get pixels. I=0 gives y 828 and
            ' I=1 gives about 850.67, so rows are about 22.7 pixels apart.
            CurrentY = (12420 + I * 340) / 15 : CurrentX = 467
            Graphics.FromImage(Pict0.Image).DrawString(Kor(I), Pict0.Font, Brushes.Black, CurrentX, CurrentY) : CurrentX = 647
            Graphics.FromImage(Pict0.Image).DrawString(Split(I), Pict0.Font, Brushes.Black, CurrentX, CurrentY) : CurrentX = 817
            Graphics.FromImage(Pict0.Image).DrawString(Kor(I) + Split(I), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Next I
    End Sub

    ''' <summary>
    ''' Reads the last RstRslt3 row and prints field 6, the selected ApodSums amount and a code line
    ''' on the template.
    ''' </summary>
    Private Sub ShowTeayfe()
        Dim Foko As String, P As Byte

        RstRslt3.MoveLast()

        ' Field 5 holds up to ten 24-character slots, each a 4-character key followed by a
        ' 20-character value. The key is matched against Lpar(1) without its first character. If
        ' no slot matches, Foko stays empty and prints as eight zeros.
        For P = 0 To 9
            If Mid(RstRslt3.Fields(5).Value, P * 24 + 1, 4) = Strings.Right(Lpar(1), Len(Lpar(1)) - 1) Then
                Foko = Trim(Mid(RstRslt3.Fields(5).Value, P * 24 + 5, 20)) : Exit For
            End If
        Next

        Pict0.Image = CType(Temp(0).Image.Clone(), Image)
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
        CurrentY = 143 : CurrentX = 140
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(6).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' ApodSums holds hundredths, so 123456 formats as "1,234.56". That is eight characters, so
        ' four spaces are added to right-align it to twelve.
        CurrentY = 212 : Wstr = Format(ApodSums(ApodNo) / 100, "##,###,##0.00") : CurrentX = 413
        Graphics.FromImage(Pict0.Image).DrawString(Space(12 - Len(Wstr)) & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 363 : CurrentX = 360

        ' ApodNo 0 to 4 selects the leading digit 1, 4, 3, 5 or 2. Then come Lapo padded to two
        ' digits, the last two digits of Letos(0), a fixed 2, and Foko zero-padded to eight
        ' characters, for example "1234" becomes "00001234". Foko must be at most eight characters
        ' for that padding. Any other ApodNo leaves the line blank.
        Select Case ApodNo
            Case 0 : Graphics.FromImage(Pict0.Image).DrawString("0 1 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 1 : Graphics.FromImage(Pict0.Image).DrawString("0 4 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 2 : Graphics.FromImage(Pict0.Image).DrawString("0 3 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 3 : Graphics.FromImage(Pict0.Image).DrawString("0 5 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 4 : Graphics.FromImage(Pict0.Image).DrawString("0 2 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Select
    End Sub

    ''' <summary>
    ''' Does the same work as ShowTeayfe, but uses a layout with the field, amount and code
    ''' positions shifted.
    ''' </summary>
    Private Sub ShowTayfe()
        Dim Foko As String, P As Byte

        RstRslt3.MoveLast()

        For P = 0 To 9
            If Mid(RstRslt3.Fields(5).Value, P * 24 + 1, 4) = Strings.Right(Lpar(1), Len(Lpar(1)) - 1) Then
                Foko = Trim(Mid(RstRslt3.Fields(5).Value, P * 24 + 5, 20)) : Exit For
            End If
        Next

        Pict0.Image = CType(Temp(0).Image.Clone(), Image)
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
        CurrentY = 157 : CurrentX = 140
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(6).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' The amount and its right-alignment to twelve characters follow the same rule as in
        ' ShowTeayfe, only placed 40 pixels further left.
        CurrentY = 229 : Wstr = Format(ApodSums(ApodNo) / 100, "##,###,##0.00") : CurrentX = 373
        Graphics.FromImage(Pict0.Image).DrawString(Space(12 - Len(Wstr)) & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 367 : CurrentX = 347

        Select Case ApodNo
            Case 0 : Graphics.FromImage(Pict0.Image).DrawString("0 1 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 1 : Graphics.FromImage(Pict0.Image).DrawString("0 4 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 2 : Graphics.FromImage(Pict0.Image).DrawString("0 3 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 3 : Graphics.FromImage(Pict0.Image).DrawString("0 5 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 4 : Graphics.FromImage(Pict0.Image).DrawString("0 2 0 0 0   " & IIf(Lapo <= 9, "0" & CStr(Lapo), CStr(Lapo)) & "  " & Strings.Right(CStr(Letos(0)), 2) & "  2  " & New String("0"c, 8 - Len(Foko)) & Foko, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Select
    End Sub
End Class
