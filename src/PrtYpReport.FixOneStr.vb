' Builds the text of single report cells and of total lines for a fixed-width report, reading from
' the Rslt ADODB recordsets and laid out by the Lbreport.Rep per-file settings and the
' Lbreport.GlRep per-column settings. The cell routines pad, trim or format one field value. For
' numeric columns with decimals they also add the raw unscaled value into Ysums(0,K), Ysums(1,K)
' and Tsums(K). The repeating variants move RepCnt(K) forward to the next non-blank or non-zero
' occurrence, so each call continues where the previous one stopped. FixYsumLin and FixTsumLin
' later turn those sums into an aligned line and clear them, so cells must be built before their
' total line is requested.
Imports ADODB
Partial Public Class PrtYpReport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' FileNo and FldNo are 1-based and index Rslt and Lbreport.Rep after subtracting one. When
    ''' FrstTm is false or the recordset is empty, the cell comes back as FldLen spaces, so the
    ''' column keeps its width.
    ''' </summary>
    Private Sub FixOneStr(ByVal FrstTm As Boolean, ByRef FileNo As Byte, ByRef Fstr As String, ByRef FldNo As Byte)
        If FrstTm And Rslt(FileNo - 1).RecordCount > 0 Then
            ' Text is padded with spaces to FldLen; for example, "ABC" with FldLen 8 becomes "ABC"
            ' plus five spaces. Only the first field of a file whose TblPrefix is non-blank is
            ' instead cut to its last four characters.
            If Trim(Lbreport.Rep(FileNo - 1).TblPrefix) = "" Or FldNo <> 1 Then
                Fstr = Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value & New String(" ", _
                    Lbreport.Rep(FileNo - 1).FldLen(FldNo - 1) - Len(Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value))
            Else
                Fstr = Microsoft.VisualBasic.Right(Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value, 4)
            End If
        Else
            Fstr = New String(" ", Lbreport.Rep(FileNo - 1).FldLen(FldNo - 1))
        End If
    End Sub
    ''' <summary>
    ''' Returns the next non-blank occurrence of a repeating text field and keeps the position in
    ''' RepCnt(K) between calls. If RepCnt(K) is already past FldRep after the increment, the loop
    ''' does not run and Fstr is left as passed in.
    ''' </summary>
    Private Sub FixOneStrRep(ByRef FileNo As Byte, ByRef Fstr As String, ByRef FldNo As Byte, ByRef K As Byte)
        If Rslt(FileNo - 1).RecordCount > 0 Then
            RepCnt(K) = RepCnt(K) + 1
            ' FldRepType 0 reads consecutive recordset fields starting at FldNo. Any other type
            ' slices one field into FldRepLen-wide pieces; for example, FldRepLen 5 with RepCnt 3
            ' takes characters 11 to 15.
            Do While RepCnt(K) <= Lbreport.Rep(FileNo - 1).FldRep(FldNo - 1)
                If Lbreport.Rep(FileNo - 1).FldRepType(FldNo - 1) = 0 Then
                    Fstr = Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1) + RepCnt(K) - 1).Value & New String(" ", _
                        Lbreport.Rep(FileNo - 1).FldLen(FldNo - 1) - Len(Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1) + RepCnt(K) - 1).Value))
                Else
                    Fstr = Mid(Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value, (RepCnt(K) - 1) _
                     * Lbreport.Rep(FileNo - 1).FldRepLen(FldNo - 1) + 1, Lbreport.Rep(FileNo - 1).FldRepLen(FldNo - 1))
                End If
                ' Stopping here leaves RepCnt(K) on the occurrence just returned, so the next call
                ' starts after it.
                If Trim(Fstr) <> "" Then Exit Do
                RepCnt(K) = RepCnt(K) + 1
            Loop
        Else
            Fstr = New String(" ", Lbreport.Rep(FileNo - 1).FldLen(FldNo - 1))
        End If
    End Sub
    ''' <summary>
    ''' FileNo 15 marks a computed column whose value comes from Lbreport.EvalPars over fourteen
    ''' recordsets rather than from a field. Only calls with FrstTm set Fnum for it; other calls
    ''' leave Fnum untouched.
    ''' </summary>
    Private Sub FixOneNum(ByVal FrstTm As Boolean, ByRef FileNo As Byte, ByRef FldNo As Byte, ByRef K As Byte, ByRef Fdbl As Double, ByRef Fnum As String, ByRef Flng As Integer)
        If FileNo = 15 Then 'sw - switses
            If FrstTm Then
                Flng = Lbreport.EvalPars(Lbreport.GlRep.RfldPars(K), Decs(K), New Recordset() {Rslt(0), Rslt(1), Rslt(2), Rslt(3), Rslt(4), Rslt(5), Rslt(6), _
                    Rslt(7), Rslt(8), Rslt(9), Rslt(10), Rslt(11), Rslt(12), Rslt(13)})   '20070620 wasnew
                ' The evaluated integer carries Decs(K) implied decimals, so 12345 with Decs 2
                ' becomes 123.45.
                Fdbl = Flng / (10 ^ Decs(K))
                If Decs(K) <> Lbreport.GlRep.RfldDec(K) Then Fdbl = Math.Round(Fdbl, Lbreport.GlRep.RfldDec(K))  'sw - switches
                ' Formats with three decimals and then cuts the tail: 3 - RfldDec characters come
                ' off, plus the decimal point when RfldDec is 0. For 1234.5 with RfldDec 1,
                ' "1,234.500" loses two characters and becomes "1,234.5".
                Fnum = Format(Fdbl, "###,###,##0.000")
                If Lbreport.GlRep.RfldDec(K) <> 3 Then Fnum = Microsoft.VisualBasic.Left(Fnum, Len(Fnum) - _
                (3 - Lbreport.GlRep.RfldDec(K) + (IIf(Lbreport.GlRep.RfldDec(K) = 0, 1, 0))))
                ' The sums hold the raw unscaled integer; the total lines divide by 10^Decs when
                ' printing.
                Ysums(0, K) = Ysums(0, K) + Flng
                Ysums(1, K) = Ysums(1, K) + Flng
                Tsums(K) = Tsums(K) + Flng
            End If
        ElseIf FrstTm And Rslt(FileNo - 1).RecordCount > 0 Then
            ' Only fields with implied decimals are scaled, rounded and summed. FldDec 0 fields
            ' print as plain integers and never enter the totals.
            If Lbreport.Rep(FileNo - 1).FldDec(FldNo - 1) <> 0 Then
                Fdbl = Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value / (10 ^ Lbreport.Rep(FileNo - 1).FldDec(FldNo - 1))
                If Lbreport.Rep(FileNo - 1).FldDec(FldNo - 1) <> Lbreport.GlRep.RfldDec(K) Then Fdbl = Math.Round(Fdbl, Lbreport.GlRep.RfldDec(K))  'sw - switches
                Fnum = Format(Fdbl, "###,###,##0.000")
                If Lbreport.GlRep.RfldDec(K) <> 3 Then Fnum = Microsoft.VisualBasic.Left(Fnum, Len(Fnum) - _
                (3 - Lbreport.GlRep.RfldDec(K) + (IIf(Lbreport.GlRep.RfldDec(K) = 0, 1, 0))))
                Ysums(0, K) = Ysums(0, K) + Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value
                Ysums(1, K) = Ysums(1, K) + Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value
                Tsums(K) = Tsums(K) + Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value
            Else
                Fnum = Format(Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value, "#######0")
            End If
            ' A non-blank first FldLekt entry means the field has a lookup text. The number is
            ' right-aligned in 10 characters, or given one leading space when FldDec is 0, and
            ' then prefixed with the FldLekt entry selected by the field's own value.
            If Trim(Lbreport.Rep(FileNo - 1).FldLekt(FldNo - 1, 0)) <> "" Then
                If Lbreport.Rep(FileNo - 1).FldDec(FldNo - 1) <> 0 Then
                    Fnum = New String(" ", Math.Max(0, 10 - Len(Fnum))) & Fnum
                Else
                    Fnum = " " & Fnum
                End If
                Fnum = Lbreport.Rep(FileNo - 1).FldLekt(FldNo - 1, Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1)).Value) _
                    & Fnum
            End If
        Else
            Fnum = New String(" ", Lbreport.Rep(FileNo - 1).FldLen(FldNo - 1))
        End If
    End Sub
    ''' <summary>
    ''' Numeric counterpart of FixOneStrRep: it advances RepCnt(K) to the next non-zero occurrence
    ''' among FldRep consecutive fields, formats it the same way FixOneNum does and adds it into the
    ''' sums.
    ''' </summary>
    Private Sub FixOneNumRep(ByRef K As Byte, ByRef Fdbl As Double, ByRef Fnum As String, ByRef FileNo As Byte, _
                          ByRef FldNo As Byte)
        If Rslt(FileNo - 1).RecordCount > 0 Then
            RepCnt(K) = RepCnt(K) + 1
            Do While RepCnt(K) <= Lbreport.Rep(FileNo - 1).FldRep(FldNo - 1)
                If Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1) + RepCnt(K) - 1).Value <> 0 Then
                    If Lbreport.Rep(FileNo - 1).FldDec(FldNo - 1) <> 0 Then
                        Fdbl = Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1) + RepCnt(K) - 1).Value / _
                        (10 ^ Lbreport.Rep(FileNo - 1).FldDec(FldNo - 1))
                        If Lbreport.Rep(FileNo - 1).FldDec(FldNo - 1) <> Lbreport.GlRep.RfldDec(K) Then Fdbl = Math.Round(Fdbl, Lbreport.GlRep.RfldDec(K)) ' sw - switches
                        Fnum = Format(Fdbl, "###,###,##0.000")
                        If Lbreport.GlRep.RfldDec(K) <> 3 Then Fnum = Microsoft.VisualBasic.Left(Fnum, Len(Fnum) - _
                        (3 - Lbreport.GlRep.RfldDec(K) + (IIf(Lbreport.GlRep.RfldDec(K) = 0, 1, 0))))
                        Ysums(0, K) = Ysums(0, K) + Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1) + RepCnt(K) - 1).Value
                        Ysums(1, K) = Ysums(1, K) + Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1) + RepCnt(K) - 1).Value
                        Tsums(K) = Tsums(K) + Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1) + RepCnt(K) - 1).Value
                    Else
                        Fnum = Format(Rslt(FileNo - 1).Fields(Lbreport.Rep(FileNo - 1).FldNo(FldNo - 1) + RepCnt(K) - 1).Value, "#######0")
                    End If
                    ' Leaving the loop here keeps RepCnt(K) on the occurrence just used, which the
                    ' lookup below relies on.
                    Exit Do
                End If
                RepCnt(K) = RepCnt(K) + 1
            Loop
            ' The RepCnt check skips the prefix when no non-zero occurrence remained. Here the
            ' lookup text is chosen by occurrence position, RepCnt(K) - 1, not by the value.
            If Trim(Lbreport.Rep(FileNo - 1).FldLekt(FldNo - 1, 0)) <> "" And RepCnt(K) <= Lbreport.Rep(FileNo - 1).FldRep(FldNo - 1) Then
                If Lbreport.Rep(FileNo - 1).FldDec(FldNo - 1) <> 0 Then
                    Fnum = New String(" ", Math.Max(0, 10 - Len(Fnum))) & Fnum
                Else
                    Fnum = " " & Fnum
                End If
                Fnum = Lbreport.Rep(FileNo - 1).FldLekt(FldNo - 1, RepCnt(K) - 1) & Fnum
            End If
        Else
            Fnum = New String(" ", Lbreport.Rep(FileNo - 1).FldLen(FldNo - 1))
        End If
    End Sub

    ''' <summary>
    ''' Builds the grand-total line from Tsums across 30 report columns and then zeroes Tsums. If
    ''' every sum is zero, Lin stays empty and no layout is done.
    ''' </summary>
    Private Sub FixTsumLin(ByRef Lin As String)
        Lin = ""
        Dim J, HSiz As Byte
        Dim Fstr As String
        Dim Fdbl As Double
        Dim Filno, Fldno As Byte
        Dim Notempty As Boolean = False
        For J = 0 To 29
            If Tsums(J) <> 0 Then
                Notempty = True
                Exit For
            End If
        Next
        If Notempty = False Then Exit Sub
        For J = 0 To 29
            Filno = Lbreport.GlRep.RfileNo(J)
            Fldno = Lbreport.GlRep.RfldNo(J)
            ' Columns with a file or field number of 0 add nothing to the line.
            If Filno <> 0 And Fldno <> 0 Then
                ' Column width is the larger of the trimmed title length and RfldLen, so a title
                ' longer than the data widens the total's slot.
                If Len(Trim(Lbreport.GlRep.RfldTit(J))) > Lbreport.GlRep.RfldLen(J) Then
                    HSiz = Len(Trim(Lbreport.GlRep.RfldTit(J)))
                Else
                    HSiz = Lbreport.GlRep.RfldLen(J)
                End If
                ' Types 0, 2 and 3 get blank space of the column width. Types outside the listed
                ' cases add no characters.
                Select Case Lbreport.Rep(Filno - 1).FldType(Fldno - 1)

                    Case 0, 2, 3                            'ch t da
                        Lin = Lin & New String(" ", HSiz) & " "
                    Case 1                              'num
                        ' A column with Decs(J) 0 gets an empty string, which the padding below
                        ' turns into all spaces.
                        If Decs(J) <> 0 Then
                            Fdbl = Tsums(J) / (10 ^ Decs(J))

                            If Decs(J) <> Lbreport.GlRep.RfldDec(J) Then Fdbl = Math.Round(Fdbl, Lbreport.GlRep.RfldDec(J))  'sw - switches
                            Fstr = Format(Fdbl, "###,###,##0.000")  '20070704 wasnew
                            If Lbreport.GlRep.RfldDec(J) <> 3 Then Fstr = Microsoft.VisualBasic.Left(Fstr, Len(Fstr) - _
                                (3 - Lbreport.GlRep.RfldDec(J) + (IIf(Lbreport.GlRep.RfldDec(J) = 0, 1, 0))))
                        Else
                            Fstr = ""
                        End If
                        ' Right-aligns the total within HSiz. A wider string keeps only its
                        ' rightmost HSiz characters; for example, "12,345.67" in width 6 becomes
                        ' "345.67". Every column is followed by one separating space.
                        If HSiz > Len(Fstr) Then
                            Lin = Lin & New String(" ", HSiz - Len(Fstr)) & Fstr & " "
                        Else
                            Lin = Lin & Microsoft.VisualBasic.Right(Fstr, HSiz) & " "
                        End If
                End Select
            End If
        Next
        For J = 0 To 29
            Tsums(J) = 0
        Next
    End Sub
    ''' <summary>
    ''' Same layout as FixTsumLin, but it reads row Index of Ysums, which the cell routines fill at
    ''' rows 0 and 1.
    ''' </summary>
    Private Sub FixYsumLin(ByRef Lin As String, ByVal Index As Short)
        Lin = ""
        Dim J, HSiz As Byte
        Dim Fstr As String
        Dim Fdbl As Double
        Dim Filno, Fldno As Byte
        Dim Notempty As Boolean = False
        For J = 0 To 29
            If Ysums(Index, J) <> 0 Then
                Notempty = True
                Exit For
            End If
        Next
        If Notempty = False Then Exit Sub
        For J = 0 To 29
            Filno = Lbreport.GlRep.RfileNo(J)
            Fldno = Lbreport.GlRep.RfldNo(J)
            If Filno <> 0 And Fldno <> 0 Then
                If Len(Trim(Lbreport.GlRep.RfldTit(J))) > Lbreport.GlRep.RfldLen(J) Then
                    HSiz = Len(Trim(Lbreport.GlRep.RfldTit(J)))
                Else
                    HSiz = Lbreport.GlRep.RfldLen(J)
                End If
                Select Case Lbreport.Rep(Filno - 1).FldType(Fldno - 1)

                    Case 0, 2, 3                            'ch t da
                        Lin = Lin & New String(" ", HSiz) & " "
                    Case 1                              'num
                        If Decs(J) <> 0 Then
                            Fdbl = Ysums(Index, J) / (10 ^ Decs(J))

                            If Decs(J) <> Lbreport.GlRep.RfldDec(J) Then Fdbl = Math.Round(Fdbl, Lbreport.GlRep.RfldDec(J))  'sw - switches
                            Fstr = Format(Fdbl, "###,###,##0.000")  '20070704 wasnew
                            If Lbreport.GlRep.RfldDec(J) <> 3 Then Fstr = Microsoft.VisualBasic.Left(Fstr, Len(Fstr) - _
                                (3 - Lbreport.GlRep.RfldDec(J) + (IIf(Lbreport.GlRep.RfldDec(J) = 0, 1, 0))))
                        Else
                            Fstr = ""
                        End If
                        If HSiz > Len(Fstr) Then
                            Lin = Lin & New String(" ", HSiz - Len(Fstr)) & Fstr & " "
                        Else
                            Lin = Lin & Microsoft.VisualBasic.Right(Fstr, HSiz) & " "
                        End If
                End Select
            End If
        Next
        ' Only row Index is cleared, so the other Ysums row keeps its running sum.
        For J = 0 To 29
            Ysums(Index, J) = 0
        Next
    End Sub


End Class
