' Prints one recordset row as two fixed-width text lines on a Lbprint window, handling group
' breaks and adding the row's amounts to running column totals. PrtOne_PrtTEAPOZO runs once per
' row. The first call, with RowFnd False, opens the window and resets the static group keys. Later
' calls compare the row's keys with those statics and either call PrtSums_PrtTEAPOZO and then
' PrtComp_PrtTEAPOZO to close the old group and open a new one, or only call ChgPage_PrtTEAPOZO.
' Sums and LinNo belong to the caller and carry totals and the line count from one call to the
' next.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

#Region "Print Subs"

    Private Sub PrtOne_PrtTEAPOZO(ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec,
                                  ByRef Tpers() As String, ByRef Sums() As Integer, ByRef LinNo As Short, ByRef K As Byte, ByRef L As Byte, ByRef J As Byte)

        ' These statics hold the previous row's fields 0, 5 and 4 between calls so a group break
        ' can be detected; they are reset only when RowFnd arrives False.
        Static SerialNoP As String = "", YpoSer As String = "", ItemA As Byte = 255

        If Not RowFnd Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα")
            SerialNoP = ""
            YpoSer = ""
            ItemA = 255
        End If

        RowFnd = True
        ' A break occurs when field 0 or field 4 changes, or on the first row, where SerialNoP is
        ' empty. Field 5 only counts while SumYpo is unchecked, so checking it merges those
        ' subgroups. Totals are printed before the statics are updated, so they close the old
        ' group.
        If ItemA <> RstRslt.Fields(4).Value Or (YpoSer <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked) _
        Or SerialNoP = "" Or SerialNoP <> RstRslt.Fields(0).Value Then
            PrtSums_PrtTEAPOZO(Prt, Sums, LinNo, K, RstRslt, Prtkin, Tpers, L, J)
            PrtComp_PrtTEAPOZO(Prt, RstRslt, Prtkin, Tpers, LinNo, L, J)
            SerialNoP = RstRslt.Fields(0).Value
            YpoSer = RstRslt.Fields(5).Value
            ItemA = RstRslt.Fields(4).Value
        Else
            ChgPage_PrtTEAPOZO(Prt, LinNo, RstRslt, Prtkin, Tpers, L, J)
        End If

        Lin = RstRslt.Fields(1).Value & Space(11 - Len(RstRslt.Fields(1).Value))
        Lin = Lin & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, (I * 10) + 1, 10) & Space(11 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, (I * 10) + 1, 10)))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 9).Value & Space(31 - Len(RstRslt.Fields(RstRslt.Fields.Count - 9).Value))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 7).Value & Space(16 - Len(RstRslt.Fields(RstRslt.Fields.Count - 7).Value))

        ' Eight characters are split 2/2/4 with slashes, so "01022023" prints as "01/02/2023".
        ' That is 10 characters plus 11 spaces, which matches the 21 spaces used when the field is
        ' blank.
        If Trim$(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) <> "" Then
            Lin = Lin & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 2) & "/" & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 3, 2) & "/" _
                  & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 5, 4) & Space(11)
        Else
            Lin = Lin & Space(21)
        End If

        Lin = Lin & Space(9)
        Dim Ml As Integer = Prtkin.Khmeres + (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100
        ' Days are shown and totalled only when Kapod is 0 or 6; any other value prints "0" and
        ' adds nothing to Sums(0).
        If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then
            Wstr = Format(Prtkin.Kdays, "##0")
            Sums(0) = Sums(0) + Prtkin.Kdays
        Else
            Wstr = "0"
        End If
        ' A value too wide for its 10-character column is replaced by asterisks, then
        ' right-aligned by left padding.
        If Len(Wstr) > 10 Then Wstr = New String("*"c, 10)
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Ml = Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
        ' Amounts are kept in hundredths and divided by 100 only for display. For example, 123456
        ' formats as "1,234.56" and is padded to 11 characters.
        Sums(1) = Sums(1) + Ml
        Wstr = Format(Ml / 100, "##,##0.00")
        If Len(Wstr) > 11 Then Wstr = New String("*"c, 11)
        Wstr = New String(" "c, 11 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & Space(11)

        ' The second argument is a key made of 47-character blocks. The blocks are field 0; fields
        ' 0 and 1; fields 0, 1, 2, a two-digit field 3 and field 4; and, while SumYpo is
        ' unchecked, fields 0 and 5. Field 3 becomes two digits because values up to 9 get a
        ' leading "0". Both lines of a row get the same key.
        Prt.PutLine((Lin & "0    "), RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) _
                    & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                    & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) _
                    & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                                      & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)))) _
                    & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                    & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) _
                    & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) _
                    & CStr(RstRslt.Fields(4).Value) _
                    & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                                      & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) _
                                      & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") _
                                      & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) _
                    & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                                      & RstRslt.Fields(5).Value & Space(10 - Len(RstRslt.Fields(5).Value)), ""))
        ' Each call adds two to LinNo, one for each printed line.
        LinNo += 1
        Lin = Space(11)
        Lin = Lin & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, (I * 5) + 1, 5) & Space(11 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, (I * 5) + 1, 5)))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 8).Value & Space(31 - Len(RstRslt.Fields(RstRslt.Fields.Count - 8).Value))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 6).Value & Space(16 - Len(RstRslt.Fields(RstRslt.Fields.Count - 6).Value))
        ' The slice of this column comes from Codes(1). Its length is cut by 50 when the last five
        ' characters of Appl.SerialNo equal "51482".
        Lin = Lin & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, Codes(1).FldStart(0), Codes(1).FldLen(0) _
                           - IIf(Microsoft.VisualBasic.Right$(Appl.SerialNo, 5) = "51482", 50, 0)) & Space(21 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, Codes(1).FldStart(0), Codes(1).FldLen(0) _
                           - IIf(Microsoft.VisualBasic.Right$(Appl.SerialNo, 5) = "51482", 50, 0))))
        Lin = Lin & Space(9)
        Ml = Prtkin.Kmisthos + Prtkin.Kprim + Prtkin.Kanadrom + Prtkin.KprosDoro _
             + Prtkin.Kaxia3 + Prtkin.Kepidoma + Prtkin.Kisol
        ' The loop variable is the ByRef parameter K, so the caller sees K as 30 when this method
        ' returns. Of each loop pass, only the first 12 add Kaxia, and only the first 5 add
        ' KepidAxia, and only where KepAsf flags it with 1.
        For K = 0 To 29
            Ml = Ml + Prtkin.Ksposo(K, 0) + Prtkin.Ksposo(K, 1)
            If K <= 11 Then Ml = Ml + Prtkin.Kaxia(K)
            If K <= 4 Then If Prtkin.KepAsf(K) = 1 Then Ml = Ml + Prtkin.KepidAxia(K)
        Next
        Sums(2) = Sums(2) + Ml
        Wstr = Format(Ml / 100, "###,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*"c, 10)
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        Ml = Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
        Sums(3) = Sums(3) + Ml
        Wstr = Format(Ml / 100, "##,##0.00")
        If Len(Wstr) > 11 Then Wstr = New String("*"c, 11)
        Wstr = New String(" "c, 11 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "
        ' This column adds both pairs, so each row adds to Sums(4) exactly what it added to
        ' Sums(1) and Sums(3) together.
        Ml = Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
        Sums(4) = Sums(4) + Ml
        Wstr = Format(Ml / 100, "##,##0.00")
        If Len(Wstr) > 10 Then Wstr = New String("*"c, 10)
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Prt.PutLine((Lin & "0    "), RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) _
                    & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                    & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) _
                    & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                                      & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)))) _
                    & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                    & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) _
                    & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) _
                    & CStr(RstRslt.Fields(4).Value) _
                    & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                                      & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) _
                                      & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") _
                                      & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) _
                    & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) _
                                      & RstRslt.Fields(5).Value & Space(10 - Len(RstRslt.Fields(5).Value)), ""))
        LinNo += 1

    End Sub
#End Region


End Class
