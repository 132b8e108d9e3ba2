' Builds fixed-width text files from the Kins, Ergaz and Company rows for one year and month, with
' one file for each company. WrtNewTSMEDE queries the rows sorted by company and employee and
' loads each row into a Kinrec. It passes each matching slot to SumOne_WrtNewTSMEDE, which adds
' the slot's amounts into accumulators indexed by a Kapod group. When the employee or the company
' changes, the accumulators are written into file number 1, which all these methods share. On a
' company change that file is closed and the next one is opened. WrtSums_WrtOldTSMEDE writes a
' 325-character totals line from the accumulators and then clears them.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes one totals line for the current company into file 1. The recordset first steps back
    ''' one row so that PutCommon_WrtOldTSMEDE reads the last processed row, not the next company's
    ''' row or EOF. The MoveNext at the end restores the caller's position, so a call made at EOF
    ''' goes to the last row and back to EOF.
    ''' </summary>
    Private Sub WrtSums_WrtOldTSMEDE(ByRef Lapods As Integer, ByRef Sapods As Integer, ByRef RstRslt As ADODB.Recordset, ByRef Seisf(,) As Integer, ByRef K As Byte, ByRef ArMhtrCom As String)
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        PutCommon_WrtOldTSMEDE(RstRslt, ArMhtrCom)


        ' Mid assignment replaces the 16th character in place and never changes the length of the
        ' line.
        Mid(Lin, 16, 1) = "1"

        Lin = Lin & Space(23 + 22)

        ' Amounts are held in hundredths. The Mid step forces a period as the decimal separator
        ' whatever the culture, and short results are left-padded with zeros. For example, Sapods
        ' 12345 formats as 123.45 or 123,45, becomes 123.45, then 00123.45.
        Wstr = Format(Sapods / 100, "####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 8 Then Wstr = Strings.Right("00000000" & Wstr, 8)
        Lin = Lin & Wstr

        ' The nine-character fields follow a fixed order of Seisf cells: (0,0), (0,1), (2,0),
        ' (1,0), (1,1), (3,0), (4,0), (4,1). Column 1 of rows 2 and 3 is not written here but
        ' still counts in the total below.
        Wstr = Format(Seisf(0, 0) / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        Wstr = Format(Seisf(0, 1) / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        Wstr = Format(Seisf(2, 0) / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        Wstr = Format(Seisf(1, 0) / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        Wstr = Format(Seisf(1, 1) / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        Wstr = Format(Seisf(3, 0) / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        Wstr = Format(Seisf(4, 0) / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        Wstr = Format(Seisf(4, 1) / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        ' Lapods and K are ByRef, so this overwrites the caller's variables. For example,
        ' Seisf(0,0)=1000 and Seisf(0,1)=500 with every other cell zero give 1500, which is
        ' written as 000015.00.
        Lapods = 0
        For K = 0 To 4
            Lapods = Lapods + Seisf(K, 0) + Seisf(K, 1)
        Next K

        Lin = Lin & "00000.0000000.0000000.0000000.00"
        Wstr = Format(Lapods / 100, "#####0.00")
        Mid(Wstr, Len(Wstr) - 2, 1) = "."
        If Len(Wstr) < 9 Then Wstr = Strings.Right("000000000" & Wstr, 9)
        Lin = Lin & Wstr

        Lin = Lin & Format(Sdate, "yyyyMMdd") & "0"


        ' Pads the line to the fixed record length of 325 characters.
        Lin = Lin & Space(325 - Len(Lin))

        PrintLine(1, Lin)

        ' Clears columns 0 and 1 and Sapods so the next company starts from zero; column 2 of
        ' Seisf is left as it is.
        Sapods = 0
        For I = 0 To 4
            Seisf(I, 0) = 0
            Seisf(I, 1) = 0
        Next I

        RstRslt.MoveNext()
    End Sub

    ''' <summary>
    ''' Closes the shared file 1, shows message 43 and sets the caller's flag to False.
    ''' </summary>
    Private Sub Transfer_WrtOldTSMEDE(ByRef ComFnd As Boolean)
        FileClose(1)
        ErrMess(43, "", "", 0)

        ComFnd = 0
    End Sub

    ''' <summary>
    ''' Runs the export for the year in Etos and the month in Mon(0). Apod index 9 makes five
    ''' passes, one for each Kapod group, and each pass writes its own files. Any other index leaves
    ''' the loop after one pass.
    ''' </summary>
    Private Sub WrtNewTSMEDE()
        Dim Prtkin As Kinrec
        Dim K, J As Byte
        Dim J1 As String
        Dim Kd As Byte
        Dim RstRslt As New ADODB.Recordset
        Dim ApodIder As String
        Dim Ai As Integer
        Dim Atamnam(99), Atamkodg(99) As String
        Dim KatCod(99) As Byte
        Dim Wipods(99) As Integer
        Dim curAq, curAr As String
        Dim curKd As Byte
        Dim TamNumOne, TamRowOne As Boolean
        Dim KinNumAll As Integer
        Dim Stam As Integer
        Dim Seisf(4, 2) As Integer
        Dim Lapods(4) As Integer
        Dim Eisf(4, 4, 1) As Integer
        Dim CheckKins As Boolean = False

        Prtkin.Initialize()

        On Error GoTo AllErr

        ' CInt rounds to the nearest integer with ties to even; for example, 0.125 gives 1250.
        Ai = CInt(Prost.Text * 10000)

        'Get Tameia
        GetTameia(Atamnam, Atamkodg, KatCod, Wipods)

        TamNumOne = False
        For Kd = 0 To 4
            curAq = ""
            curAr = ""
            TamRowOne = False
            Stam = 0

            ' Resets the accumulators for each pass: Lapods per group, Eisf per group, slot
            ' category and column, and the Seisf totals.
            For I = 0 To 4
                Lapods(I) = 0
                For J = 0 To 4
                    Eisf(I, J, 0) = 0
                    Eisf(I, J, 1) = 0
                Next J

                Seisf(I, 0) = 0
                Seisf(I, 1) = 0
                Seisf(I, 2) = 0
            Next I

            Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," & _
                  "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,Ergaz.Eamk,Ergaz.Etsmede," & _
                  "Company.Cepon,Company.Codos,Company.Cpolh,Company.Ctk,Company.Camt " & _
                  "From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode " & _
                  "Where Kins.OthPrg=0 And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)

            ' Without a prepared SqlComp, filters come from the C, Y and E range arrays, with
            ' single quotes doubled so values stay inside the SQL literals. A Like clause is added
            ' only when its pattern box is not all asterisks. The Y range is applied only inside
            ' the C branch.
            If SqlComp = "" Then
                If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                    Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"

                    If Ccode(2).Text <> New String("*", 10) Then
                        Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                    End If


                    If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                        Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
                        If Ycode(2).Text <> New String("*", 4) Then
                            Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                        End If
                    End If
                End If

                ' And binds tighter than Or, so this reads: E(0) nonblank, or E(1) nonblank, or
                ' E(2) nonblank and not ten asterisks.
                If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
                    If Ecode(2).Text <> New String("*", 10) Then
                        Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
                    End If
                End If
            Else
                Sql = Sql & SqlComp
            End If

            ' With index 9, pass 0 takes Kapod 0 and 6, passes 1 to 3 take their own number and
            ' pass 4 takes 8. Otherwise the selected index picks the group, and indexes other than
            ' 0 to 3, 6 and 8 filter on Kapod=255.
            If Apod.SelectedIndex = 9 Then
                Select Case Kd
                    Case 0
                        Sql = Sql & " And Kins.Kapod In (0,6)"

                    Case 1, 2, 3
                        Sql = Sql & " And Kins.Kapod=" & Kd

                    Case 4
                        Sql = Sql & " And Kins.Kapod=8"

                End Select
            Else
                Select Case Apod.SelectedIndex
                    Case 0, 6
                        Sql = Sql & " And Kins.Kapod In (0,6)"

                    Case 1, 2, 3, 8
                        Sql = Sql & " And Kins.Kapod=" & Apod.SelectedIndex

                    Case Else
                        Sql = Sql & " And Kins.Kapod=255"

                End Select
            End If

            ' This order is required, because the break checks below compare each row's company
            ' and employee with those of the previous row.
            Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"

            If RstRslt Is Nothing Then RstRslt = New ADODB.Recordset
            ' A static cursor gives a real RecordCount and allows the MovePrevious and MoveLast
            ' used when totals are written.
            RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Do
                    ' curAq is empty only before the first row, so an employee is written only
                    ' once a previous one exists.
                    If curAq <> "" And (curAq <> RstRslt.Fields(1).Value Or curAr <> RstRslt.Fields(0).Value) Then
                        WrtOne_WrtNewTSMEDE(ApodIder, Lapods, Eisf, RstRslt, curKd, KinNumAll, K, Ai, Seisf, Prtkin, Stam, J, J1)
                    End If

                    ' A file opens on the first row and at every change of company. The previous
                    ' company's totals are written only if it wrote a row.
                    If curAr = "" Or curAr <> RstRslt.Fields(0).Value Then
                        If curAr <> "" And TamRowOne Then
                            WrtSums_WrtNewTSMEDE(KinNumAll, Seisf, Stam, RstRslt, K, J1)

                            Transfer_WrtNewTSMEDE(TamRowOne)
                        ElseIf curAr <> "" Then
                            FileClose(1)
                        End If

                        K = 0
                        ' Scans the last field, Company.Camt, as up to ten 24-character slots for
                        ' the 4-character code in EidTam. If nothing matches, K stops at 10 and J1
                        ' keeps its previous value. For example, a match in slot 2 takes the 7
                        ' characters from position 53, so 123 becomes 0000123.
                        Do Until EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 1, 4)
                            K = K + 1
                            If K = 10 Then Exit Do
                        Loop
                        If K <> 10 Then
                            J1 = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 5, 7))
                            J1 = String.Concat(New String("0", 7 - Len(J1)), J1)
                        End If

                        ' For example, month 3 and Kapod 1 give C:\Tsmede03yy1.Txt, where yy is
                        ' the last two characters of Etos. The Kapod is taken from the company's
                        ' first row.
                        FlExtName = "C:\Tsmede" & IIf(Val(Mon(0).Text) <= 9, "0" + Trim(Mon(0).Text), Mon(0).Text) _
                            & Strings.Right(Etos.Text, 2) & CStr(RstRslt.Fields(4).Value) & ".Txt"

                        ' A False result from GetFile stops all remaining rows and passes and
                        ' skips the no-data message.
                        If Not GetFile(RstRslt.Fields(0).Value, "") Then
                            RstRslt.Close()
                            GoTo EndSub
                        End If
                        ' Output mode replaces any existing file of the same name.
                        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                    End If


                    curAr = RstRslt.Fields(0).Value

                    curAq = RstRslt.Fields(1).Value

                    With Prtkin
                        .Ccode = RstRslt.Fields(0).Value
                        .Ecode = RstRslt.Fields(1).Value
                        .Ketos = RstRslt.Fields(2).Value
                        .Kmonth = RstRslt.Fields(3).Value
                        .Kapod = RstRslt.Fields(4).Value

                        LoadKinKin(Prtkin, False, True, True, True, False, False, False, False)

                    End With

                    ' Cleared for each row so that SumOne_WrtNewTSMEDE adds the row's Sapod only
                    ' once, however many slots match.
                    CheckKins = False
                    For I = 0 To 11
                        For J = 0 To 99
                            If Prtkin.KtamCod(I) = Atamnam(J) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                                SumOne_WrtNewTSMEDE(TamNumOne, TamRowOne, RstRslt, K, Prtkin, ApodIder, Lapods, Eisf, CheckKins)
                            End If
                        Next J
                    Next I

                    RstRslt.MoveNext()
                Loop Until RstRslt.EOF

                ' After the last row, the final employee and company are written just as a break
                ' would write them.
                If TamRowOne Then
                    WrtOne_WrtNewTSMEDE(ApodIder, Lapods, Eisf, RstRslt, curKd, KinNumAll, K, Ai, Seisf, Prtkin, Stam, J, J1)

                    WrtSums_WrtNewTSMEDE(KinNumAll, Seisf, Stam, RstRslt, K, J1)

                    Transfer_WrtNewTSMEDE(TamRowOne)
                End If

                FileClose(1)
            End If

            RstRslt.Close()
            RstRslt = Nothing

            If Apod.SelectedIndex <> 9 Then Exit For
        Next Kd

        ' Only SumOne_WrtNewTSMEDE sets TamNumOne, so message 18 appears when no slot matched in
        ' any pass.
        If Not TamNumOne Then
            ErrMess(18, "", "", 0)
        End If

        Exit Sub

' Each error is shown and execution resumes at the next statement, so a failure does not end the
' export.
AllErr:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next

' Reached only through the jump taken when GetFile fails.
EndSub:
        On Error GoTo 0
    End Sub

    Private Sub SumOne_WrtNewTSMEDE(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef RstRslt As ADODB.Recordset, ByRef K As Byte, ByRef Prtkin As Kinrec, ByRef ArMhtrErg As String, ByRef Apods() As Integer, ByRef Eisf(,,) As Integer, ByRef Added As Boolean)
        RowFnd = True
        ComFnd = True

        ArMhtrErg = Trim(Mid(RstRslt.Fields(8).Value, I * 10 + 1, 7))
        ArMhtrErg = String.Concat(New String("0", 7 - Len(ArMhtrErg)), ArMhtrErg)

        ' Any Kapod other than 0, 1, 2, 3, 6 or 8 leaves K as the caller passed it.
        Select Case Prtkin.Kapod
            Case 0, 6
                K = 0

            Case 1, 2, 3
                K = Prtkin.Kapod

            Case 8
                K = 4
        End Select

        If Not Added Then
            Apods(K) = Apods(K) + Prtkin.Sapod
            Added = True
        End If

        ' KtamEpik(I) must be between 0 and 4 to fit Eisf. For example, Kapod 8, KtamEpik 2 and
        ' KergazAx amounts of 100 and 50 add 150 to Eisf(4, 2, 0).
        Eisf(K, Prtkin.KtamEpik(I), 0) = Eisf(K, Prtkin.KtamEpik(I), 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
        Eisf(K, Prtkin.KtamEpik(I), 1) = Eisf(K, Prtkin.KtamEpik(I), 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)

    End Sub
End Class
