Option Strict Off
Option Explicit On
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports ProRutines
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form
#Region "Declare"

#End Region

#Region "WrtNew2014TSMEDE"

    ''' <summary>
    ''' Starts a new Lin from the current row, discarding whatever Lin held. The text columns come
    ''' from the last five fields, counted back from Fields.Count, so their positions depend on the
    ''' query's column count rather than fixed indexes.
    ''' </summary>
    Private Sub PutCommon_WrtNew2014TSMEDE(ByRef RstRslt As ADODB.Recordset, ByRef ArMhtrCom As String)

        Lin = RstRslt.Fields(2).Value 'Arm Yp
        ' Apodoxes codes 1, 2 and 3 append a fixed two-character suffix; any other value appends
        ' nothing here.
        Select Case RstRslt.Fields(4).Value '0 Apodoxes
            Case 1
                Lin = Lin & "05"
            Case 2
                Lin = Lin & "15"
            Case 3
                Lin = Lin & "09"
        End Select
        ' The Topoth part is added for Apodoxes 0, 6 or 8, or whenever Lin has already reached
        ' four characters, whatever the Apodoxes value.
        If RstRslt.Fields(4).Value = 0 Or RstRslt.Fields(4).Value = 6 Or RstRslt.Fields(4).Value = 8 _
     Or Len(Lin) = 4 Then
            ' Values 1 to 4 are written as is, 5 to 7 are shifted by one and 8 to 12 by two, e.g.
            ' 5 gives "06" and 8 gives "10". Because + binds tighter than &, the addition happens
            ' before concatenation.
            Select Case RstRslt.Fields(3).Value '0 Arm Topoth
                Case 1, 2, 3, 4
                    Lin = Lin & "0" & RstRslt.Fields(3).Value
                Case 5, 6, 7
                    Lin = Lin & "0" & RstRslt.Fields(3).Value + 1
                Case 8, 9, 10, 11, 12
                    Lin = Lin & RstRslt.Fields(3).Value + 2
            End Select
        End If
        Lin = Lin & "200" & ArMhtrCom

        ' Each text column is padded with spaces to a fixed width (40, 25, 6, 15); only the second
        ' is cut to 25 first, so the others must fit their width.
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 5).Value & New String(CChar(" "), 40 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value))
        Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 25) & New String(CChar(" "), 25 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 25)))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & New String(CChar(" "), 6 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value))

        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 3).Value & New String(CChar(" "), 15 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))

    End Sub

    ''' <summary>
    ''' The caller has already moved past the last row of a group, so the cursor is moved back to
    ''' that row before its fields are read. MoveNext at the end restores the position.
    ''' </summary>
    Private Sub WrtSums_WrtNew2014TSMEDE(ByRef Lapods As Integer, ByRef Seisf(,) As Integer, ByRef RstRslt As ADODB.Recordset, ByRef Sapods As Integer, ByRef K As Byte, ByRef ArMhtrCom As String)
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        PutCommon_WrtNew2014TSMEDE(RstRslt, ArMhtrCom)

        ' Overwrites characters 7 and 9 of the prefix built by PutCommon, so that prefix must be
        ' at least 9 characters long.
        Mid(Lin, 7, 1) = "1" 'Apokthmena
        Mid(Lin, 9, 1) = " "
        Lin = Lin & New String(CChar(" "), 56)

        ' Amounts are held in hundredths, so dividing by 100 gives two decimals; the result is
        ' left-filled with zeros to 10 characters, e.g. 12345 gives "0000123.45".
        Wstr = Format(Sapods / 100, "######0.00")
        If Len(Wstr) < 10 Then Wstr = New String(CChar("0"), 10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        ' Each Seisf cell is written as an absolute value, 9 characters wide, e.g. -500 becomes
        ' "000005.00". The column order is fixed: (0,0), (0,1), (2,0), (5,0), (1,0), (1,1), (3,0),
        ' (4,0), (4,1).
        Wstr = Format((Seisf(0, 0) * IIf(Seisf(0, 0) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr
        Wstr = Format((Seisf(0, 1) * IIf(Seisf(0, 1) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr


        Wstr = Format((Seisf(2, 0) * IIf(Seisf(2, 0) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr
        Wstr = Format((Seisf(5, 0) * IIf(Seisf(5, 0) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        Wstr = Format((Seisf(1, 0) * IIf(Seisf(1, 0) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr
        Wstr = Format((Seisf(1, 1) * IIf(Seisf(1, 1) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        Wstr = Format((Seisf(3, 0) * IIf(Seisf(3, 0) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr
        Wstr = Format((Seisf(4, 0) * IIf(Seisf(4, 0) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr
        Wstr = Format((Seisf(4, 1) * IIf(Seisf(4, 1) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 9 Then Wstr = New String(CChar("0"), 9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        ' The third-column cells (x,2) use an 8-character width with the same zero fill.
        Wstr = Format((Seisf(0, 2) * IIf(Seisf(0, 2) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 8 Then Wstr = New String(CChar("0"), 8 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        Wstr = Format((Seisf(2, 2) * IIf(Seisf(2, 2) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 8 Then Wstr = New String(CChar("0"), 8 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        Wstr = Format((Seisf(1, 2) * IIf(Seisf(1, 2) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 8 Then Wstr = New String(CChar("0"), 8 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        Wstr = Format((Seisf(3, 2) * IIf(Seisf(3, 2) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 8 Then Wstr = New String(CChar("0"), 8 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        Wstr = Format((Seisf(4, 2) * IIf(Seisf(4, 2) < 0, -1, 1)) / 100, "#####0.00")
        If Len(Wstr) < 8 Then Wstr = New String(CChar("0"), 8 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        ' The total adds all 18 signed cells before taking the absolute value, so a -300 and a
        ' +100 give 200, not 400. K is passed by reference, so the caller's K ends at 6.
        Lapods = 0
        For K = 0 To 5
            Lapods = Lapods + Seisf(K, 0) + Seisf(K, 1) + Seisf(K, 2)
        Next K
        Wstr = Format((Lapods * IIf(Lapods < 0, -1, 1)) / 100, "######0.00")
        If Len(Wstr) < 10 Then
            Wstr = New String(CChar("0"), 10 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr

        Lin = Lin & Format(Sdate, "yyyyMMdd") & New String(CChar(" "), 18)

        ' Appends the selected Plhr item, and then spaces fill the line up to exactly 339
        ' characters.
        Lin = Lin & Trim(VB6.GetItemString(Plhr, Plhr.SelectedIndex))

        Lin = Lin & New String(CChar(" "), 339 - Len(Lin))
        PrintLine(1, Lin)


        ' Clears the group totals so the next group starts from zero.
        Sapods = 0
        For I = 0 To 5
            Seisf(I, 0) = 0
            Seisf(I, 1) = 0
            Seisf(I, 2) = 0
        Next I

        RstRslt.MoveNext()


    End Sub

    ''' <summary>
    ''' Runs a text command on MisCon. The two "?" placeholders are bound by position, Ccode first
    ''' and then Ecode, so the SQL must list them in that order.
    ''' </summary>
    Private Sub ExecErgaz_WrtNew2014TSMEDE(ByVal Sql As String, ByVal CcodeVal As String, ByVal EcodeVal As String)
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        Cmd.CommandText = Sql
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CcodeVal))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, EcodeVal))
        Cmd.Execute()
    End Sub

    Private Sub CalcEpist_WrtNew2014TSMEDE(ByRef Eisf(,,) As Integer, ByRef Apods() As Integer, ByRef Prtkin As Kinrec, ByRef Tcod() As String, ByRef RstRslt As ADODB.Recordset, ByRef ApodNo As Byte, ByRef EpistMon() As Byte, ByRef J As Byte, ByRef L As Byte, ByRef Lapods As Integer, ByRef ProstPos As Integer, ByRef Seisf(,) As Integer, ByRef K As Byte, ByRef ArMhtrErg As String, ByRef M As Byte, ByRef Sapods As Integer, ByRef EpistPrt As Boolean, ByRef EisfSum As Integer, ByRef ArMhtrCom As String)

        ' The replay runs only when ApodNo is 0 and the period is October 2016 or later; And binds
        ' tighter than Or, so a later year qualifies at any month.
        If ApodNo = 0 And (Val(Etos.Text) = 2016 And Val(Mon(0).Text) >= 10 Or Val(Etos.Text) > 2016) Then
            'Preload Aproklist
            If Val(Etos.Text) = 2016 And Val(Mon(0).Text) = 10 Then
                ' October 2016 starts fresh: the stored Tsmede markers and the in-memory EpistMon
                ' are zeroed before the replay.
                ExecErgaz_WrtNew2014TSMEDE("Update Ergaz Set Tsmede01=0,Tsmede02=0,Tsmede03=0,Tsmede04=0,Tsmede05=0 Where Ccode=? And Ecode=?", RstRslt.Fields(0).Value & "", RstRslt.Fields(1).Value & "")
                EpistMon(0) = 0
                EpistMon(1) = 0
                EpistMon(2) = 0
                EpistMon(3) = 0
                EpistMon(4) = 0
            End If
            For L = 0 To 4
                ' A month is replayed only if it is unused (0) or was stamped with the current
                ' month, so rerunning the same month gives the same result. E.g. with markers {10,
                ' 11, 0, 0, 0} and month 11, months 2 and 3 are processed.
                If EpistMon(L) = 0 Or EpistMon(L) = Val(Mon(0).Text) Then
                    Prtkin.Ccode = RstRslt.Fields(0).Value
                    Prtkin.Ecode = RstRslt.Fields(1).Value
                    Prtkin.Ketos = 2016
                    Prtkin.Kmonth = L + 1
                    Prtkin.Kapod = 0
                    ' Each 2016 month is loaded twice, with Kapod 0 and then 6; a load with Kdays
                    ' 0 is skipped.
                    LoadKinKin(Prtkin, False, True, True, True, False, False, False, False)
                    If Prtkin.Kdays <> 0 Then
                        AddOne_WrtNew2014TSMEDE(Eisf, EpistPrt, EpistMon, Prtkin, Tcod, J, EisfSum, L, RstRslt, Lapods, ProstPos, Seisf, K, ArMhtrErg, Apods, M, Sapods, ArMhtrCom)
                    End If
                    Prtkin.Ccode = RstRslt.Fields(0).Value
                    Prtkin.Ecode = RstRslt.Fields(1).Value
                    Prtkin.Ketos = 2016
                    Prtkin.Kmonth = L + 1
                    Prtkin.Kapod = 6
                    LoadKinKin(Prtkin, False, True, True, True, False, False, False, False)
                    If Prtkin.Kdays <> 0 Then
                        AddOne_WrtNew2014TSMEDE(Eisf, EpistPrt, EpistMon, Prtkin, Tcod, J, EisfSum, L, RstRslt, Lapods, ProstPos, Seisf, K, ArMhtrErg, Apods, M, Sapods, ArMhtrCom)
                    End If
                    ' Stops at the first month that AddOne did not stamp, so later months wait
                    ' until earlier ones are used.
                    If EpistMon(L) = 0 Then Exit For
                End If
            Next L
            ' The markers are stored as plain numbers in the SQL; only the keys go through
            ' parameters.
            ExecErgaz_WrtNew2014TSMEDE("Update Ergaz Set Tsmede01=" & EpistMon(0) & ",Tsmede02=" & EpistMon(1) & ",Tsmede03=" & EpistMon(2) & ",Tsmede04=" & EpistMon(3) & ",Tsmede05=" & EpistMon(4) & " Where Ccode=? And Ecode=?", RstRslt.Fields(0).Value & "", RstRslt.Fields(1).Value & "")
        End If
        ' Apods and the first two slices of Eisf are cleared on every call, whether or not the
        ' replay ran.
        For I = 0 To 5
            Apods(I) = 0
            For J = 0 To 5
                Eisf(I, J, 0) = 0
                Eisf(I, J, 1) = 0
            Next J
        Next I
    End Sub

    ''' <summary>
    ''' Kdaf is the amount for the loaded month: for each of the 12 codes that matches a Tcod entry,
    ''' is not blank, has a nonzero amount sum, and has KtamEpik 2 or 5.
    ''' </summary>
    Private Sub AddOne_WrtNew2014TSMEDE(ByRef Eisf(,,) As Integer, ByRef EpistPrt As Boolean, ByRef EpistMon() As Byte, ByRef Prtkin As Kinrec, ByRef Tcod() As String, ByRef J As Byte, ByRef EisfSum As Integer, ByRef L As Byte, ByRef RstRslt As ADODB.Recordset, ByRef Lapods As Integer, ByRef ProstPos As Integer, ByRef Seisf(,) As Integer, ByRef K As Byte, ByRef ArMhtrErg As String, ByRef Apods() As Integer, ByRef M As Byte, ByRef Sapods As Integer, ByRef ArMhtrCom As String)
        Dim Kdaf As Integer
        Kdaf = 0
        For I = 0 To 11
            For J = 0 To 99
                If Prtkin.KtamCod(I) = Tcod(J) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                    If Prtkin.KtamEpik(I) = 2 Or Prtkin.KtamEpik(I) = 5 Then
                        Kdaf = Kdaf + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                        ' Matched amounts are added negated into Eisf row 0, in the column given
                        ' by KtamEpik; KergazAx sums go to slice 0 and KergodAx sums to slice 1.
                        Eisf(0, Prtkin.KtamEpik(I), 0) = Eisf(0, Prtkin.KtamEpik(I), 0) + (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * -1
                        Eisf(0, Prtkin.KtamEpik(I), 1) = Eisf(0, Prtkin.KtamEpik(I), 1) + (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * -1
                    End If
                End If
            Next J
        Next I
        ' The month counts only if EisfSum is strictly larger than Kdaf: with EisfSum 1000 and
        ' Kdaf 300 the month is stamped and 700 remains, but Kdaf 1000 does not stamp it.
        If EisfSum > Kdaf Then
            EpistMon(L) = Val(Mon(0).Text)
            EisfSum = EisfSum - Kdaf
            EpistPrt = True
            ' A stamped month with nothing matched updates the markers but writes no line.
            If Kdaf <> 0 Then WrtOne_WrtNew2014TSMEDE(ArMhtrErg, Eisf, Apods, M, EpistPrt, RstRslt, Lapods, ProstPos, Seisf, K, Prtkin, Sapods, J, ArMhtrCom)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Closes output file 1, shows message 43 and clears ComFnd for the caller.
    ''' </summary>
    Private Sub Transfer_WrtNew2014TSMEDE(ByRef ComFnd As Boolean)
        FileClose(1)
        ErrMess(43, "", "", 0)
        ComFnd = False
    End Sub

    Private Sub CheckTSMEDE()
        'Sel TSMEDE
        If Val(Etos.Text) < Val(2010) Then
            ' Before 2010, choices beyond index 3 are reset to 0 unless NewFile is checked;
            ' choices 1, 2 and 3 then set the month to 4, 12 and 7.
            If Apod.SelectedIndex > 3 And NewFile.CheckState = CheckState.Unchecked Then Apod.SelectedIndex = 0
            Select Case Apod.SelectedIndex
                Case 1
                    Mon(0).Text = "4"
                Case 2
                    Mon(0).Text = "12"
                Case 3
                    Mon(0).Text = "7"
            End Select
        End If
    End Sub

End Class
