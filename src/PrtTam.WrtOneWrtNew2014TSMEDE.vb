Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Imports Microsoft.Office.Interop
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Eisf is indexed as (group, category, column 0 or 1) and Apods by group, with amounts as
    ''' integers in hundredths. M, K and J are ByRef and used as loop counters, so the caller's
    ''' variables end at 6. Setting EpistPrt to True suppresses the positive lines but never the
    ''' negative ones. Seisf(category, 0/1) collects signed sums and Seisf(category, 2) collects the
    ''' computed surcharges.
    ''' </summary>
    Private Sub WrtOne_WrtNew2014TSMEDE(ByRef ArMhtrErg As String, ByRef Eisf(,,) As Integer, ByRef Apods() As Integer, ByRef M As Byte, ByRef EpistPrt As Boolean, ByRef RstRslt As ADODB.Recordset, ByRef Lapods As Integer, ByRef ProstPos As Integer, ByRef Seisf(,) As Integer,
                              ByRef K As Byte, ByRef Prtkin As Lbprog.Kinrec, ByRef Sapods As Integer, ByRef J As Byte, ByRef ArMhtrCom As String)
        ' Trace99Isd asks for a negative line, Trace0xrSd suppresses the positive line, and
        ' Trace6xhISD records whether an end date was taken from Prtkin.Iapoxorisi.
        Dim Trace0xrSd, Trace6xhISD, Trace99Isd As Boolean
        Dim Apodnum As Integer
        Trace99Isd = False
        Trace0xrSd = False
        ' Starting at 0 and incrementing at the bottom of the loop covers groups 0 to 5, so Eisf
        ' and Apods must have at least six groups.
        M = 0
        Do While M <= 5
            ' The test sums only categories 0 to 4, so category 5 alone never makes a group count.
            ' For example, Eisf(M,0,0)=500 with Eisf(M,0,1)=-500 sums to zero, and the whole group
            ' is skipped, including its totals below.
            If Eisf(M, 0, 0) + Eisf(M, 0, 1) + Eisf(M, 1, 0) + Eisf(M, 1, 1) + Eisf(M, 2, 0) + Eisf(M, 2, 1) + Eisf(M, 3, 0) + Eisf(M, 3, 1) + Eisf(M, 4, 0) + Eisf(M, 4, 1) <> 0 Then
                ' The test leaves out the (2,1) and (3,1) entries and category 5, so a negative
                ' value in only those cells produces no negative line.
                Trace99Isd = Eisf(M, 0, 0) < 0 Or Eisf(M, 0, 1) < 0 Or Eisf(M, 1, 0) < 0 Or Eisf(M, 1, 1) < 0 Or Eisf(M, 2, 0) < 0 Or Eisf(M, 3, 0) < 0 Or Eisf(M, 4, 0) < 0 Or Eisf(M, 4, 1) < 0
                ' Every listed entry must be negative, except (2,0), which may also be zero. For
                ' example, Eisf(M,0,0)=-500 with the other tested entries at 0 gives Trace99Isd
                ' True and Trace0xrSd False. Both lines are then written, and the positive line
                ' shows zero amounts.
                Trace0xrSd = Eisf(M, 0, 0) < 0 And Eisf(M, 0, 1) < 0 And Eisf(M, 1, 0) < 0 And Eisf(M, 1, 1) < 0 And (Eisf(M, 2, 0) < 0 Or Eisf(M, 2, 0) = 0) And Eisf(M, 3, 0) < 0 And Eisf(M, 4, 0) < 0 And Eisf(M, 4, 1) < 0
                If Trace0xrSd = False And EpistPrt = False Then
                    ' The common start of the record comes first, and the remaining fields are
                    ' appended in a fixed order after it.
                    PutCommon_WrtNew2014TSMEDE(RstRslt, ArMhtrCom)
                    ' After ArMhtrErg come four fields. Field 9 is left-justified to 11 characters
                    ' without truncation, so a longer value makes New String throw
                    ' ArgumentOutOfRangeException. Field 5 is cut or padded to 20 characters, and
                    ' fields 6 and 7 to 9 characters each.
                    Lin = Lin & ArMhtrErg
                    'Kinhto
                    Lin = Lin & RstRslt.Fields(9).Value & New String(" ", 11 - Len(RstRslt.Fields(9).Value))
                    'Onoma
                    Lin = Lin & Mid(RstRslt.Fields(5).Value, 1, 20) & New String(" ", 20 - Len(Mid(RstRslt.Fields(5).Value, 1, 20)))
                    'Onomatepwnumo
                    Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(6).Value, 1, 9)))
                    'Onomapatros
                    Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(7).Value, 1, 9)))
                    'ELKPOSO
                    Wstr = Format(IIf(Apods(M) > 0, Apods(M), 0) / 100, "######0.00")
                    ' Pads the amount with leading zeros to ten characters. For example,
                    ' Apods(M)=12345 formats to "123.45" and becomes "0000123.45". Longer results
                    ' are not cut, so the line grows. A negative Apods(M) prints as zero here and
                    ' appears on the negative line instead.
                    If Len(Wstr) < 10 Then
                        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Enimer 11-0
                    Wstr = Format(IIf(Eisf(M, 0, 0) > 0, Eisf(M, 0, 0), 0) / 100, "#####0.00")
                    ' Each category amount takes nine characters and shows only its positive part.
                    ' The print order is (0,0), (0,1), (2,0), (5,0), (1,0), (1,1), (3,0), (4,0),
                    ' (4,1), which is not index order. The (2,1), (3,1) and (5,1) cells get no
                    ' field of their own.
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Enimer 16-65
                    Wstr = Format(IIf(Eisf(M, 0, 1) > 0, Eisf(M, 0, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Enimer 11-1
                    Wstr = Format(IIf(Eisf(M, 2, 0) > 0, Eisf(M, 2, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Enimer1
                    Wstr = Format(IIf(Eisf(M, 5, 0) > 0, Eisf(M, 5, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis Spitioy 11-0
                    Wstr = Format(IIf(Eisf(M, 1, 0) > 0, Eisf(M, 1, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis Spitioy 16-65
                    Wstr = Format(IIf(Eisf(M, 1, 1) > 0, Eisf(M, 1, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis TEBA
                    Wstr = Format(IIf(Eisf(M, 3, 0) > 0, Eisf(M, 3, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis PGH
                    Wstr = Format(IIf(Eisf(M, 4, 0) > 0, Eisf(M, 4, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis EKAS
                    Wstr = Format(IIf(Eisf(M, 4, 1) > 0, Eisf(M, 4, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' Lapods becomes the line total: first the five surcharges are added, then the
                    ' positive amounts in the loop below.
                    Lapods = 0
                    ' Apodnum holds one surcharge at a time. It is not cleared before the (1,x)
                    ' and (4,x) blocks, but those blocks assign it before they read it.
                    Apodnum = 0
                    '11-0 kai 16-65
                    If (Eisf(M, 0, 0) + Eisf(M, 0, 1)) > 0 And ProstPos <> 0 Then
                        ' The surcharge is the net base times ProstPos/1000000, passed to RoundNum
                        ' with 0. For example, a base of 100000 with ProstPos 20000 gives 2000,
                        ' printed as "20.00" and padded to "00020.00". The base is a signed sum,
                        ' so (0,0)=1000 with (0,1)=-400 gives a base of 600.
                        Apodnum = RoundNum((Eisf(M, 0, 0) + Eisf(M, 0, 1)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Apodnum / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        ' Seisf(0,2) keeps the running total of this surcharge, with the row
                        ' matching the category.
                        Seisf(0, 2) = Seisf(0, 2) + Apodnum
                        Lapods = Lapods + Apodnum
                    Else
                        ' When the base is not positive or ProstPos is 0, a fixed zero text of the
                        ' same eight characters keeps the later columns aligned.
                        Lin = Lin & "00000,00"
                    End If
                    'Pros Spitioy 11-0 kai 16-65
                    Apodnum = 0
                    ' This surcharge uses (2,0) plus (5,0) as its base and is totalled in
                    ' Seisf(2,2). It is printed before the category 1 surcharge.
                    If (Eisf(M, 2, 0) + Eisf(M, 5, 0)) > 0 And ProstPos <> 0 Then
                        Apodnum = RoundNum((Eisf(M, 2, 0) + Eisf(M, 5, 0)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Apodnum / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        Seisf(2, 2) = Seisf(2, 2) + Apodnum
                        Lapods = Lapods + Apodnum
                    Else
                        Lin = Lin & "00000,00"
                    End If
                    ' Base (1,0)+(1,1), totalled in Seisf(1,2).
                    If (Eisf(M, 1, 0) + Eisf(M, 1, 1)) > 0 And ProstPos <> 0 Then
                        Apodnum = RoundNum((Eisf(M, 1, 0) + Eisf(M, 1, 1)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Apodnum / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        Seisf(1, 2) = Seisf(1, 2) + Apodnum
                        Lapods = Lapods + Apodnum
                    Else
                        Lin = Lin & "00000,00"
                    End If
                    '22-65
                    Apodnum = 0
                    ' Only the (3,0) cell forms this base, so (3,1) never carries a surcharge.
                    If Eisf(M, 3, 0) > 0 And ProstPos <> 0 Then
                        Apodnum = RoundNum((Eisf(M, 3, 0)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Apodnum / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        Seisf(3, 2) = Seisf(3, 2) + Apodnum
                        Lapods = Lapods + Apodnum
                    Else
                        Lin = Lin & "00000,00"
                    End If
                    ' Base (4,0)+(4,1), totalled in Seisf(4,2).
                    If (Eisf(M, 4, 0) + Eisf(M, 4, 1)) > 0 And ProstPos <> 0 Then
                        Apodnum = RoundNum((Eisf(M, 4, 0) + Eisf(M, 4, 1)) * (ProstPos / 1000000), 0)
                        Wstr = Format(Apodnum / 100, "######0.00")
                        If Len(Wstr) < 8 Then Wstr = New String("0", 8 - Len(Wstr)) & Wstr
                        Lin = Lin & Wstr
                        Seisf(4, 2) = Seisf(4, 2) + Apodnum
                        Lapods = Lapods + Apodnum
                    Else
                        Lin = Lin & "00000,00"
                    End If
                    ' Adds the positive part of both columns of all six categories, including
                    ' cells that have no field of their own. For example, surcharges of 2000 plus
                    ' positive amounts of 100000 give 102000, printed as "0001020.00".
                    For K = 0 To 5
                        Lapods = Lapods + IIf(Eisf(M, K, 0) > 0, Eisf(M, K, 0), 0) + IIf(Eisf(M, K, 1) > 0, Eisf(M, K, 1), 0)
                    Next K
                    Wstr = Format(Lapods / 100, "######0.00")
                    If Len(Wstr) < 10 Then
                        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr

                    '32-34
                    Lin = Lin & Format(Sdate, "yyyyMMdd")

                    ' After the Sdate stamp, each group appends a two-character code and then two
                    ' 8-character values: a start and an end. Prtkin.Ketos is compared with
                    ' characters 1 to 4 of the Prtkin strings, and Prtkin.Kmonth with characters 5
                    ' and 6.
                    Select Case M
                        Case 0
                            ' Group 0 gets code "00" or "50", depending on whether field 10 of the
                            ' row is 0.
                            If RstRslt.Fields(10).Value = 0 Then
                                Lin = Lin & "00"
                            Else
                                Lin = Lin & "50"
                            End If
                            ' Iproslipsi(0) is used only when both its parts equal Ketos and
                            ' Kmonth. Otherwise Ketos is followed by Kmonth, zero-padded when 9 or
                            ' less, and "01"; so Kmonth 3 gives "03" then "01". An empty
                            ' Iproslipsi(0) gives Val 0 and falls back.
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) = Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            End If
                            ' Scanning from slot 9 down stops at the highest non-empty Iproslipsi
                            ' slot, and only that slot's Iapoxorisi is tested against Ketos and
                            ' Kmonth. If it does not match, or all ten slots are empty, the
                            ' fallback below is used.
                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                ' The fallback end is the last day of Kmonth as returned by
                                ' GetMaxMonthDay.
                                Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                            End If
                        ' Group 1 uses code "03". Iproslipsi(0) is accepted when its month is at
                        ' or before Kmonth, otherwise "0101" is used. The end falls back to
                        ' "0430".
                        Case 1
                            Lin = Lin & "03"
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0101"
                            End If
                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                Lin = Lin & Prtkin.Ketos & "0430"
                            End If
                        ' Group 2 uses code "05", and an accepted start must lie between month 5
                        ' and Kmonth. For example, a start in month 03 with Kmonth 7 is rejected,
                        ' so "0501" is written. The end falls back to "1231".
                        Case 2
                            Lin = Lin & "05"
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) >= 5 Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0501"
                            End If
                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                Lin = Lin & Prtkin.Ketos & "1231"
                            End If
                        ' Group 3 follows the group 1 start rule with code "04", but its end falls
                        ' back to "1231".
                        Case 3
                            Lin = Lin & "04"
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0101"
                            End If
                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                Lin = Lin & Prtkin.Ketos & "1231"
                            End If
                        ' Group 4 ignores the Prtkin date arrays and always spans the whole of
                        ' Kmonth, from day 01 to GetMaxMonthDay.
                        Case 4
                            Lin = Lin & "60"
                            Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                        ' Group 5 repeats the group 0 date rules with the fixed code "88".
                        Case 5
                            Lin = Lin & "88"
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) = Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            End If
                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                            End If
                    End Select
                    ' The trimmed text of the item selected in Plhr closes the data part of the
                    ' record.
                    Lin = Lin & Trim(Compatibility.VB6.GetItemString(Plhr, Plhr.SelectedIndex))
                    ' Pads the record to 339 characters (23+8+8+300). If Lin is already longer,
                    ' the count is negative, New String throws ArgumentOutOfRangeException, and
                    ' nothing is printed.
                    Lin = Lin & New String(" ", 23 + 8 + 8 + 300 - Len(Lin))
                    ' File number 1 must already be open for output, and PrintLine adds the line
                    ' terminator.
                    PrintLine(1, Lin)
                End If
                'Firma Energopoihshs
                If Trace99Isd Then
                    ' The negative line is written whether or not the positive one was, and
                    ' EpistPrt does not affect it. After the common start is rebuilt, its ninth
                    ' character is overwritten with "-" to mark the record, so Lin must hold at
                    ' least nine characters at that point.
                    PutCommon_WrtNew2014TSMEDE(RstRslt, ArMhtrCom)
                    'Xeirkinhta
                    Mid(Lin, 9, 1) = "-"
                    Lin = Lin & ArMhtrErg
                    'Kinhto
                    Lin = Lin & RstRslt.Fields(9).Value & New String(" ", 11 - Len(RstRslt.Fields(9).Value))
                    'Onoma
                    Lin = Lin & Mid(RstRslt.Fields(5).Value, 1, 20) & New String(" ", 20 - Len(Mid(RstRslt.Fields(5).Value, 1, 20)))
                    'Onomatepwnumo
                    Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(6).Value, 1, 9)))
                    'Onomapatros
                    Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(7).Value, 1, 9)))
                    'ELKPOSO
                    Wstr = Format(IIf(Apods(M) < 0, -1 * Apods(M), 0) / 100, "######0.00")
                    ' Prints the magnitude of a negative Apods(M). For example, -2500 becomes
                    ' "25.00" and then "0000025.00", while a positive value prints as zero.
                    If Len(Wstr) < 10 Then
                        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Enimer 11-0
                    Wstr = Format(IIf(Eisf(M, 0, 0) < 0, -1 * Eisf(M, 0, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Enimer 16-65
                    Wstr = Format(IIf(Eisf(M, 0, 1) < 0, -1 * Eisf(M, 0, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Enimer 11-1
                    Wstr = Format(IIf(Eisf(M, 2, 0) < 0, -1 * Eisf(M, 2, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Enimer1
                    Wstr = Format(IIf(Eisf(M, 5, 0) < 0, -1 * Eisf(M, 5, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis Spitioy 11-0
                    Wstr = Format(IIf(Eisf(M, 1, 0) < 0, -1 * Eisf(M, 1, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis Spitioy 16-65
                    Wstr = Format(IIf(Eisf(M, 1, 1) < 0, -1 * Eisf(M, 1, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis TEBA
                    Wstr = Format(IIf(Eisf(M, 3, 0) < 0, -1 * Eisf(M, 3, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis PGH
                    Wstr = Format(IIf(Eisf(M, 4, 0) < 0, -1 * Eisf(M, 4, 0), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    'Prostimis EKAS
                    Wstr = Format(IIf(Eisf(M, 4, 1) < 0, -1 * Eisf(M, 4, 1), 0) / 100, "#####0.00")
                    If Len(Wstr) < 9 Then
                        Wstr = New String("0", 9 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    ' All five surcharge fields are fixed zero texts of eight characters, and no
                    ' surcharge is added to Seisf(*,2) for negative amounts.
                    Lin = Lin & "00000,0000000,0000000,0000000,0000000,00"
                    ' The total sums only the magnitudes of negative cells across all six
                    ' categories and both columns. For example, (0,0)=-500 with (5,1)=-100 gives
                    ' 600, printed as "0000006.00".
                    Lapods = 0
                    For K = 0 To 5
                        Lapods = Lapods + IIf(Eisf(M, K, 0) < 0, -1 * Eisf(M, K, 0), 0) + IIf(Eisf(M, K, 1) < 0, -1 * Eisf(M, K, 1), 0)
                    Next K
                    Wstr = Format(Lapods / 100, "######0.00")
                    If Len(Wstr) < 10 Then
                        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
                    End If
                    Lin = Lin & Wstr
                    '32-34
                    Lin = Lin & Format(Sdate, "yyyyMMdd")

                    ' Every negative line carries code "07" in place of the per-group codes used
                    ' on positive lines.
                    Lin = Lin & "07"
                    Select Case M
                        ' Groups 0 and 5 share the month-bound start and end rules used on their
                        ' positive lines.
                        Case 0, 5
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) = Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            End If
                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                            End If
                        ' Same start rule and "0430" end fallback as group 1 on the positive line.
                        Case 1
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0101"
                            End If
                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                Lin = Lin & Prtkin.Ketos & "0430"
                            End If
                        ' Same as group 2 on the positive line: the start must fall between month
                        ' 5 and Kmonth, else "0501"; the end falls back to "1231".
                        Case 2
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) >= 5 Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0501"
                            End If

                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                Lin = Lin & Prtkin.Ketos & "1231"
                            End If
                        ' Same as group 3 on the positive line, with "0101" and "1231" as
                        ' fallbacks.
                        Case 3
                            If Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) <= Prtkin.Kmonth Then
                                Lin = Lin & Prtkin.Iproslipsi(0)
                            Else
                                Lin = Lin & Prtkin.Ketos & "0101"
                            End If

                            Trace6xhISD = False
                            For I = 9 To 0 Step -1
                                If Prtkin.Iproslipsi(I) <> "" Then
                                    If Val(Mid(Prtkin.Iapoxorisi(I), 1, 4)) = Prtkin.Ketos And Val(Mid(Prtkin.Iapoxorisi(I), 5, 2)) = Prtkin.Kmonth Then
                                        Lin = Lin & Prtkin.Iapoxorisi(I)
                                        Trace6xhISD = True
                                    End If
                                    Exit For
                                End If
                            Next I
                            If Trace6xhISD = False Then
                                Lin = Lin & Prtkin.Ketos & "1231"
                            End If
                        ' Group 4 again spans the whole of Kmonth.
                        Case 4
                            Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & "01"
                            Lin = Lin & Prtkin.Ketos & IIf(Prtkin.Kmonth <= 9, "0" & Prtkin.Kmonth, Prtkin.Kmonth) & GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth)
                    End Select
                    ' The record is closed and padded to 339 characters exactly as the positive
                    ' line was, with the same exception if Lin is already longer.
                    Lin = Lin & Trim(Compatibility.VB6.GetItemString(Plhr, Plhr.SelectedIndex))
                    Lin = Lin & New String(" ", 23 + 8 + 8 + 300 - Len(Lin))
                    PrintLine(1, Lin)
                End If
                ' Totals are updated for every group that passed the sum test, whatever lines were
                ' written. Because the values are signed, negative amounts reduce Sapods and
                ' Seisf, and all six categories count, including category 5.
                Sapods = Sapods + Apods(M)
                For K = 0 To 5
                    Seisf(K, 0) = Seisf(K, 0) + Eisf(M, K, 0)
                    Seisf(K, 1) = Seisf(K, 1) + Eisf(M, K, 1)
                Next K
            End If
            ' Moves to the next group, so the caller's M ends at 6.
            M = M + 1
        Loop

        ' Zeroes Apods(0..5) and every cell of Eisf for six groups, six categories and both
        ' columns, so a repeated call without refilling writes nothing. J is the caller's ByRef
        ' variable and ends at 6.
        For I = 0 To 5
            Apods(I) = 0
            For J = 0 To 5
                Eisf(I, J, 0) = 0
                Eisf(I, J, 1) = 0
            Next J
        Next I
    End Sub
End Class
