' Builds up to four fixed-width print lines for the current record of Rslt(0) and sends each one
' to Prt.PutLine. Nothing happens unless ErgNo is 1. Every line starts with the same four
' identifying columns, followed by amount columns and a two-character code. Each line goes to
' PutLine together with a second string built from fields 2 and 3. Amounts arrive as integer
' hundredths, either in Esums or in the Aapod, AtamEisf, Afmy and AeisfAll arguments. Because
' Esums is passed by reference, the caller gets slots 6, 7 and 8 back as zero once their lines are
' printed, while the other slots stay as they were.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module LbEktyp
	
	
        ''' <summary>
        ''' Rslt(0) must already be positioned on the record to print, and fields 1, 2, 3, 4, 8, 9
        ''' and 11 are read from it. Esums needs at least indices 0 to 10. Lin(0) and Wstr are not
        ''' local, so whatever they held before the call is overwritten.
        ''' </summary>
        Private Sub PrtOne_CalcProsMonth(ByRef Prt As Lbprint, ByRef Rslt() As ADODB.Recordset, ByRef Esums() As Integer, ByVal ApodTyp As String, ByVal ErgNo As Byte, ByVal Aapod As Integer, ByVal AtamEisf As Integer, ByVal Afmy As Integer, ByVal AeisfAll As Integer, ByVal Aetos As Short)
                'Ανάλυση ΑΤΟΜΙΚΟΥ ΚΑΙ ΕΙΣΦΟΡΑΣ
                'ΜΗΝΙΑΙΑ ΔΩΡΕΑ
                If ErgNo = 1 Then
                    ' The first line prints when slot 0 holds an amount, or when field 1 reads as
                    ' 9 even with a zero amount. Prefixing "" lets an empty field reach Val, which
                    ' reads it as 0.
                    If Esums(0) <> 0 Or Val("" & Rslt(0).Fields(1).Value) = 9 Then
                        ' Field 3 is padded to 11 characters. It must be at most 11 long, because
                        ' a longer value gives New String a negative count and it throws.
                        Lin(0) = Rslt(0).Fields(3).Value & New String(" ", 11 - Len(Rslt(0).Fields(3).Value))
                        ' Fields 8, 9 and 11 are cut to 25, 10 and 9 characters before padding.
                        ' Their pads therefore never go negative, and each column ends with at
                        ' least one space.
                        Lin(0) = Lin(0) & Left(Rslt(0).Fields(8).Value, 25) & New String(" ", 26 - Len(Left(Rslt(0).Fields(8).Value, 25)))
                        Lin(0) = Lin(0) & Left(Rslt(0).Fields(9).Value, 10) & New String(" ", 11 - Len(Left(Rslt(0).Fields(9).Value, 10)))
                        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(11).Value, 1, 9) & New String(" ", 10 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9)))
                        ' The amount is stored in hundredths. For example, 123456 becomes 1234.56,
                        ' which formats as seven characters and gets three leading spaces to fill
                        ' the 10-wide column. At 1000000000 the result, 10000000.00, is 11
                        ' characters long and is replaced by ten asterisks.
                        Wstr = Format(Esums(0) / 100, "######0.00")
                        If Len(Wstr) > 10 Then
                            Wstr = New String("*", 10)
                        End If
                        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        Wstr = Format(Esums(1) / 100, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        ' The difference can be negative. For example, 5000 minus 7500 gives
                        ' "-25.00", and the minus sign counts toward the 10-character limit.
                        Wstr = Format((Esums(0) - Esums(1)) / 100, "#####0.00")
                        If Len(Wstr) > 10 Then
                            Wstr = New String("*", 10)
                        End If
                        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        Wstr = Format(Esums(2) / 100, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        Wstr = Format(Esums(5) / 100, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        ' Slots 3 and 4 are always printed as one summed column.
                        Wstr = Format((Esums(3) + Esums(4)) / 100, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        ' ApodTyp is appended without padding, so its length shifts where the
                        ' trailing "2" lands.
                        Lin(0) = Lin(0) & Wstr & " " & ApodTyp & " "
                        ' The second argument is field 2 padded to 47, then field 2 again padded
                        ' to 10, then field 3 padded to 10. Fields 2 and 3 must therefore each be
                        ' at most 10 characters long.
                        Prt.PutLine(Lin(0) & "2    ", Rslt(0).Fields(2).Value & New String(" ", 47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & New String(" ", 10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & New String(" ", 10 - Len(Rslt(0).Fields(3).Value)))
                    End If
                    ' The second line prints only when slot 6 holds an amount.
                    If Esums(6) <> 0 Then
                        Lin(0) = Rslt(0).Fields(3).Value & New String(" ", 11 - Len(Rslt(0).Fields(3).Value))
                        Lin(0) = Lin(0) & Left(Rslt(0).Fields(8).Value, 25) & New String(" ", 26 - Len(Left(Rslt(0).Fields(8).Value, 25)))
                        Lin(0) = Lin(0) & Left(Rslt(0).Fields(9).Value, 10) & New String(" ", 11 - Len(Left(Rslt(0).Fields(9).Value, 10)))
                        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(11).Value, 1, 9) & New String(" ", 10 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9)))
                        Wstr = Format(Esums(6) / 100, "######0.00")
                        If Len(Wstr) > 10 Then
                            Wstr = New String("*", 10)
                        End If
                        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        ' The deduction column depends on slot 0. With slot 0 at zero, slot 1 is
                        ' used: 20000 and 3000 print as 200.00, 30.00 and 170.00. Otherwise slot 9
                        ' is used: with 2500 the line shows 200.00, 25.00 and 175.00.
                        If Esums(0) = 0 Then 'ΑΝ ΔΕΝ ΕΧΕΙ ΚΑΝΕΙ ΟΛΟΤΗΤΑ
                            Wstr = Format(Esums(1) / 100, "#####0.00")
                            If Len(Wstr) > 9 Then
                                Wstr = New String("*", 9)
                            End If
                            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & " "
                            Wstr = Format((Esums(6) - Esums(1)) / 100, "#####0.00")
                            If Len(Wstr) > 10 Then
                                Wstr = New String("*", 10)
                            End If
                            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & " "
                        Else
                            Wstr = Format(Esums(9) / 100, "#####0.00")
                            If Len(Wstr) > 9 Then
                                Wstr = New String("*", 9)
                            End If
                            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & " "
                            Wstr = Format((Esums(6) - Esums(9)) / 100, "#####0.00")
                            If Len(Wstr) > 10 Then
                                Wstr = New String("*", 10)
                            End If
                            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & " "
                        End If
                        ' These fixed zeros are 9 characters wide, like the formatted columns.
                        ' They fill the places where the first line shows slots 2 and 5, and they
                        ' are written with a comma separator.
                        Lin(0) = Lin(0) & "     0,00      0,00 "
                        ' The value of field 4 decides two things. When it is 3 or 5, the summed
                        ' slots 3 and 4 are printed and the code is 10. For any other value the
                        ' column is zero and the code is 48, as the test below shows.
                        If Rslt(0).Fields(4).Value = 3 Or Rslt(0).Fields(4).Value = 5 Then
                            Wstr = Format((Esums(3) + Esums(4)) / 100, "#####0.00")
                            If Len(Wstr) > 9 Then
                                Wstr = New String("*", 9)
                            End If
                            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr
                        Else
                            Lin(0) = Lin(0) & "     0,00"
                        End If
                        ' The code sits in the position that ApodTyp takes on the first line.
                        If Rslt(0).Fields(4).Value <> 3 And Rslt(0).Fields(4).Value <> 5 Then
                            Lin(0) = Lin(0) & " 48 "
                        Else
                            Lin(0) = Lin(0) & " 10 "
                        End If
                        Prt.PutLine(Lin(0) & "2    ", Rslt(0).Fields(2).Value & New String(" ", 47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & New String(" ", 10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & New String(" ", 10 - Len(Rslt(0).Fields(3).Value)))
                        ' Clearing slot 6 means the caller sees it as zero afterwards. A later
                        ' call with the same array will not print this line again unless the slot
                        ' is refilled.
                        Esums(6) = 0
                    End If
                    ' The third line follows the same layout as the second, but its amount comes
                    ' from slot 7.
                    If Esums(7) <> 0 Then
                        Lin(0) = Rslt(0).Fields(3).Value & New String(" ", 11 - Len(Rslt(0).Fields(3).Value))
                        Lin(0) = Lin(0) & Left(Rslt(0).Fields(8).Value, 25) & New String(" ", 26 - Len(Left(Rslt(0).Fields(8).Value, 25)))
                        Lin(0) = Lin(0) & Left(Rslt(0).Fields(9).Value, 10) & New String(" ", 11 - Len(Left(Rslt(0).Fields(9).Value, 10)))
                        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(11).Value, 1, 9) & New String(" ", 10 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9)))
                        Wstr = Format(Esums(7) / 100, "######0.00")
                        If Len(Wstr) > 10 Then
                            Wstr = New String("*", 10)
                        End If
                        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        ' The same slot 0 test applies here. The deduction comes from slot 1 when
                        ' slot 0 is zero, and from slot 10 otherwise.
                        If Esums(0) = 0 Then 'ΑΝ ΔΕΝ ΕΧΕΙ ΚΑΝΕΙ ΟΛΟΤΗΤΑ
                            Wstr = Format(Esums(1) / 100, "#####0.00")
                            If Len(Wstr) > 9 Then
                                Wstr = New String("*", 9)
                            End If
                            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & " "
                            Wstr = Format((Esums(7) - Esums(1)) / 100, "#####0.00")
                            If Len(Wstr) > 10 Then
                                Wstr = New String("*", 10)
                            End If
                            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & " "
                        Else
                            Wstr = Format(Esums(10) / 100, "#####0.00")
                            If Len(Wstr) > 9 Then
                                Wstr = New String("*", 9)
                            End If
                            Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & " "
                            Wstr = Format((Esums(7) - Esums(10)) / 100, "#####0.00")
                            If Len(Wstr) > 10 Then
                                Wstr = New String("*", 10)
                            End If
                            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & " "
                        End If
                        ' Slot 8 takes the fourth amount column. The fifth and sixth columns are
                        ' fixed zeros, and this line always ends with code 02.
                        Wstr = Format(Esums(8) / 100, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        Lin(0) = Lin(0) & "     0,00      0,00"
                        Lin(0) = Lin(0) & " 02 "
                        Prt.PutLine(Lin(0) & "2    ", Rslt(0).Fields(2).Value & New String(" ", 47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & New String(" ", 10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & New String(" ", 10 - Len(Rslt(0).Fields(3).Value)))
                        ' Slots 7 and 8 are cleared together, because this is the only line that
                        ' prints slot 8.
                        Esums(7) = 0 : Esums(8) = 0
                    End If
                    ' The fourth line uses the amount arguments instead of Esums and prints
                    ' whenever Aapod is nonzero. Those arguments are passed by value, so nothing
                    ' is cleared afterwards.
                    If Aapod <> 0 Then
                        Lin(0) = Rslt(0).Fields(3).Value & New String(" ", 11 - Len(Rslt(0).Fields(3).Value))
                        Lin(0) = Lin(0) & Left(Rslt(0).Fields(8).Value, 25) & New String(" ", 26 - Len(Left(Rslt(0).Fields(8).Value, 25)))
                        Lin(0) = Lin(0) & Left(Rslt(0).Fields(9).Value, 10) & New String(" ", 11 - Len(Left(Rslt(0).Fields(9).Value, 10)))
                        Lin(0) = Lin(0) & Mid(Rslt(0).Fields(11).Value, 1, 9) & New String(" ", 10 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9)))
                        Wstr = Format(Aapod / 100, "######0.00")
                        If Len(Wstr) > 10 Then
                            Wstr = New String("*", 10)
                        End If
                        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        Wstr = Format(AtamEisf / 100, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        ' The third column is Aapod minus AtamEisf. For example, 50000 and 8000
                        ' print as 500.00, 80.00 and 420.00.
                        Wstr = Format((Aapod - AtamEisf) / 100, "#####0.00")
                        If Len(Wstr) > 10 Then
                            Wstr = New String("*", 10)
                        End If
                        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        Wstr = Format(Afmy / 100, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        Wstr = Format(AeisfAll / 100, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        Lin(0) = Lin(0) & Wstr & " "
                        ' This zero is formatted rather than written as a literal, so its decimal
                        ' separator follows the current culture.
                        Wstr = Format(0.0, "#####0.00")
                        If Len(Wstr) > 9 Then
                            Wstr = New String("*", 9)
                        End If
                        Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
                        ' This line always carries code 20.
                        Lin(0) = Lin(0) & Wstr & " 20 "
                        Prt.PutLine(Lin(0) & "2    ", Rslt(0).Fields(2).Value & New String(" ", 47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & New String(" ", 10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & New String(" ", 10 - Len(Rslt(0).Fields(3).Value)))
                    End If
                End If
        End Sub
End Module
