' Builds and shows a column report from up to 30 configured field slots and the rows of a main
' recordset. A first pass over the slots works out the line width, the title row, the column
' attributes and the largest field repeat count. The record loop then watches up to two grouping
' keys and writes break lines from FixYsumLin when a key changes. For each row it opens the
' related recordsets through FixRestSql, applies the filters through EvalFilt and writes detail
' lines from FixOneLin. Final breaks and the FixTsumLin line follow, then titles are set and the
' Lbprint form prints. Ysums, Tsums, Decs, IdxVal, RepCnt, Rslt, Sql and AtleastOne are shared
' with the called routines.
Option Strict Off
Option Explicit On
Partial Public Class PrtYpReport
    Inherits System.Windows.Forms.Form

    Private Sub PrtData()
        Dim PrtLin As String
        Dim MyRep As New Lbprint
        Dim LineLen As Short
        Dim Titles As String
        ' One attribute per slot; only used slots get a nonzero value, and all 30 are passed to
        ' FixTitles as strings.
        Dim FldAttr(29) As Byte
        ' Largest repeat count among used fields whose own RfldRep is 0; each record then prints
        ' up to this many lines.
        Dim MaxFldRep As Byte
        Dim OkRec As Boolean

        ' The handler shows the error and resumes at the next statement, so a failing step is
        ' skipped and the run goes on.
        On Error GoTo ErrTag
        AtleastOne = False
        LineLen = 0
        Titles = ""
        MaxFldRep = 0
        IdxVal(0) = ""
        IdxVal(1) = ""
        For I = 0 To 29
            FldAttr(I) = 0
            Ysums(0, I) = 0
            Ysums(1, I) = 0
            Tsums(I) = 0
            Decs(I) = Lbreport.GlRep.RfldDec(I)
            ' A slot counts only when both its file number and its field number are nonzero.
            If Lbreport.GlRep.RfileNo(I) <> 0 And Lbreport.GlRep.RfldNo(I) <> 0 Then
                ' A column is as wide as the longer of its trimmed title and RfldLen, plus one for
                ' the "|" separator. For example, "Amount" with RfldLen 10 adds 11 and is padded
                ' with four spaces, while "Description" with RfldLen 5 adds 12 and is not padded.
                If Len(Trim(Lbreport.GlRep.RfldTit(I))) > Lbreport.GlRep.RfldLen(I) Then
                    LineLen = LineLen + Len(Trim(Lbreport.GlRep.RfldTit(I))) + 1
                    Titles = Titles & Trim(Lbreport.GlRep.RfldTit(I)) & "|"
                Else
                    LineLen = LineLen + Lbreport.GlRep.RfldLen(I) + 1
                    Titles = Titles & Trim(Lbreport.GlRep.RfldTit(I)) _
                        & Space(Lbreport.GlRep.RfldLen(I) - _
                        Len(Trim(Lbreport.GlRep.RfldTit(I)))) & "|"
                End If
                FldAttr(I) = Lbreport.GlRep.RfldAttr(I)
                ' Slots of file 15 are left out of the repeat scan.
                If Lbreport.GlRep.RfileNo(I) <> 15 Then
                    ' For files above 1, both the linking field in Rep(0), found through
                    ' FileFldNo(RfileNo-2, 0), and the field itself in Rep(RfileNo-1) can raise
                    ' the count. For example, RfileNo 3 reads FileFldNo(1, 0) and Rep(2).
                    If Lbreport.GlRep.RfileNo(I) > 1 Then
                        'Getting master file
                        If Lbreport.Rep(0).FldRep(Lbreport.Rep(0).FileFldNo(Lbreport.GlRep.RfileNo(I) - 2, 0) - 1) <> 0 And Lbreport.GlRep.RfldRep(I) = 0 Then
                            If Lbreport.Rep(0).FldRep(Lbreport.Rep(0).FileFldNo(Lbreport.GlRep.RfileNo(I) - 2, 0) - 1) > MaxFldRep Then
                                MaxFldRep = Lbreport.Rep(0).FldRep(Lbreport.Rep(0).FileFldNo(Lbreport.GlRep.RfileNo(I) - 2, 0) - 1)
                            End If
                        End If
                        'Getting other file
                        If Lbreport.Rep(Lbreport.GlRep.RfileNo(I) - 1).FldRep(Lbreport.GlRep.RfldNo(I) - 1) <> 0 And Lbreport.GlRep.RfldRep(I) = 0 Then
                            If Lbreport.Rep(Lbreport.GlRep.RfileNo(I) - 1).FldRep(Lbreport.GlRep.RfldNo(I) - 1) > MaxFldRep Then
                                MaxFldRep = Lbreport.Rep(Lbreport.GlRep.RfileNo(I) - 1).FldRep(Lbreport.GlRep.RfldNo(I) - 1)
                            End If
                        End If
                    Else
                        'Getting my file
                        If Lbreport.Rep(0).FldRep(Lbreport.GlRep.RfldNo(I) - 1) <> 0 And Lbreport.GlRep.RfldRep(I) = 0 Then
                            ' File 1 reads the repeat count straight from Rep(0), with RfldNo
                            ' taken as 1-based.
                            If Lbreport.Rep(0).FldRep(Lbreport.GlRep.RfldNo(I) - 1) > MaxFldRep Then
                                MaxFldRep = Lbreport.Rep(0).FldRep(Lbreport.GlRep.RfldNo(I) - 1)
                            End If
                        End If
                    End If
                End If
            End If
        Next I
        'Find all order fields
        Call FixMainSql()
        ' The keyset cursor lets RecordCount give a real count for the empty check below.
        Rslt(0).Open(Sql(0), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' When there are no rows, no form is shown and only the error message at the end appears.
        If Rslt(0).RecordCount > 0 Then
            MyRep.MdiParent = My.Forms.Main
            MyRep.Show()
            MyRep.InitTitles("", "")
            Rslt(0).MoveFirst()
            Do
                For I = 0 To 29
                    RepCnt(I) = 0
                Next I
                ' Grouping is either an index number in RepRslt field 5, whose IdxFld entries give
                ' up to two key columns, or file and field pairs in fields 7/8 and 9/10.
                If RepRslt.Fields(5).Value <> 0 Or RepRslt.Fields(7).Value <> 0 Or RepRslt.Fields(9).Value <> 0 Or RepRslt.Fields(11).Value <> 0 Then
                    If RepRslt.Fields(5).Value <> 0 Then
                        If Lbreport.Rep(0).IdxFld(RepRslt.Fields(5).Value - 1, 0) Then
                            ' The first row only stores the key, because IdxVal starts empty. When
                            ' the outer key changes, the level 1 break is written and its key
                            ' cleared before the level 0 break, so the inner group closes first.
                            If IdxVal(0) <> "" And IdxVal(0) <> Rslt(0).Fields(Lbreport.Rep(0).IdxFld(RepRslt.Fields(5).Value - 1, 0) - 1).Value Then
                                Call FixYsumLin(PrtLin, 1)
                                IdxVal(1) = ""
                                If PrtLin <> "" Then
                                    ' Each level 1 break is preceded by a blank line of the full
                                    ' report width.
                                    MyRep.PutLine(Space(LineLen) & "1^   ", "")
                                    MyRep.PutLine(PrtLin & "1^   ", "")
                                End If
                                Call FixYsumLin(PrtLin, 0)
                                IdxVal(0) = ""
                                If PrtLin <> "" Then
                                    MyRep.PutLine(PrtLin & "1^   ", "")
                                End If
                            End If
                            ' The key is stored after the comparison, so the next row is compared
                            ' against this one.
                            IdxVal(0) = Rslt(0).Fields(Lbreport.Rep(0).IdxFld(RepRslt.Fields(5).Value - 1, 0) - 1).Value
                        End If
                        If Lbreport.Rep(0).IdxFld(RepRslt.Fields(5).Value - 1, 1) Then
                            If IdxVal(1) <> "" And IdxVal(1) <> Rslt(0).Fields(Lbreport.Rep(0).IdxFld(RepRslt.Fields(5).Value - 1, 1) - 1).Value Then
                                Call FixYsumLin(PrtLin, 1)
                                If PrtLin <> "" Then
                                    MyRep.PutLine(Space(LineLen) & "1^   ", "")
                                    MyRep.PutLine(PrtLin & "1^   ", "")
                                End If
                            End If
                            IdxVal(1) = Rslt(0).Fields(Lbreport.Rep(0).IdxFld(RepRslt.Fields(5).Value - 1, 1) - 1).Value
                        End If
                    Else
                        If RepRslt.Fields(7).Value <> 0 Then
                            ' The same two-level break order applies when the keys come from file
                            ' and field pairs.
                            If IdxVal(0) <> "" And IdxVal(0) <> Rslt(RepRslt.Fields(7).Value - 1).Fields(RepRslt.Fields(8).Value - 1).Value Then
                                Call FixYsumLin(PrtLin, 1)
                                IdxVal(1) = ""
                                If PrtLin <> "" Then
                                    MyRep.PutLine(Space(LineLen) & "1^   ", "")
                                    MyRep.PutLine(PrtLin & "1^   ", "")
                                End If
                                Call FixYsumLin(PrtLin, 0)
                                IdxVal(0) = ""
                                If PrtLin <> "" Then
                                    MyRep.PutLine(PrtLin & "1^   ", "")
                                End If
                            End If
                            IdxVal(0) = Rslt(RepRslt.Fields(7).Value - 1).Fields(RepRslt.Fields(8).Value - 1).Value
                        End If
                        If RepRslt.Fields(9).Value <> 0 Then
                            If IdxVal(1) <> "" And IdxVal(1) <> Rslt(RepRslt.Fields(9).Value - 1).Fields(RepRslt.Fields(10).Value - 1).Value Then
                                Call FixYsumLin(PrtLin, 1)
                                If PrtLin <> "" Then
                                    MyRep.PutLine(Space(LineLen) & "1^   ", "")
                                    MyRep.PutLine(PrtLin & "1^   ", "")
                                End If
                            End If
                            IdxVal(1) = Rslt(RepRslt.Fields(9).Value - 1).Fields(RepRslt.Fields(10).Value - 1).Value
                        End If
                    End If
                End If
                'Checking relations and filter
                OkRec = True
                ' There are 13 related files, held in Rslt(1) to Rslt(13). The row is rejected
                ' when a file flagged in Roria comes back empty.
                For I = 0 To 12
                    If Lbreport.Rep(0).FileNo(I) Then
                        Call FixRestSql(Lbreport.Rep(0).FileGetLast(I) = 1)
                        Rslt(I + 1).Open(Sql(I + 1), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rslt(I + 1).RecordCount <= 0 And Roria(I + 1) Then OkRec = False
                    End If
                Next I
                If OkRec Then
                    ' The row filter in RepRslt field 4 runs first, then the per-slot filters; the
                    ' first failure stops checking.
                    If Trim(RepRslt.Fields(4).Value) <> "" Then OkRec = Lbreport.EvalFilt(RepRslt.Fields(4).Value, Rslt(0), Rslt(1), Rslt(2), Rslt(3), Rslt(4), Rslt(5), Rslt(6), Rslt(7), Rslt(8), Rslt(9), Rslt(10), Rslt(11), Rslt(12), Rslt(13))
                    If OkRec Then
                        For I = 0 To 29
                            If Trim(Lbreport.GlRep.RfldFilt(I)) <> "" Then OkRec = Lbreport.EvalFilt(Lbreport.GlRep.RfldFilt(I), Rslt(0), Rslt(1), Rslt(2), Rslt(3), Rslt(4), Rslt(5), Rslt(6), Rslt(7), Rslt(8), Rslt(9), Rslt(10), Rslt(11), Rslt(12), Rslt(13))
                            If Not OkRec Then Exit For
                        Next I
                    End If
                End If
                If OkRec Then
                    AtleastOne = True
                    Call FixOneLin(PrtLin, True)
                    MyRep.PutLine(PrtLin & "1    ", "")
                    If MaxFldRep Then
                        For I = 2 To MaxFldRep
                            Call FixOneLin(PrtLin, False)
                            If Trim(PrtLin) <> "" Then MyRep.PutLine(PrtLin & "1    ", "")
                        Next I
                    End If
                End If
                'Closing all files
                For I = 0 To 12
                    ' Only the recordsets opened for this row are closed, using the same FileNo
                    ' test.
                    If Lbreport.Rep(0).FileNo(I) Then
                        Rslt(I + 1).Close()
                    End If
                Next I
                Rslt(0).MoveNext()
            Loop Until Rslt(0).EOF
            'Printing summary
            Call FixYsumLin(PrtLin, 1)
            If PrtLin <> "" Then
                MyRep.PutLine(Space(LineLen) & "1^   ", "")
                MyRep.PutLine(PrtLin & "1^   ", "")
            End If
            Call FixYsumLin(PrtLin, 0)
            If PrtLin <> "" Then
                MyRep.PutLine(PrtLin & "1^   ", "")
            End If
            Call FixTsumLin(PrtLin)
            If PrtLin <> "" Then
                MyRep.PutLine(PrtLin & "1    ", "")
            End If
            'Printing, but first fix title as variable
            Call MyRep.FixTitles(RepRslt.Fields(3).Value, 0, False)
            Call MyRep.FixTitles(Titles, 1, True, CStr(FldAttr(0)), CStr(FldAttr(1)), CStr(FldAttr(2)), CStr(FldAttr(3)), CStr(FldAttr(4)), CStr(FldAttr(5)), CStr(FldAttr(6)), CStr(FldAttr(7)), CStr(FldAttr(8)), CStr(FldAttr(9)), CStr(FldAttr(10)), CStr(FldAttr(11)), CStr(FldAttr(12)), CStr(FldAttr(13)), CStr(FldAttr(14)), CStr(FldAttr(15)), CStr(FldAttr(16)), CStr(FldAttr(17)), CStr(FldAttr(18)), CStr(FldAttr(19)), CStr(FldAttr(20)), CStr(FldAttr(21)), CStr(FldAttr(22)), CStr(FldAttr(23)), CStr(FldAttr(24)), CStr(FldAttr(25)), CStr(FldAttr(26)), CStr(FldAttr(27)), CStr(FldAttr(28)), CStr(FldAttr(29)))
            ' The print width is LineLen, the sum of the column widths worked out in the first
            ' pass.
            MyRep.Initprint(LineLen, 2, 0, 0, True, True, False, "", "Sample Trading Ltd", "")
            MyRep.PictPages()
            ' When every row was filtered out, pending events are processed and the empty form is
            ' closed.
            If Not AtleastOne Then System.Windows.Forms.Application.DoEvents() : MyRep.Close()
        End If
        Rslt(0).Close()
        ' Message 18 is shown whenever nothing was printed, including when the main query returned
        ' no rows.
        If Not AtleastOne Then Call ErrMess(18, "", "", 0)
        GoTo EndTag

ErrTag:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "")
        Resume Next
EndTag:
        On Error GoTo 0
    End Sub

End Class
