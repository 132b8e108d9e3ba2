Imports ADODB

Partial Public Class PrtYpReport
    Inherits System.Windows.Forms.Form

    Private Sub FixMainSql()
        Dim TmpCcode(2) As String
        Dim TmpFilpos, TmpFldpos As Byte

        ' FixOria gets local copies of the three code boxes rather than the control text itself.
        TmpCcode(0) = Ccode(0).Text
        TmpCcode(1) = Ccode(1).Text
        TmpCcode(2) = Ccode(2).Text

        ' The mask is compared with ten asterisks on the next line, so an all-asterisk mask of
        ' that width adds no Like clause.
        FixOria(TmpCcode(0), TmpCcode(1), TmpCcode(2), 10)
        ' Every clause ends with " And " so later clauses can be appended the same way; the final
        ' five characters are cut off or consumed further down.
        Sql(0) = "Select * From " & Trim(Rep(0).TblName(1)) & " Where " & Trim(Rep(0).FldName(0, 1)) & ">='" & SqlText(Trim(TmpCcode(0))) & "' And " & Trim(Rep(0).FldName(0, 1)) & "<='" & SqlText(Trim(TmpCcode(1))) & "' And "
        If TmpCcode(2) <> New String("*", 10) Then Sql(0) = Sql(0) & Trim(Rep(0).FldName(0, 1)) & " Like '" & SqlText(TmpCcode(2)) & "' And "
        ' Rows 0-2 are text ranges, 3-5 numeric ranges and 6-8 date ranges. Only rows whose field
        ' FindFld places in table 0 (TmpFilpos = 0) go into this query; rows for other tables are
        ' added by FixRestSql.
        For I = 0 To 8
            If Trim(FldFilt(I).Text) <> "" Then
                FindFld(FldFilt(I).Text, TmpFilpos, TmpFldpos)
                If TmpFilpos = 0 Then
                    Select Case I
                        Case 0, 1, 2
                            TmpCcode(0) = Apo(I).Text
                            TmpCcode(1) = Eos(I).Text
                            TmpCcode(2) = Msk(I).Text
                            FixOria(TmpCcode(0), TmpCcode(1), TmpCcode(2), 20)
                            ' When the main table has no prefix or the field is not field 0, the
                            ' column is compared directly. Otherwise only its rightmost four
                            ' characters are compared.
                            If Trim(Rep(0).TblPrefix) = "" Or TmpFldpos <> 0 Then
                                Sql(0) = Sql(0) & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">='" & SqlText(Trim(TmpCcode(0))) & "' And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<='" & SqlText(Trim(TmpCcode(1))) & "' And "
                                If TmpCcode(2) <> New String("*", 20) Then Sql(0) = Sql(0) & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & " Like '" & SqlText(TmpCcode(2)) & "' And "
                            Else
                                Sql(0) = Sql(0) & " Right(" & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ",4)>='" & SqlText(Trim(TmpCcode(0))) & "' And  Right(" & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ",4)<='" & SqlText(Trim(TmpCcode(1))) & "' And "
                                If TmpCcode(2) <> New String("*", 20) Then Sql(0) = Sql(0) & "Right(" & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ",4) Like '" & SqlText(TmpCcode(2)) & "' And "
                            End If
                        Case 3, 4, 5
                            ' Input is scaled by 10 to the power FldDec before comparing, e.g.
                            ' FldDec 2 with input 12.5 gives 1250. FldDec values above 3 add no
                            ' clause. Str writes a period as the decimal separator and a leading
                            ' space for non-negative values. Non-numeric text makes CDbl throw.
                            Select Case Rep(TmpFilpos).FldDec(TmpFldpos)
                                Case 0
                                    Sql(0) = Sql(0) & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">=" & Str(CDbl(Apo(I).Text)) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<=" & Str(CDbl(Eos(I).Text)) & " And "
                                Case 1
                                    Sql(0) = Sql(0) & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">=" & Str(CDbl(Apo(I).Text) * 10) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<=" & Str(CDbl(Eos(I).Text) * 10) & " And "
                                Case 2
                                    Sql(0) = Sql(0) & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">=" & Str(CDbl(Apo(I).Text) * 100) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<=" & Str(CDbl(Eos(I).Text) * 100) & " And "
                                Case 3
                                    Sql(0) = Sql(0) & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">=" & Str(CDbl(Apo(I).Text) * 1000) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<=" & Str(CDbl(Eos(I).Text) * 1000) & " And "
                            End Select
                        Case 6, 7, 8
                            ' Dates are written as yyyyMMdd strings, which sort in date order, so
                            ' string comparison matches date ranges.
                            Sql(0) = Sql(0) & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">='" & SqlText(Format(CDate(Apo(I).Text), "yyyyMMdd")) & "' And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<='" & SqlText(Format(CDate(Eos(I).Text), "yyyyMMdd")) & "' And "
                    End Select
                End If
            End If
        Next

        If RepRslt.Fields(2).Value = 1 And Energ = 1 Then
            Sql(0) = Sql(0) & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And RTrim(Dapol)='')"
        Else
            Sql(0) = Microsoft.VisualBasic.Left(Sql(0), Len(Sql(0)) - 5)
        End If

        ' Field 5 selects a stored index of table 0 (1-based). Otherwise fields 7/8, 9/10 and
        ' 11/12 each give a 1-based table and field for up to three sort keys.
        If RepRslt.Fields(5).Value <> 0 Or RepRslt.Fields(7).Value <> 0 Or RepRslt.Fields(9).Value <> 0 Or RepRslt.Fields(11).Value <> 0 Then
            Sql(0) = Sql(0) & " Order By "
            If RepRslt.Fields(5).Value <> 0 Then
                For I = 0 To 4
                    ' IdxFld holds 1-based field numbers, and 0 marks an unused slot, which is why
                    ' each is reduced by 1.
                    If Rep(0).IdxFld(RepRslt.Fields(5).Value - 1, I) <> 0 Then
                        Sql(0) = Sql(0) & Trim(Rep(0).FldName(Rep(0).IdxFld(RepRslt.Fields(5).Value - 1, I) - 1, 1)) & ","
                    End If
                Next
            Else
                For I = 0 To 2
                    If RepRslt.Fields(I * 2 + 7).Value <> 0 Then
                        ' For I = 1 this reads fields 9 and 10. A zero in field 14 makes every key
                        ' descending.
                        Sql(0) = Sql(0) & Trim(Rep(RepRslt.Fields(I * 2 + 7).Value - 1).FldName(RepRslt.Fields(I * 2 + 8).Value - 1, 1)) & IIf(RepRslt.Fields(14).Value = 0, " Desc ", "") & ","
                    End If
                Next
            End If
            ' Removes the comma after the last sort column.
            Sql(0) = Microsoft.VisualBasic.Left(Sql(0), Len(Sql(0)) - 1)
        End If
    End Sub

    Private Sub FixRestSql(ByVal GetLast As Boolean)
        Dim TmpCcode(2) As String
        Dim TmpFilpos, TmpFldpos As Byte
        Dim J As Byte

        ' Cleared first so nothing from an earlier build for this slot remains.
        Sql(I + 1) = ""
        ' FileFldNo(I, 0) is the 1-based main-table field used as the link. A zero FldRep means a
        ' single link value, matched by equality. Any prefix is joined in SQL as 'prefix'+'value'.
        If Rep(0).FldRep(Rep(0).FileFldNo(I, 0) - 1) = 0 Then
            If GetLast Then
                Sql(I + 1) = "Select Top 1 * From " & Trim(Rep(I + 1).TblName(1)) & " Where " & Trim(Rep(0).FileFldName(I, 0)) & "=" & IIf(Trim(Rep(0).FilePrefix(I)) <> "", "'" & Trim(Rep(0).FilePrefix(I)) & "'+", "") & "'" & Rslt(0).Fields(Rep(0).FldNo(Rep(0).FileFldNo(I, 0) - 1)).Value & "'"
            Else
                Sql(I + 1) = "Select * From " & Trim(Rep(I + 1).TblName(1)) & " Where " & Trim(Rep(0).FileFldName(I, 0)) & "=" & IIf(Trim(Rep(0).FilePrefix(I)) <> "", "'" & Trim(Rep(0).FilePrefix(I)) & "'+", "") & "'" & Rslt(0).Fields(Rep(0).FldNo(Rep(0).FileFldNo(I, 0) - 1)).Value & "'"
            End If
        Else
            If GetLast Then
                Sql(I + 1) = "Select Top 1 * From " & Trim(Rep(I + 1).TblName(1))
            Else
                Sql(I + 1) = "Select * From " & Trim(Rep(I + 1).TblName(1))
            End If
            Sql(I + 1) = Sql(I + 1) & " Where ("
            ' The loop runs FldRep + 1 times and joins the values with Or.
            For J = 0 To Rep(0).FldRep(Rep(0).FileFldNo(I, 0) - 1)
                ' Type 1 slices the values from one column, e.g. FldRepLen 4 and J = 2 take
                ' characters 9-12. Otherwise J steps through consecutive recordset columns
                ' starting at FldNo.
                If Rep(0).FldRepType(Rep(0).FileFldNo(I, 0) - 1) = 1 Then
                    Sql(I + 1) = Sql(I + 1) & Trim(Rep(0).FileFldName(I, 0)) & "=" & IIf(Trim(Rep(0).FilePrefix(I)) <> "", "'" & Trim(Rep(0).FilePrefix(I)) & "'+", "") & "'" & Trim(Mid(Rslt(0).Fields(Rep(0).FldNo(Rep(0).FileFldNo(I, 0) - 1)).Value, J * Rep(0).FldRepLen(Rep(0).FileFldNo(I, 0) - 1) + 1, Rep(0).FldRepLen(Rep(0).FileFldNo(I, 0) - 1))) & "' Or "
                Else
                    Sql(I + 1) = Sql(I + 1) & Trim(Rep(0).FileFldName(I, 0)) & "=" & IIf(Trim(Rep(0).FilePrefix(I)) <> "", "'" & Trim(Rep(0).FilePrefix(I)) & "'+", "") & "'" & Trim(Rslt(0).Fields(Rep(0).FldNo(Rep(0).FileFldNo(I, 0) - 1) + J).Value) & "' Or "
                End If
            Next
            ' Drops the trailing " Or " (four characters) and closes the group.
            Sql(I + 1) = Microsoft.VisualBasic.Left(Sql(I + 1), Len(Sql(I + 1)) - 4) & ")"
        End If

        ' A second link column is optional and is combined with And.
        If Trim(Rep(0).FileFldName(I, 1)) <> "" Then
            Sql(I + 1) = Sql(I + 1) & " And " & Trim(Rep(0).FileFldName(I, 1)) & "='" & Rslt(0).Fields(Rep(0).FldNo(Rep(0).FileFldNo(I, 1) - 1)).Value & "'"
        End If

        ' Roria(I + 1) becomes True as soon as any filter row maps to this table.
        Roria(I + 1) = False
        For J = 0 To 8
            If Trim(FldFilt(J).Text) <> "" Then
                FindFld(FldFilt(J).Text, TmpFilpos, TmpFldpos)
                If TmpFilpos = I + 1 Then
                    Roria(I + 1) = True
                    Select Case J
                        Case 0, 1, 2
                            TmpCcode(0) = Apo(J).Text
                            TmpCcode(1) = Eos(J).Text
                            TmpCcode(2) = Msk(J).Text
                            FixOria(TmpCcode(0), TmpCcode(1), TmpCcode(2), 20)
                            Sql(I + 1) = Sql(I + 1) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">='" & SqlText(Trim(TmpCcode(0))) & "' And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<='" & SqlText(Trim(TmpCcode(1))) & "'"
                            If TmpCcode(2) <> New String("*", 20) Then Sql(I + 1) = Sql(I + 1) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & " Like '" & SqlText(TmpCcode(2)) & "'"
                        Case 3, 4, 5
                            ' Uses 10 ^ FldDec directly, so any decimal count is scaled, unlike
                            ' the fixed cases in FixMainSql.
                            Sql(I + 1) = Sql(I + 1) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">=" & Str(CDbl(Apo(J).Text) * 10 ^ Rep(TmpFilpos).FldDec(TmpFldpos)) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<=" & Str(CDbl(Eos(J).Text) * 10 ^ Rep(TmpFilpos).FldDec(TmpFldpos))
                        Case 6, 7, 8
                            Sql(I + 1) = Sql(I + 1) & " And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & ">='" & SqlText(Format(CDate(Apo(J).Text), "yyyyMMdd")) & "' And " & Trim(Rep(TmpFilpos).FldName(TmpFldpos, 1)) & "<='" & SqlText(Format(CDate(Eos(J).Text), "yyyyMMdd")) & "'"
                    End Select
                End If
            End If
        Next

        ' Sorts by up to four fields of the table's first index, descending when GetLast is set.
        Sql(I + 1) = Sql(I + 1) & " Order By "
        For J = 0 To 3
            If Rep(I + 1).IdxFld(0, J) <> 0 Then Sql(I + 1) = Sql(I + 1) & Trim(Rep(I + 1).FldName(Rep(I + 1).IdxFld(0, J) - 1, 1)) & IIf(GetLast, " Desc,", ",")
        Next
        Sql(I + 1) = Microsoft.VisualBasic.Left(Sql(I + 1), Len(Sql(I + 1)) - 1)
    End Sub

    ''' <summary>
    ''' Lin is rebuilt from empty across 30 slots. A slot whose file or field is 0 adds nothing, not
    ''' even spacing. Each printed column gets width TmpW plus one separating space, e.g. a title of
    ''' 6 characters and a length of 10 take 11 characters.
    ''' </summary>
    Private Sub FixOneLin(ByRef Lin As String, ByVal FrstTm As Boolean)
        Dim Fil, Fld As Byte
        Dim Cnt As Byte
        Dim Tmp As String
        Dim TmpW As Byte
        Dim TmpNum As String
        Dim TmpSng As Double
        Dim TmpInt As Integer

        Lin = ""
        Cnt = 0
        Do
            Fil = GlRep.RfileNo(Cnt)
            Fld = GlRep.RfldNo(Cnt)
            If Fil <> 0 And Fld <> 0 Then
                If Len(Trim(GlRep.RfldTit(Cnt))) > GlRep.RfldLen(Cnt) Then TmpW = Len(Trim(GlRep.RfldTit(Cnt))) Else TmpW = GlRep.RfldLen(Cnt)
                ' File 15 skips the recordset checks and is always formatted by FixOneNum as a
                ' right-aligned number.
                If Fil <> 15 Then
                    ' When this check fails, the column is filled with TmpW + 1 spaces so later
                    ' columns stay aligned.
                    If Rslt(Fil - 1).RecordCount >= RepCnt(Cnt) Or Rep(Fil - 1).FldRep(Fld - 1) <> 0 Then
                        Tmp = ""
                        TmpNum = ""
                        Select Case Rep(Fil - 1).FldType(Fld - 1)
                            Case 0
                                If Fil > 1 Then
                                    ' Fil - 2 picks the link row because file 2 uses link row 0.
                                    ' If neither the link nor the field repeats, FixOneStr is
                                    ' used. A repeated link reads the current record and then
                                    ' calls MoveNext, so successive calls walk through the related
                                    ' rows.
                                    If Rep(0).FldRep(Rep(0).FileFldNo(Fil - 2, 0) - 1) = 0 And Rep(Fil - 1).FldRep(Fld - 1) = 0 Then
                                        FixOneStr(FrstTm, Fil, Tmp, Fld)
                                    Else
                                        Select Case Rep(Fil - 1).FldRep(Fld - 1)
                                            Case 0
                                                If Not Rslt(Fil - 1).EOF Then
                                                    Tmp = Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value & New String(" ", Rep(Fil - 1).FldLen(Fld - 1) - Len(Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value))
                                                    Rslt(Fil - 1).MoveNext()
                                                End If
                                            Case Else
                                                FixOneStrRep(Fil, Tmp, Fld, Cnt)
                                        End Select
                                    End If
                                Else
                                    Select Case Rep(Fil - 1).FldRep(Fld - 1)
                                        Case 0
                                            FixOneStr(FrstTm, Fil, Tmp, Fld)
                                        Case Else
                                            FixOneStrRep(Fil, Tmp, Fld, Cnt)
                                    End Select
                                End If
                                ' Text is left-aligned and cut to the column width.
                                If TmpW > Len(Tmp) Then
                                    Lin = Lin & Tmp & New String(" ", TmpW - Len(Tmp)) & " "
                                Else
                                    Lin = Lin & Mid(Tmp, 1, TmpW) & " "
                                End If
                            Case 1
                                If Fil > 1 Then
                                    If Rep(Fil - 1).FldRep(Fld - 1) = 0 Then FixOneNum(FrstTm, Fil, Fld, Cnt, TmpSng, TmpNum, TmpInt)
                                Else
                                    If Rep(Fil - 1).FldRep(Fld - 1) = 0 Then
                                        FixOneNum(FrstTm, Fil, Fld, Cnt, TmpSng, TmpNum, TmpInt)
                                    Else
                                        FixOneNumRep(Cnt, TmpSng, TmpNum, Fil, Fld)
                                    End If
                                End If
                                ' Numbers are right-aligned. When a number is too long, only its
                                ' last TmpW characters are kept.
                                If TmpW > Len(TmpNum) Then
                                    Lin = Lin & New String(" ", TmpW - Len(TmpNum)) & TmpNum & " "
                                Else
                                    Lin = Lin & Microsoft.VisualBasic.Right(TmpNum, TmpW) & " "
                                End If
                            Case 2
                                ' Type 0 splits the stored value as 2/2/4 characters in order.
                                ' Other types reorder a yyyyMMdd value into dd/MM/yyyy.
                                If Rep(Fil - 1).FldDateType(Fld - 1) = 0 Then
                                    Tmp = Mid(Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value, 1, 2) & "/" & Mid(Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value, 3, 2) & "/" & Mid(Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value, 5, 4)
                                Else
                                    Tmp = Mid(Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value, 7, 2) & "/" & Mid(Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value, 5, 2) & "/" & Mid(Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value, 1, 4)
                                End If
                                If TmpW > Len(Tmp) Then
                                    Lin = Lin & Tmp & New String(" ", TmpW - Len(Tmp)) & " "
                                Else
                                    Lin = Lin & Mid(Tmp, 1, TmpW) & " "
                                End If
                            Case 3
                                ' A zero value prints the first word and any other value prints
                                ' the second.
                                If Rslt(Fil - 1).Fields(Rep(Fil - 1).FldNo(Fld - 1)).Value = 0 Then Tmp = "Οχι" Else Tmp = "Ναι"
                                If TmpW > Len(Tmp) Then
                                    Lin = Lin & Tmp & New String(" ", TmpW - Len(Tmp)) & " "
                                Else
                                    Lin = Lin & Microsoft.VisualBasic.Left(Tmp, TmpW) & " "
                                End If
                        End Select
                    Else
                        Lin = Lin & New String(" ", TmpW + 1)
                    End If
                Else
                    FixOneNum(FrstTm, Fil, Fld, Cnt, TmpSng, TmpNum, TmpInt)
                    If TmpW > Len(TmpNum) Then
                        Lin = Lin & New String(" ", TmpW - Len(TmpNum)) & TmpNum & " "
                    Else
                        Lin = Lin & Microsoft.VisualBasic.Right(TmpNum, TmpW) & " "
                    End If
                End If
            End If
            Cnt = Cnt + 1
        Loop Until Cnt = 30
    End Sub

    ''' <summary>
    ''' Doubles each single quote, so it's becomes it''s and the value stays inside its quoted SQL
    ''' literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

End Class
