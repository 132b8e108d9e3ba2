' Prints a yearly cost report with one block per employee. Each block is a name line and then a
' row of fifteen amount columns and a total. For each row of the caller's recordset it opens a
' joined query of that employee's records for the year of Sdate. Each record's amounts go into a
' column chosen by month or by Kapod. Titles and page layout are set only after all lines are
' queued on the Lbprint form.
Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports ADODB
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports SHDocVw
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Imports System.Drawing.Printing
Partial Module LbEktyp
    ''' <summary>
    ''' AdoRslt must give the display name in field 0, Ccode in field 1, Ecode in field 2 and name
    ''' parts in fields 3 and 4. With DoLoop False only the current row is printed.
    ''' </summary>
    Public Sub PrtKostos(ByVal AdoRslt As Recordset, ByVal DoLoop As Boolean)
        Dim PrtPage As New Lbprint
        Dim Pos As Short
        Dim MonIdx As Byte
        Dim Srec As String, SDran As String
        ' Indexes 0 to 11 hold months, 12 to 14 hold Kapod 1 to 3, and 15 holds the row total.
        ' Amounts are kept in hundredths.
        Dim Sums(15) As Long
        Dim AdoKinsC As New Recordset
        Dim AdoKinsIst As New Recordset
        Dim BrPar As Boolean
        Dim MKinep As Kinrec

        If AdoRslt.RecordCount > 0 Then
            MKinep.Initialize()

            PrtPage.MdiParent = Main
            PrtPage.Show()
            PrtPage.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
            Do
                ' Clears all sixteen slots, including the total, for each employee.
                For Pos = 0 To 15
                    Sums(Pos) = 0
                Next
                ' Quotes in the codes are doubled so that they stay inside the SQL literals. The
                ' inner join to KinsIst drops any record that has no matching KinsIst row.
                AdoKinsC.Open("Select Kins.Ccode,Kins.Ecode,Ketos,Kmonth,Kapod,IergMonth,EsynErg,Camt,CsynErg From ((Kins Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod Where Kins.Ccode='" & Replace(AdoRslt.Fields(1).Value & "", "'", "''") & "' And Kins.Ecode='" & Replace(AdoRslt.Fields(2).Value & "", "'", "''") & "' And Kapod In (0,1,2,3,4,5,6,7,8) And Ketos=" & Year(Sdate) & " Order By Kins.Ccode,Kins.Ecode,Ketos,Kmonth,Kapod", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If AdoKinsC.RecordCount > 0 Then
                    ' Called once per employee, with the Ccode and Ketos of the first record.
                    LoadDtComp(AdoKinsC.Fields(0).Value, AdoKinsC.Fields(2).Value)
                    ' Pads fields 0, 3 and 4 to fixed widths so that they line up under the title
                    ' columns. The text ends with the marker "1^   ".
                    PrtPage.PutLine(AdoRslt.Fields(0).Value & Space(41 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(3).Value & Space(31 - Len(AdoRslt.Fields(3).Value)) & AdoRslt.Fields(4).Value & Space(15 - Len(AdoRslt.Fields(4).Value)) & "1^   ", AdoRslt.Fields(1).Value & Space(47 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & Space(10 - Len(AdoRslt.Fields(1).Value)))

                    AdoKinsC.MoveFirst()
                    Do
                        MKinep.Ccode = AdoKinsC.Fields(0).Value
                        MKinep.Ecode = AdoKinsC.Fields(1).Value
                        MKinep.Ketos = AdoKinsC.Fields(2).Value
                        MKinep.Kmonth = AdoKinsC.Fields(3).Value
                        MKinep.Kapod = AdoKinsC.Fields(4).Value
                        LoadKinKin(MKinep, False, False, True)
                        CalcKinSums(MKinep)
                        ' For example, Kapod 0 in month 3 gives index 2, while Kapod 2 gives
                        ' 12+2-1 = 13 whatever the month.
                        Select Case MKinep.Kapod
                            Case 0, 4 To 8
                                MonIdx = MKinep.Kmonth - 1
                            Case 1 To 3
                                MonIdx = Val("12") + MKinep.Kapod - 1
                        End Select
                        Sums(MonIdx) = Sums(MonIdx) + MKinep.Sapod + MKinep.KergodXart + MKinep.KergodOga
                        PosEisf = 1
                        ' Because And binds tighter than Or, Kapod 2 or 3 qualifies whatever the
                        ' period. For example, KposMon 5000 and KposDec 4000 give 1 - 0.5*0.4 =
                        ' 0.8.
                        If MKinep.KposDec <> 0 And ((MKinep.Ketos = 2020 And MKinep.Kmonth >= 6 And MKinep.Kmonth <= 12 Or MKinep.Ketos = 2021 And MKinep.Kmonth <= 12 Or MKinep.Ketos = 2022 And MKinep.Kmonth <= 5) And (MKinep.Kapod = 0 Or MKinep.Kapod = 6) Or (MKinep.Kapod = 2 Or MKinep.Kapod = 3)) Then PosEisf = 1 - ((MKinep.KposMon / 10000#) * (MKinep.KposDec / 10000#)) * IIf(MKinep.Kmonth = 6 And MKinep.Ketos = 2020, 0.6, 1)
                        BrPar = False
                        ' Fields are read by position from the end of the select list: Count-4 is
                        ' IergMonth, Count-3 EsynErg, Count-2 Camt and Count-1 CsynErg. Reordering
                        ' that list breaks this. Year and month are compared as one yyyymm number.
                        If InSynPeriod(MKinep.Ketos, MKinep.Kmonth) And AdoKinsC.Fields(AdoKinsC.Fields.Count - 3).Value = 1 And (AdoKinsC.Fields(AdoKinsC.Fields.Count - 4).Value > 100 Or Not MKinep.Kapod = 6) Then
                            BrPar = True
                            If MKinep.KposDec = 0 Then
                                PosEisf = SynMonthShare(MKinep.Ketos, MKinep.Kmonth)
                            End If
                        End If
                        For Pos = 0 To 7
                            ' The first column of each non-blank code is scaled by PosEisf when
                            ' TamSynErg is True. It is dropped entirely when BrPar is set. The
                            ' second column is always added.
                            If Trim(MKinep.KtamCod(Pos)) <> "" Then Sums(MonIdx) = Sums(MonIdx) + IIf(BrPar = False, (MKinep.KergodAx(Pos, 0) * (IIf(TamSynErg(MKinep.KtamCod(Pos), "", AdoKinsC.Fields(AdoKinsC.Fields.Count - 2).Value, AdoKinsC.Fields(AdoKinsC.Fields.Count - 1).Value) = True, PosEisf, 1))), 0) + MKinep.KergodAx(Pos, 1)
                        Next
                        ' Slots 8 to 11 are added in full, with no scaling.
                        For Pos = 0 To 3
                            Sums(MonIdx) = Sums(MonIdx) + MKinep.KergodAx(Pos + 8, 0) + MKinep.KergodAx(Pos + 8, 1)
                        Next
    
                        ' Reopened for every record, so it must be closed before the next pass.
                        AdoKinsIst.Open("Select KposAxia11,KposAxia12,KposAxia13,KposAxia14,KposAxia15,KposAxia16,KposAxia17,KposAxia18,KposAxia19,KposAxia110,KposAxia111,KposAxia112,KposAxia21,KposAxia22,KposAxia23,KposAxia24,KposAxia25,KposAxia26,KposAxia27,KposAxia28,KposAxia29,KposAxia210,KposAxia211,KposAxia212 From KinsIst Where KinsIst.Ccode='" & Replace(MKinep.Ccode, "'", "''") & "' And KinsIst.Ecode='" & Replace(MKinep.Ecode, "'", "''") & "' And KinsIst.Ietos=" & CStr(MKinep.Ketos) & " And KinsIst.Imonth=" & CStr(MKinep.Kmonth) & " And KinsIst.Iapod=" & CStr(MKinep.Kapod), MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                        If AdoKinsIst.RecordCount > 0 Then
                            ' All 24 KinsIst values are taken off the same column.
                            For Pos = 0 To 23
                                Sums(MonIdx) = Sums(MonIdx) - AdoKinsIst.Fields(Pos).Value
                            Next
                        End If


                        AdoKinsIst.Close()
                        AdoKinsC.MoveNext()
                    Loop Until AdoKinsC.EOF
                    SDran = ""
                    For Pos = 0 To 14
                        ' A value over eight characters is shown as asterisks. For example,
                        ' 123456789 hundredths formats as 1234567.89, which is ten characters.
                        Srec = Format(Sums(Pos) / 100, "#####0.00")
                        If Len(Srec) > 8 Then Srec = StrDup(8, "*")
                        SDran = SDran & Space(8 - Len(Srec)) & Srec & " "
                        Sums(15) = Sums(15) + Sums(Pos)
                    Next
                    ' The total column is one character wider than the others.
                    Srec = Format(Sums(15) / 100, "#####0.00")
                    If Len(Srec) > 9 Then Srec = StrDup(9, "*")
                    SDran = SDran & Space(9 - Len(Srec)) & Srec
                    PrtPage.PutLine(SDran & "2    ", AdoRslt.Fields(1).Value & Space(47 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & Space(10 - Len(AdoRslt.Fields(1).Value)))
                    ' Writes an empty line of width 145, followed by the "2^   " marker.
                    PrtPage.PutLine(Space(145) & "2^   ", "")
                End If
                AdoKinsC.Close()
                If DoLoop = True Then AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF Or DoLoop = False
            ' The three title rows are fixed after the body lines, and the print width is set to
            ' 145.
            PrtPage.FixTitles("Κόστος Εργαζομένου (Από 01/" & Year(Sdate) & " Eως 12/" & Year(Sdate) & ")", 0, False)
            PrtPage.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |", 1, True, 1, 1, 1)
            PrtPage.FixTitles("  Ιαν   |  Φεβρ  |  Μαρ   |  Απρ   |  Μαι   |  Ιουν  |  Ιουλ  |  Αυγ   |  Σεπ   |  Οκτ   |  Νοε   |  Δεκ   | Δ.Πάσχα|Δ.Χριστ.| Επ.Αδ. |   Σύνολο|", 2, True)
            PrtPage.Initprint(Val("145"), 3)
            PrtPage.PictPages()
        Else
            ' Reached only when the caller's recordset is empty, so no form is opened.
            ErrMess(18)
        End If
        AdoKinsIst = Nothing
        AdoKinsC = Nothing
    End Sub
    
End Module
