' Loads clock punches into the shared Recs array, whose last used index is TotRecs, sorts them,
' and then works out pay for the employees chosen on the form. ReadXls fills Recs from a workbook
' and writes two entries per sheet row. FixDate and FixTime instead convert one text field into
' Recs(TotRecs), so the caller must point TotRecs at the slot first. SortData orders
' Recs(0..TotRecs), and EnhmData walks the matching employees, finds each one's first entry in
' Recs by code, and passes it to the payroll routines.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VBExcel = Microsoft.Office.Interop.Excel
Partial Public Class RolEnhm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the first worksheet of the workbook whose path is in field 3 of ImpRslt. Each row from
    ''' row 2 on becomes two Recs entries that share the code in column 2 and the date in column 5;
    ''' their times come from columns 6 and 7.
    ''' </summary>
    Private Sub ReadXls(ByRef ImpRslt As Recordset)
        Dim TmpRst As New Recordset
        Dim ExcelApplication As VBExcel.Application
        Dim ExcelWorkbookReq As VBExcel.Workbook
        Dim ExcelWorksheetReq As VBExcel.Worksheet
        Dim LoopCntr As Long

        ExcelApplication = CreateObject("Excel.Application")
        Try
            ExcelWorkbookReq = ExcelApplication.Workbooks.Open(ImpRslt.Fields(3).Value)
            ExcelWorksheetReq = ExcelApplication.Worksheets(1)

            ' Counts filled column-4 cells from row 3 down to the first blank one. With rows 3 and
            ' 4 filled and row 5 blank, TotRecs ends at 2, so three data rows (2 to 4) are
            ' assumed.
            LoopCntr = 2
            TotRecs = -1
            Do While True
                TotRecs = TotRecs + 1
                LoopCntr = LoopCntr + 1
                If ExcelWorksheetReq.Cells(LoopCntr, 4).value = "" Then
                    Exit Do
                End If
            Loop

            Progbar.Minimum = 0
            ' One progress step per sheet row, so rows 2 to 4 give a maximum of 3.
            Progbar.Maximum = TotRecs + 1
            Progbar.value = 0

            ' Two entries per row: 3 rows give indexes 0 to 5, so TotRecs becomes 2*2+1=5 before
            ' ReDim.
            TotRecs = TotRecs * 2 + 1
            ReDim Recs(TotRecs)
            LoopCntr = 2
            TotRecs = -1
            Do While True
                Progbar.value = Progbar.value + 1
                TotRecs = TotRecs + 1
                Recs(TotRecs).Code = Trim(ExcelWorksheetReq.Cells(LoopCntr, 2).value)
                ' The cell is parsed with CDate and stored as yyyyMMdd, the same shape FixDate
                ' produces.
                Recs(TotRecs).Idate = Format(CDate(ExcelWorksheetReq.Cells(LoopCntr, 5).value), "yyyyMMdd")
                ' Keeps the first two and last two characters of the cell text, so "08:30" becomes
                ' "0830".
                Recs(TotRecs).Itime = VB.Left(ExcelWorksheetReq.Cells(LoopCntr, 6).value, 2) + VB.Right(ExcelWorksheetReq.Cells(LoopCntr, 6).value, 2)

                TotRecs = TotRecs + 1
                Recs(TotRecs).Code = Trim(ExcelWorksheetReq.Cells(LoopCntr, 2).value)
                Recs(TotRecs).Idate = Format(CDate(ExcelWorksheetReq.Cells(LoopCntr, 5).value), "yyyyMMdd")
                Recs(TotRecs).Itime = VB.Left(ExcelWorksheetReq.Cells(LoopCntr, 7).value, 2) + VB.Right(ExcelWorksheetReq.Cells(LoopCntr, 7).value, 2)

                ' Looks up the row's column-2 value in Ergaz.Eafm to find the clock code used in
                ' Recs. Replace doubles any quote so it stays inside the SQL literal.
                TmpRst.Open("Select ErolCod From Ergaz Where Eafm='" & Replace(Recs(TotRecs).Code, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If TmpRst.RecordCount > 0 Then
                    If Trim(TmpRst.Fields(0).Value) <> "" Then
                        ' Both entries of this row, the one at TotRecs-1 and the one at TotRecs,
                        ' get the same looked-up code.
                        Recs(TotRecs - 1).Code = Trim(TmpRst.Fields(0).Value)
                        Recs(TotRecs).Code = Trim(TmpRst.Fields(0).Value)
                    Else
                        ' When the match has a blank ErolCod, or (below) there is no match, a
                        ' warning is shown and both entries keep the sheet value.
                        MsgBox("Ο εργαζόμενος με ΑΦΜ=" & Recs(TotRecs).Code & " δεν έχει σύνδεση με το ρολοί.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
                    End If
                Else
                    MsgBox("Ο εργαζόμενος με ΑΦΜ=" & Recs(TotRecs).Code & " δεν υπάρχει.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
                End If
                TmpRst.Close()

                LoopCntr = LoopCntr + 1
                ' Reading stops at the first row whose column 4 is blank, and TotRecs is left at
                ' the last index written.
                If ExcelWorksheetReq.Cells(LoopCntr, 4).value = "" Then
                    Exit Do
                End If
            Loop

        Finally
            ' Runs even when a cell cannot be converted, so the recordset is closed and Excel
            ' exits either way.
            If TmpRst.State <> ObjectStateEnum.adStateClosed Then TmpRst.Close()
            ExcelApplication.Workbooks.Close()
            ExcelApplication.Application.Quit()
        End Try

        ' The bar is reset only when the read ends without an exception.
        Progbar.value = 0
    End Sub

    ''' <summary>
    ''' Builds Recs(TotRecs).Idate as yyyyMMdd from Buffer at StartPos. Even types take a four-digit
    ''' year. Odd types take a two-digit year and prefix the first two characters of Etos.Text.
    ''' Types 0 to 5 use separators and types 6 to 11 do not. A DateTyp outside 0 to 11 leaves Idate
    ''' unchanged.
    ''' </summary>
    Private Sub FixDate(ByVal DateTyp As Byte, ByVal StartPos As Short, ByRef Buffer As String)

        Select Case DateTyp
            Case 0
                ' dd?MM?yyyy: "25/03/2024" at StartPos 1 gives "2024"&"03"&"25" = "20240325".
                Recs(TotRecs).Idate = Trim(Mid(Buffer, StartPos + 6, 4)) & Trim(Mid(Buffer, StartPos + 3, 2)) & Trim(Mid(Buffer, StartPos, 2))
            Case 1
                ' dd?MM?yy: with Etos "2024", "25/03/24" gives "20"&"24"&"03"&"25".
                Recs(TotRecs).Idate = VB.Left(Etos.Text, 2) & Trim(Mid(Buffer, StartPos + 6, 2)) & Trim(Mid(Buffer, StartPos + 3, 2)) & Trim(Mid(Buffer, StartPos, 2))
            Case 2
                ' MM?dd?yyyy: month and day swap places compared with type 0.
                Recs(TotRecs).Idate = Trim(Mid(Buffer, StartPos + 6, 4)) & Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 3, 2))
            Case 3
                Recs(TotRecs).Idate = VB.Left(Etos.Text, 2) & Trim(Mid(Buffer, StartPos + 6, 2)) & Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 3, 2))
            Case 4
                ' yyyy?MM?dd: the year comes first, so the month is at +5 and the day at +8.
                Recs(TotRecs).Idate = Trim(Mid(Buffer, StartPos, 4)) & Trim(Mid(Buffer, StartPos + 5, 2)) & Trim(Mid(Buffer, StartPos + 8, 2))
            Case 5
                Recs(TotRecs).Idate = VB.Left(Etos.Text, 2) & Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 3, 2)) & Trim(Mid(Buffer, StartPos + 6, 2))
            Case 6
                ' ddMMyyyy with no separators: "25032024" gives "20240325".
                Recs(TotRecs).Idate = Trim(Mid(Buffer, StartPos + 4, 4)) & Trim(Mid(Buffer, StartPos + 2, 2)) & Trim(Mid(Buffer, StartPos, 2))
            Case 7
                Recs(TotRecs).Idate = VB.Left(Etos.Text, 2) & Trim(Mid(Buffer, StartPos + 4, 2)) & Trim(Mid(Buffer, StartPos + 2, 2)) & Trim(Mid(Buffer, StartPos, 2))
            Case 8
                Recs(TotRecs).Idate = Trim(Mid(Buffer, StartPos + 4, 4)) & Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 2, 2))
            Case 9
                Recs(TotRecs).Idate = VB.Left(Etos.Text, 2) & Trim(Mid(Buffer, StartPos + 4, 2)) & Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 2, 2))
            Case 10
                ' yyyyMMdd taken as it stands.
                Recs(TotRecs).Idate = Trim(Mid(Buffer, StartPos, 4)) & Trim(Mid(Buffer, StartPos + 4, 2)) & Trim(Mid(Buffer, StartPos + 6, 2))
            Case 11
                Recs(TotRecs).Idate = VB.Left(Etos.Text, 2) & Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 2, 2)) & Trim(Mid(Buffer, StartPos + 4, 2))
        End Select

    End Sub

    ''' <summary>
    ''' Writes HHmm into Recs(TotRecs). Types 4 and 7 read the marker after HH:mm:ss or HHmmss,
    ''' 5 and 6 after HH:mm or HHmm, as RolImport lists them. Hr24 0 looks for the Greek afternoon
    ''' marker "μμ", 1 for "PM". With a marker, 12 is the hour after midnight or noon.
    ''' </summary>
    Private Sub FixTime(ByVal TimeTyp As Byte, ByVal StartPos As Short, ByVal Hr24 As Byte, ByRef Buffer As String)

        Select Case TimeTyp
            Case 0, 1
                Recs(TotRecs).Itime = Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 3, 2))
            Case 2, 3
                Recs(TotRecs).Itime = Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 2, 2))
            Case 4, 5
                Recs(TotRecs).Itime = Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 3, 2))
                ' With an AM/PM marker, 12 means the hour after midnight or noon. The hour is
                ' first set to "00", and a PM marker then adds 12, so "12:30 PM" gives "1230" and
                ' "12:30 AM" gives "0030".
                If Val(Mid(Recs(TotRecs).Itime, 1, 2)) = 12 Then Mid(Recs(TotRecs).Itime, 1, 2) = "00"
                If TimeTyp = 4 Then
                    ' For "01:15:00 μμ" the marker sits at +9, after the seconds and a space. The
                    ' hour becomes 12+1, and the number 13 is written back as "13", giving "1315".
                    If (Hr24 = 0 And Mid(Buffer, StartPos + 9, 2) = "μμ") Or (Hr24 = 1 And Mid(Buffer, StartPos + 9, 2) = "PM") Then Mid(Recs(TotRecs).Itime, 1, 2) = 12 + Val(Mid(Recs(TotRecs).Itime, 1, 2))
                Else
                    If (Hr24 = 0 And Mid(Buffer, StartPos + 6, 2) = "μμ") Or (Hr24 = 1 And Mid(Buffer, StartPos + 6, 2) = "PM") Then Mid(Recs(TotRecs).Itime, 1, 2) = 12 + Val(Mid(Recs(TotRecs).Itime, 1, 2))
                End If
            Case 6, 7
                Recs(TotRecs).Itime = Trim(Mid(Buffer, StartPos, 2)) & Trim(Mid(Buffer, StartPos + 2, 2))
                If Val(Mid(Recs(TotRecs).Itime, 1, 2)) = 12 Then Mid(Recs(TotRecs).Itime, 1, 2) = "00"
                If TimeTyp = 6 Then
                    ' HHmm followed by a space puts the marker at +5, and HHmmss puts it at +7.
                    If (Hr24 = 0 And Mid(Buffer, StartPos + 5, 2) = "μμ") Or (Hr24 = 1 And Mid(Buffer, StartPos + 5, 2) = "PM") Then Mid(Recs(TotRecs).Itime, 1, 2) = 12 + Val(Mid(Recs(TotRecs).Itime, 1, 2))
                Else
                    If (Hr24 = 0 And Mid(Buffer, StartPos + 7, 2) = "μμ") Or (Hr24 = 1 And Mid(Buffer, StartPos + 7, 2) = "PM") Then Mid(Recs(TotRecs).Itime, 1, 2) = 12 + Val(Mid(Recs(TotRecs).Itime, 1, 2))
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Shell sort of Recs(0..TotRecs) in ascending order. The key is the string Code &amp; Idate
    ''' &amp; Itime, so entries with equal Code come out ordered by date and then by time.
    ''' </summary>
    Private Sub SortData()
        Dim Gap As Integer
        Dim J As Integer
        Dim Switch As Imps

        ' With TotRecs=5 the gaps are 3, 1 and then 0, which ends the loop. An empty array
        ' (TotRecs=-1) starts at gap 0 and is not touched.
        Gap = (TotRecs + 1) \ 2
        Do While Gap > 0
            For I = 0 To TotRecs - Gap
                J = I
                ' Moves the entry back by Gap until the pair in front of it is already in order.
                Do While J >= 0
                    If Recs(J).Code + Recs(J).Idate + Recs(J).Itime <= Recs(J + Gap).Code + Recs(J + Gap).Idate + Recs(J + Gap).Itime Then
                        Exit Do
                    End If
                    Switch = Recs(J)
                    Recs(J) = Recs(J + Gap)
                    Recs(J + Gap) = Switch
                    J = J - Gap
                Loop
            Next I
            Gap = Gap \ 2
        Loop
    End Sub

    ''' <summary>
    ''' Runs pay for each Ergaz row of the company in Ccode, within the Ecode range, that is still
    ''' employed in or after the month of Sdate. Employees who already have both Kins entries for
    ''' the year and month are skipped unless TropOld is checked.
    ''' </summary>
    Private Sub EnhmData()
        Dim ErgNo As Integer
        Dim TmpRst As New Recordset
        Dim Oria(2) As String

        ' Reset here. Message 27 is shown only if a routine called in the loop sets OneFnd.
        OneFnd = False

        Oria(0) = Ecode(0).Text
        Oria(1) = Ecode(1).Text
        Oria(2) = Ecode(2).Text
        FixOria(Oria(0), Oria(1), Oria(2), 10)

        Sql = "Select * From Ergaz Where Eoikodom=0 And Ekyliom=0 And EypalOrom<=2 And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode>='" & Replace(Oria(0), "'", "''") & "' And Ecode<='" & Replace(Oria(1), "'", "''") & "'"
        ' A third bound that is not ten asterisks adds a Like filter on Ecode.
        If Oria(2) <> StrDup(10, "*") Then Sql = Sql & " And Ecode Like '" & Replace(Trim(Oria(2)), "'", "''") & "'"
        Sql = Sql & " Order By Eepon,Eonoma"
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            ErgNo = 0
            RstRslt.MoveFirst()
            Do While Not RstRslt.EOF
                ' A non-empty ScrStr holds one flag character per result row, in the query order.
                ' Only rows whose flag is "1" are run, and an empty ScrStr runs all rows. Rows
                ' with field 103 equal to 3 are always skipped.
                If ((Mid(Lbprog.ScrStr, ErgNo + 1, 1) = "1" And Lbprog.ScrStr <> "") Or Lbprog.ScrStr = "") And RstRslt.Fields(103).Value <> 3 Then
                    ErgPos = 0
                    For I = 0 To TotRecs
                        ' ErgPos is one past the first Recs index whose Code matches field 133, or
                        ' 0 when the employee has no clock entries.
                        If Trim(RstRslt.Fields(133).Value) = Trim(Recs(I).Code) Then
                            ErgPos = I + 1
                            Exit For
                        End If
                    Next I
                    TaktExist = False
                    AdExist = False
                    ' The Kapod=0 and Kapod=6 counts are checked separately, and a row is skipped
                    ' only when both exist.
                    TmpRst.Open("Select Count(*) From Kins Where Ccode='" & RstRslt.Fields(0).Value & "' And Ecode='" & RstRslt.Fields(1).Value & "' And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Mon.Text) & " And Kapod=0", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Not IsDBNull(TmpRst.Fields(0).Value) Then TaktExist = (TmpRst.Fields(0).Value <> 0)
                    TmpRst.Close()
                    TmpRst.Open("Select Count(*) From Kins Where Ccode='" & RstRslt.Fields(0).Value & "' And Ecode='" & RstRslt.Fields(1).Value & "' And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Mon.Text) & " And Kapod=6", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Not IsDBNull(TmpRst.Fields(0).Value) Then AdExist = (TmpRst.Fields(0).Value <> 0)
                    TmpRst.Close()
                    If (Not (TaktExist And AdExist)) Or TropOld.CheckState = CheckState.Checked Then

                        ' The first flag in field 129 always selects NormalMisth. The eighth flag
                        ' selects it only when no clock entry was found.
                        If Mid(RstRslt.Fields(129).Value, 1, 1) = "1" Or (Mid(RstRslt.Fields(129).Value, 8, 1) = "1" And ErgPos = 0) Then
                            NormalMisth()
                        Else
                            ' Clock-based pay needs field 103 = 0 and at least one entry. Field
                            ' 135 chooses the Bard routines over the Orario ones, and FixMisth
                            ' runs after either.
                            If RstRslt.Fields(103).Value = 0 And ErgPos <> 0 Then
                                UseBard = Trim(RstRslt.Fields(135).Value) <> ""
                                If Not UseBard Then
                                    FixOrario()
                                    CalcMisOrario()
                                Else
                                    FixBard()
                                    CalcMisBard()
                                End If
                                FixMisth()
                            End If
                        End If

                    End If

                End If
                ' Counted for every row, skipped or not, so ErgNo stays aligned with the flag
                ' positions in ScrStr.
                ErgNo = ErgNo + 1
                RstRslt.MoveNext()
            Loop
        End If
        RstRslt.Close()

        ' The selection is cleared, so the next run covers all rows unless a new one is set.
        Lbprog.ScrStr = ""
        If Not OneFnd Then
            ErrMess(18, "", "", 0)
        Else
            ErrMess(27, "", "", 0)
        End If
    End Sub
End Class
