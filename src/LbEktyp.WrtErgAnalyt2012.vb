' Splits a group's accumulated amounts by hours stored in the ErgPlhr table, then writes the
' results as fixed-width 120-character lines to file number 1. Both routines step RstRslt back one
' record to read the group's last row, and step it forward again before returning.
' GetPlhr_Analyt2012 fills column 1 of Esums and the Sums array. WrtErg_Analyt2012 prints column
' 0, column 1 and Sums, then zeros Esums for the next group. GetPlhr_Analyt2012 therefore has to
' run on a group before WrtErg_Analyt2012 does.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module LbEktyp
    ''' <summary>
    ''' Divides the totals in Esums column 0 (rows 1 to 5) between column 0 and column 1 according
    ''' to the summed Pplhr hours. It then adds the figures from CalcAllPrev, computed from the
    ''' PproPlhr hours, into Sums and, unless Added is set, into column 0.
    ''' </summary>
    Private Sub GetPlhr_Analyt2012(ByRef RstRslt As ADODB.Recordset, ByRef Esums(,) As Integer, ByRef Sums() As Integer, ByVal Etos As Short, ByVal Added As Boolean, ByRef PosEkp As Integer, ByRef Work As Integer)
        Dim RstSum As New ADODB.Recordset
        ' The caller has already moved past the group, so the row to read is the one before the
        ' cursor; at EOF that is the last row.
        If (RstRslt.EOF = True) Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' Sums hours for this Ccode and Etos, limited to Ecode values whose Eafm starts with the
        ' first 9 characters of the field three from the end. Quotes are doubled before they are
        ' spliced into the SQL.
        RstSum.Open("Select Sum(Pplhr) From ErgPlhr Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Petos=" & Etos & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' A NULL sum (no matching rows) or a sum of zero leaves column 0 untouched.
        If (RstSum.RecordCount > 0) And (Not IsDBNull(RstSum.Fields(0).Value)) Then
            If (RstSum.Fields(0).Value > 0) Then
                ' A sum above 1 splits the amounts proportionally; a sum above 0 but not above 1
                ' moves the whole of column 0 into column 1.
                If (RstSum.Fields(0).Value > 1) Then
                    ' Work is gross minus rows 2, 4 and 5, and (Work - hours sum) / Work is the
                    ' share kept by column 1.
                    Work = Esums(1, 0) - Esums(2, 0) - Esums(4, 0) - Esums(5, 0)
                    ' Example with PosEkp 0: gross 10000, row 2 = 1000, row 4 = 800, row 5 = 200
                    ' and a sum of 2000 give Work 8000 and share 0.75. So row 3 = 600, row 4 = 600
                    ' and row 5 = 150 go to column 1.
                    Esums(3, 1) = RoundNum(((Esums(4, 0) * 100) / (100 - (PosEkp / 100))) * ((Work - RstSum.Fields(0).Value) / Work), 0)
                    Esums(4, 1) = RoundNum(Esums(4, 0) * ((Work - RstSum.Fields(0).Value) / Work), 0)
                    Esums(5, 1) = RoundNum(Esums(5, 0) * ((Work - RstSum.Fields(0).Value) / Work), 0)
                    ' Continuing the example, column 1 gross is 6000 + 600 + 150 = 6750. Row 2 is
                    ' not split and stays entirely in column 0.
                    Esums(1, 1) = CInt((Work - RstSum.Fields(0).Value) + Esums(4, 1) + Esums(5, 1))
                    ' Column 0 keeps the remainder, which in the example leaves gross 3250, row 4
                    ' = 200 and row 5 = 50.
                    Esums(1, 0) = Esums(1, 0) - Esums(1, 1)
                    Esums(4, 0) = Esums(4, 0) - Esums(4, 1)
                    Esums(5, 0) = Esums(5, 0) - Esums(5, 1)
                Else
                    ' Row 3 is derived before the whole column is copied, so column 1 receives an
                    ' up-to-date row 3.
                    Esums(3, 0) = RoundNum((Esums(4, 0) * (100 / (100 - (PosEkp / 100)))), 0)
                    Esums(1, 1) = Esums(1, 0)
                    Esums(2, 1) = Esums(2, 0)
                    Esums(3, 1) = Esums(3, 0)
                    Esums(4, 1) = Esums(4, 0)
                    Esums(5, 1) = Esums(5, 0)
                    Esums(1, 0) = 0
                    Esums(2, 0) = 0
                    Esums(3, 0) = 0
                    Esums(4, 0) = 0
                    Esums(5, 0) = 0
                End If
            End If
        End If
        RstSum.Close()
        ' Row 3 of column 0 is always recomputed from row 4 as row4 * 100 / (100 - PosEkp/100).
        ' For example, PosEkp 1500 and row 4 = 850 give 850 * 100 / 85 = 1000.
        Esums(3, 0) = RoundNum((Esums(4, 0) * (100 / (100 - (PosEkp / 100)))), 0)
        ' Sums is cleared here, so a group without PproPlhr hours leaves no figures from the
        ' previous group.
        Sums(0) = 0 : Sums(1) = 0 : Sums(2) = 0 : Sums(3) = 0 : Sums(4) = 0
        RstSum.Open("Select Sum(PproPlhr) From ErgPlhr Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Petos=" & Etos & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If (RstSum.RecordCount > 0) And (Not IsDBNull(RstSum.Fields(0).Value)) Then
            If (RstSum.Fields(0).Value > 0) Then
                CalcAllPrev(CStr(RstRslt.Fields(0).Value), Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), Etos, PosEkp, CInt(RstSum.Fields(0).Value), Sums)
                ' When Added is true, Sums is only printed separately and is not folded into
                ' column 0.
                If (Not Added) Then
                    Esums(1, 0) = Esums(1, 0) + Sums(0)
                    Esums(2, 0) = Esums(2, 0) + Sums(1)
                    Esums(3, 0) = Esums(3, 0) + Sums(2)
                    Esums(4, 0) = Esums(4, 0) + Sums(3)
                    Esums(5, 0) = Esums(5, 0) + Sums(4)
                End If
            End If
        End If
        RstSum.Close()
        RstSum = Nothing
        ' Restores the cursor to where the caller left it.
        RstRslt.MoveNext()

    End Sub
    ''' <summary>
    ''' Prints up to three lines for the current group: column 0 of Esums, column 1 of Esums, and
    ''' Sums. A line is skipped when its gross amount is zero. Afterwards ApalFor and Esums are
    ''' reset.
    ''' </summary>
    Private Sub WrtErg_Analyt2012(ByRef RstRslt As ADODB.Recordset, ByRef ApalFor As Integer, ByRef ApodTyp As String, ByRef Esums(,) As Integer, ByRef Sums() As Integer, ByVal ErgEpil As Byte)
        ' Same step back as in GetPlhr_Analyt2012, so the identifying fields come from the group's
        ' last row.
        If (RstRslt.EOF = True) Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        If (Esums(1, 0) <> 0) Then
            ' The line layout is record type "3", a 9-character field plus a space, 18-, 9- and
            ' 3-character text fields cut or space-padded, an 11-character field, and a 2-digit
            ' zero-padded number.
            Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & " "
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18)))
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9)))
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3)))
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
            Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
            ' The 2-character code is ApodTyp when ErgEpil is 1; otherwise it is the field seven
            ' from the end, zero-padded.
            If (ErgEpil = 1) Then
                Lin(0) = Lin(0) & ApodTyp
            Else
                Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 7).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 7).Value
            End If
            ' Each amount is left-padded with zeros to 10 digits for gross and net and 9 digits
            ' for the others. For example, 6750 becomes 0000006750, and net is printed as gross
            ' minus row 2.
            Wstr = Format(Esums(1, 0), "#########0")
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(2, 0), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(1, 0) - Esums(2, 0), "#########0")
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(3, 0), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(4, 0), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(5, 0), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            ' The line is space-padded to 120 characters, which requires all the fields before it
            ' to fit within that width.
            Lin(0) = Lin(0) & New String(" ", 120 - Len(Lin(0)))
            PrintLine(1, Lin(0))
        End If
        ' The column 1 line uses the fixed code 27 when ErgEpil is 1 and 11 otherwise.
        If (Esums(1, 1) <> 0) Then
            Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & " "
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18)))
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9)))
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3)))
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
            Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
            If (ErgEpil = 1) Then
                Lin(0) = Lin(0) & "27"
            Else
                Lin(0) = Lin(0) & "11"
            End If
            Wstr = Format(Esums(1, 1), "#########0")
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            ' Column 1 deduction comes from row 2, and net is gross minus that deduction.
            Wstr = Format(Esums(2, 1), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(1, 1) - Esums(2, 1), "#########0")
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(3, 1), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(4, 1), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Esums(5, 1), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Lin(0) = Lin(0) & New String(" ", 120 - Len(Lin(0)))
            PrintLine(1, Lin(0))
        End If
        ' The Sums line always uses code 28. Its figures are in Sums order: gross, deduction, then
        ' the three amounts that match rows 3 to 5.
        If (Sums(0) <> 0) Then
            Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & " "
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18)))
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9)))
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3)))
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
            Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & "28"
            Wstr = Format(Sums(0), "#########0")
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Sums(1), "#########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Sums(0) - Sums(1), "#########0")
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Sums(2), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Sums(3), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Sums(4), "########0")
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
            Lin(0) = Lin(0) & Wstr
            Lin(0) = Lin(0) & New String(" ", 120 - Len(Lin(0)))
            PrintLine(1, Lin(0))
        End If
        ' Both columns of Esums are zeroed for rows 0 to 5 so the next group accumulates from
        ' zero. Sums is left as is because GetPlhr_Analyt2012 clears it.
        ApalFor = 0
        For I = 0 To 5
            Esums(I, 0) = 0
            Esums(I, 1) = 0
        Next
        ' Returns the cursor to the caller's position.
        RstRslt.MoveNext()
    End Sub
End Module
