' Helpers that work on a LogArth record of amount arrays: ZeroLogs clears them, LoadTamCod and
' LoadEpagCod fill lookup text from the Tam and Codes tables over MisCon, and CalcArthSums
' balances each column's two groups of amounts. CalcPosEisf derives a multiplier and a period flag
' from a Kinrec, and FindKost_LogArth locates a 4-character code inside a packed field. PrtErg
' prints up to three amount lines for a result row, then resets the per-row totals it was given.
' Amounts are held as integers in hundredths and are divided by 100 only when formatted.
Imports System.Data.Odbc
Imports Microsoft.Office.Interop
Imports excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module LbEktyp
    ''' <summary>
    ''' Module-wide value. CalcPosEisf declares a parameter with the same name, so it writes to
    ''' whatever variable the caller passes, not to this field.
    ''' </summary>
    Public PosEisf As Single
    Private Sub ZeroLogs(ByRef Arth As LogArth)
        ' One nested loop covers arrays of different sizes, so each assignment is guarded to stay
        ' within its own bounds: DhmAxia, DypaAxia and EisfNoPlhr use rows 0–9, and DtamAxia uses
        ' columns 0–7.
        For I = 0 To 40
            For J = 0 To 12
                If Not I > 9 Then
                    Arth.DhmAxia(I, J) = 0
                    Arth.DypaAxia(I, J) = 0
                    Arth.EisfNoPlhr(I) = 0
                End If
                If Not J > 7 Then Arth.DtamAxia(I, J) = 0
            Next
        Next
        '
        For I = 0 To 10
            For J = 0 To 7
                Arth.DepagAxia1(I, J) = 0
                If Not I > 9 Then Arth.DtritAxia(J, I) = 0
                Arth.DempAxia(J, I) = 0
            Next
            If Not I > 8 Then Arth.DepagAxia2(I) = 0
            If Not I > 4 Then Arth.DexodoAxia(I) = 0
        Next
        '
    End Sub
    Private Sub LoadTamCod(ByRef Arth As LogArth, ByVal I As Byte)
        Dim RstTam As Recordset = New Recordset
        '
        If Not Trim(Arth.DtamLogs(I, 1)) = "" Then
            ' Single quotes in the code are doubled so the value stays inside the SQL literal. A
            ' keyset cursor is used because ADO reports a usable RecordCount for it.
            RstTam.Open(Source:="Select Tper From Tam Where Tcode='" & Replace(Arth.DtamLogs(I, 1), "'", "''") & "'", ActiveConnection:=MisCon, CursorType:=CursorTypeEnum.adOpenKeyset, LockType:=LockTypeEnum.adLockReadOnly)
            ' If no row matches, DtamLogs(I, 2) keeps its earlier value.
            If RstTam.RecordCount > 0 Then Arth.DtamLogs(I, 2) = RstTam.Fields(0).Value
            RstTam.Close()
            RstTam = Nothing
        End If
        '
    End Sub
    Private Sub PrtErg(ByRef RstRslt1 As Recordset, ByRef Prt As Lbprint, ByRef Werg() As Integer, ByVal PrtProk As Boolean, ByVal Keys As String, ByRef Wlong() As Integer)
        '
        If RstRslt1.EOF Then
            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If
        ' Columns are addressed from the end of the field list, so the layout holds whatever
        ' number of leading columns the query returns.
        Lin(0) = Trim(RstRslt1.Fields(1).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value)
        ' The description is cut or padded to exactly 35 characters, and the field from Count-6 is
        ' padded to 17.
        If Len(Lin(0)) > 34 Then
            Lin(0) = Left(Lin(0), 34) & " "
        Else
            Lin(0) = Lin(0) & New String(CChar(" "), 35 - Len(Lin(0)))
        End If
        Lin(0) = Lin(0) + (RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) & New String(CChar(" "), 17 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value))
        ' When PrtProk is False, Werg(1) is folded into this line and gets no separate line.
        ' Example: Werg(0)=123456 and Werg(1)=500 give 1239.56, formatted as "1,239.56" and
        ' right-aligned in 13 characters.
        Wstr = Format((Werg(0) + IIf(PrtProk, 0, Werg(1))) / 100, "##,###,##0.00")
        ' A value too wide for the 13-character column is printed as asterisks.
        If Len(Wstr) > 13 Then Wstr = New String(CChar("*"), 13)
        Wstr = New String(CChar(" "), 13 - Len(Wstr)) + Wstr
        Lin(0) = Lin(0) + New String(CChar(" "), 14) + Wstr + " ΑΠ "
        Prt.PutLine(Lin(0) & "3    ", Keys & RstRslt1.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value)
        ' All three amounts go into the running total, whether or not their lines are printed.
        Wlong(1) = Wlong(1) + Werg(0) + Werg(1) + Werg(2)
        '
        If Not (Werg(1) = 0) And PrtProk Then
            Lin(0) = Trim(RstRslt1.Fields(1).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value)
            If Len(Lin(0)) > 34 Then
                Lin(0) = Left(Lin(0), 34) & " "
            Else
                Lin(0) = Lin(0) & New String(CChar(" "), 35 - Len(Lin(0)))
            End If
            Lin(0) = Lin(0) + (RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value) & New String(CChar(" "), 17 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value))
            Wstr = Format(Werg(1) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String(CChar("*"), 13)
            Wstr = New String(CChar(" "), 13 - Len(Wstr)) + Wstr
            Lin(0) = Lin(0) + New String(CChar(" "), 14) & Wstr & " ΠΡ "
            Prt.PutLine(Lin(0) & "3    ", Keys & RstRslt1.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value)
        End If
        '
        If Not Werg(2) = 0 Then
            Lin(0) = Trim(RstRslt1.Fields(1).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value)
            If Len(Lin(0)) > 34 Then
                Lin(0) = Left(Lin(0), 34) & " "
            Else
                Lin(0) = Lin(0) & New String(CChar(" "), 35 - Len(Lin(0)))
            End If
            Lin(0) = Lin(0) + (RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value) & New String(CChar(" "), 17 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value))
            Wstr = Format((Werg(2) / 100), "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String(CChar("*"), 13)
            Wstr = New String(CChar(" "), 13 - Len(Wstr)) + Wstr
            Lin(0) = Lin(0) + New String(CChar(" "), 14) + Wstr + " ΔΑ "
            Prt.PutLine(Lin(0) & "3    ", Keys & RstRslt1.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value)
        End If
        '
        RstRslt1.MoveNext()
        ' Werg is cleared so the caller can start collecting the next row's amounts.
        Werg(0) = 0 : Werg(1) = 0 : Werg(2) = 0
    End Sub
    Private Sub LoadEpagCod(ByRef Arth As LogArth, ByVal I As Byte)
        Dim RstCod As Recordset = New Recordset
        '
        If Not Trim(Arth.DepagLogs1(I, 1)) = "" Then
            ' Codes rows are keyed by the prefix "08" plus the code. The text is cut from Cline
            ' using the field start and length held in Codes(8).
            RstCod.Open(Source:="Select Cline From Codes Where Ccode='08" & Replace(Arth.DepagLogs1(I, 1), "'", "''") & "'", ActiveConnection:=MisCon, CursorType:=CursorTypeEnum.adOpenKeyset, LockType:=LockTypeEnum.adLockReadOnly)
            If RstCod.RecordCount > 0 Then Arth.DepagLogs1(I, 2) = Mid(RstCod.Fields(0).Value, Codes(8).FldStart(0), Codes(8).FldLen(0))
            RstCod.Close()
            RstCod = Nothing
        End If
        '
    End Sub
    Private Sub FindKost_LogArth(ByRef RstRslt1 As Recordset, ByRef RstRslt2 As Recordset, ByRef KostNo As Byte)
        KostNo = 0
        ' The field holds four 4-character slices, which are compared with the last 4 characters
        ' of RstRslt2's first field. KostNo becomes the start position of the matching slice (1,
        ' 5, 9 or 13), or 0 if none matches. Later checks overwrite earlier ones, so the last
        ' match wins.
        If Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value, 1, 4) = Right((RstRslt2.Fields(0).Value), 4) Then KostNo = 1
        If Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value, 5, 4) = Right((RstRslt2.Fields(0).Value), 4) Then KostNo = 5
        If Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value, 9, 4) = Right((RstRslt2.Fields(0).Value), 4) Then KostNo = 9
        If Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value, 13, 4) = Right((RstRslt2.Fields(0).Value), 4) Then KostNo = 13
    End Sub
    Private Sub CalcPosEisf(ByRef Prtkin As Lbprog.Kinrec, ByRef PosEisf As Single, ByRef InperD As Boolean, ByVal EsynErg As Byte)
        ' Defaults: a factor of 1 (no reduction) and not in the period.
        PosEisf = 1 : InperD = False
        ' KposDec and KposMon are scaled by 10000. Example: KposDec=5000 and KposMon=10000 give
        ' 1-0.5=0.5. For 6/2020 the product is also multiplied by 0.6, giving 0.7. Kapod 1–3
        ' qualifies in any month, while Kapod 0 or 6 qualifies only from 6/2020 to 5/2022.
        If Not Prtkin.KposDec = 0 And (((Prtkin.Kapod = 0 Or Prtkin.Kapod = 6) And ((Prtkin.Ketos = 2020 And Prtkin.Kmonth >= 6 And Prtkin.Kmonth <= 12) Or (Prtkin.Ketos = 2021 And Prtkin.Kmonth <= 12) Or (Prtkin.Ketos = 2022 And Prtkin.Kmonth <= 5))) Or (Prtkin.Kapod >= 1 And Prtkin.Kapod <= 3)) Then
            PosEisf = 1 - ((Prtkin.KposDec / 10000) * (Prtkin.KposMon / 10000) * IIf(Prtkin.Kmonth = 6 And Prtkin.Ketos = 2020, 0.6, 1))
        End If
        '
        '
        If InSynPeriod(Prtkin.Ketos, Prtkin.Kmonth) And Not Prtkin.ProgCode = "0001" And EsynErg = 1 And (Prtkin.IergMonth > 100 Or Not Prtkin.Kapod = 6) Then
            InperD = True
            ' SynMonthShare replaces the factor only when no KposDec is set, so a factor computed
            ' above takes precedence.
            If Prtkin.KposDec = 0 Then PosEisf = SynMonthShare(Prtkin.Ketos, Prtkin.Kmonth)
        End If
    End Sub
    Private Sub CalcArthSums(ByRef Arth As LogArth, ByVal OnePage As Boolean)

        Dim I, J As Byte
        Dim WSums() As Integer = {0, 0}
        Dim ToAxia As Integer
        ' With OnePage only column 0 is balanced, and rows 1–7 of column 0 are added into it
        ' below. Otherwise columns 0–7 are each balanced separately.
        Dim UpToDate As Byte = IIf(OnePage, 0, 7)


        For I = 0 To UpToDate

            WSums(0) = 0 : WSums(1) = 0
            WSums(0) = WSums(0) + Arth.DypaAxia(I, 0) + Arth.DypaAxia(I, 1) + Arth.DypaAxia(I, 2) + Arth.DypaAxia(I, 3) + Arth.DypaAxia(I, 4) + Arth.DypaAxia(I, 10)
            WSums(0) = WSums(0) + Arth.DhmAxia(I, 0) + Arth.DhmAxia(I, 1) + Arth.DhmAxia(I, 2) + Arth.DhmAxia(I, 3) + Arth.DhmAxia(I, 4) + Arth.DhmAxia(I, 10)
            For J = 0 To 10
                WSums(0) = WSums(0) + Arth.DepagAxia1(J, I)
            Next
            WSums(0) = WSums(0) + Arth.DempAxia(I, 0) + Arth.DempAxia(I, 1) + Arth.DempAxia(I, 2) + Arth.DempAxia(I, 3) + Arth.DempAxia(I, 4)
            WSums(0) = WSums(0) + Arth.DtritAxia(I, 0) + Arth.DtritAxia(I, 1) + Arth.DtritAxia(I, 2) + Arth.DtritAxia(I, 3) + Arth.DtritAxia(I, 4)
            ' Column 0 also carries the extra rows 8–9 and the column-free DepagAxia2 and
            ' DexodoAxia items.
            If I = 0 Then
                WSums(0) = WSums(0) + Arth.DypaAxia(8, 0) + Arth.DypaAxia(9, 0)
                WSums(0) = WSums(0) + Arth.DhmAxia(8, 0) + Arth.DhmAxia(9, 0)
                WSums(0) = WSums(0) + Arth.DepagAxia2(0) + Arth.DepagAxia2(1) + Arth.DepagAxia2(2) + Arth.DepagAxia2(3)
            End If
            If OnePage Then
                For J = 1 To 7
                    WSums(0) = WSums(0) + Arth.DypaAxia(J, 0) + Arth.DhmAxia(J, 0) + Arth.DempAxia(J, 0) + Arth.DtritAxia(J, 0)
                Next
            End If
            '
            For J = 0 To 40
                WSums(1) = WSums(1) + Arth.DtamAxia(J, I)
            Next
            WSums(1) = WSums(1) + Arth.DypaAxia(I, 5) + Arth.DypaAxia(I, 6) + Arth.DypaAxia(I, 7) + Arth.DypaAxia(I, 8) + Arth.DypaAxia(I, 9) + Arth.DypaAxia(I, 11) + Arth.DypaAxia(I, 12)
            WSums(1) = WSums(1) + Arth.DhmAxia(I, 5) + Arth.DhmAxia(I, 6) + Arth.DhmAxia(I, 7) + Arth.DhmAxia(I, 8) + Arth.DhmAxia(I, 9) + Arth.DhmAxia(I, 11) + Arth.DhmAxia(I, 12)
            WSums(1) = WSums(1) + Arth.DempAxia(I, 5) + Arth.DempAxia(I, 6) + Arth.DempAxia(I, 7) + Arth.DempAxia(I, 8) + Arth.DempAxia(I, 9) + Arth.DempAxia(I, 10)
            WSums(1) = WSums(1) + Arth.DtritAxia(I, 5) + Arth.DtritAxia(I, 6) + Arth.DtritAxia(I, 7) + Arth.DtritAxia(I, 8) + Arth.DtritAxia(I, 9)
            If I = 0 Then
                For J = 0 To 4
                    WSums(1) = WSums(1) + Arth.DexodoAxia(J)
                Next
                WSums(1) = WSums(1) + Arth.DepagAxia2(6) + Arth.DepagAxia2(7) + Arth.DepagAxia2(8) + Arth.DepagAxia2(5) + Arth.DepagAxia2(4)
            End If
            ' Any difference between the two groups is removed from DypaAxia(I, 0) and/or
            ' DhmAxia(I, 0), which both sit in WSums(0), so afterwards both groups are equal. If
            ' both are zero, the difference stays.
            If Not WSums(0) - WSums(1) = 0 Then
                If Arth.DypaAxia(I, 0) <> 0 And Arth.DhmAxia(I, 0) = 0 Then
                    Arth.DypaAxia(I, 0) = Arth.DypaAxia(I, 0) - (WSums(0) - WSums(1))
                ElseIf Arth.DypaAxia(I, 0) = 0 And Arth.DhmAxia(I, 0) <> 0 Then
                    Arth.DhmAxia(I, 0) = Arth.DhmAxia(I, 0) - (WSums(0) - WSums(1))
                ElseIf Arth.DypaAxia(I, 0) <> 0 And Arth.DhmAxia(I, 0) <> 0 Then
                    ' The difference is split in proportion to the two values. Example: difference
                    ' 8, Dypa 300 and Dhm 100 give ToAxia 6 taken from Dypa, and the remaining 2
                    ' taken from Dhm, so the rounding leftover always lands on Dhm.
                    ToAxia = RoundNum((WSums(0) - WSums(1)) * (Arth.DypaAxia(I, 0) / (Arth.DypaAxia(I, 0) + Arth.DhmAxia(I, 0))), 0)
                    Arth.DypaAxia(I, 0) = Arth.DypaAxia(I, 0) - ToAxia
                    Arth.DhmAxia(I, 0) = Arth.DhmAxia(I, 0) - (WSums(0) - WSums(1) - ToAxia)
                End If
            End If
        Next
    End Sub
End Module
